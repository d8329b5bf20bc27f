''' <summary>
''' Tactic > Alter Templates: the outlet templates of OUTL_TEMPLATE (one row per template,
''' named by Plantilla_NAME), which the record forms copy into new or altered outlets. Values are
''' edited in the grid, rows added or deleted there, and Save writes the changes back.
''' </summary>
Public Class FrmTemplates
    Private dtTemplates As DataTable

    Private Sub FrmTemplates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtTemplates = BD.queryDataTable("SELECT * FROM OUTL_TEMPLATE ORDER BY Plantilla_NAME")
        DataGridView1.DataSource = dtTemplates
        ' The key is the database's; Plantilla_NAME stays in view while scrolling the columns.
        DataGridView1.Columns("ID").ReadOnly = True
        DataGridView1.Columns("Plantilla_NAME").Frozen = True
        Me.Text = Translated_Str(Me.Text)
        Utilitarios.endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        DataGridView1.EndEdit()
        If BD.UpdateDataTable(dtTemplates, "OUTL_TEMPLATE") Then
            dtTemplates.AcceptChanges()
            MsgBox("Templates have been saved")
        End If
    End Sub
End Class
