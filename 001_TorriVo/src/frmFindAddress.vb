Imports BCGbd
''' <summary>
''' Finds an address on the map. Picking an outlet puts its address in the box; Find asks the
''' map page to geocode the address (FindAddress, with the outlet's OUTL_ID, or 0 for a typed
''' address). The page shows the place found and answers through the main window's
''' SaveLatLongFromAddress, which stores an outlet's position in OUTL.
''' </summary>
Public Class frmFindAddress

    Private Sub frmFindAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.DataSource = BD.QueryView("select OUTL_ID, OUTL_NAME, ADDRESS, CITY, LATY_NUM, LONX_NUM from OUTL order by OUTL_ID")
        TextBox1.Text = My.Settings.Setting_Find_Address
        Me.Text = Translated_Str(Me.Text)
        Call endLoadFormShowDialog(Me, DorvanexStyle1, components)
        DataGridView1.ClearSelection()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        TextBox1.Text = NZ(DataGridView1.Rows(e.RowIndex).Cells("ADDRESS").Value, "") & ", " & NZ(DataGridView1.Rows(e.RowIndex).Cells("CITY").Value, "")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim args(1) As Object
        args(0) = 0
        If DataGridView1.SelectedRows.Count > 0 Then args(0) = DataGridView1.SelectedRows(0).Cells("OUTL_ID").Value
        args(1) = TextBox1.Text
        My.Settings.Setting_Find_Address = TextBox1.Text
        My.Settings.Save()
        Utilities2.webBrowser.Document.InvokeScript("FindAddress", args)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
