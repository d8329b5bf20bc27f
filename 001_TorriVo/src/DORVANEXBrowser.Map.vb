Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Imports BCGbd
Imports TorriVo.MISAVEL.WebControlInWinforms

''' <summary>
''' The main window's own members that the other pieces call: the map page (webBrowser), the
''' outlets it shows, the window's controls over it, and the page's call-backs (window.external).
''' </summary>
Partial Public Class DORVANEXBrowser
    Inherits System.Windows.Forms.Form
    Implements IMapControlInteractable

    ''' <summary>The tactic whose outlets LoadOUTL last loaded (0 = the market itself).</summary>
    Private loadedTactic As Integer = 0
    ''' <summary>The two outlets that the page last picked for the distance calculator.</summary>
    Private distanceFrom As Integer = 0, distanceTo As Integer = 0
    ''' <summary>Colours of the label theme, lowest class first (the traffic theme's colours).</summary>
    Private ReadOnly themeColors() As String = {"#013ADF", "#00FFFF", "#01DF01", "#FFFF00", "#FF8000", "#FF0000"}

#Region "Map page"

    ''' <summary>
    ''' Sets up the map control and opens the map page of the Webpage folder. The page's right-click
    ''' menu is the window's BrowserContextMenu.
    ''' </summary>
    Private Sub InitializewebBrowser()
        webBrowser.ContextMenuStrip = BrowserContextMenu
        webBrowser.Navigate(IO.Path.Combine(path1, "index.html"))
    End Sub

    ''' <summary>Once the page has (re)loaded after the window's Load, it gets the settings and the outlets again.</summary>
    Private Sub webBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
        If Is_It_Loading Then pushSettings()
    End Sub

    ''' <summary>Links of the page open no new browser window.</summary>
    Private Sub webBrowser1_NewWindow(ByVal sender As Object, ByVal e As CancelEventArgs)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Gives the page the user's map settings, the map type, the last session's view (or the
    ''' middle of the market when none was saved) and the outlets' markers.
    ''' </summary>
    Public Sub pushSettings()
        markerZoom = My.Settings.Markers_Zoom
        CenterZoom = My.Settings.Last_Session_Zoom
        Last_Lat = My.Settings.Last_Lat
        Last_Lon = My.Settings.Last_lon
        If Last_Lat = 0 And Last_Lon = 0 Then
            Last_Lat = (limit_max_lat + limit_min_lat) / 2
            Last_Lon = (limit_max_lon + limit_min_lon) / 2
        End If

        webBrowser.Document.InvokeScript("pushSettings", New Object() {markerZoom, My.Settings.Setting_Label_zoom, My.Settings.Setting_Label_size, My.Settings.Setting_Label_font, My.Settings.Setting_cluster_Zoom, My.Settings.ShowClosedOUTL, My.Settings.TA_Color, My.Settings.TA_Transparency})
        If My.Settings.Setting_Map >= 0 And My.Settings.Setting_Map < MapView.Items.Count Then
            MapView.SelectedIndex = My.Settings.Setting_Map
        End If
        webBrowser.Document.InvokeScript("CenterMap", New Object() {Last_Lat, Last_Lon, CenterZoom})
        createMarkers()
        Timer1.Enabled = True
    End Sub

    Public Sub zoomMap(ByVal zoom As Integer)
        CenterZoom = zoom
        webBrowser.Document.InvokeScript("zoomMap", New Object() {zoom})
    End Sub

    ''' <summary>Clears the trade areas, perimeters and isochrones drawn on the map.</summary>
    Public Sub clearTA_Iscrome()
        webBrowser.Document.InvokeScript("PriceZonesClear")
        webBrowser.Document.InvokeScript("clearOverlayperimeterCircle")
        webBrowser.Document.InvokeScript("clearIsochrone")
    End Sub

    ''' <summary>
    ''' Copies the control's on-screen pixels (as frmViewTactic does). Where the system has no
    ''' gdi32 (Mono), the control draws itself into the bitmap.
    ''' </summary>
    Function CaptureControl(ByVal c As Control) As Bitmap
        Dim bmp As New Bitmap(c.Width - 0, c.Height)
        Try
            Using gr As Graphics = c.CreateGraphics()
                Using grBmp = Graphics.FromImage(bmp)
                    Dim dc1 As IntPtr = gr.GetHdc()
                    Try
                        Dim dc2 As IntPtr = grBmp.GetHdc()
                        Try
                            BitBlt(dc2, 0, 0, c.Width, c.Height, dc1, 0, 0, SRCCOPY)
                        Finally
                            grBmp.ReleaseHdc(dc2)
                        End Try
                    Finally
                        gr.ReleaseHdc(dc1)
                    End Try
                End Using
            End Using
        Catch ex As Exception When TypeOf ex Is EntryPointNotFoundException Or TypeOf ex Is DllNotFoundException
            c.DrawToBitmap(bmp, New Rectangle(0, 0, c.Width, c.Height))
        End Try
        Return bmp
    End Function

