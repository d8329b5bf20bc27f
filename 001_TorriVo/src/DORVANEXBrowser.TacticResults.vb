''' <summary>
''' Main-window handlers of the tactic jobs of the Tactic menu that the window's pieces lacked.
''' </summary>
Partial Class DORVANEXBrowser

    Private Sub ViewResultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewResultsToolStripMenuItem.Click
        Dim f As New frmViewTactic
        f.Show()
    End Sub

    ''' <summary>
    ''' Tactic > Importing 2.0 Tactics: reads a tactic saved by version 2.0 (an Access file) into
    ''' TACTIC and OUTL_TAC. The file dialog starts in the program's folder.
    ''' </summary>
    Private Sub Importing20TacticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Importing20TacticsToolStripMenuItem.Click
        Utilitarios.Copy2_0TACTICS(Application.StartupPath)
    End Sub

    Private Sub PopulateFitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopulateFitToolStripMenuItem.Click
        Utilitarios.Populate_Fit_From_Access()
    End Sub
End Class
