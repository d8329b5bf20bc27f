' Draws a grouped bar chart with ZedGraph that compares volume components per product for one
' outlet and one tactic. A caller stores the outlet and tactic ids through ini_, and when Timer1
' ticks it switches itself off and passes those stored ids to Generate_Graph. Generate_Graph
' builds a three-line title from database lookups, then loads one row per product into six
' parallel value arrays and a label array before drawing the bars.
Imports ZedGraph
Imports QuabeRo.Utilitarios
Imports BCGbd.BD
Public Class frmGraphTacticResults

    ''' <summary>
    ''' Written by ini_ and read by Timer1_Tick; both stay 0 if ini_ is never called before the
    ''' timer fires.
    ''' </summary>
    Dim MyOUTLID As Integer
    Dim MyGphTacID As Integer

    Private Sub frmGraphTacticResults_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call endLoadFormShowDialog(Me, DorvanexStyle1, Me.components)
    End Sub
    Public Sub ini_(ByVal OUTLID As Integer, ByVal TacID As Integer)
        MyOUTLID = OUTLID
        MyGphTacID = TacID
    End Sub
    Private Sub Generate_Graph(ByVal OUTLID As Integer, ByVal TacID As Integer)
        Dim DTconn As New DataSet
        Dim DTconn2 As New DataSet
        Dim Str As String
        Dim myPane As GraphPane = Me.zg1.GraphPane

        myPane.CurveList.Clear() ' Clear any existing data
        myPane.GraphObjList.Clear() ' In case there are text items, arrows, lines, etc.
        Dim OutletName = ""
        ' The EXISTS result in cell (0)(0) decides which table supplies the outlet label: OUTL_TAC
        ' when this outlet has a row for the tactic, otherwise OUTL.
        If QueryView("SELECT EXISTS(SELECT 1 FROM OUTL_TAC WHERE OUTL_ID=" + OUTLID.ToString + " And TACTIC_ID = " + TacID.ToString + ") ;").Rows(0)(0) Then
            OutletName = QueryView("Select cast(Concat('DORVANEX ID: ',OUTL_ID, ' - ', OUTL_NAME) as char) From OUTL_TAC Where OUTL_ID=" + OUTLID.ToString + " And TACTIC_ID=" + TacID.ToString).Rows(0)(0)
        Else
            OutletName = QueryView("Select cast(Concat('DORVANEX ID: ',OUTL_ID, ' - ', OUTL_NAME) as char) From OUTL Where OUTL_ID=" + OUTLID.ToString).Rows(0)(0)
        End If
        ' The title has three lines: a fixed heading, the outlet label and the tactic description.
        myPane.Title.Text = "Performance Analysis " & vbCrLf & OutletName & vbCrLf & QueryView("Select TACTIC_DESC from TACTIC where TACTIC_ID=" + TacID.ToString).Rows(0)(0)
        myPane.Title.FontSpec.Size = 20.0F
        myPane.Title.FontSpec.IsBold = True

        myPane.XAxis.Title.Text = "Products"
        myPane.YAxis.Title.Text = "Volumen"
        Dim dt As New DataTable
        Try
            ' Only rows with CALC_VOL above zero are kept, and ordering by Ref_Prod fixes the
            ' left-to-right bar order; columns 0 to 5 become the six series and column 6 picks the
            ' label.
            Str = "Select Loc_Vol,FL_Vol, BRD_Vol, Price_Vol, OPer_Vol, CALC_AFT_CIERRE, Ref_Prod  from VVSR_TAC  Where OUTL_ID=" & OUTLID & " And TACTIC_ID=" & TacID & " and CALC_VOL>0 Order by Ref_Prod;"
            dt = queryDataTable(Str)
            ' With no rows, the pane keeps its new title but has no bars, because the curves were
            ' already cleared.
            If dt.Rows.Count = 0 Then
                MsgBox("it couldn't find the tactic")
                Exit Sub
            End If
            Dim dd As DataRow = dt.Rows(0)
            ' Each array has one slot per row, so index i in every array refers to row i; for
            ' example, 3 rows give indices 0 to 2.
            Dim list As Double() = New Double(dt.Rows.Count - 1) {}
            Dim list1 As Double() = New Double(dt.Rows.Count - 1) {}
            Dim list2 As Double() = New Double(dt.Rows.Count - 1) {}
            Dim list3 As Double() = New Double(dt.Rows.Count - 1) {}
            Dim list4 As Double() = New Double(dt.Rows.Count - 1) {}
            Dim list5 As Double() = New Double(dt.Rows.Count - 1) {}

            Dim strProducts As String() = New String(dt.Rows.Count - 1) {}
            Dim Products() As String
            ' Ref_Prod is used directly as an index into Products, so 2 gives "DSL" in the default
            ' list and "" under JPCST; a value outside 0 to 4 raises an exception that the outer
            ' Catch shows as a message.
            If Model = "JPCST" Then
                Products = New String() {"", "T-C", "", "", ""}
            Else
                Products = New String() {"", "GAS", "DSL", "T-C", "GNV"}
            End If
            Dim myBar As BarItem
            For i = 0 To dt.Rows.Count - 1
                list(i) = NZ(dt.Rows(i)(0), 0)
                list1(i) = NZ(dt.Rows(i)(1), 0)
                list2(i) = NZ(dt.Rows(i)(2), 0)
                list3(i) = NZ(dt.Rows(i)(3), 0)
                list4(i) = NZ(dt.Rows(i)(4), 0)
                list5(i) = NZ(dt.Rows(i)(5), 0)
                strProducts(i) = Products(dt.Rows(i)(6))
            Next i
            ' Series order matches the column order of the query, and each gradient Fill replaces
            ' the solid colour given to AddBar.
            myBar = myPane.AddBar("Loc", Nothing, list, Color.Green)
            myBar.Bar.Fill = New Fill(Color.MediumSeaGreen, Color.White, -45.0F)
            myBar = myPane.AddBar("Inver", Nothing, list1, Color.YellowGreen)
            myBar.Bar.Fill = New Fill(Color.Yellow, Color.White, -45.0F)
            myBar = myPane.AddBar("Brand", Nothing, list2, Color.Red)
            myBar.Bar.Fill = New Fill(Color.Tomato, Color.White, -45.0F)
            myBar = myPane.AddBar("Price", Nothing, list3, Color.Red)
            myBar.Bar.Fill = New Fill(Color.Orange, Color.White, -45.0F)
            myBar = myPane.AddBar("Oper", Nothing, list4, Color.Blue)
            myBar.Bar.Fill = New Fill(Color.LightSkyBlue, Color.White, -45.0F)
            myBar = myPane.AddBar("Real", Nothing, list5, Color.Black)
            myBar.Bar.Fill = New Fill(Color.White, Color.Black, -45.0F)


            ' Together with the Text axis type below, bars sit at positions 1, 2, 3 and so on, and
            ' each takes its label from strProducts.
            myPane.XAxis.MajorTic.IsBetweenLabels = True
            myPane.XAxis.MajorGrid.IsVisible = True
            myPane.XAxis.MajorGrid.DashOff = 0

            ' Set the XAxis labels

            myPane.XAxis.Scale.TextLabels = strProducts
            myPane.XAxis.Scale.FontSpec.IsBold = True
            myPane.XAxis.Scale.FontSpec.Size = 14
            ' Set the XAxis to Text type
            myPane.XAxis.Type = AxisType.Text

            ' Fill the axis background with a gradient
            myPane.Chart.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 166), 90.0F)

            ' Fill the pane background with a color gradient
            myPane.Fill = New Fill(Color.FromArgb(250, 250, 255))


            ' Tell ZedGraph to refigure the
            ' axes since the data have changed
            Me.zg1.AxisChange()
            myPane.Legend.FontSpec.Size = 10

            Try
                ' Labels show each bar's value in "#,###" format, so 12345 shows as "12,345" and 0
                ' shows as an empty string; any failure here is ignored so the chart is still
                ' redrawn.
                BarItem.CreateBarLabels(Me.zg1.GraphPane, True, "#,###", "Arial", 16.0F, Color.Black, True, False, False)

            Catch ex As Exception

            End Try
            Me.zg1.Invalidate()

        Catch ex As Exception
            MsgBox(ex.Message())
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Turning the timer off first makes each enabling produce a single graph build rather than
        ' a rebuild on every interval.
        Timer1.Enabled = False
        Generate_Graph(MyOUTLID, MyGphTacID)
    End Sub
End Class
