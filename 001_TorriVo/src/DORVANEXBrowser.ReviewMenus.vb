''' <summary>
''' The Analyze menu items that had no handler: the market and outlet reviews, the market summary,
''' the quad chart and the quad by brand.
''' </summary>
Partial Public Class DORVANEXBrowser

    ''' <summary>The brand and outlet tree of the market, or of the area in use.</summary>
    Private Sub MarketReviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarketReviewToolStripMenuItem.Click
        Dim frm As New frmTreeView
        frm.Show()
    End Sub

    ''' <summary>The trade-area grid of the outlet chosen in the outlet list.</summary>
    Private Sub OutletReviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OutletReviewToolStripMenuItem.Click
        Dim frm As New Entor_Gen
        frm.iniID(OUTL_ID(ComboIconOUTL.SelectedIndex))
        frm.Show()
    End Sub

    ''' <summary>The tree opened on its market summary by brand.</summary>
    Private Sub MarketSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarketSummaryToolStripMenuItem.Click
        Dim frm As New frmTreeView
        frm.Show()
        frm.Market_Summary()
    End Sub

    Private Sub QuadAnalysisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuadAnalysisToolStripMenuItem.Click
        Dim frm As New frmQuad1
        frm.Show()
    End Sub

    Private Sub QuadByBrandToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuadByBrandToolStripMenuItem.Click
        Dim frm As New frmQuadAllBrands
        frm.Show()
    End Sub
End Class