#End Region

#Region "Outlets"

    ''' <summary>
    ''' Loads the market's outlets (tactic 0), or the market with the outlets of a tactic in place
    ''' of their base rows (tactic -2: the tactics picked in gTacticCheckNodeWhere), with the
    ''' active product's results, into the outlet arrays, the outlet combo and tbAutoComplete.
    ''' </summary>
    Public Sub LoadOUTL(ByVal tactic_ID As Integer)
        Dim outletColumns As String = "O.*, V.CALC_VOL, V.DMD_SCR, V.Traffic_SCR, V.Fac_SCR, V.Merch_SCR, V.Oper_SCR, V.Area_SCR, V.Price_SCR, V.Diff"
        tb = QueryParams("select " & outletColumns & " from OUTL as O left join VVSR_TAC as V on (O.OUTL_ID=V.OUTL_ID and V.Ref_Prod=@p0 and V.TACTIC_ID=0) order by O.OUTL_ID", ActiveProduct)
        If tactic_ID <> 0 Then
            Dim tbTactic As DataTable
            If tactic_ID > 0 Then
                tbTactic = QueryParams("select " & outletColumns & " from OUTL_TAC as O left join VVSR_TAC as V on (O.OUTL_ID=V.OUTL_ID and V.Ref_Prod=@p0 and V.TACTIC_ID=O.TACTIC_ID) where O.TACTIC_ID=@p1 order by O.OUTL_ID", ActiveProduct, tactic_ID)
            Else
                tbTactic = QueryParams("select " & outletColumns & " from (select * from OUTL_TAC where " & gTacticCheckNodeWhere & ") as O left join VVSR_TAC as V on (O.OUTL_ID=V.OUTL_ID and V.Ref_Prod=@p0 and V.TACTIC_ID=O.TACTIC_ID) order by O.OUTL_ID", ActiveProduct)
            End If
            For Each tacRow As DataRow In tbTactic.Rows
                For Each baseRow As DataRow In tb.Select("OUTL_ID=" & tacRow("OUTL_ID"))
                    tb.Rows.Remove(baseRow)
                Next
            Next
            tb.Merge(tbTactic, False, MissingSchemaAction.Add)
        End If
        loadedTactic = tactic_ID

        Dim labelField As String = "OUTL_ID"
        If TypeOf cboLabel.SelectedValue Is String AndAlso tb.Columns.Contains(cboLabel.SelectedValue) Then labelField = cboLabel.SelectedValue

        Dim rows() As DataRow = tb.Select("", "OUTL_ID")
        Num_Outl = rows.Length
        ReDim Latitudes(Num_Outl - 1), Longitudes(Num_Outl - 1), Label(Num_Outl - 1), Label2(Num_Outl - 1), HTML_LABEL(Num_Outl - 1)
        ReDim Brand(Num_Outl - 1), OUTL_ID(Num_Outl - 1), TYPE_OF_BUSINESS(Num_Outl - 1), tactic_Type(Num_Outl - 1)
        ReDim P1_Vol(Num_Outl - 1), P2_Vol(Num_Outl - 1), P3_Vol(Num_Outl - 1), P4_Vol(Num_Outl - 1), P5_Vol(Num_Outl - 1), P6_Vol(Num_Outl - 1)
        ReDim DMD_SCR(Num_Outl - 1), TRAF_SCR(Num_Outl - 1), FAC_SCR(Num_Outl - 1), MERCH_SCR(Num_Outl - 1), OPER_SCR(Num_Outl - 1), AREA_SCR(Num_Outl - 1), PRICE_SCR(Num_Outl - 1), DIFF(Num_Outl - 1)

        tbAutoComplete = New DataTable
        tbAutoComplete.Columns.Add("word", GetType(String))
        tbAutoComplete.Columns.Add("brand", GetType(String))
        ComboIconOUTL.ImageList = photoList
        ComboIconOUTL.Items.Clear()

        For i As Integer = 0 To Num_Outl - 1
            Dim row As DataRow = rows(i)
            OUTL_ID(i) = row("OUTL_ID")
            Latitudes(i) = NZ(row("LATY_NUM"), 0)
            Longitudes(i) = NZ(row("LONX_NUM"), 0)
            Brand(i) = NZ(row("P1_BR_NAME"), "")
            Label(i) = NZ(row(labelField), "").ToString
            Label2(i) = NZ(row("OUTL_NAME"), "")
            TYPE_OF_BUSINESS(i) = NZ(row("TYPE_OF_OPERATION"), "").ToString
            tactic_Type(i) = NZ(row("TAC_TYPE"), 0).ToString
            P1_Vol(i) = NZ(row("P1_VOL"), 0)
            P2_Vol(i) = NZ(row("P2_VOL"), 0)
            P3_Vol(i) = NZ(row("P3_VOL"), 0)
            P4_Vol(i) = NZ(row("P4_VOL"), 0)
            P5_Vol(i) = NZ(row("P5_VOL"), 0)
            P6_Vol(i) = NZ(row("WSH_VOL"), 0)
            DMD_SCR(i) = NZ(row("DMD_SCR"), 0)
            TRAF_SCR(i) = NZ(row("Traffic_SCR"), 0)
            FAC_SCR(i) = NZ(row("Fac_SCR"), 0)
            MERCH_SCR(i) = NZ(row("Merch_SCR"), 0)
            OPER_SCR(i) = NZ(row("Oper_SCR"), 0)
            AREA_SCR(i) = NZ(row("Area_SCR"), 0)
            PRICE_SCR(i) = NZ(row("Price_SCR"), 0)
            DIFF(i) = NZ(row("Diff"), 0)
            HTML_LABEL(i) = "<b>" & OUTL_ID(i) & " - " & Label2(i) & "</b><br>" & Brand(i) &
                            "<br>" & P1_Vol_Label & ": " & P1_Vol(i) & "<br>" & P2_Vol_Label & ": " & P2_Vol(i) &
                            "<br>" & P3_Vol_Label & ": " & P3_Vol(i) & "<br>" & P4_Vol_Label & ": " & P4_Vol(i)

            Dim word As String = OUTL_ID(i) & " - " & Label2(i)
            ComboIconOUTL.Items.Add(New ComboBoxIconItem(word, Key_Num(Brand(i))))
            tbAutoComplete.Rows.Add(word, Brand(i))
        Next
    End Sub

    ''' <summary>
    ''' Sends the loaded outlets to the map as markers: the brand logo (Logos), the chosen label
    ''' (Labels; Both adds the outlet's name) and, with Label Theme, a colour by the label's value.
    ''' </summary>
    Public Sub createMarkers()
        Dim colors(Num_Outl - 1) As String
        If chbThematichMarker.Checked Then themeOfLabels(colors)

        webBrowser.Document.InvokeScript("clearMarkers")
        For i As Integer = 0 To Num_Outl - 1
            Dim icon As String = ""
            If OUTL.Checked Then icon = Brand(i)
            Dim text As String = ""
            If chbLabelsBoth.Checked Then
                text = Label(i) & " - " & Label2(i)
            ElseIf Labels.Checked Then
                text = Label(i)
            End If
            webBrowser.Document.InvokeScript("createMarker", New Object() {i, OUTL_ID(i), Latitudes(i), Longitudes(i), icon, text, HTML_LABEL(i), tactic_Type(i), colors(i)})
        Next
        webBrowser.Document.InvokeScript("endMarkers", New Object() {markerZoom})
    End Sub

    ''' <summary>
    ''' Splits the numeric label values into equal classes between their lowest and highest value,
    ''' gives each marker its class colour and shows the classes in frmThematic.
    ''' </summary>
    Private Sub themeOfLabels(ByVal colors() As String)
        Dim low As Double = Double.MaxValue, high As Double = Double.MinValue
        For i As Integer = 0 To Num_Outl - 1
            If IsNumeric(Label(i)) Then
                low = Math.Min(low, CDbl(Label(i)))
                high = Math.Max(high, CDbl(Label(i)))
            End If
        Next
        If low > high Then Exit Sub

        Dim step1 As Double = (high - low) / themeColors.Length
        Dim limits(themeColors.Length - 1) As Double
        For k As Integer = 0 To themeColors.Length - 1
            limits(k) = low + step1 * (k + 1)
        Next
        For i As Integer = 0 To Num_Outl - 1
            If IsNumeric(Label(i)) Then
                Dim k As Integer = 0
                While k < themeColors.Length - 1 AndAlso CDbl(Label(i)) > limits(k)
                    k += 1
                End While
                colors(i) = themeColors(k)
            End If
        Next

        If frmThematic Is Nothing OrElse frmThematic.IsDisposed Then frmThematic = New frmThematic
        frmThematic.ini_(cboLabel.Text, low, limits, themeColors)
        frmThematic.Show()
    End Sub

    ''' <summary>Selects an outlet in the outlet combo without moving the map; returns its index or -1.</summary>
    Private Function selectOutlet(ByVal outletId As Integer) As Integer
        For i As Integer = 0 To Num_Outl - 1
            If CInt(OUTL_ID(i)) = outletId Then
                notCenterOUTL = True
                ComboIconOUTL.SelectedIndex = i
                notCenterOUTL = False
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Draws area AREAS_ID's polygon on the map and keeps, in fromWhereLabel, the outlets of the
    ''' area for the trade area summary.
    ''' </summary>
    Public Sub LoadZones(ByVal Area_ID As Integer)
        Dim coordinates As DataTable = QueryParams("select Lat, Lon from AREAS_COORDINATES where Area_ID=@p0 order by SeqNum", Area_ID)
        Dim area As DataTable = QueryParams("select Area_Name, Color from AREAS where AREA_ID=@p0", Area_ID)
        Dim color As String = My.Settings.TA_Color
        Dim name As String = Area_ID.ToString
        If area.Rows.Count > 0 Then
            color = NZ(area.Rows(0)("Color"), color)
            name = NZ(area.Rows(0)("Area_Name"), name)
        End If

        webBrowser.Document.InvokeScript("INI_ZONES")
        For i As Integer = 0 To coordinates.Rows.Count - 1
            webBrowser.Document.InvokeScript("ZONES", New Object() {i, coordinates.Rows(i)("Lon"), coordinates.Rows(i)("Lat")})
        Next
        webBrowser.Document.InvokeScript("END_ZONES", New Object() {Area_ID, name, color})

        fromWhereLabel = " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and VVSR_TAC.Ref_Prod=1 and VVSR_TAC.Tactic_ID=0) where OUTL.OUTL_ID in (select OUTL_ID from AREAS_OUTL where AREA_ID=" & Area_ID & ") Order by OUTL.OUTL_ID"
    End Sub

    ''' <summary>
    ''' Marks on the map the outlets of a submarket (a condition on OUTL), fits the map to them and
    ''' keeps them in fromWhereLabel.
    ''' </summary>
    Public Sub LoadSubmarkets(ByVal where As String)
        Dim outlets As DataTable = BD.QueryView("select OUTL_ID, LATY_NUM, LONX_NUM from OUTL where " & where)
        webBrowser.Document.InvokeScript("disableMarkerAnimation")
        For Each row As DataRow In outlets.Rows
            webBrowser.Document.InvokeScript("SetMarkerAnimation", New Object() {row("OUTL_ID"), True})
            webBrowser.Document.InvokeScript("zoomPolyChargePoints", New Object() {row("LATY_NUM"), row("LONX_NUM"), outlets.Rows.IndexOf(row)})
        Next
        If outlets.Rows.Count > 0 Then webBrowser.Document.InvokeScript("zoomToPoly")

        fromWhereLabel = " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and VVSR_TAC.Ref_Prod=1 and VVSR_TAC.Tactic_ID=0) where " & where & " Order by OUTL.OUTL_ID"
    End Sub

    ''' <summary>Runs an action of cboActions for one outlet.</summary>
    Private Sub runAction(ByVal outletId As Integer, ByVal name As String)
        Dim i As Integer = selectOutlet(outletId)
        nSubjectNum = outletId
        Select Case name
            Case "Data"
                OnePagerToolStripMenuItem_Click(Me, EventArgs.Empty)
            Case "Photo"
                Dim f As New frmPhotos
                f.iniID(outletId)
                f.Show()
            Case "T.A."
                Dim f As New FrmTradeArea
                f.Show()
            Case "Chart"
                Dim f As New frmGraphTacticResults
                f.ini_(outletId, SelectecTacticID)
                f.Show()
            Case "Relocate"
                webBrowser.Document.InvokeScript("relocateMarker", New Object() {outletId})
            Case "Review"
                ROToolStripMenuItem_Click(Me, EventArgs.Empty)
            Case "Isochrone"
                If i >= 0 Then webBrowser.Document.InvokeScript("Isochrone", New Object() {outletId, Latitudes(i), Longitudes(i), My.Settings.SettingIsoDriving})
        End Select
    End Sub

#End Region

#Region "Window controls"

    ''' <summary>The outlet picked in the find box (or its list) becomes the subject and the map centres on it.</summary>
    Private Sub ComboIconOUTL_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboIconOUTL.SelectedIndexChanged
        Dim i As Integer = ComboIconOUTL.SelectedIndex
        If Not Is_It_Loading Or i < 0 Or i >= Num_Outl Then Exit Sub
        nSubjectNum = OUTL_ID(i)
        If notCenterOUTL Then Exit Sub
        webBrowser.Document.InvokeScript("CenterMap", New Object() {Latitudes(i), Longitudes(i), 0})
        webBrowser.Document.InvokeScript("SetMarkerAnimation", New Object() {OUTL_ID(i), True})
    End Sub

    Private Sub markerOptions_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles OUTL.CheckedChanged, Labels.CheckedChanged, chbLabelsBoth.CheckedChanged, chbThematichMarker.CheckedChanged
        If Not flag Then Exit Sub
        If Not chbThematichMarker.Checked AndAlso frmThematic IsNot Nothing AndAlso Not frmThematic.IsDisposed Then frmThematic.Close()
        createMarkers()
    End Sub

    ''' <summary>Another label field: the outlets are read again and the markers redrawn.</summary>
    Private Sub cboLabel_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboLabel.SelectedValueChanged
        If Not flagLabel Then Exit Sub
        LoadOUTL(loadedTactic)
        createMarkers()
    End Sub

    Private Sub MapView_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MapView.SelectedIndexChanged
        If MapView.SelectedIndex < 0 Then Exit Sub
        webBrowser.Document.InvokeScript("setMapType", New Object() {MapView.Text})
    End Sub

    ''' <summary>The page runs the chosen action when an outlet's marker is clicked (OUTL_Run_Action).</summary>
    Private Sub cboActions_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboActions.SelectedIndexChanged
        If cboActions.SelectedIndex < 0 Then Exit Sub
        webBrowser.Document.InvokeScript("setAction", New Object() {cboActions.Text})
    End Sub

    Private Sub butOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butOpen.Click
        If ComboIconOUTL.SelectedIndex < 0 Or ComboIconOUTL.SelectedIndex >= Num_Outl Then Exit Sub
        runAction(OUTL_ID(ComboIconOUTL.SelectedIndex), cboActions.Text)
    End Sub

    ''' <summary>The page's distance calculator: the Distance button shows for as long as it is on.</summary>
    Private Sub chbDistanceCalculator_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbDistanceCalculator.CheckedChanged
        webBrowser.Document.InvokeScript("DistanceCalculator", New Object() {IIf(chbDistanceCalculator.Checked, 1, 0)})
        butDistance.Visible = chbDistanceCalculator.Checked
    End Sub

    ''' <summary>Shows the straight-line distance between the two outlets picked on the map.</summary>
    Private Sub butDistance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butDistance.Click
        If distanceFrom = 0 Or distanceTo = 0 Then Exit Sub
        Dim dt As DataTable = QueryParams("select GetDistance(a.LATY_NUM, a.LONX_NUM, b.LATY_NUM, b.LONX_NUM) from OUTL as a, OUTL as b where a.OUTL_ID=@p0 and b.OUTL_ID=@p1", distanceFrom, distanceTo)
        If dt.Rows.Count = 0 Then Exit Sub
        ToolStripStatusLabel1.Text = distanceFrom & " - " & distanceTo & ": " & Math.Round(CDbl(NZ(dt.Rows(0)(0), 0)), 2) & " Km"
    End Sub

    ''' <summary>The zoom buttons: Tag is the zoom level, "+" and "-" one level in or out.</summary>
    Private Sub tsZoom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsZoom1.Click, tsZoom2.Click, tsZoom3.Click, tsZoom4.Click, tsZoom5.Click, tsZoom6.Click, tsZoom7.Click, tsZoom8.Click, tsZoom9.Click, tsZoom10.Click, tsZoom11.Click, tsZoom12.Click, tsZoom13.Click, tsZoom14.Click, tsZoom15.Click, tsZoom16.Click, tsZoom17.Click, tsZoom18.Click, tsZoom19.Click, tsZoom20.Click, tsZoom21.Click, tsZoomMas.Click, tsZoomMenos.Click
        Dim level As String = sender.Tag
        If level = "+" Then
            zoomMap(Math.Min(CenterZoom + 1, 21))
        ElseIf level = "-" Then
            zoomMap(Math.Max(CenterZoom - 1, 1))
        Else
            zoomMap(CInt(level))
        End If
    End Sub

    ''' <summary>The tactic drop-down: the tactics, each showing its outlets on the map when picked.</summary>
    Private Sub ToolStripSplitButton1_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripSplitButton1.DropDownOpening
        Dim dta As DataTable = BD.QueryView("select TACTIC_ID, TACTIC_DESC from TACTIC where TACTIC_ID>0 order by TACTIC_DESC")
        ToolStripSplitButton1.DropDownItems.Clear()
        For i As Integer = 0 To dta.Rows.Count - 1
            ToolStripSplitButton1.DropDownItems.Add(NZ(dta.Rows(i)("TACTIC_DESC"), ""), Nothing, AddressOf tactic_handle_Click)
            ToolStripSplitButton1.DropDownItems(i).Tag = dta.Rows(i)("TACTIC_ID")
        Next
    End Sub

    Private Sub SaveAsImageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveAsImageToolStripMenuItem.Click
        Dim dlg As New SaveFileDialog
        dlg.Filter = "JPEG (*.jpg)|*.jpg|PNG (*.png)|*.png|Bitmap (*.bmp)|*.bmp"
        dlg.FileName = pathSavePic
        If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        pathSavePic = dlg.FileName
        Me.Activate()
        ' The window repaints where the dialog was before the capture, as Copy to Clipboard waits.
        Delay(0.2)
        Dim format As Imaging.ImageFormat = Imaging.ImageFormat.Jpeg
        If pathSavePic.ToLower.EndsWith(".png") Then format = Imaging.ImageFormat.Png
        If pathSavePic.ToLower.EndsWith(".bmp") Then format = Imaging.ImageFormat.Bmp
        CaptureControl(webBrowser).Save(pathSavePic, format)
    End Sub

    ''' <summary>Every 5 seconds the status bar shows the map's current view.</summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        tslCurrentView.Text = "Lat: " & Math.Round(Last_Lat, 5) & "  Lon: " & Math.Round(Last_Lon, 5) & "  Zoom: " & CenterZoom
    End Sub

#End Region

#Region "Call-backs of the map page (window.external)"

    ''' <summary>The page hands over the address found at a point: it shows in the status bar and the window comes forward.</summary>
    Public Sub ActivateControls(ByVal address As String) Implements IMapControlInteractable.ActivateControls
        ToolStripStatusLabel1.Text = address
        Me.Activate()
    End Sub

    ''' <summary>An outlet's marker was clicked: the action (an item of cboActions) runs for it.</summary>
    Public Sub OUTL_Run_Action(ByVal outletId As Integer, ByVal name As String) Implements IMapControlInteractable.OUTL_Run_Action
        runAction(outletId, name)
    End Sub

    ''' <summary>Two outlets picked: "Distance" measures between them, any other action runs for the first.</summary>
    Public Sub OUTL_Run_Action2(ByVal outletId As Integer, ByVal outletId2 As Integer, ByVal name As String) Implements IMapControlInteractable.OUTL_Run_Action2
        distanceFrom = outletId
        distanceTo = outletId2
        If name = "Distance" Then
            butDistance_Click(Me, EventArgs.Empty)
        Else
            runAction(outletId, name)
        End If
    End Sub

    ''' <summary>A point for a new traffic count: frmTraffic takes it.</summary>
    Public Sub addNewPoint(ByVal lat As String, ByVal lon As String) Implements IMapControlInteractable.addNewPoint
        Dim f As New frmTraffic
        f.setLatLon(Val(lat), Val(lon))
        f.ShowDialog()
    End Sub

    ''' <summary>The outlets (ids, comma separated) that lie in area Area_ID's polygon join the area.</summary>
    Public Sub SaveMarkerInPolygone(ByVal outlets As String, ByVal Area_ID As Integer) Implements IMapControlInteractable.SaveMarkerInPolygone
        For Each id As String In outlets.Split(","c)
            If id.Trim <> "" Then ExecuteParams("insert ignore into AREAS_OUTL (AREA_ID, OUTL_ID) values (@p0, @p1)", Area_ID, CInt(id))
        Next
    End Sub

    ''' <summary>The next vertex of area Area_ID's polygon.</summary>
    Public Sub SavePolygone(ByVal Lat As Single, ByVal Lon As Single, ByVal Area_ID As Integer) Implements IMapControlInteractable.SavePolygone
        ExecuteParams("insert into AREAS_COORDINATES (Area_ID, SeqNum, Lat, Lon) select @p0, count(*), @p1, @p2 from AREAS_COORDINATES where Area_ID=@p0", Area_ID, Lat, Lon)
    End Sub

    ''' <summary>A price zone picked on the map opens for adjusting.</summary>
    Public Sub PriceShowSelected(ByVal selected As String, ByVal level As Integer, ByVal myOUTL As String) Implements IMapControlInteractable.PriceShowSelected
        Dim f As New frmAdjustPriceZones
        f.Ini_(CInt(myOUTL), selected)
        f.Show()
    End Sub

    Public Sub setZoom(ByVal zoom As String) Implements IMapControlInteractable.setZoom
        CenterZoom = Val(zoom)
    End Sub

    ''' <summary>The page's centre, "lat,lon" (or "(lat, lon)"); the view before it becomes the previous view.</summary>
    Public Sub MapCenter(ByVal LatLon As String) Implements IMapControlInteractable.MapCenter
        Dim parts() As String = LatLon.Replace("(", "").Replace(")", "").Split(","c)
        If parts.Length < 2 Then Exit Sub
        Dim lat As Single = Val(parts(0)), lon As Single = Val(parts(1))
        If lat = Last_Lat And lon = Last_Lon Then Exit Sub
        previousLat = Last_Lat
        previousLng = Last_Lon
        previousZoom = CenterZoom
        Last_Lat = lat
        Last_Lon = lon
    End Sub

    ''' <summary>
    ''' The position the page found for an outlet's address (Find Address) or to which the outlet
    ''' was moved (Relocate); Id 0 is a typed address, with no outlet to store.
    ''' </summary>
    Public Sub SaveLatLongFromAddress(ByVal Id As Integer, ByVal lat As String, ByVal lon As String) Implements IMapControlInteractable.SaveLatLongFromAddress
        If Id <> 0 Then ExecuteParams("update OUTL set LATY_NUM=@p0, LONX_NUM=@p1 where OUTL_ID=@p2", Val(lat), Val(lon), Id)
    End Sub

    ''' <summary>An outlet's marker was picked: it becomes the outlet of the combo.</summary>
    Public Sub selectCombo(ByVal outlet As String) Implements IMapControlInteractable.selectCombo
        selectOutlet(Val(outlet))
    End Sub

    ''' <summary>A new outlet at a point: the record form of the model creates it in the current tactic.</summary>
    Public Sub setNewNB(ByVal Y As String, ByVal x As String) Implements IMapControlInteractable.setNewNB
        fY_coord = Val(Y)
        fX_coord = Val(x)
        New_EDS = True
        If Model = "JPCST" Then
            Dim aForm As New frmRO_JP
            aForm.set_is_a_Tactic(SelectecTacticID)
            aForm.Show()
        ElseIf Model = "CLSUPER" Then
            Dim aForm As New frmRO_Super_CL
            aForm.set_is_a_Tactic(SelectecTacticID)
            aForm.Show()
        ElseIf Model = "HOCST" Then
            Dim aForm As New frmOnePagerHonduras
            aForm.set_is_a_Tactic(SelectecTacticID)
            aForm.Show()
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Dim aForm As New frmGasLat
            aForm.set_is_a_Tactic(SelectecTacticID)
            aForm.Show()
        End If
    End Sub

    ''' <summary>A potential new site at a point joins the new sites list.</summary>
    Public Sub setNewNBsites(ByVal Y As String, ByVal x As String) Implements IMapControlInteractable.setNewNBsites
        If frmNewSites1 Is Nothing OrElse frmNewSites1.IsDisposed Then
            frmNewSites1 = New frmNewPotentialSites
            frmNewSites1.Show()
        End If
        frmNewSites1.insertLocation(Val(x), Val(Y))
    End Sub

    ''' <summary>A traffic count's point was dragged to a new place.</summary>
    Public Sub Save_Flujos_Moved(ByVal Id As Integer, ByVal lat As String, ByVal lon As String) Implements IMapControlInteractable.Save_Flujos_Moved
        ExecuteParams("update FLUJOS set LatiY=@p0, LongX=@p1 where ID=@p2", Val(lat), Val(lon), Id)
    End Sub

    ''' <summary>The page starts sending the points of a highway stretch.</summary>
    Public Sub SelectedHighwayPointsIni(ByVal numPoints As Integer) Implements IMapControlInteractable.SelectedHighwayPointsIni
        ReDim arrayHighwayPoints(numPoints - 1, 1)
        arrayHighwayPointsCount = 0
    End Sub

    Public Sub SelectedHighwayPoints(ByVal I As Integer, ByVal lat As String, ByVal lon As String) Implements IMapControlInteractable.SelectedHighwayPoints
        arrayHighwayPoints(I, 0) = Val(lat)
        arrayHighwayPoints(I, 1) = Val(lon)
        arrayHighwayPointsCount += 1
    End Sub

    ''' <summary>
    ''' The highway stretch is complete (its points as sent one by one, or as the two arrays): it
    ''' is saved as a new traffic line in FLUJOS_COORDINATES.
    ''' </summary>
    Public Sub SelectedHighwayPointsFinish(ByVal arrayLat() As Object, ByVal arrayLon() As Object) Implements IMapControlInteractable.SelectedHighwayPointsFinish
        If arrayLat IsNot Nothing AndAlso arrayLon IsNot Nothing AndAlso arrayLat.Length > 0 Then
            SelectedHighwayPointsIni(Math.Min(arrayLat.Length, arrayLon.Length))
            For k As Integer = 0 To arrayHighwayPoints.GetLength(0) - 1
                SelectedHighwayPoints(k, arrayLat(k), arrayLon(k))
            Next
        End If
        If arrayHighwayPointsCount = 0 Then Exit Sub

        Dim trafficId As Integer = NZ(BD.QueryView("select max(Traffic_ID) from FLUJOS_COORDINATES").Rows(0)(0), 0) + 1
        For k As Integer = 0 To arrayHighwayPointsCount - 1
            ExecuteParams("insert into FLUJOS_COORDINATES (Traffic_ID, SeqNum, lat, lon) values (@p0, @p1, @p2, @p3)", trafficId, k, arrayHighwayPoints(k, 0), arrayHighwayPoints(k, 1))
        Next
    End Sub

#End Region

#Region "SQL with parameters"

    Private Function QueryParams(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Using cn As New MySqlConnection(BD.getConnecionString()), cmd As New MySqlCommand(sql, cn)
            For k As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & k, values(k))
            Next
            Using da As New MySqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    Private Function ExecuteParams(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Using cn As New MySqlConnection(BD.getConnecionString()), cmd As New MySqlCommand(sql, cn)
            For k As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & k, values(k))
            Next
            cn.Open()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

#End Region

End Class
