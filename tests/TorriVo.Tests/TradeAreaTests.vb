Imports System.Reflection

''' <summary>
''' Trade areas, themes and price zones: the main window's TA, Themes, Traffic and Price Zones
''' controls and the forms they open, on outlets 940xx and areas 94xx of the tests' own, read back
''' from the database, the forms' grids and the map stand-in's recorded calls.
''' </summary>
Public Class TradeAreaTests
    Implements IDisposable

    ''' <summary>
    ''' The main window every test drives; Dispose keeps it open until all other forms are closed,
    ''' and only then disposes it.
    ''' </summary>
    Private ReadOnly f As DORVANEXBrowser
    ''' <summary>
    ''' Tests that change a setting through S set it back themselves, as with TA_report3 and
    ''' TA_report4 below.
    ''' </summary>
    Private ReadOnly S As TorriVo.My.MySettings = TorriVo.My.MySettings.Default

    ''' <summary>
    ''' Runs before each test, so every test starts from the same three outlets and area 9401, even
    ''' after a test has deleted or rewritten them.
    ''' </summary>
    Public Sub New()
        ApplicationName = "TorriVo TradeAreaTests"
        f = New DORVANEXBrowser()
        For Each t In {"OUTL where OUTL_ID>94000 and OUTL_ID<95000", "D where DMD_ID between 9400 and 9499 or DMD_ID>94000 and DMD_ID<95000",
                       "AREAS where AREA_ID", "AREAS_OUTL where AREA_ID", "AREAS_COORDINATES where Area_ID"}
            ' Only clauses that end in ID get the range added: "AREAS where AREA_ID" becomes
            ' "delete from AREAS where AREA_ID between 9400 and 9499", while the OUTL and D
            ' clauses already end in a bound and run as written.
            BD.QueryDelete("delete from " & t & If(t.EndsWith("ID"), " between 9400 and 9499", ""))
        Next
        ' Three outlets of two brands near 47.1 N 13.4 E; area 9401 holds the first two.
        BD.QueryInsert("insert into OUTL (OUTL_ID, OUTL_NAME, P1_BR_NAME, LATY_NUM, LONX_NUM, P1_VOL, P2_VOL, SUB_MKTS_NUM, TYPE_OF_OPERATION) values " &
                       "(94001,'TA One','TAX',47.1,13.4,100,10,94,1), (94002,'TA Two','TAY',47.101,13.401,300,30,94,1), (94003,'TA Three','TAX',47.2,13.5,600,60,95,1)")
        ' The name and colour here come back in each END_ZONES call for 9401, as {9401, "TA test
        ' area", "#112233"}.
        BD.QueryInsert("insert into AREAS (ID, AREA_ID, OUTL_ID, Deletable, Color, Area_Name) values (9401, 9401, 0, 1, '#112233', 'TA test area')")
        ' The map gets these vertices in SeqNum order: the edit load's last ZONES call and the
        ' boundary's lat column both depend on it.
        BD.QueryInsert("insert into AREAS_COORDINATES (Area_ID, SeqNum, Lat, Lon) values (9401,0,47.09,13.39), (9401,1,47.11,13.39), (9401,2,47.11,13.41)")
        ' Only 94001 and 94002 belong to the area, so area summaries list those two and leave out
        ' 94003.
        BD.QueryInsert("insert into AREAS_OUTL (AREA_ID, OUTL_ID) values (9401,94001), (9401,94002)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The open forms are copied to a list first, so closing one does not change the collection
        ' being walked.
        For Each o As Form In Application.OpenForms.Cast(Of Form).ToList()
            If o IsNot f Then o.Close()
        Next
        f.Dispose()
    End Sub

    Private Shared Function Calls(name As String) As List(Of Object())
        ' Returns the argument arrays of every recorded call with that name, in the order
        ' recorded; tests use Last for the latest call and Single to require exactly one.
        Return Utilities2.webBrowser.Document.Calls.Where(Function(c) c.Key = name).Select(Function(c) c.Value).ToList()
    End Function

    ''' <summary>Runs a private event handler as its control would.</summary>
    Private Shared Sub Handler(target As Object, name As String)
        ' The form itself is passed as the sender. An unknown name leaves GetMethod with Nothing
        ' and fails on Invoke, and an exception inside the handler arrives wrapped in a
        ' TargetInvocationException.
        target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {target, EventArgs.Empty})
    End Sub

    Private Shared Function Open(Of T As Form)() As T
        ' Takes the last open form of the type and throws when none is open, so a form that never
        ' opened fails the test here.
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    Private Shared Function Col(g As DataGridView, name As String) As IEnumerable(Of Object)
        ' Reads the grid's bound DataTable, not its displayed cells, so the values come back in
        ' table row order as boxed objects.
        Return CType(g.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r(name))
    End Function

    ''' <summary>What the window's Load does past the licence check: the market and its outlets.</summary>
    Private Sub Loaded()
        ' The folder is created if missing, and its path gets a trailing separator before the
        ' market loads.
        Logos_Dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "torrivo-logos")).FullName & IO.Path.DirectorySeparatorChar
        f.LoadMarket()
    End Sub

    Private Sub LoadSingleArea(submarket As String, area As String, edit As Boolean)
        ' The menu click opens frmLoadPolygonos, and the second lambda fills it in. An empty
        ' submarket or area leaves that combo unchanged, and chbEdit chooses a load for editing
        ' before Button1_Click runs.
        Dialogs.WhenOpen(Of frmLoadPolygonos)(Sub() Handler(f, "SingleAreaToolStripMenuItem_Click"), Sub(o)
            If submarket <> "" Then o.cboSubmarket.SelectedValue = submarket
            If area <> "" Then o.cboArea.SelectedValue = area
            o.chbEdit.Checked = edit
            Handler(o, "Button1_Click")
        End Sub)
    End Sub

    <Fact>
    Public Sub SingleAreaLoadsASubmarketAnAreaOrItsPolygonForEditing()
        Loaded()
        ' Submarket 94 matches 94001 and 94002; 94003 is in submarket 95.
        LoadSingleArea("94", "", False)
        Assert.Equal({94001, 94002}, Col(Open(Of frmSubmarketSummary1).DataGridView1, "ID"))

        ' With both report settings at 1, the area load also opens frmTreeView and frmQuad1. They
        ' are reset before the asserts, so a throwing load would leave them at 1.
        S.TA_report3 = 1
        S.TA_report4 = 1
        LoadSingleArea("", "9401", False)
        S.TA_report3 = 0
        S.TA_report4 = 0
        Assert.Equal({9401, "TA test area", "#112233"}, Calls("END_ZONES").Last())
        Assert.Equal({94001, 94002}, Col(Open(Of frmTASummary).DataGridView1, "ID"))
        Assert.Single(Application.OpenForms.OfType(Of frmTreeView))
        Assert.Single(Application.OpenForms.OfType(Of frmQuad1))

        ' In edit mode the vertices are sent as {SeqNum, Lon, Lat, Nothing}, longitude before
        ' latitude. The last one is SeqNum 2 at 13.41, 47.11, and a single END_ZONES_EDIT closes
        ' the polygon.
        LoadSingleArea("", "9401", True)
        Assert.Equal({2, 13.41, 47.11, Nothing}, Calls("ZONES").Last())
        Assert.Single(Calls("END_ZONES_EDIT"))
        ' Editing makes the save menu item available.
        Assert.True(f.tsmSavePlotPoly.Available)
    End Sub

    <Fact>
    Public Sub MultipleAreasDrawsTheCheckedAreasAndSummarisesTheirOutlets()
        Handler(f, "MultipleAreasToolStripMenuItem_Click")
        Dim l = Open(Of frmLoadSeveralPolygones)()
        ' IndexOf gives -1 for a name not in the list, and SetItemChecked then throws.
        l.CheckedListBox1.SetItemChecked(l.CheckedListBox1.Items.IndexOf("TA test area"), True)
        Handler(l, "Button1_Click")
        ' The checked area ids are kept as a string.
        Assert.Equal("9401", AREAS_ID_MULTIPLES)
        ' Without editing, the first vertex goes as three values, {0, 13.39, 47.09}, with no
        ' trailing Nothing.
        Assert.Equal({0, 13.39, 47.09}, Calls("ZONES")(0))
        Assert.Equal({9401, "TA test area", "#112233"}, Calls("END_ZONES").Single())
        ' Both outlets, and the brands' shares of their volume (300 and 100).
        Dim sum = Open(Of frmTASummary)()
        Assert.Equal({94001, 94002}, Col(sum.DataGridView1, "ID"))
        ' Only outlets in the area count: TAY 300 and TAX 100 make 400, so 75 and 25. The larger
        ' share is listed first, and 94003's 600 is left out.
        Assert.Equal({"TAY", "TAX"}, Col(sum.DataGridView2, "Brand"))
        Assert.Equal({75.0, 25.0}, Col(sum.DataGridView2, "Share %"))
    End Sub

    <Fact>
    Public Sub ADrawnAreaIsSavedWithTheVerticesAndOutletsTheMapSendsBack()
        ' Checking the box sends PlotPoly with 1.
        f.cbPlotPoly.Checked = True
        Assert.Equal({1}, Calls("PlotPoly").Single())
        Dialogs.WhenOpen(Of frmSavePolygonos)(Sub() Handler(f, "tsmSavePlotPoly_Click"), Sub(o)
            o.txtName.Text = "TA saved"
            Handler(o, "Button1_Click")
        End Sub)
        ' The new area's id is found by name; Rows(0) throws if nothing was saved.
        Dim id As Integer = BD.QueryView("select AREA_ID from AREAS where Area_Name='TA saved'").Rows(0)(0)
        ' Saving asks the map for the polygon with SavePoly(id, Nothing) and unchecks plotting.
        Assert.Equal({id, Nothing}, Calls("SavePoly").Single())
        Assert.False(f.cbPlotPoly.Checked)
        ' The map's answer: the polygon's vertices in order and the outlets inside it.
        f.SavePolygone(47.1, 13.4, id)
        f.SavePolygone(47.2, 13.5, id)
        ' The outlet id arrives as a string and is stored as AREAS_OUTL.OUTL_ID.
        f.SaveMarkerInPolygone("94001", id)
        Assert.Equal(1L, BD.QueryView("select count(*) from AREAS_COORDINATES where Area_ID=" & id & " and SeqNum=1 and Lat>47.15").Rows(0)(0))
        Assert.Equal(94001, BD.QueryView("select OUTL_ID from AREAS_OUTL where AREA_ID=" & id).Rows(0)(0))
        BD.QueryDelete("delete from AREAS where AREA_ID=" & id)

        ' An area loaded for editing is saved again under its own id, its old polygon gone.
        Edit_Poly = True
        AREAS_ID = 9401
        Dim e As New frmSavePolygonos
        e.Show()
        Assert.Equal("TA test area", e.txtName.Text)
        Handler(e, "Button1_Click")
        Assert.Equal(0L, BD.QueryView("select count(*) from AREAS_COORDINATES where Area_ID=9401").Rows(0)(0))
        Assert.Equal({9401, Nothing}, Calls("SavePoly").Last())
        Assert.False(Edit_Poly)
    End Sub

    <Fact>
    Public Sub TheIsochroneModeSummarisesTheOutletsTheMapFindsInIt()
        Handler(f, "tsmIsochrone_Click")
        ' Turning the mode on sends 1 together with the driving setting.
        Assert.Equal({1, S.SettingIsoDriving}, Calls("Isochrone_on_off").Single())
        ' With ActiveProduct at 2, the Vol column shows P2_VOL: 30 for 94002 and 60 for 94003. The
        ' where text keeps the trailing " or " that the map sends.
        ActiveProduct = 2
        f.IsoSelected("OUTL_ID=94002 or OUTL_ID=94003 or ")
        ActiveProduct = 1
        Assert.Equal({30.0, 60.0}, Col(Open(Of frmIsoSelected).DataGridView1, "Vol"))
    End Sub

    <Fact>
    Public Sub TASettingsPerimetersClearAndSelection()
        ' The dialog is closed inside the callback, after Button1_Click has saved distance 2.5 and
        ' curve index 2.
        Dialogs.WhenOpen(Of Settings)(Sub() Handler(f, "tsmSetPerimeter_Click"), Sub(o)
            o.TA_DIST.Value = 2.5D
            o.TA_CURVE.SelectedIndex = 2
            Handler(o, "Button1_Click")
            o.Close()
        End Sub)
        ' Only the first SETTINGS row is compared.
        Assert.Equal({2.5, 2}, BD.QueryView("select Dist, Curve from SETTINGS").Rows(0).ItemArray)

        ' PTAs: a circle of that distance around each outlet shown.
        Loaded()
        f.chbPTA.Checked = True
        Assert.Equal(f.Num_Outl, Calls("perimeterCircle").Count)
        Assert.Contains({47.1, 13.4, 2.5F, S.TA_Color}, Calls("perimeterCircle"))
        ' Clearing unchecks the PTA box and sends one clearZONES.
        Handler(f, "ClearTAToolStripMenuItem_Click")
        Assert.False(f.chbPTA.Checked)
        Assert.Single(Calls("clearZONES"))

        ' The where text comes in the map's form, ending in " or ".
        f.TASelected("OUTL_ID=94001 or ")
        Assert.Equal({94001}, Col(Open(Of frmTASummary).DataGridView1, "ID"))
    End Sub

    <Fact>
    Public Sub TheTradeAreaOfAnOutletIsTheDemandWithinTheDistance()
        ' About 0.5 and 4 miles from outlet 94001.
        BD.QueryInsert("insert into D (DMD_ID, LATY_NUM, LONX_NUM) values (94001, 47.107, 13.4), (94002, 47.158, 13.4)")
        ' The distance setting is a string. At 1 it takes demand point 94001 and leaves out 94002.
        S.TA_Distancia = "1"
        f.OUTL_Run_Action(94001, "T.A.")
        ' Only ids of 94000 and above are compared, so other demand rows in range of the outlet do
        ' not matter.
        Assert.Equal({94001}, Col(Open(Of FrmTradeArea).DataGridView1, "ID").Where(Function(i) i >= 94000))
    End Sub

    <Fact>
    Public Sub DemandAndOutletThemesColourTheMapByClass()
        ' Income 8 (band 2) at 2000 households per unit (density 1); income 3 (band 0) at 5000 (density 2).
        BD.QueryInsert("insert into D (DMD_ID, MED_HH_INC_AMT, HSEHLD_CNT, AREA) values (9410, 8, 2000, 1), (9411, 3, 5000, 1)")
        ' Each area is tied to its demand row through DMD_AREA_ID; 9411 has a single vertex.
        BD.QueryInsert("insert into AREAS (AREA_ID, DMD_AREA_ID, Area_Name) values (9410, 9410, 'TA d1'), (9411, 9411, 'TA d2')")
        BD.QueryInsert("insert into AREAS_COORDINATES (Area_ID, SeqNum, Lat, Lon) values (9410,0,1,1), (9410,1,1,2), (9411,0,2,2)")
        ' The colouring pass is run inside Dialogs.Answer and writes one colour per area into
        ' AREAS.Color.
        Dialogs.Answer(Sub() Handler(f, "ColorDmdAREASToolStripMenuItem_Click"))
        Assert.Equal({"80F7F79A", "CC808080"}, BD.QueryView("select Color from AREAS where AREA_ID>=9410 order by AREA_ID").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        Handler(f, "IncomeToolStripMenuItem2_Click")
        Assert.Contains({9410, "TA d1", "80F7F79A"}, Calls("END_ZONES"))
        Handler(f, "HHDensityToolStripMenuItem1_Click")
        ' Per area, the density colours keep the same first two characters as the stored colour:
        ' 80 for 9410 and CC for 9411.
        Assert.Contains({9410, "TA d1", "800000ff"}, Calls("END_ZONES"))
        Assert.Contains({9411, "TA d2", "CC0000ff"}, Calls("END_ZONES"))
        Assert.Equal("HH Density", Open(Of frmThematic).Text)

        ' The outlet of the highest volume gets the top class.
        Handler(f, "ActualVolToolStripMenuItem_Click")
        ' The highest P1_VOL is looked up across all of OUTL, not only the test outlets.
        Assert.Contains({BD.QueryView("select OUTL_ID from OUTL order by P1_VOL desc limit 1").Rows(0)(0), "#FF0000"}, Calls("setMarkerColor"))
        ' Any form that opens is handed to the callback; forms without a text box are skipped, so
        ' only the prompt gets 0.3 and its AcceptButton.
        Dialogs.WhenOpen(Of Form)(Sub() Handler(f, "SetOpacityToolStripMenuItem_Click"), Sub(o)
            If Not o.Controls.OfType(Of TextBox).Any() Then Exit Sub
            o.Controls.OfType(Of TextBox).Single().Text = "0.3"
            o.AcceptButton.PerformClick()
        End Sub)
        Assert.Equal({0.3}, Calls("setOpacity").Single())
        ' Clearing the theme closes frmThematic.
        Handler(f, "ClearToolStripMenuItem1_Click")
        Assert.Empty(Application.OpenForms.OfType(Of frmThematic))
    End Sub

    <Fact>
    Public Sub KmlAndImageLayersAreLaidOverTheMap()
        Dim dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "torrivo-kml")).FullName
        ' Of the two files, only the .kml one is listed.
        IO.File.WriteAllText(IO.Path.Combine(dir, "roads.kml"), "")
        IO.File.WriteAllText(IO.Path.Combine(dir, "notes.txt"), "")
        BD.QueryUpdate("update SETTINGS set KML_DIR='" & dir.Replace("\", "\\") & "'")
        Handler(f, "LAyersToolStripMenuItem_Click")
        Dim k = Open(Of frmKMLlayers1)()
        Assert.Equal({"roads.kml"}, k.CheckedListBox1.Items.Cast(Of String))
        k.CheckedListBox1.SetItemChecked(0, True)
        Handler(k, "Button1_Click")
        Assert.Equal(New Object() {IO.Path.Combine(dir, "roads.kml")}, Calls("LoadKML").Single())
        ' KML_DIR is emptied only if the asserts above pass.
        BD.QueryUpdate("update SETTINGS set KML_DIR=''")

        ' Any earlier row of this name is removed first, so the list holds just one.
        BD.QueryDelete("delete from PicturesOverlay where Name='TA pic'")
        BD.QueryInsert("insert into PicturesOverlay (Name, url, SW_laty_num, SW_lonx_num, NE_laty_num, NE_lonx_num) values ('TA pic', 'p.jpg', 1, 2, 3, 4)")
        Handler(f, "tsmImageLayers_Click")
        Dim p = Open(Of frmPICTURElayers)()
        ' The name is added to ListBox2 by hand, and Button1_Click loads what that list holds.
        ' LoadJPG gets the SW corner, then the NE corner, as doubles, then the url.
        p.ListBox2.Items.Add("TA pic")
        Handler(p, "Button1_Click")
        Assert.Equal({1.0, 2.0, 3.0, 4.0, "p.jpg", Nothing}, Calls("LoadJPG").Single())
    End Sub

    <Fact>
    Public Sub TrafficFlowsAndCountsAreDrawnMovedAndEdited()
        BD.QueryDelete("delete from FLUJOS where TrafficID between 94000 and 94999")
        BD.QueryDelete("delete from FLUJOS_COORDINATES where Traffic_ID between 94000 and 94999")
        ' TYPE_OF_COUNT is left with one entry, Manual, with base code 0.
        BD.QueryDelete("delete from LK where LK_GRP_NAME='TYPE_OF_COUNT'")
        BD.QueryInsert("insert into LK (LK_GRP_NAME, BASE_CODE, CODE_NAME, English) values ('TYPE_OF_COUNT', 0, 'Manual', 'Manual')")
        ' 2000 is on a boundary and goes to the lower class; 94003 has no line.
        BD.QueryInsert("insert into FLUJOS (TrafficID, DIESEL_TRAFFIC, StreetName) values (94001, 2000, 'TA st'), (94002, 2000.5, 'TA st'), (94003, 2500, 'TA st')")
        BD.QueryInsert("insert into FLUJOS_COORDINATES (Traffic_ID, SeqNum, lat, lon) values (94001,0,1,1), (94001,1,1,2), (94002,0,2,2)")
        ' ActiveProduct is 2 only while the flows are drawn.
        ActiveProduct = 2
        Handler(f, "ShowToolStripMenuItem1_Click")
        ActiveProduct = 1
        Assert.Contains({"#00FFFF", Nothing}, Calls("END_POLY_NEW_FLUJOS"))
        Assert.Contains({"#01DF01", Nothing}, Calls("END_POLY_NEW_FLUJOS"))
        ' Counts flows that have a line and match the condition. 2000 falls in "between 1000 and
        ' 2000", 2000.5 in the upper band, and 94003 is never counted.
        Dim n = Function(cond As String) BD.QueryView("select count(*) from FLUJOS where TrafficID in (select Traffic_ID from FLUJOS_COORDINATES) and " & cond).Rows(0)(0)
        Dim legend = Open(Of frmThematicFlujos)().lvLegend.Items
        ' The legend items at index 1 and 2 are the 1000 to 2000 and 2000 to 3000 bands, each with
        ' its count in brackets.
        Assert.Equal("1000 - 2000  (" & n("DIESEL_TRAFFIC between 1000 and 2000") & ")", legend(1).Text)
        Assert.Equal("2000 - 3000  (" & n("DIESEL_TRAFFIC>2000 and DIESEL_TRAFFIC<=3000") & ")", legend(2).Text)

        ' The counts as markers: read once, then only shown or hidden; dragged ones are saved.
        f.chbTraffic.Checked = True
        f.chbTraffic.Checked = False
        Assert.Equal({f.Num_Flujos}, Calls("createFlujos").Single())
        Assert.Equal({1, 0}, Calls("Flujos_on_off").Select(Function(a) CInt(a(0))))
        f.chbDragTraffic.Checked = True
        Assert.Equal({1}, Calls("Flujos_draggable").Single())
        ' Markers are keyed by FLUJOS.ID, not TrafficID; the position of that ID in FlujosID also
        ' indexes FlujosToolTip.
        Dim id As Integer = BD.QueryView("select ID from FLUJOS where TrafficID=94001").Rows(0)(0)
        Assert.Equal("TA st", f.FlujosToolTip(Array.IndexOf(f.FlujosID, id)))
        ' The latitude and longitude arrive as strings and are stored as numbers.
        f.Save_Flujos_Moved(id, "47.5", "13.5")
        Assert.Equal({47.5, 13.5}, BD.QueryView("select LatiY, LongX from FLUJOS where ID=" & id).Rows(0).ItemArray)
        Dim edited = ""
        ' The edit form shows DIESEL_TRAFFIC, so 2000, in txtDSL.
        Dialogs.WhenOpen(Of frmTraffic)(Sub() f.Edit_Flujos(id), Sub(o)
            edited = o.txtDSL.Text
            o.Close()
        End Sub)
        Assert.Equal("2000", edited)
        ' A new count keeps its territory and order.
        Dim t As New frmTraffic
        ' The position is set before Show.
        t.setLatLon(3, 3)
        t.Show()
        t.cboSite1.SelectedIndex = 1
        t.cboPrimSec1.SelectedIndex = 0
        t.ComboDORVANEX1.SelectedIndex = 0
        t.txtStreet.Text = "TA new"
        t.txtTerritorio.Text = "7"
        t.txtOrder.Text = "2"
        Dialogs.Answer(Sub() Handler(t, "butsave_Click"))
        ' The row is read and deleted before the assert, so a failing check leaves no row behind.
        Dim saved = Convert.ToString(BD.QueryView("select concat(TC_TERRITORY, ' ', TC_ORDER) from FLUJOS where StreetName='TA new'").Rows(0)(0))
        BD.QueryDelete("delete from FLUJOS where StreetName='TA new'")
        Assert.Equal("7 2", saved)
    End Sub

    <Fact>
    Public Sub PriceZonesAreBuiltFromTheTacticResultsShownAndAdjusted()
        ' The three outlets are given one brand name before zones are built.
        BD.QueryUpdate("update OUTL set P1_BR_NAME='TERPEL' where OUTL_ID>94000")
        BD.QueryDelete("delete from GAS_TACTIC_RESULT where SO>94000")
        ' 94001 and 94002 take volume from each other; 94003 from no one: two zones.
        BD.QueryInsert("insert into GAS_TACTIC_RESULT (SO, Competitor_ID, VOL_CHANGE) values (94001,94001,0), (94001,94002,500), (94002,94002,0), (94002,94001,400), (94003,94003,0)")
        Handler(f, "CreateToolStripMenuItem_Click")
        Dim c = Open(Of frmCreatePricing)()
        Handler(c, "Button1_Click")
        ' The list is ordered by CIA_ID, so zones(0), zones(1) and zones(2) belong to 94001, 94002
        ' and 94003.
        Dim zones = BD.QueryView("select min(ZONE_ID) from PZ where CIA_ID>94000 group by CIA_ID order by CIA_ID").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList()
        Assert.Equal(zones(0), zones(1))
        Assert.NotEqual(zones(0), zones(2))
        Assert.Equal(400, CInt(BD.QueryView("select Vol_SO_EFFECT from PZ where SO=94001 and Competitor_ID=94002").Rows(0)(0)))
        ' 94003 still appears in the results grid, in a zone of its own.
        Assert.Contains(94003, Col(c.DataGridView1, "ID").Select(Function(v) CInt(v)))

        ' Show draws a zone around its outlets; a zone picked on the map opens for adjusting.
        Handler(f, "ShowToolStripMenuItem_Click")
        Dim show = Open(Of frmShowZones)()
        show.DataGridView1.ClearSelection()
        ' Only the row of the shared zone is selected. Drawing it makes two PriceZonesChargePoints
        ' calls, for that zone's two outlets.
        show.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Zone").Value = zones(0)).Selected = True
        Handler(show, "Button1_Click")
        Assert.Equal(2, Calls("PriceZonesChargePoints").Count)
        Assert.Equal({1, zones(0), "ZONE: " & zones(0), S.TA_Color, Nothing}, Calls("TA_CR_Show").Single())
        ' Ids picked on the map build up until endWherePriceZones. The result has a leading space
        ' and no trailing " or ".
        f.setWherePriceZones(94001)
        f.setWherePriceZones(94002)
        Dialogs.Answer(Sub() f.endWherePriceZones())
        Assert.Equal(" OUTL_ID=94001 or OUTL_ID=94002", WherePriceZones)
        ' The adjust form lists the zone's three rows; the blank new-row line is not counted.
        f.PriceShowSelected("OUTL_ID=94001", 1, "94001")
        Assert.Equal(3, Open(Of frmAdjustPriceZones).DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        ' A row added there is saved under the zone's outlet and keeps the ID it was given.
        Dim adjust = Open(Of frmAdjustPriceZones)()
        ' The ID is left empty, and the next-to-last grid row is the one added, because the last
        ' row is the grid's new-row line.
        CType(adjust.DataGridView1.DataSource, DataTable).Rows.Add(Nothing, 94001, 94003, "SEC", 1, 50, 1, 1, "added")
        Dim added = adjust.DataGridView1.Rows(adjust.DataGridView1.RowCount - 2)
        added.Cells("ACTIVE1").Value = 1
        ' The "Change" tag on the first cell and ACTIVE1 mark the row to be saved; afterwards its
        ' ID cell holds the new PZ ID.
        added.Cells(0).Tag = "Change"
        Dialogs.Answer(Sub() Handler(adjust, "Button1_Click"))
        Assert.Equal(CInt(BD.QueryView("select ID from PZ where CIA_ID=94001 and COMMENTS='added'").Rows(0)(0)), CInt(added.Cells(0).Value))
        ' Clearing sends PriceZonesClear twice.
        Handler(f, "ClearToolStripMenuItem_Click_1")
        Assert.Equal(2, Calls("PriceZonesClear").Count)
    End Sub

    <Fact>
    Public Sub TheLoadedAreaBecomesTheMarketBoundaryAndIsDrawn()
        ' The boundary is copied from the area in AREAS_ID; its lat values follow 9401's SeqNum
        ' order.
        AREAS_ID = 9401
        Handler(f, "butBoundary_Click")
        Assert.Equal({47.09, 47.11, 47.11}, BD.QueryView("select lat from BOUNDARIES order by ID").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        ' Drawing sends one BOUNDARY per vertex as {SeqNum, Lon, Lat} and sets loadBoundryFlag.
        Handler(f, "Button1_Click")
        Assert.Equal({2, 13.41, 47.11}, Calls("BOUNDARY").Last())
        Assert.Equal(3, Calls("BOUNDARY").Count)
        Assert.True(loadBoundryFlag)
    End Sub
End Class
