Imports BCGbd
''' <summary>
''' Edits the market's settings: the SETTINGS row (model, language, folders, map limits, modules)
''' and the MKT row (market averages and survey date), each in its own grid. SAVE writes the
''' changed values back by primary key.
''' </summary>
Public Class frmEditMKTsettings
    Private tbSettings As DataTable
    Private tbMKT As DataTable

    Private Sub frmEditMKTsettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbSettings = BD.queryDataTable("select * from SETTINGS")
        tbMKT = BD.queryDataTable("select * from MKT")
        DataGridView1.DataSource = tbSettings
        DataGridView2.DataSource = tbMKT
        ' The key identifies the row to update; it is not edited.
        DataGridView1.Columns("ID").ReadOnly = True
        DataGridView2.Columns("ID").ReadOnly = True

        Me.Text = Translated_Str(Me.Text)
        Call endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DataGridView1.EndEdit()
        DataGridView2.EndEdit()
        Me.BindingContext(tbSettings).EndCurrentEdit()
        Me.BindingContext(tbMKT).EndCurrentEdit()
        If BD.UpdateDataTable(tbSettings, "SETTINGS") And BD.UpdateDataTable(tbMKT, "MKT") Then
            MsgBox(Translated_Str("Settings saved"))
        Else
            MsgBox(BD.LastError)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
