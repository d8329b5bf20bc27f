Imports BCGbd
Imports TorriVo.MISAVEL.WebControlInWinforms

''' <summary>
''' The TA, Themes and boundary controls of the main window: drawing and saving trade areas,
''' isochrones, perimeters, the demand and outlet themes, traffic counts and the market boundary.
''' </summary>
Partial Public Class DORVANEXBrowser
    Inherits System.Windows.Forms.Form
    Implements IMapControlInteractable

#Region "TA"

    ''' <summary>
    ''' TA > Save: the area drawn (Create TA) or loaded for editing is saved under a name.
    ''' </summary>
    Private Sub tsmSavePlotPoly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSavePlotPoly.Click
        Dim f As New frmSavePolygonos
        If f.ShowDialog() = DialogResult.OK Then
            tsmSavePlotPoly.Visible = False
            cbPlotPoly.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Create TA: while it is on, clicks on the map draw a new polygon, which TA > Save keeps as a
    ''' new area.
    ''' </summary>
    Private Sub cbPlotPoly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPlotPoly.CheckedChanged
        flagPoly = cbPlotPoly.Checked
        webBrowser.Document.InvokeScript("PlotPoly", New Object() {IIf(flagPoly, 1, 0)})
        If flagPoly Then
            Edit_Poly = False
            tsmSavePlotPoly.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' TA > Isochrone switches the isochrone mode of the map: a click on the map draws the area
    ''' reached by car (My.Settings.SettingIsoDriving) and the page sends back its outlets
    ''' (IsoSelected).
    ''' </summary>
    Private Sub tsmIsochrone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmIsochrone.Click
        chbIsocrome.Checked = Not chbIsocrome.Checked
    End Sub

    Private Sub chbIsocrome_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbIsocrome.CheckedChanged
        webBrowser.Document.InvokeScript("Isochrone_on_off", New Object() {IIf(chbIsocrome.Checked, 1, 0), My.Settings.SettingIsoDriving})
    End Sub

    ''' <summary>TA > Settings: the trade area distance and curve (SETTINGS.Dist and Curve).</summary>
    Private Sub tsmSetPerimeter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSetPerimeter.Click
        Dim f As New Settings
        f.ShowDialog()
    End Sub

    ''' <summary>TA > Clear: takes the trade areas, perimeters and isochrones off the map.</summary>
    Private Sub ClearTAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearTAToolStripMenuItem.Click
        clearTA_Iscrome()
        webBrowser.Document.InvokeScript("clearZONES")
        tsmSavePlotPoly.Visible = False
        chbPTA.Checked = False
    End Sub

    ''' <summary>
    ''' PTAs: a circle of the trade area distance (SETTINGS.Dist) around each outlet on the map.
    ''' </summary>
    Private Sub chbPTA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbPTA.CheckedChanged
        webBrowser.Document.InvokeScript("clearOverlayperimeterCircle")
        If Not chbPTA.Checked Then Exit Sub
        Dim sett As DataTable = BD.QueryView("select Dist from SETTINGS")
        If sett.Rows.Count > 0 Then size_perimeter = NZ(sett.Rows(0)("Dist"), size_perimeter)
        For i As Integer = 0 To Num_Outl - 1
            webBrowser.Document.InvokeScript("perimeterCircle", New Object() {Latitudes(i), Longitudes(i), size_perimeter, My.Settings.TA_Color})
        Next
    End Sub

#End Region

#Region "Themes"

    ''' <summary>
    ''' Themes > Demand > Income/HH Density: the demand areas in the colours that Color_Dmd_AREAS
    ''' stored in AREAS.Color.
    ''' </summary>
    Private Sub IncomeToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeToolStripMenuItem2.Click
        webBrowser.Document.InvokeScript("clearZONES")
        HTML_Functions.DrawZones(BD.QueryView("select c.Area_ID, c.Lat, c.Lon, a.Area_Name, a.Color from AREAS_COORDINATES as c inner join AREAS as a on a.AREA_ID=c.Area_ID where a.DMD_AREA_ID<>0 and a.Color is not null order by c.Area_ID, c.SeqNum"))
    End Sub

    ''' <summary>
    ''' Themes > Demand > HH Density: the demand areas by households per unit of area, in the three
    ''' density classes of Color_Dmd_AREAS (below 1500, up to 4700 - 3500 for JPCST -, above).
    ''' </summary>
    Private Sub HHDensityToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HHDensityToolStripMenuItem1.Click
        Dim colors() As String = {"480000ff", "800000ff", "CC0000ff"}
        Dim MedMax_Avg_5 As Integer = IIf(Model = "JPCST", 3500, 4700)
        Dim areas As DataTable = QueryParams("select c.Area_ID, c.Lat, c.Lon, a.Area_Name, case when D.HSEHLD_CNT/D.AREA < @p0 then @p2 when D.HSEHLD_CNT/D.AREA < @p1 then @p3 else @p4 end as Color" _
                                             & " from AREAS_COORDINATES as c inner join AREAS as a on a.AREA_ID=c.Area_ID inner join D on D.DMD_ID=a.DMD_AREA_ID order by c.Area_ID, c.SeqNum", 1500, MedMax_Avg_5, colors(0), colors(1), colors(2))
        webBrowser.Document.InvokeScript("clearZONES")
        HTML_Functions.DrawZones(areas)

        Dim highest As Double = NZ(BD.QueryView("select max(HSEHLD_CNT/AREA) from D inner join AREAS on D.DMD_ID=AREAS.DMD_AREA_ID").Rows(0)(0), MedMax_Avg_5)
        ' The legend shows the three blues as they look over a white map.
        showLegend("HH Density", 0, New Double() {1500, MedMax_Avg_5, Math.Max(highest, MedMax_Avg_5)}, New String() {"#B7B7FF", "#7F7FFF", "#3333FF"})
    End Sub

    ''' <summary>Themes > Outlet > Actual Vol: the outlets coloured by their surveyed volume of the active product.</summary>
    Private Sub ActualVolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualVolToolStripMenuItem.Click
        outletTheme("Actual Vol", BD.QueryView("select OUTL_ID, P" & ActiveProduct & "_VOL as VOL from OUTL"))
    End Sub

    ''' <summary>Themes > Outlet > Loc Vol: the outlets coloured by the location volume of the base case.</summary>
    Private Sub LocVolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocVolToolStripMenuItem.Click
        outletTheme("Loc Vol", QueryParams("select OUTL_ID, LOC_VOL as VOL from VVSR_TAC where TACTIC_ID=0 and Ref_Prod=@p0", ActiveProduct))
    End Sub

    ''' <summary>
    ''' Colours each outlet's marker by its volume class: equal classes between the lowest and the
    ''' highest volume, in the label theme's colours, shown in the legend.
    ''' </summary>
    Private Sub outletTheme(ByVal title As String, ByVal volumes As DataTable)
        If volumes.Rows.Count = 0 Then Exit Sub
        Dim low As Double = Double.MaxValue, high As Double = Double.MinValue
        For Each r As DataRow In volumes.Rows
            low = Math.Min(low, NZ(r("VOL"), 0))
            high = Math.Max(high, NZ(r("VOL"), 0))
        Next
        Dim limits(themeColors.Length - 1) As Double
        For k As Integer = 0 To themeColors.Length - 1
            limits(k) = low + (high - low) / themeColors.Length * (k + 1)
        Next
        For Each r As DataRow In volumes.Rows
            Dim k As Integer = 0
            While k < themeColors.Length - 1 AndAlso NZ(r("VOL"), 0) > limits(k)
                k += 1
            End While
            webBrowser.Document.InvokeScript("setMarkerColor", New Object() {r("OUTL_ID"), themeColors(k)})
        Next
        showLegend(title & " - " & ActiveProduct, low, limits, themeColors)
    End Sub

    Private Sub showLegend(ByVal title As String, ByVal low As Double, ByVal limits() As Double, ByVal colors() As String)
        If frmThematic Is Nothing OrElse frmThematic.IsDisposed Then frmThematic = New frmThematic
        frmThematic.ini_(title, low, limits, colors)
        frmThematic.Text = title
        frmThematic.Show()
    End Sub

    ''' <summary>Themes > Clear: the theme areas go and the markers take their own colours again.</summary>
    Private Sub ClearToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem1.Click
        webBrowser.Document.InvokeScript("clearZONES")
        If frmThematic IsNot Nothing AndAlso Not frmThematic.IsDisposed Then frmThematic.Close()
        createMarkers()
    End Sub

    ''' <summary>Themes > set Opacity: the opacity of the areas drawn (My.Settings.TA_Transparency, 0 to 1).</summary>
    Private Sub SetOpacityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetOpacityToolStripMenuItem.Click
        Dim answer As String = InputBox(Translated_Str("Opacity (0 - 1)"), Translated_Str("set Opacity"), My.Settings.TA_Transparency)
        If answer = "" OrElse Not IsNumeric(answer) Then Exit Sub
        If CDbl(answer) < 0 Or CDbl(answer) > 1 Then Exit Sub
        My.Settings.TA_Transparency = answer
        My.Settings.Save()
        webBrowser.Document.InvokeScript("setOpacity", New Object() {CDbl(answer)})
    End Sub

    ''' <summary>Themes > Image Layers: pictures of table PicturesOverlay laid over the map.</summary>
    Private Sub tsmImageLayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmImageLayers.Click
        Dim f As New frmPICTURElayers
        f.Show()
    End Sub

