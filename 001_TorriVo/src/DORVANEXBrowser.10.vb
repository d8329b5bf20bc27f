''' <summary>
''' Main-window handlers of the tactic jobs (Tactic menu and the new-sites map call-back) that the
''' window's pieces lacked.
''' </summary>
Partial Class DORVANEXBrowser

    ''' <summary>
    ''' Tactic > Process opens the tactic window. It is the default instance, the one the map's
    ''' route call-back (SaveCalRout) also reaches while a tactic runs.
    ''' </summary>
    Private Sub ProcessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessToolStripMenuItem.Click
        Ejecutar_Estrategia.Show()
        Ejecutar_Estrategia.Activate()
    End Sub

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

    ''' <summary>
    ''' The map calls this for each point clicked while the new-sites layer (chbNewsites) is on: the
    ''' first opens the new potential sites form, and every point becomes a site row in it. Y is the
    ''' latitude and x the longitude, as text.
    ''' </summary>
    Public Sub setNewNBsites(ByVal Y As String, ByVal x As String) Implements MISAVEL.WebControlInWinforms.IMapControlInteractable.setNewNBsites
        If frmNewSites1 Is Nothing OrElse frmNewSites1.IsDisposed Then
            frmNewSites1 = New frmNewPotentialSites
            frmNewSites1.Show()
        End If
        frmNewSites1.insertLocation(CSng(Val(x)), CSng(Val(Y)))
    End Sub
End Class
