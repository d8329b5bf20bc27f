Imports System.Reflection
Imports System.Windows.Forms.DataVisualization.Charting
Imports TorriVo
Imports ZedGraph

''' <summary>The Analyze menu's screens on a small market: gas outlets 9001-9004 of AZUL and PUMA.</summary>
Public Class AnalysisTests
    ' Outlet, brand, type of operation, LOC_VOL, CALC_VOL, Fac_SCR. The average CALC_VOL is 200:
    ' 9001 low potential / high performance, 9002 high / high, 9003 low / low, 9004 high / low.
    Private Shared ReadOnly Outlets(,) As Object = {{9001, "AZUL", 1, 100, 300, 80}, {9002, "AZUL", 3, 300, 250, 60},
                                                   {9003, "PUMA", 1, 50, 100, 40}, {9004, "PUMA", 3, 350, 150, 20}}

    Public Sub New()
        Model = "LAGAS"
        Language = "English"
        Market_Name = "TESTMKT"
        Logos_Dir = IO.Path.GetTempPath() & "analysis_logos/"
        IO.Directory.CreateDirectory(Logos_Dir)
        Using b As New Bitmap(16, 16)
            b.Save(Logos_Dir & "Pumpicon.bmp")
        End Using
        Utilities2.webBrowser = New MapBrowser
        BD.QueryDelete("DELETE FROM VVSR")
        BD.QueryDelete("DELETE FROM Brand")
        BD.QueryDelete("DELETE FROM PRODS")
        BD.QueryDelete("DELETE FROM OUTL WHERE OUTL_ID BETWEEN 9001 AND 9009")
        BD.QueryInsert("INSERT INTO SETTINGS (VOLUME_UNIT) SELECT 'Gal' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM SETTINGS)")
        BD.QueryInsert("INSERT INTO PRODS (Ref_Prod, PROD_NAME, Abreviacion, CLIENT_NAME, Modeled) VALUES (1,'Gasolina','GAS','AZUL',1)")
        BD.QueryInsert("INSERT INTO Brand (BR_NAME, Ref_Prod, Total_Vol, N_Sites) VALUES ('AZUL',1,550,2),('PUMA',1,250,2)")
        For i = 0 To 3
            Add(Outlets(i, 0), Outlets(i, 1), Outlets(i, 2), Outlets(i, 3), Outlets(i, 4), Outlets(i, 5))
        Next
    End Sub

    Private Shared Sub Add(id As Integer, brand As String, typeOp As Integer, locVol As Double, calcVol As Double, fac As Double)
        BD.QueryInsert(String.Format("INSERT INTO VVSR (OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, TYPE_OF_OPERATION, LOC_VOL, CALC_VOL, OPER_VOL, Fac_SCR, Merch_SCR) " &
                                     "VALUES ({0},1,'Site {0}','{1}',{2},{3},{4},{4},{5},{5})", id, brand, typeOp, locVol, calcVol, fac))
        BD.QueryInsert(String.Format("INSERT INTO OUTL (OUTL_ID, OUTL_NAME, P1_BR_NAME, P1_VOL, TYPE_OF_OPERATION, P1_OFFR_ANS, JEFE_ZONA_ID, LATY_NUM, LONX_NUM, " &
                                     "SALES_TWO_YEARS_AGO, SALES_LAST_YEAR, ACCESSIBILITY_RATING, SERV_ATM) VALUES ({0},'Site {0}','{1}',{4},{2},1,7,4.{0},-74.{0},{3},{5},{5},{2} MOD 3)",
                                     id, brand, typeOp, locVol, calcVol, fac))
    End Sub

    Private Shared Function Ctl(Of T)(f As Control, name As String) As T
        Return CType(CObj(f.Controls.Find(name, True)(0)), T)
    End Function

    Private Shared Sub Handler(f As Object, name As String, Optional e As EventArgs = Nothing)
        f.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f, If(e, EventArgs.Empty)})
    End Sub

    Private Shared Function Points(curve As CurveItem) As String
        Return String.Join(" ", Enumerable.Range(0, curve.NPts).Select(Function(i) curve(i).X & "," & curve(i).Y))
    End Function

    Private Shared Function Grid(f As Control, name As String) As String
        Return String.Join(" | ", Ctl(Of DataGridView)(f, name).Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.FormattedValue))))
    End Function

    <Fact>
    Public Sub QuadAnalysisPlotsEachBrandAgainstTheAverageLinesAndAClickCentresTheMap()
        Using f As New frmQuad1
            f.Show()
            Dim brands = Ctl(Of CheckedListBox)(f, "CheckedListBox1")
            Assert.Equal({"AZUL"}, brands.CheckedItems.Cast(Of String))
            Handler(f, "Button1_Click_1") ' Select all
            Handler(f, "Button1_Click")
            Dim pane = Ctl(Of ZedGraphControl)(f, "zg1").GraphPane
            Assert.Equal("100,300 300,250", Points(pane.CurveList("AZUL")))
            Assert.Equal("50,100 350,150", Points(pane.CurveList("PUMA")))
            Assert.Equal("0,200 175,200 700,200", Points(pane.CurveList("Avg Loc Vol- 200")))
            Assert.Equal("200,0 200,150 200,600", Points(pane.CurveList("Avg Actual Vol- 200")))
            Assert.Equal(400, pane.XAxis.Scale.Max)

            Dim pt = pane.GeneralTransform(100, 300, CoordType.AxisXYScale)
            Handler(f, "zedGraphControl2_MouseClick", New MouseEventArgs(MouseButtons.Left, 1, CInt(pt.X), CInt(pt.Y), 0))
            Dim centre = Utilities2.webBrowser.Document.Calls.Last()
            Assert.Equal("CenterMap", centre.Key)
            Assert.Equal({4.9001, -74.9001}, centre.Value.Select(Function(v) Math.Round(CDbl(v), 4)))
        End Using
    End Sub

    <Fact>
    Public Sub QuadAnalysisByTMDrawsTheTMsDealerAndCompanyOutlets()
        BD.QueryDelete("DELETE FROM LK WHERE LK_GRP_NAME='JEFE_ZONA'")
        BD.QueryInsert("INSERT INTO LK (BASE_CODE, LK_GRP_NAME, CODE_NAME) VALUES (7,'JEFE_ZONA','TM Siete')")
        Using f As New frmQuadTM
            f.Show()
            Handler(f, "Button1_Click")
            Dim pane = Ctl(Of ZedGraphControl)(f, "zg1").GraphPane
            Assert.Equal("100,300", Points(pane.CurveList(" Dealer Blue")))
            Assert.Equal("300,250", Points(pane.CurveList("Company - Black")))
        End Using
    End Sub

    <Fact>
    Public Sub QuadByBrandGroupsTheBrandsByQuadrantAndAButtonListsTheQuadrantsOutlets()
        Add(9005, "AZUL", 1, 150, 320, 50)
        Add(9006, "PUMA", 1, 224, 224, 50) ' On the new average: the bounds are strict, so it falls in no quadrant.
        Using f As New frmQuadAllBrands
            f.Show()
            ' Average CALC_VOL 224: 9001 and 9005 low potential / high performance.
            Assert.Equal("AZUL,2,100,620,112.7", Grid(f, "DataGridView1"))
            Assert.Equal("AZUL,1,50,250,45.5", Grid(f, "DataGridView2"))
            Assert.Equal("PUMA,1,50,100,40", Grid(f, "DataGridView3"))
            Assert.Equal("PUMA,1,50,150,60", Grid(f, "DataGridView4"))
            Handler(f, "Button1_Click")
            Dim list = Application.OpenForms.OfType(Of frmQuadList).Single()
            Assert.Equal("Low Potencial / High Performance", list.Text)
            Assert.Equal({9001, 9005}, Ctl(Of DataGridView)(list, "DataGridView1").Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CInt(r.Cells("OUTL_ID").Value)))
            list.Close()
        End Using
    End Sub

    <Fact>
    Public Sub VariableDetailByBrandAveragesTheScoresAndVariablesPerBrandAndMarket()
        Using f As New Frm_FAC_MERCH
            f.Show()
            Assert.Equal("AZUL,2,275,70,0,0,0,0,70,0,0,0,0 | PUMA,2,125,30,0,0,0,0,30,0,0,0,0 | MARKET,4,200,50,0,0,0,0,50,0,0,0,0", Grid(f, "DataGridView1"))
            Ctl(Of ComboBox)(f, "Variables").SelectedIndex = 1
            Assert.Equal("Var P Comer", Ctl(Of DataGridView)(f, "DataGridView1").Columns(3).Name)
            Assert.Equal("50", Ctl(Of DataGridView)(f, "DataGridView1").Rows(0).Cells("Cajero %").FormattedValue)
        End Using
    End Sub

    <Fact>
    Public Sub DataVisualizationGivesTheChartPumasBubblesAndTheAverageLines()
        Using f As New Form1DataVisualization
            f.Show()
            Dim chart = f.Controls.OfType(Of Chart).Single()
            Assert.Equal("50,100,40,9003 350,150,20,9004", String.Join(" ", chart.Series(0).Points.Select(Function(p) p.XValue & "," & String.Join(",", p.YValues) & "," & p.Tag)))
            Assert.Equal("9003 / Site 9003", chart.Series(0).Points(0).Label)
            Assert.Equal("200,0 200,200 200,350", String.Join(" ", chart.Series("Vert_line").Points.Select(Function(p) p.XValue & "," & p.YValues(0))))
            Assert.Equal("0,200 200,200 350,200", String.Join(" ", chart.Series("Horiz_line").Points.Select(Function(p) p.XValue & "," & p.YValues(0))))
        End Using
    End Sub

    <Fact>
    Public Sub TrendDrawsEachBrandsSalesOverTheYears()
        Using f As New frmTrend
            f.Show()
            Dim pane = Ctl(Of ZedGraphControl)(f, "zg1").GraphPane
            Assert.Equal("1,400 2,140 3,550", Points(pane.CurveList("AZUL")))
            Assert.Equal("1,400 2,60 3,250", Points(pane.CurveList("PUMA")))
        End Using
    End Sub
End Class
