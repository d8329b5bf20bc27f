Imports BCGbd
Imports QuabeRo
Imports MySql.Data.MySqlClient
''' <summary>
''' Road distances for the competitor pairs (CR) of one tactic, through the map: Start hands the
''' pairs to Funciones_Distancia and the main window asks the map for the first route
''' (StartRouting). The map answers each route through the window's SaveCalRout, which stores
''' the distance, asks for the next pair, and after the last one uploads CR and runs the tactic's
''' simulation.
''' </summary>
Public Class frmRouting
    Private tacticID As Integer

    Public Sub ini_(ByVal tactic As Integer)
        tacticID = tactic
        Label1.Text = Translated_Str("Tactic") & ": " & tactic
        ' Tactic outlets take their position from OUTL_TAC, the others from OUTL. The columns
        ' are the ones SaveCalRout reads (fromID, lat1, lon1, ToID, LATY_NUM, LONX_NUM).
        DataGridView1.DataSource = QueryTactic("SELECT CR.FR_OUTL_ID AS fromID, IFNULL(T1.LATY_NUM, O1.LATY_NUM) AS lat1, IFNULL(T1.LONX_NUM, O1.LONX_NUM) AS lon1, " & _
            "CR.TO_OUTL_ID AS ToID, IFNULL(T2.LATY_NUM, O2.LATY_NUM) AS LATY_NUM, IFNULL(T2.LONX_NUM, O2.LONX_NUM) AS LONX_NUM, CR.CONV_RATE, CR.GM " & _
            "FROM CR LEFT JOIN OUTL_TAC AS T1 ON T1.OUTL_ID=CR.FR_OUTL_ID AND T1.TACTIC_ID=CR.TACTIC_ID LEFT JOIN OUTL AS O1 ON O1.OUTL_ID=CR.FR_OUTL_ID " & _
            "LEFT JOIN OUTL_TAC AS T2 ON T2.OUTL_ID=CR.TO_OUTL_ID AND T2.TACTIC_ID=CR.TACTIC_ID LEFT JOIN OUTL AS O2 ON O2.OUTL_ID=CR.TO_OUTL_ID " & _
            "WHERE CR.TACTIC_ID=@tac AND CR.FR_OUTL_ID<>CR.TO_OUTL_ID ORDER BY CR.FR_OUTL_ID, CR.TO_OUTL_ID")
    End Sub

    Private Function QueryTactic(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Using cn As New MySqlConnection(BD.getConnecionString), da As New MySqlDataAdapter(sql, cn)
            da.SelectCommand.Parameters.AddWithValue("@tac", tacticID)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Private Sub frmRouting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Translated_Str(Me.Text)
        Call endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Funciones_Distancia.tbCalcRoute = DataGridView1.DataSource
        If Funciones_Distancia.tbCalcRoute.Rows.Count = 0 Then
            MsgBox(Translated_Str("There are no pairs to route for this tactic"))
            Exit Sub
        End If
        Funciones_Distancia.tbCalcRouteCR = QueryTactic("select TACTIC_ID,FR_OUTL_ID,TO_OUTL_ID,CONV_RATE,GM, ORIG_CR from CR where TACTIC_ID=@tac")

        ' SaveCalRout reports on the tactic window's status bar, as a run started there does.
        MyProgessBarTactic = Ejecutar_Estrategia.ToolStripProgressBar1
        mystatusStripTactic = Ejecutar_Estrategia.ToolStripStatusLabel1
        DORVANEXBrowser.StartRouting(tacticID)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
