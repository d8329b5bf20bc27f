Imports System.Reflection
Imports MSChart = System.Windows.Forms.DataVisualization.Charting
Imports Syncfusion.Windows.Forms.Chart
Imports TorriVo
Imports ZedGraph

''' <summary>
''' The Analyze menu's screens on the small market (gas: ALFA 101-103, BRAVO 104-105, CIMA 106;
''' average CALC_VOL 29,317), whose VVSR and Brand rows each test loads anew from SmallMarket.sql,
''' since the averages are the market's. Outlets 9001-9009 are this class's own.
''' </summary>
Public Class AnalysisTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. It sets the
    ''' shared globals the screens read and gives Utilities2 a new MapBrowser, so the calls recorded
    ''' on its document come only from the current test. It also resets the area to 0.
    ''' </summary>
    Public Sub New()
        Model = "LAGAS"
        Language = "English"
        Market_Name = "Small Market"
        Logos_Dir = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../001_TorriVo/src/Logos/")
        Utilities2.webBrowser = New MapBrowser
        Utilities2.AREAS_ID = 0
        ' The tree takes each brand as a node key, so an outlet without a brand (left by other tests) stops it.
        BD.QueryDelete("DELETE FROM OUTL WHERE P1_BR_NAME IS NULL")
        BD.QueryDelete("DELETE FROM VVSR")
        BD.QueryDelete("DELETE FROM Brand")
        Dim sql = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../SmallMarket.sql"))
        ' The script is split at every semicolon, and only the pieces holding a VVSR or Brand
        ' INSERT are run, so the script must have semicolons only between statements. Or, not
        ' OrElse, evaluates both Contains calls, which changes only the time taken.
        For Each statement In sql.Split(";"c).Where(Function(st) st.Contains("INSERT INTO VVSR (") Or st.Contains("INSERT INTO Brand ("))
            BD.QueryInsert(statement)
        Next
    End Sub

    ''' <summary>
    ''' xUnit calls this after each test. The forms are copied to a list first because closing one
    ''' removes it from Application.OpenForms while the loop runs. Then the outlets 9001-9009 and
    ''' the Zona Norte lookup row that tests insert are deleted, and the area goes back to 0.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        BD.QueryDelete("DELETE FROM VVSR WHERE OUTL_ID BETWEEN 9001 AND 9009")
        BD.QueryDelete("DELETE FROM OUTL WHERE OUTL_ID BETWEEN 9001 AND 9009")
        BD.QueryDelete("DELETE FROM LK WHERE LK_GRP_NAME='JEFE_ZONA' AND BASE_CODE=2")
        Utilities2.AREAS_ID = 0
    End Sub

    ''' <summary>
    ''' Inserts one VVSR row for product 1 with operation type 1, named "Site &lt;id&gt;", where
    ''' OPER_VOL repeats calcVol. The values are pasted into the SQL by String.Format, so brand must
    ''' hold no quote and the numbers passed are whole, which keeps any decimal separator out of the
    ''' statement.
    ''' </summary>
    Private Shared Sub AddVVSR(id As Integer, brand As String, locVol As Double, calcVol As Double, fac As Double)
        BD.QueryInsert(String.Format("INSERT INTO VVSR (OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, TYPE_OF_OPERATION, LOC_VOL, CALC_VOL, OPER_VOL, Fac_SCR) " &
                                     "VALUES ({0},1,'Site {0}','{1}',1,{2},{3},{3},{4})", id, brand, locVol, calcVol, fac))
    End Sub

    ''' <summary>
    ''' Controls.Find with True searches the whole child tree and the first match is taken, so a
    ''' name that is not found throws IndexOutOfRangeException. CObj lets CType convert to any T.
    ''' </summary>
    Private Shared Function Ctl(Of T)(f As Control, name As String) As T
        Return CType(CObj(f.Controls.Find(name, True)(0)), T)
    End Function

    ''' <summary>
    ''' Runs a form's private handler by reflection, with the form as sender and e, or
    ''' EventArgs.Empty, as arguments, so the test executes the same code a click would. A name that
    ''' is not a non-public instance method makes GetMethod return Nothing and the call fail.
    ''' Exceptions inside the handler arrive wrapped in TargetInvocationException.
    ''' </summary>
    Private Shared Sub Handler(f As Object, name As String, Optional e As EventArgs = Nothing)
        f.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Writes each point as "x,y" rounded to whole numbers and joins them with spaces: (48100.2,
    ''' 43699.8) and (32000, 29100) give "48100,43700 32000,29100". Math.Round sends .5 to the even
    ''' neighbour.
    ''' </summary>
    Private Shared Function Points(curve As CurveItem) As String
        Return String.Join(" ", Enumerable.Range(0, curve.NPts).Select(Function(i) Math.Round(curve(i).X) & "," & Math.Round(curve(i).Y)))
    End Function

    ''' <summary>The grid's rows as shown (cells joined by ";"), or only the named columns.</summary>
    Private Shared Function Grid(f As Control, name As String, ParamArray columns As String()) As String
        Dim g = Ctl(Of DataGridView)(f, name)
        Dim cols = If(columns.Length > 0, columns, g.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name).ToArray())
        ' The new-row placeholder is skipped, and FormattedValue gives the text as shown, so 9300
        ' reads "9,300". An empty cell leaves an empty piece, so a blank middle of three reads
        ' "a;;b".
        Return String.Join(" | ", g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(";", cols.Select(Function(c) r.Cells(c).FormattedValue))))
    End Function

    ''' <summary>
    ''' Opens each Analyze screen from the main window with outlet 101 chosen and then checks that
    ''' each expected form is open. Assert.Contains checks presence only, so two menu items that
    ''' open the same form type both pass.
    ''' </summary>
    <Fact>
    Public Sub EachAnalyzeMenuItemOpensItsScreen()
        Using w As New DORVANEXBrowser()
            w.LoadMarket()
            ' The index of "101" in OUTL_ID is used as the combo's index, so the test relies on
            ' that array lining up with the combo's items.
            w.ComboIconOUTL.SelectedIndex = Array.IndexOf(w.OUTL_ID, "101")
            Dialogs.Answer(Sub()
                               For Each item In {"MarketReview", "OutletReview", "MarketSummary", "QuadAnalysis", "QuadAnalysisByTM", "QuadByBrand", "VariableDetailByBrand", "BubbleChart", "Trend"}
                                   Handler(w, item & "ToolStripMenuItem_Click")
                               Next
                           End Sub)
            Dim opened = Application.OpenForms.Cast(Of Form).Select(Function(o) o.GetType().Name).ToList()
            For Each screen In {"frmTreeView", "Entor_Gen", "frmQuad1", "frmQuadTM", "frmQuadAllBrands", "Frm_FAC_MERCH", "FormSyncfusion", "frmTrend"}
                Assert.Contains(screen, opened)
            Next
            Assert.Contains("EDS: 101", Application.OpenForms.OfType(Of Entor_Gen).Single().Text)
            Dim ta = Application.OpenForms.OfType(Of Entor_Gen).Single()
            ' Column 1 with row -1 makes this a left click on the header cell of column 1.
            Dim click = New DataGridViewCellMouseEventArgs(1, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Handler(ta, "DataGridView1_ColumnHeaderMouseClick", click) ' General view: Vol Actual (10) before the scores.
            Assert.Equal(",Residential Support", ta.DataGridView1.Columns(10).ToolTipText & "," & ta.DataGridView1.Columns(11).ToolTipText)
            ' The price view of the convenience-store product: the self-service Super column is grade 2.
            BD.QueryUpdate("UPDATE OUTL SET GAS_Self_GRD2_PRICE=9300 WHERE OUTL_ID=103")
            ta.Entornos.SelectedIndex = 3
            ta.Producto.SelectedIndex = 2
            ' The price is restored right after the two selections, so the 9,300 checked below
            ' must have been read while the selections changed, and later tests see 0 again.
            BD.QueryUpdate("UPDATE OUTL SET GAS_Self_GRD2_PRICE=0 WHERE OUTL_ID=103")
            ' 103 and 104 tie on the price score, so their order is the database's; the averages row stays last.
            Assert.Contains(Grid(ta, "DataGridView1", "STORE ID", "Super AS"), {"103;9,300 | 104; | ;9,300", "104; | 103;9,300 | ;9,300"})
            ' A header click sorts (the averages row first by id) and repaints the view shown, against the averages row.
            ta.DataGridView1.Sort(ta.DataGridView1.Columns("STORE ID"), ComponentModel.ListSortDirection.Ascending)
            Handler(ta, "DataGridView1_ColumnHeaderMouseClick", click)
            ' After the sort, Row numbers the outlets 1 and 2 and is blank for the averages row.
            ' The averages row shows 9,300, the same as 103, while 104's cell is empty.
            Assert.Equal(";;9,300 | 1;103;9,300 | 2;104;", Grid(ta, "DataGridView1", "Row", "STORE ID", "Super AS"))
            Assert.Equal(Color.Black, ta.DataGridView1.Item("Super AS", 1).Style.ForeColor)
            Assert.Equal("", ta.DataGridView1.Columns(10).ToolTipText)
            ' The tree view opened last ends its grid with the MARKET row, after the brands.
            Assert.Equal("MARKET", Application.OpenForms.OfType(Of frmTreeView).Last().DataGridView1.Rows.Cast(Of DataGridViewRow).Last().Cells(0).Value)

            Dim dataVisualization As Boolean ' Shown modal: closed once it is seen.
            ' The handler shows the form modally and does not return until the form is closed.
            ' This is a Windows Forms timer, since it has Tick, and it ticks through the modal
            ' loop's messages on this thread to close the form, so without it the test would never
            ' finish.
            Using t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       For Each o In Application.OpenForms.OfType(Of Form1DataVisualization).ToList()
                                           dataVisualization = True
                                           o.Close()
                                       Next
                                   End Sub
                t.Start()
                Handler(w, "DataVisualizationToolStripMenuItem_Click")
            End Using
            Assert.True(dataVisualization)
        End Using
    End Sub

    ''' <summary>
    ''' Checks the quad chart: each brand is a curve of (LOC_VOL, CALC_VOL) points, and the two
    ''' average lines at 29,317 run from 0 through half to twice the largest value on their axis.
    ''' With 48,100, that gives 24,050 and 96,200; with 43,700, 21,850 and 87,400. The X axis ends
    ''' at 58,633, twice the average 175,900 / 6 = 29,316.7.
    ''' </summary>
    <Fact>
    Public Sub QuadAnalysisPlotsEachBrandAgainstTheAverageLinesAndAClickCentresTheMap()
        Dim f As New frmQuad1
        f.Show()
        Dim brands = Ctl(Of CheckedListBox)(f, "CheckedListBox1")
        Assert.Equal({"ALFA"}, brands.CheckedItems.Cast(Of String)) ' The client's brand.
        Handler(f, "Button1_Click_1") ' Select all
        Handler(f, "Button1_Click")
        Dim pane = Ctl(Of ZedGraphControl)(f, "zg1").GraphPane
        Assert.Equal("48100,43700 32000,29100 29700,27000", Points(pane.CurveList("ALFA")))
        Assert.Equal("22200,20200", Points(pane.CurveList("CIMA")))
        Assert.Equal("0,29317 24050,29317 96200,29317", Points(pane.CurveList("Avg Loc Vol- 29,317")))
        Assert.Equal("29317,0 29317,21850 29317,87400", Points(pane.CurveList("Avg Actual Vol- 29,317")))
        Assert.Equal(58633, Math.Round(pane.XAxis.Scale.Max))

        ' GeneralTransform turns ALFA's first point into pane pixels, so the built click falls on
        ' it. The map centre is then read from the last call recorded on the MapBrowser document.
        Dim pt = pane.GeneralTransform(48100, 43700, CoordType.AxisXYScale)
        Handler(f, "zedGraphControl2_MouseClick", New MouseEventArgs(MouseButtons.Left, 1, CInt(pt.X), CInt(pt.Y), 0))
        Dim centre = Utilities2.webBrowser.Document.Calls.Last()
        Assert.Equal("CenterMap", centre.Key)
        Assert.Equal({4.6512, -74.0583}, centre.Value.Select(Function(v) Math.Round(CDbl(v), 4)))
    End Sub

    <Fact>
    Public Sub MarketReviewTreeListsTheBrandsAndOutletsOfTheMarketOrOfAnAreaAndSumsThemUp()
        Dim f As New frmTreeView
        f.Show()
        Dim root = Ctl(Of TreeView)(f, "TreeView1").Nodes(0)
        Dim market = {"MARKET", "ALFA", "BRAVO", "CIMA"} ' Then the brands of other tests' outlets, if any.
        Assert.Equal(market, root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).Where(Function(t) market.Contains(t)))
        ' Assert.Subset requires the second set to lie within the first, so the three outlets must
        ' all be among ALFA's nodes, and other tests' ALFA outlets may also be there.
        Assert.Subset(root.Nodes("ALFA").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToHashSet(), New HashSet(Of String)({"101/ALFA Centro", "102/ALFA Norte", "103/ALFA Parque"}))

        Dim area As New frmTreeView
        area.ini_(1)
        area.Show()
        area.Market_Summary()
        root = Ctl(Of TreeView)(area, "TreeView1").Nodes(0)
        Assert.Equal("Centro", root.Text)
        Assert.Equal("101/ALFA Centro 103/ALFA Parque", String.Join(" ", root.Nodes("ALFA").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text)))
        ' MARKET's 35,750 is the mean of the two brand averages, (33,500 + 38,000) / 2, and not
        ' the mean of the three outlets, which would be 35,000.
        Assert.Equal("ALFA;2;33500 | BRAVO;1;38000 | MARKET;3;35750", Grid(area, "DataGridView1", "Brand", "G # EDS", "G Vol Avg"))
    End Sub

    <Fact>
    Public Sub QuadAnalysisByTMDrawsEachBrandOfTheTMsDealerAndCompanyOutlets()
        BD.QueryInsert("INSERT INTO LK (LK_GRP_NAME, BASE_CODE, CODE_NAME, English) VALUES ('JEFE_ZONA', 2, 'Zona Norte', 'Zona Norte')")
        ' Both outlets are placed under area 2, the Zona Norte row just added, and Dispose removes
        ' both them and that row.
        BD.QueryInsert("INSERT INTO OUTL (OUTL_ID, OUTL_NAME, P1_BR_NAME, TYPE_OF_OPERATION, P1_OFFR_ANS, JEFE_ZONA_ID) VALUES (9007,'Site 9007','DELTA',1,1,2),(9008,'Site 9008','ECO',2,1,2)")
        AddVVSR(9007, "DELTA", 40000, 34100, 5)
        AddVVSR(9008, "ECO", 20000, 18000, 5)
        Dim f As New frmQuadTM
        f.Show()
        Dim pane = Ctl(Of ZedGraphControl)(f, "zg1").GraphPane
        ' Several curves share a label, so this gathers every curve with the given label as its
        ' Points text and sorts them, which makes the checks independent of drawing order.
        Dim curves = Function(label As String) pane.CurveList.Where(Function(c) c.Label.Text = label).Select(Function(c) Points(c)).OrderBy(Function(p) p)
        ' Cleared here so the final Assert.Empty sees only dialogs raised by the two redraws
        ' below.
        Dialogs.Shown.Clear()
        Dialogs.Answer(Sub() Handler(f, "Button1_Click")) ' Zona Centro
        Assert.Equal({"48100,43700 32000,29100"}, curves(" Dealer Blue"))
        Assert.Equal({"22200,20200", "29700,27000", "39700,36100 21800,19800"}, curves("Company - Black")) ' CIMA, ALFA, BRAVO
        Ctl(Of ComboBox)(f, "cboTM").SelectedIndex = 1 ' Zona Norte: two dealer brands, no company outlet.
        Dialogs.Answer(Sub() Handler(f, "Button1_Click"))
        Assert.Equal({"20000,18000", "40000,34100"}, curves(" Dealer Blue"))
        Assert.Empty(curves("Company - Black"))
        ' Chr(176) is the degree sign, so a curve labelled "45°" must be on the pane.
        Assert.Contains("45" & Chr(176), pane.CurveList.Select(Function(c) c.Label.Text))
        Assert.Empty(Dialogs.Shown)
    End Sub

    <Fact>
    Public Sub QuadByBrandGroupsTheBrandsOfEachQuadrantAndAButtonListsItsOutlets()
        ' With these two rows the CALC_VOL average becomes (175,900 + 34,100 + 30,000) / 8 =
        ' 30,000.
        AddVVSR(9001, "ALFA", 40000, 34100, 5)
        AddVVSR(9002, "ALFA", 30000, 30000, 5) ' On the new average, 30,000: the bounds are strict, so in no quadrant.
        Dim f As New frmQuadAllBrands
        f.Show()
        Dim products = Ctl(Of ComboBox)(f, "cboProducts")
        products.SelectedIndex = 1 ' The user picks a product: gas, after diesel.
        products.SelectedIndex = 0
        Assert.Equal("", Grid(f, "DataGridView1"))
        ' Each quadrant row gives a brand's outlet count there and the sum of their CALC_VOL.
        ' ALFA's 77,800 is 101's 43,700 plus 9001's 34,100, and BRAVO's single outlet there is 50%
        ' of its two.
        Assert.Equal("ALFA;2;66.7;77,800;78 | BRAVO;1;50;36,100;64.6", Grid(f, "DataGridView2"))
        Assert.Equal(3, Ctl(Of DataGridView)(f, "DataGridView3").RowCount)
        Assert.Equal("ALFA;1;33.3;29,100;29.2", Grid(f, "DataGridView4"))
        Handler(f, "Button2_Click")
        Dim list = Application.OpenForms.OfType(Of frmQuadList).Single()
        Assert.Equal("High Potencial / High Performance", list.Text)
        ' The ids are formatted as numbers, so 9001 shows as "9,001".
        Assert.Equal("101 | 9,001 | 104", Grid(list, "DataGridView1", "OUTL_ID"))
    End Sub

    <Fact>
    Public Sub VariableDetailByBrandAveragesTheScoresAndVariablesOfEachBrandAndTheMarket()
        Dim f As New Frm_FAC_MERCH
        f.Show()
        ' MARKET averages over the six outlets, not over the three brands. Var Fac is (59 × 3 +
        ' 57.5 × 2 + 55) / 6 = 57.8, where the mean of the brands would give 57.2, and Vol Actual
        ' is 175,900 / 6 = 29,317.
        Assert.Equal("ALFA;3;33,267;59;4;4;3.7 | BRAVO;2;27,950;57.5;4.5;3.5;3.5 | CIMA;1;20,200;55;3;5;3 | MARKET;6;29,317;57.8;4;4;3.5",
                     Grid(f, "DataGridView1", "Brand", "# EDS", "Vol Actual", "Var Fac", "Acc", "Apa", "Vis"))
        Ctl(Of ComboBox)(f, "Variables").SelectedIndex = 1
        Assert.Equal("10 | 10 | 10 | 10", Grid(f, "DataGridView1", "Var P Comer"))
    End Sub

    <Fact>
    Public Sub DataVisualizationGivesTheChartPumasBubblesAndTheAverageLines()
        AddVVSR(9003, "PUMA", 45000, 40000, 60)
        AddVVSR(9004, "PUMA", 9000, 8100, 30) ' Average CALC_VOL now 28,000.
        Dim f As New Form1DataVisualization
        f.Show()
        Dim chart = f.Controls.OfType(Of MSChart.Chart).Single()
        ' Each bubble holds LOC_VOL as x, then CALC_VOL and Fac_SCR as y values, with the outlet
        ' id as its Tag.
        Assert.Equal("45000,40000,60,9003 9000,8100,30,9004", String.Join(" ", chart.Series(0).Points.Select(Function(p) p.XValue & "," & String.Join(",", p.YValues) & "," & p.Tag)))
        Assert.Equal("9003 / Site 9003", chart.Series(0).Points(0).Label)
        ' Both average lines stop at 48,100, outlet 101's LOC_VOL and the largest in the market.
        Assert.Equal("28000,0 28000,28000 28000,48100", String.Join(" ", chart.Series("Vert_line").Points.Select(Function(p) p.XValue & "," & p.YValues(0))))
        Assert.Equal("0,28000 28000,28000 48100,28000", String.Join(" ", chart.Series("Horiz_line").Points.Select(Function(p) p.XValue & "," & p.YValues(0))))
    End Sub

    <Fact>
    Public Sub BubbleChartGivesTheChartTheBrandsCompanyAndDealerBubblesAndAClickOpensThePointsPhotos()
        Dim f As New FormSyncfusion
        f.Show()
        Assert.Equal("ALFA", Ctl(Of ComboBox)(f, "cboBrand").Text)
        Handler(f, "Button1_Click")
        Dim chart = Ctl(Of ChartControl)(f, "ChartControl1")
        Dim pts = Function(s As String) String.Join(" ", chart.Series(s).Points.Select(Function(p) p.X & "," & String.Join(",", p.YValues)))
        Assert.Equal("48100,43700,53 32000,29100,62", pts("Company"))
        Assert.Equal("29700,27000,62", pts("Dealer"))
        ' The average line stands at x = 29,317 and rises from 0 through that value to 43,700,
        ' outlet 101's CALC_VOL and the highest of the brand.
        Assert.Equal("29317,0 29317,29317 29317,43700", pts("LOC_VOL_AVG"))
        Assert.Equal("101", chart.Series("Company").Styles(0).Text)
        Ctl(Of ComboBox)(f, "cboProducts").SelectedIndex = 3 ' Gas 7 DSl, after the three modeled products: 1 and 2 summed after closure.
        Handler(f, "Button1_Click")
        Assert.Equal("65300,57000,79 41600,39000,88", pts("Company"))
        Assert.Equal("37500,0 37500,37500 37500,57000", pts("LOC_VOL_AVG"))

        Ctl(Of ComboBox)(f, "cboAction").SelectedIndex = 2 ' Picture
        ' The region is built by hand, not found by a click on the drawing, so it names series 1,
        ' point 0 directly. The test then expects nSubjectNum to be 103.
        Dim region As New ChartRegion With {.SeriesIndex = 1, .PointIndex = 0}
        Handler(f, "ChartControl1_ChartRegionClick", New ChartRegionMouseEventArgs(region, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Single(Application.OpenForms.OfType(Of frmPhotos))
        Assert.Equal(103, nSubjectNum)
    End Sub

    <Fact>
    Public Sub TrendDrawsEachBrandsSalesOverTheYears()
        BD.QueryInsert("INSERT INTO OUTL (OUTL_ID, OUTL_NAME, P1_BR_NAME, SALES_TWO_YEARS_AGO, SALES_LAST_YEAR, P1_VOL) VALUES (9005,'T1','TRENDY',1000,1500,2000),(9006,'T2','TRENDY',500,700,900)")
        Dim f As New frmTrend
        f.Show()
        Dim pane = Ctl(Of ZedGraphControl)(f, "zg1").GraphPane
        ' Each year sums TRENDY's two outlets: 1,000 + 500 = 1,500, then 1,500 + 700 = 2,200, then
        ' the current 2,000 + 900 = 2,900.
        Assert.Equal("1,1500 2,2200 3,2900", Points(pane.CurveList("TRENDY")))
        ' c(2) is each curve's third point, its current-year total, so every curve on the pane
        ' must have at least three points.
        Dim current = pane.CurveList.Select(Function(c) c(2).Y).ToList() ' Largest current volume first.
        Assert.Equal(current.OrderByDescending(Function(v) v), current)
    End Sub
End Class
