Imports BCGbd

''' <summary>
''' The Tactic menu's run jobs: Process opens the tactic window, Unlock Tactic frees a market left
''' locked by a run that did not finish, Clear Tac Results drops the results of every tactic.
''' </summary>
Partial Public Class DORVANEXBrowser

    ''' <summary>
    ''' The tactic window is used as its default instance, the one SaveCalRout runs the simulation
    ''' for.
    ''' </summary>
    Private Sub ProcessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessToolStripMenuItem.Click
        Try
            Ejecutar_Estrategia.Show()
            Ejecutar_Estrategia.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the flag that verifyRunningTactic sets and the end of a run clears.
    ''' </summary>
    Private Sub UnlockTacticToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnlockTacticToolStripMenuItem1.Click
        BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
        MsgBox("Done")
    End Sub

    ''' <summary>
    ''' The results of the tactics (VVSR_TAC) go and every tactic shows as not run; the base case
    ''' (TACTIC_ID 0) stays.
    ''' </summary>
    Private Sub ClearTacResultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearTacResultsToolStripMenuItem.Click
        If MessageBox.Show(Me, "Are you sure you want to clear the results of every tactic?  This action cannot be undone... ", "Clearing Tactic Results...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            BD.QueryDelete("Delete From VVSR_TAC Where TACTIC_ID<>0")
            BD.QueryUpdate("update TACTIC set RAN=0")
            MsgBox("Done")
        End If
    End Sub

End Class