#End Region

#Region "Traffic"

    ''' <summary>
    ''' Traffic: the traffic counts of FLUJOS as markers. The first time, the counts are read into
    ''' the Flujos arrays, which the page reads (window.external), labelled with
    ''' My.Settings.Traffic_Label; later the layer is only shown or hidden.
    ''' </summary>
    Private Sub chbTraffic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbTraffic.CheckedChanged
        If Not FirstTraffic Then
            Dim tb As DataTable = BD.QueryView("select ID, LatiY, LongX, StreetName, TYPE_OF_COUNT, " & My.Settings.Traffic_Label & " as Label from FLUJOS order by ID")
            Num_Flujos = tb.Rows.Count
            ReDim FlujosID(Num_Flujos - 1), Flujos(Num_Flujos - 1), FlujosToolTip(Num_Flujos - 1), FlujosLatitudes(Num_Flujos - 1), FlujosLongitudes(Num_Flujos - 1), FlujosConteosPropios(Num_Flujos - 1)
            For i As Integer = 0 To Num_Flujos - 1
                FlujosID(i) = tb.Rows(i)("ID")
                Flujos(i) = NZ(tb.Rows(i)("Label"), "")
                FlujosToolTip(i) = NZ(tb.Rows(i)("StreetName"), "")
                FlujosLatitudes(i) = NZ(tb.Rows(i)("LatiY"), 0)
                FlujosLongitudes(i) = NZ(tb.Rows(i)("LongX"), 0)
                FlujosConteosPropios(i) = NZ(tb.Rows(i)("TYPE_OF_COUNT"), 0)
            Next
            webBrowser.Document.InvokeScript("createFlujos", New Object() {Num_Flujos})
            FirstTraffic = True
        End If
        webBrowser.Document.InvokeScript("Flujos_on_off", New Object() {IIf(chbTraffic.Checked, 1, 0)})
    End Sub

    ''' <summary>
    ''' Drag Traffic: the traffic markers can be dragged; each move comes back through
    ''' Save_Flujos_Moved.
    ''' </summary>
    Private Sub chbDragTraffic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDragTraffic.CheckedChanged
        webBrowser.Document.InvokeScript("Flujos_draggable", New Object() {IIf(chbDragTraffic.Checked, 1, 0)})
    End Sub

#End Region

#Region "Boundaries"

    ''' <summary>
    ''' insert Boundaries: the polygon of the area loaded (TA > Load) becomes the market boundary.
    ''' </summary>
    Private Sub butBoundary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBoundary.Click
        If AREAS_ID = 0 Then Exit Sub
        BD.QueryDelete("delete from BOUNDARIES")
        ExecuteParams("insert into BOUNDARIES (lat, lon) select Lat, Lon from AREAS_COORDINATES where Area_ID=@p0 order by SeqNum", AREAS_ID)
    End Sub

    ''' <summary>Load Boundaries: draws the market boundary.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        HTML_Functions.Load_Boundary()
        loadBoundryFlag = True
    End Sub

#End Region

End Class
