Imports BCGbd
Imports MySql.Data.MySqlClient
''' <summary>
''' Query > Query Builder: picks a table, its fields and a condition and writes the SELECT, which
''' can also be typed by hand; RUN shows its rows, SAVE keeps it in QUERIES under a name, and
''' LOAD brings a saved one back through frmQueryLoad.
''' </summary>
Public Class frmQueryBuilder

    Private Sub frmQueryBuilder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim d As DataTable = BD.QueryView("show tables")
        For i As Integer = 0 To d.Rows.Count - 1
            cboTables.Items.Add(d.Rows(i).Item(0))
        Next
        Me.Text = Translated_Str(Me.Text)
        Call endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub cboTables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTables.SelectedIndexChanged
        lstFields.Items.Clear()
        ' "limit 0" gives the table's columns without reading rows.
        For Each col As DataColumn In BD.QueryView("select * from `" & cboTables.Text & "` limit 0").Columns
            lstFields.Items.Add(col.ColumnName)
        Next
        BuildSQL()
    End Sub

    Private Sub lstFields_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstFields.ItemCheck
        ' ItemCheck comes before the item changes state, so the new state is read from e.
        Dim fields As New List(Of String)
        For i As Integer = 0 To lstFields.Items.Count - 1
            If (i = e.Index And e.NewValue = CheckState.Checked) Or (i <> e.Index And lstFields.GetItemChecked(i)) Then
                fields.Add("`" & lstFields.Items(i).ToString & "`")
            End If
        Next
        BuildSQL(fields)
    End Sub

    Private Sub txtWhere_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWhere.TextChanged
        Dim fields As New List(Of String)
        For Each f As Object In lstFields.CheckedItems
            fields.Add("`" & f.ToString & "`")
        Next
        BuildSQL(fields)
    End Sub

    ''' <summary>SELECT of the checked fields (all when none is checked) with the condition, if any.</summary>
    Private Sub BuildSQL(Optional ByVal fields As List(Of String) = Nothing)
        If cboTables.Text = "" Then Exit Sub
        Dim sql As String = "SELECT "
        If fields Is Nothing OrElse fields.Count = 0 Then
            sql += "*"
        Else
            sql += String.Join(", ", fields)
        End If
        sql += " FROM `" & cboTables.Text & "`"
        If txtWhere.Text.Trim <> "" Then sql += " WHERE " & txtWhere.Text.Trim
        txtSQL.Text = sql
    End Sub

    Private Sub butRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRun.Click
        Dim errors As Integer = BD.erroresCount
        DataGridView1.DataSource = BD.QueryView(txtSQL.Text)
        If BD.erroresCount > errors Then MsgBox(BD.LastError)
    End Sub

    Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click
        Dim name As String = InputBox(Translated_Str("Query name"), Translated_Str("Save Query"))
        If name = "" Then Exit Sub
        Using cn As New MySqlConnection(BD.getConnecionString), cmd As New MySqlCommand("insert into QUERIES (Name, QUERY_TEXT) values (@name, @sql)", cn)
            cmd.Parameters.AddWithValue("@name", name)
            cmd.Parameters.AddWithValue("@sql", txtSQL.Text)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub butLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLoad.Click
        Dim f As New frmQueryLoad
        If f.ShowDialog() <> Windows.Forms.DialogResult.OK Or f.LoadQueryID = 0 Then Exit Sub
        Using cn As New MySqlConnection(BD.getConnecionString), cmd As New MySqlCommand("select QUERY_TEXT from QUERIES where ID=@id", cn)
            cmd.Parameters.AddWithValue("@id", f.LoadQueryID)
            cn.Open()
            txtSQL.Text = NZ(cmd.ExecuteScalar(), "")
        End Using
        butRun.PerformClick()
    End Sub

    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        Me.Close()
    End Sub
End Class
