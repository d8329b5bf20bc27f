Partial Class DORVANEXBrowser

    ''' <summary>
    ''' Market > New Outlet: the record form of the market's Model creates the outlet. HOCST,
    ''' JPCST and CLSUPER take the Create_New_EDS path (New_EDS): a new build from the template
    ''' at the last map point. LAGAS/NAGAS open the editor on a new record there.
    ''' </summary>
    Private Sub tsmNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmNew.Click
        If Model = "HOCST" Then
            New_EDS = True
            Dim f As New frmOnePagerHonduras
            f.Show()
        ElseIf Model = "JPCST" Then
            New_EDS = True
            Dim f As New frmRO_JP
            f.Show()
        ElseIf Model = "CLSUPER" Then
            New_EDS = True
            Dim f As New frmRO_Super_CL
            f.Show()
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Dim f As New frmGasLat_Edit
            f.INI(True, fY_coord, fX_coord)
            f.Show()
        End If
    End Sub

End Class
