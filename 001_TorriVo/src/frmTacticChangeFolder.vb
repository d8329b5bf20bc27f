' Moves one tactic record to another folder and subfolder. The caller must call ini_ with the
' tactic's name and id before showing the form. Loading lists the existing folder names, picking a
' folder refills the subfolder list, and Save writes both choices to that tactic's row.
Imports BCGbd

Public Class frmTacticChangeFolder
    ''' <summary>
    ''' Set only by ini_, so it stays 0 if ini_ is never called.
    ''' </summary>
    Dim tactic_id As Integer
    Public Sub ini_(ByVal Name As String, ByVal id As Integer)
        Save_Name_Box.Text = Name
        tactic_id = id
    End Sub

    Private Sub frmTacticChangeFolder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FillComboBox(cboFolder, BD.QueryView("select distinct Level1, Level1 from TACTIC where " & _
                                         " TACTIC_ID>0 AND level1 <> '' order by Level1"), True, "")
        Call endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        ' Quotes are doubled so a name such as O'Neil stays inside its SQL literal as O''Neil.
        BD.QueryUpdate("update TACTIC set " & _
                        " LEVEL1= '" & Replace(cboFolder.Text, "'", "''") & "', LEVEL2='" & Replace(cboSubfolder.Text, "'", "''") & "' where Tactic_ID=" & tactic_id)
        Close()
    End Sub

    Private Sub Exit_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exit_btn.Click
        Close()
    End Sub

    Private Sub cboFolder_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFolder.SelectedValueChanged
        ' A DataRowView means no plain folder value is selected yet, so the subfolder list is left
        ' unchanged.
        If TypeOf cboFolder.SelectedValue Is DataRowView Then Exit Sub
        Call FillComboBox(cboSubfolder, BD.QueryView("select distinct Level2, Level2 from TACTIC where " & _
                 " TACTIC_ID>0 AND Level1 = '" & Replace(Convert.ToString(cboFolder.SelectedValue), "'", "''") & "' and level2 <> '' order by Level2"), True, "")
    End Sub
End Class
