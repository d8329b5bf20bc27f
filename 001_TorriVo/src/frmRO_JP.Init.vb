' Stores the outline and tactic ids that configure the form, and asks for confirmation before
' closing when is_Dirty is set.
Partial Public Class frmRO_JP
    Inherits TorriVo.frmParent

    Public Sub set_is_a_Tactic(tactic_id As Integer)

        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id

        ' Nothing for an Integer equals 0, so only an id of 0 clears the flag set above.
        If tactic_id = Nothing Or tactic_id = 0 Then
            IS_THIS_A_TACTIC = False
        End If

    End Sub
    Public Sub iniID(ID As Integer)

        myOutlID = ID

    End Sub

    Private Sub RO_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If is_Dirty Then

            Select Case MsgBox("There is unsaved changes, you want to leave?", MsgBoxStyle.YesNo, "Some Changed")

                Case MsgBoxResult.No
                    ' Answering No cancels the close and keeps the form open; Yes lets it close.
                    e.Cancel = True
                Case MsgBoxResult.Yes
            End Select

        Else

        End If
    End Sub


    Public Sub ini(ByVal entr As Boolean)

        entro = True

    End Sub

End Class
