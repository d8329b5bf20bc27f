Imports System.Reflection

''' <summary>
''' Trade areas, themes and price zones: the forms and the main window's TA, Themes, Traffic and
''' Price Zones controls on a small market of their own (outlets 940xx, areas 94xx), read back from
''' the database, the forms' grids and the map stand-in's recorded calls.
''' </summary>
Public Class TradeAreaTests
    Implements IDisposable

    Public Sub New()
        Utilities2.webBrowser = New MapBrowser()
        BD.QueryDelete("delete from OUTL where OUTL_ID between 94000 and 94999")
        BD.QueryDelete("delete from AREAS where AREA_ID between 9400 and 9499")
        BD.QueryDelete("delete from AREAS_OUTL where AREA_ID between 9400 and 9499")
        BD.QueryDelete("delete from AREAS_COORDINATES where Area_ID between 9400 and 9499")
        ' Three outlets of two brands near 47.1 N 13.4 E; area 9401 holds the first two.
        BD.QueryInsert("insert into OUTL (OUTL_ID, OUTL_NAME, P1_BR_NAME, LATY_NUM, LONX_NUM, P1_VOL, P2_VOL, SUB_MKTS_NUM, TYPE_OF_OPERATION) values " &
                       "(94001,'TA One','TAX',47.1,13.4,100,10,94,1), (94002,'TA Two','TAY',47.101,13.401,300,30,94,1), (94003,'TA Three','TAX',47.2,13.5,600,60,95,1)")
        BD.QueryInsert("insert into AREAS (AREA_ID, OUTL_ID, Deletable, Color, Area_Name) values (9401, 0, 1, '#112233', 'TA test area')")
        BD.QueryInsert("insert into AREAS_COORDINATES (Area_ID, SeqNum, Lat, Lon) values (9401,0,47.09,13.39), (9401,1,47.11,13.39), (9401,2,47.11,13.41)")
        BD.QueryInsert("insert into AREAS_OUTL (AREA_ID, OUTL_ID) values (9401,94001), (9401,94002)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each o As Form In Application.OpenForms.Cast(Of Form).ToList()
            o.Close()
        Next
    End Sub

    Private Shared Function Calls(name As String) As List(Of Object())
        Return Utilities2.webBrowser.Document.Calls.Where(Function(c) c.Key = name).Select(Function(c) c.Value).ToList()
    End Function

    ''' <summary>Runs a form's private event handler as its control would.</summary>
    Private Shared Sub Handler(target As Object, name As String)
        target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {target, EventArgs.Empty})
    End Sub

    Private Shared Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    Private Shared Function Grid(g As DataGridView) As DataTable
        Return CType(g.DataSource, DataTable)
    End Function

    <Fact>
    Public Sub MultipleAreasDrawsTheCheckedAreasAndSummarisesTheirOutlets()
        Dim f As New frmLoadSeveralPolygones
        f.Show()
        f.CheckedListBox1.SetItemChecked(f.CheckedListBox1.Items.IndexOf("TA test area"), True)
        Handler(f, "Button1_Click")

        Assert.Equal("9401", AREAS_ID_MULTIPLES)
        Assert.Equal(1, Calls("INI_ZONES").Count)
        Assert.Equal({0, 13.39, 47.09}, Calls("ZONES")(0))
        Assert.Equal(3, Calls("ZONES").Count)
        Assert.Equal({9401, "TA test area", "#112233"}, Calls("END_ZONES")(0))
        ' The summary: both outlets, and the brands' shares of their volume (100 and 300).
        Dim s = Open(Of frmTASummary)()
        Assert.Equal({94001, 94002}, Grid(s.DataGridView1).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))))
        Dim brands = Grid(s.DataGridView2)
        Assert.Equal("TAY", brands.Rows(0)("Brand"))
        Assert.Equal(75.0, CDbl(brands.Rows(0)("Share %")))
        Assert.Equal(25.0, CDbl(brands.Rows(1)("Share %")))
    End Sub

    <Fact>
    Public Sub SavingAnAreaWritesItAndAsksTheMapForItsPolygon()
        Edit_Poly = False
        Dim f As New frmSavePolygonos
        f.Show()
        f.txtName.Text = "TA saved"
        Handler(f, "Button1_Click")
        Dim id As Integer = BD.QueryView("select AREA_ID from AREAS where Area_Name='TA saved'").Rows(0)(0)
        Assert.Equal(CInt(BD.QueryView("select max(AREA_ID) from AREAS").Rows(0)(0)), id)
        Assert.Equal({id, Nothing}, Calls("SavePoly").Single())
        BD.QueryDelete("delete from AREAS where Area_Name='TA saved'")

        ' An area loaded for editing is saved again under its own id, its old polygon gone.
        Edit_Poly = True
        AREAS_ID = 9401
        f = New frmSavePolygonos
        f.Show()
        Assert.Equal("TA test area", f.txtName.Text)
        f.txtName.Text = "TA renamed"
        Handler(f, "Button1_Click")
        Assert.Equal("TA renamed", BD.QueryView("select Area_Name from AREAS where AREA_ID=9401").Rows(0)(0))
        Assert.Equal(0L, BD.QueryView("select count(*) from AREAS_COORDINATES where Area_ID=9401").Rows(0)(0))
        Assert.Equal(0L, BD.QueryView("select count(*) from AREAS_OUTL where AREA_ID=9401").Rows(0)(0))
        Assert.Equal({9401, Nothing}, Calls("SavePoly").Last())
        Assert.False(Edit_Poly)
    End Sub

    <Fact>
    Public Sub TheIsochroneAndTheSubmarketAreSummarisedAsTradeAreas()
        ActiveProduct = 2
        Dim iso As New frmIsoSelected
        iso.ini_("OUTL_ID=94002 or OUTL_ID=94003 ")
        Assert.Equal("Isochrone", iso.Text)
        Assert.Equal({30.0, 60.0}, Grid(iso.DataGridView1).Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("Vol"))))

        whereSubmarket = "OUTL.SUB_MKTS_NUM=94"
        Dim sm As New frmSubmarketSummary1
        sm.loadProduct(1)
        Assert.Equal({94001, 94002}, Grid(sm.DataGridView1).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))))
        ActiveProduct = 1
    End Sub

    <Fact>
    Public Sub TheTradeAreaOfAnOutletIsTheDemandWithinTheDistance()
        BD.QueryDelete("delete from D where DMD_ID between 94000 and 94999")
        ' About 0.5 and 4 miles from outlet 94001; TA_Distancia is 1.
        BD.QueryInsert("insert into D (DMD_ID, LATY_NUM, LONX_NUM, HSEHLD_CNT) values (94001, 47.107, 13.4, 10), (94002, 47.158, 13.4, 20)")
        TorriVo.My.MySettings.Default.TA_Distancia = "1"
        nSubjectNum = 94001
        Dim f As New FrmTradeArea
        f.Show()
        Assert.Equal({94001}, Grid(f.DataGridView1).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("ID"))).Where(Function(i) i >= 94000 And i < 95000))
    End Sub

    <Fact>
    Public Sub TASettingsKeepTheDistanceAndTheCurve()
        Dim f As New Settings
        f.Show()
        f.TA_DIST.Value = 2.5D
        f.TA_CURVE.SelectedIndex = 2
        Handler(f, "Button1_Click")
        Dim s = BD.QueryView("select Dist, Curve from SETTINGS").Rows(0)
        Assert.Equal(2.5, CDbl(s("Dist")))
        Assert.Equal(2, CInt(s("Curve")))
    End Sub

    <Fact>
    Public Sub KmlAndImageLayersAreLaidOverTheMap()
        Dim dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "torrivo-kml")).FullName
        IO.File.WriteAllText(IO.Path.Combine(dir, "roads.kml"), "<kml/>")
        IO.File.WriteAllText(IO.Path.Combine(dir, "notes.txt"), "")
        BD.QueryUpdate("update SETTINGS set KML_DIR='" & dir.Replace("\", "\\") & "'")
        Dim k As New frmKMLlayers1
        k.Show()
        Assert.Equal({"roads.kml"}, k.CheckedListBox1.Items.Cast(Of String))
        k.CheckedListBox1.SetItemChecked(0, True)
        Handler(k, "Button1_Click")
        Assert.Equal(New Object() {IO.Path.Combine(dir, "roads.kml")}, Calls("LoadKML").Single())
        BD.QueryUpdate("update SETTINGS set KML_DIR=''")

        BD.QueryDelete("delete from PicturesOverlay where Name like 'TA pic%'")
        BD.QueryInsert("insert into PicturesOverlay (Name, url, SW_laty_num, SW_lonx_num, NE_laty_num, NE_lonx_num) values ('TA pic', 'http://x/p.jpg', 1, 2, 3, 4)")
        Dim p As New frmPICTURElayers
        p.Show()
        p.ListBox2.Items.Add("TA pic")
        Handler(p, "Button1_Click")
        Assert.Equal({1.0, 2.0, 3.0, 4.0, "http://x/p.jpg", Nothing}, Calls("LoadJPG").Single())
    End Sub

    <Fact>
    Public Sub TheTrafficLegendCountsTheDrawnFlowsByClass()
        BD.QueryDelete("delete from FLUJOS where TrafficID between 94000 and 94999")
        BD.QueryDelete("delete from FLUJOS_COORDINATES where Traffic_ID between 94000 and 94999")
        ' 2000 is on a boundary and goes to the lower class; 94003 has no line.
        BD.QueryInsert("insert into FLUJOS (TrafficID, DIESEL_TRAFFIC) values (94001, 2000), (94002, 2000.5), (94003, 2500)")
        BD.QueryInsert("insert into FLUJOS_COORDINATES (Traffic_ID, SeqNum, lat, lon) values (94001,0,1,1), (94002,0,1,1)")
        Dim f As New frmThematicFlujos
        f.ini_(2)
        Dim expected = Function(cond As String) BD.QueryView("select count(*) from FLUJOS where TrafficID in (select Traffic_ID from FLUJOS_COORDINATES) and " & cond).Rows(0)(0)
        Assert.Equal("1000 - 2000  (" & expected("DIESEL_TRAFFIC between 1000 and 2000") & ")", f.lvLegend.Items(1).Text)
        Assert.Equal("2000 - 3000  (" & expected("DIESEL_TRAFFIC>2000 and DIESEL_TRAFFIC<=3000") & ")", f.lvLegend.Items(2).Text)
        Assert.Equal(Color.FromArgb(255, 0, 255, 255).ToArgb, f.lvLegend.Items(1).BackColor.ToArgb)
    End Sub

    <Fact>
    Public Sub PriceZonesAreBuiltFromTheTacticResultsShownAndAdjusted()
        BD.QueryUpdate("update OUTL set P1_BR_NAME='TERPEL' where OUTL_ID between 94001 and 94003")
        BD.QueryDelete("delete from GAS_TACTIC_RESULT where SO between 94000 and 94999")
        ' 94001 and 94002 take volume from each other; 94003 from no one: two zones.
        BD.QueryInsert("insert into GAS_TACTIC_RESULT (SO, Competitor_ID, VOL_CHANGE) values (94001,94001,0), (94001,94002,500), (94002,94002,0), (94002,94001,400), (94003,94003,0)")
        Dim c As New frmCreatePricing
        c.Show()
        Handler(c, "Button1_Click")
        Dim zones = BD.QueryView("select CIA_ID, min(ZONE_ID) as Z from PZ where CIA_ID between 94000 and 94999 group by CIA_ID order by CIA_ID")
        Assert.Equal(zones.Rows(0)("Z"), zones.Rows(1)("Z"))
        Assert.NotEqual(zones.Rows(0)("Z"), zones.Rows(2)("Z"))
        Assert.Equal(400, CInt(BD.QueryView("select Vol_SO_EFFECT from PZ where SO=94001 and Competitor_ID=94002").Rows(0)(0)))
        Assert.Contains(Grid(c.DataGridView1).Rows.Cast(Of DataRow), Function(r) CInt(r("ID")) = 94003)

        ' Show draws the zones around their outlets.
        Dim s As New frmShowZones
        s.Show()
        s.DataGridView1.ClearSelection()
        For Each r As DataGridViewRow In s.DataGridView1.Rows
            r.Selected = (r.Cells("Zone").Value = zones.Rows(0)("Z"))
        Next
        Handler(s, "Button1_Click")
        Assert.Equal(2, Calls("PriceZonesChargePoints").Count)
        Dim z As Integer = zones.Rows(0)("Z")
        Assert.Equal({1, z, "ZONE: " & z, TorriVo.My.MySettings.Default.TA_Color, Nothing}, Calls("TA_CR_Show").Single())
    End Sub
End Class
