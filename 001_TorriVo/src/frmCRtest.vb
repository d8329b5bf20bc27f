''' <summary>
''' Loads a random sample of outlet pairs linked in CR with TACTIC_ID 0 and shows it in the grid
''' with the coordinate columns hidden. Each row holds the from outlet's coordinates, the to
''' outlet's coordinates and an empty Dist column. Button1 fills Dist for every row with what
''' QuabeRo.Funciones_Distancia.testCR returns. Button2 reloads the sample using NumericUpDown1's
''' value in place of the fixed 200.
''' </summary>
Public Class frmCRtest

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim i As Integer
        ' Hidden columns stay in the grid, so each row's coordinate cells can still be read here.
        For i = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).Cells("Dist").Value = QuabeRo.Funciones_Distancia.testCR(DataGridView1.Rows(i).Cells("lat1").Value, DataGridView1.Rows(i).Cells("lon1").Value, DataGridView1.Rows(i).Cells("LATY_NUM").Value, DataGridView1.Rows(i).Cells("LONX_NUM").Value)

        Next
        ' The message is shown once, after every row has been processed.
        MsgBox("Finished")

    End Sub

    Private Sub frmCRtest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sqlstring As String

        ' ORDER BY RAND() picks a different sample of up to 200 rows on each load.
        sqlstring = "SELECT tab1.*,  EDS.LATY_NUM, EDS.LONX_NUM, '' as Dist FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.TO_OUTL_ID FROM OUTL as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.FR_OUTL_ID where    CR.TACTIC_ID=0 ) AS tab1 INNER JOIN OUTL AS EDS ON EDS.OUTL_ID=tab1.TO_OUTL_ID ORDER BY RAND() limit 200"
        DataGridView1.DataSource = BCGbd.BD.QueryView(sqlstring)
        DataGridView1.Columns("lat1").Visible = False
        DataGridView1.Columns("lon1").Visible = False
        DataGridView1.Columns("LATY_NUM").Visible = False
        DataGridView1.Columns("LONX_NUM").Visible = False
        DataGridView1.Columns("fromID").HeaderText = "From"
        DataGridView1.Columns("TO_OUTL_ID").HeaderText = "To"
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim sqlstring As String

        ' The control's numeric value is appended to the SQL text as the LIMIT count.
        sqlstring = "SELECT tab1.*,  EDS.LATY_NUM, EDS.LONX_NUM, '' as Dist FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.TO_OUTL_ID FROM OUTL as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.FR_OUTL_ID where    CR.TACTIC_ID=0 ) AS tab1 INNER JOIN OUTL AS EDS ON EDS.OUTL_ID=tab1.TO_OUTL_ID ORDER BY RAND() limit " & NumericUpDown1.Value
        DataGridView1.DataSource = BCGbd.BD.QueryView(sqlstring)
        DataGridView1.Columns("lat1").Visible = False
        DataGridView1.Columns("lon1").Visible = False
        DataGridView1.Columns("LATY_NUM").Visible = False
        DataGridView1.Columns("LONX_NUM").Visible = False
        DataGridView1.Columns("fromID").HeaderText = "From"
        DataGridView1.Columns("TO_OUTL_ID").HeaderText = "To"
    End Sub
End Class
