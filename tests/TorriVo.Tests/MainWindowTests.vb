Imports System.Reflection

''' <summary>
''' The start and the main window: the licence check, Load on the small market, the window's
''' controls over the map (read back from the map stand-in's recorded calls) and the map page's
''' call-backs that write the database.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' The window under test. xUnit builds a new instance of this class for each test, so each test
    ''' gets its own window, which Dispose releases.
    ''' </summary>
    Private ReadOnly f As DORVANEXBrowser

    ''' <summary>The window as the program creates it, past the licence check: what Load runs after verify.</summary>
    Public Sub New()
        ' Resetting the user settings to their defaults keeps a value saved by one test, such as a
        ' password, out of the next test.
        TorriVo.My.MySettings.Default.Reset()
        ' The licence check stores its key in the registry under HKEY_CURRENT_USER, in a subkey
        ' named after this value with spaces turned into underscores. The tests delete and read
        ' that subkey.
        ApplicationName = "TorriVo MainWindowTests"
        Logos_Dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "torrivo-logos")).FullName & IO.Path.DirectorySeparatorChar
        ' The window is only constructed here. Showing it would raise Load and the licence check,
        ' so tests that need the market call Loaded instead.
        f = New DORVANEXBrowser()
    End Sub

    Private Sub Loaded()
        ' These are the steps Load runs after the licence check. Calling them directly fills the
        ' lists and sends the map calls without a licence dialog.
        f.LoadMarket()
        f.pushSettings()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Function Calls(name As String) As List(Of Object())
        ' The browser's document records each script call as a name and its argument array, in
        ' call order. Last() is therefore the most recent call with that name.
        Return Utilities2.webBrowser.Document.Calls.Where(Function(c) c.Key = name).Select(Function(c) c.Value).ToList()
    End Function

    Private Sub Handler(name As String, ParamArray args() As Object)
        ' Invokes a non-public event handler by name through reflection. args must be (sender, e).
        GetType(DORVANEXBrowser).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    ''' <summary>Runs action while a timer answers the forms it opens (answer gets each open form).</summary>
    Private Shared Sub WithForms(action As Action, answer As Action(Of Form))
        ' The timer ticks on the UI thread only while action is pumping messages, for example in a
        ' modal dialog's loop. answer gets every open form at every tick, so it must skip forms it
        ' does not handle.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' The list is copied because answer may close forms, which
                                   ' would change OpenForms during the loop.
                                   For Each o As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       answer(o)
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            ' Disposing in Finally stops the timer even when action throws. Otherwise it would
            ' keep answering forms in later tests.
            timer.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UnregisteredTheWindowCloses()
        Dim key = "HKEY_CURRENT_USER\" & ApplicationName.Replace(" ", "_")
        ' Passing False means a missing subkey raises no error. Either way, the test starts with
        ' no stored key.
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree(ApplicationName.Replace(" ", "_"), False)
        ' No key: the licence dialog is cancelled.
        WithForms(Sub() f.Show(), Sub(o) If TypeOf o Is frmLicense Then CType(o, frmLicense).butCancel.PerformClick())
        ' Cancelling the licence dialog leaves the window hidden, and no key is written.
        Assert.False(f.Visible)
        Assert.Null(My.Computer.Registry.GetValue(key, "Key", Nothing))

        ' A wrong key is stored, and refused.
        Dim g As New DORVANEXBrowser()
        WithForms(Sub() g.Show(), Sub(o)
                                      Dim l = TryCast(o, frmLicense)
                                      If l Is Nothing Then Exit Sub
                                      l.txtUsername.Text = "tester"
                                      l.txtKey.Text = "ABCDEFGH23456789"
                                      l.butOK.PerformClick()
                                  End Sub)
        Assert.False(g.Visible)
        ' The key is written to the registry even though it is refused. So a stored key alone does
        ' not show the window.
        Assert.Equal("ABCDEFGH23456789", My.Computer.Registry.GetValue(key, "Key", Nothing))
        g.Dispose()
    End Sub

    <Fact>
    Public Sub AKeyOffTheMaskOrTheAlphabetIsRefused()
        Dim l As New License
        ' None; too short; "I" is not in the alphabet; a check that does not fit; the mask's "-" missing.
        For Each k In {"", "ABC", "ABCDEFGH2345678I", "ABCDEFGH23456789"}
            Assert.False(l.IsGoodKey("TorriVo", "tester", k, "&&&&&&&&&&&&&&&&", "0123456789ABCDEFGHJKLMNPQRSTUVWXYZ"))
        Next
        ' The mask expects "-" at the fifth position, but this key has "X" there.
        Assert.False(l.IsGoodKey("TorriVo", "tester", "ABCDXEFGH", "&&&&-&&&&", "0123456789ABCDEFGHJKLMNPQRSTUVWXYZ"))
    End Sub

    <Fact>
    Public Sub LoadFillsTheListsAndAsksForTheMarkers()
        Loaded()
        Dim outlets As Integer = BD.QueryView("select count(*) from OUTL").Rows(0)(0)
        Assert.Equal(outlets, f.ComboIconOUTL.Items.Count)
        ' One createMarker call is made per outlet. Argument 1 is the outlet id, 2 its latitude,
        ' and 5 its label; by default the label is the id.
        Assert.Equal(outlets, Calls("createMarker").Count)
        Assert.Contains(Calls("createMarker"), Function(a) a(1) = "103" AndAlso a(2) = 4.6455 AndAlso a(5) = "103")
        Assert.Equal(4, f.cboLabel.Items.Count)
        Assert.Equal({"GAS", "DSL", "T-C"}, f.DDLProduct.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
        Assert.Single(Calls("CenterMap"))
        ' Choosing the second product item (DSL) makes ActiveProduct 2 and sends exactly one
        ' setsinMarca call.
        f.DDLProduct.DropDownItems(1).PerformClick()
        Assert.Equal(2, ActiveProduct)
        Assert.Equal(1, Calls("setsinMarca").Single()(0))
    End Sub

    <Fact>
    Public Sub LabelsAndLabelThemeRedrawTheMarkers()
        Loaded()
        ' Checking this box redraws the markers. The last marker for 103 then carries "id - name"
        ' as its label.
        f.chbLabelsBoth.Checked = True
        Assert.Equal("103 - ALFA Parque", Calls("createMarker").Last(Function(a) a(1) = "103")(5))
        ' The theme colours the markers (argument 8) and opens the frmThematic legend with six
        ' entries. Unchecking the box closes the legend.
        f.chbThematichMarker.Checked = True
        Assert.Equal("#013ADF", Calls("createMarker").Last(Function(a) a(1) = "101")(8))
        Assert.Equal(6, Application.OpenForms.OfType(Of frmThematic).Single().lvLegend.Items.Count)
        f.chbThematichMarker.Checked = False
        Assert.Empty(Application.OpenForms.OfType(Of frmThematic))
    End Sub

    <Fact>
    Public Sub MapFunctionsPanelOpensAndCloses()
        ' The handler toggles. The first click opens the panel and sets the button text to "<<",
        ' and the second click closes the panel.
        Handler("Map_Fnt_Click", f.Map_Fnt, EventArgs.Empty)
        Assert.Equal("<<", f.Map_Fnt.Text)
        Assert.Single(Application.OpenForms.OfType(Of Frm_Map_Functions))
        Handler("Map_Fnt_Click", f.Map_Fnt, EventArgs.Empty)
        Assert.Empty(Application.OpenForms.OfType(Of Frm_Map_Functions))
    End Sub

    <Fact>
    Public Sub FindAnOutletFiltersAndCentresTheMapOnThePick()
        Loaded()
        f.ComboIconOUTL.Text = "parque"
        ' KeyUp filters the outlets by the typed text, ignoring case, so "parque" finds "ALFA
        ' Parque".
        Handler("ComboIconOUTL_KeyUp", f.ComboIconOUTL, New KeyEventArgs(Keys.E))
        Assert.Equal({"103 - ALFA Parque"}, f.ListBox1.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
        ' Selecting an entry copies it into the combo, centres the map on the outlet's latitude
        ' and longitude (third argument 0), and makes it the subject outlet.
        f.ListBox1.SelectedIndex = 0
        Assert.Equal("103 - ALFA Parque", f.ComboIconOUTL.Text)
        Assert.Equal(New Object() {4.6455, -74.0622, 0}, Calls("CenterMap").Last())
        Assert.Equal(103, nSubjectNum)
    End Sub

    <Fact>
    Public Sub ZoomButtonsMapTypeAndPreviousViewReachTheMap()
        Loaded()
        f.tsZoom14.PerformClick()
        ' The + button adds one to the current zoom, so 14 becomes 15.
        f.tsZoomMas.PerformClick()
        Assert.Equal({14, 15}, Calls("zoomMap").Select(Function(a) CInt(a(0))).ToArray())
        f.MapView.SelectedIndex = 1
        Assert.Equal("SATELLITE", Calls("setMapType").Last()(0))
        ' The page reports its centre; the view before the last move is the previous view.
        f.MapCenter("(4.65, -74.05)")
        f.MapCenter("4.66,-74.06")
        f.PreviousViewToolStripMenuItem.PerformClick()
        Assert.Equal(New Object() {4.65, -74.05}, Calls("CenterMap").Last().Take(2).Select(Function(v) Math.Round(CDbl(v), 4)).Cast(Of Object).ToArray())
    End Sub

    <Fact>
    Public Sub AnActionRunsForTheOutlet()
        Loaded()
        f.selectCombo("101")
        f.cboActions.SelectedItem = "T.A."
        ' Opening the T.A. action on outlet 101 shows FrmTradeArea and makes 101 the subject
        ' outlet.
        Handler("butOpen_Click", f.butOpen, EventArgs.Empty)
        Dim ta = Application.OpenForms.OfType(Of FrmTradeArea).Single()
        Assert.Equal(101, nSubjectNum)
        ta.Close()
        ' The map page's call for the Relocate action sends relocateMarker with the id and selects
        ' that outlet in the combo.
        f.OUTL_Run_Action(102, "Relocate")
        Assert.Equal(102, Calls("relocateMarker").Single()(0))
        Assert.Equal("102 - ALFA Norte", f.ComboIconOUTL.Text)
    End Sub

    <Fact>
    Public Sub CallBacksOfTheMapWriteTheDatabase()
        ' Area 931 is cleared first so the counts below are exact. Outlet 9301 and traffic 9301
        ' are created so that they can be moved.
        BD.QueryDelete("delete from AREAS_OUTL where AREA_ID=931")
        BD.QueryDelete("delete from AREAS_COORDINATES where Area_ID=931")
        BD.QueryInsert("insert into OUTL (OUTL_ID, OUTL_NAME) values (9301, 'mw test')")
        BD.QueryInsert("insert into FLUJOS (ID, TrafficID) values (9301, 9301)")
        ' The outlet ids come as one comma-separated string, and each id is linked to area 931.
        f.SaveMarkerInPolygone("105,106", 931)
        ' Each SavePolygone call adds one vertex. SeqNum counts from 0 in call order, which gives
        ' "0 4.64,1 4.65".
        f.SavePolygone(4.64, -74.06, 931)
        f.SavePolygone(4.65, -74.05, 931)
        f.SaveLatLongFromAddress(9301, "4.7", "-74.1")
        f.Save_Flujos_Moved(9301, "4.8", "-74.2")
        ' Ini announces two points, each point then arrives by its index, and Finish writes them
        ' as a new traffic line. The check reads the highest Traffic_ID to find that line.
        f.SelectedHighwayPointsIni(2)
        f.SelectedHighwayPoints(0, "4.1", "-74.1")
        f.SelectedHighwayPoints(1, "4.2", "-74.2")
        f.SelectedHighwayPointsFinish(Nothing, Nothing)

        Assert.Equal(2, BD.QueryView("select count(*) from AREAS_OUTL where AREA_ID=931 and OUTL_ID in (105,106)").Rows(0)(0))
        Assert.Equal("0 4.64,1 4.65", String.Join(",", BD.QueryView("select concat(SeqNum, ' ', round(Lat,2)) from AREAS_COORDINATES where Area_ID=931 order by SeqNum").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
        Assert.Equal("4.7 -74.1", BD.QueryView("select concat(LATY_NUM, ' ', LONX_NUM) from OUTL where OUTL_ID=9301").Rows(0)(0))
        Assert.Equal("4.8 -74.2", BD.QueryView("select concat(LatiY, ' ', LongX) from FLUJOS where ID=9301").Rows(0)(0))
        Assert.Equal("4.1 -74.1,4.2 -74.2", String.Join(",", BD.QueryView("select concat(lat, ' ', lon) from FLUJOS_COORDINATES where Traffic_ID=(select max(Traffic_ID) from FLUJOS_COORDINATES) order by SeqNum").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
        ' Only the outlet and traffic rows are removed here. The area rows are cleared at the
        ' start of the test.
        BD.QueryDelete("delete from OUTL where OUTL_ID=9301")
        BD.QueryDelete("delete from FLUJOS where ID=9301")
    End Sub

    <Fact>
    Public Sub InactivityAsksForThePasswordChangedBeforeTheRestart()
        Dim app = TorriVo.My.MyProject.Application
        ' Runs the application's Startup handler through reflection, as a program start would,
        ' with no event arguments.
        Dim start = Sub() app.GetType().GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, {app, Nothing})
        start() ' The settings hold no password yet.
        ' Support > Change Password, then a new start: the settings read again from their files.
        Dim p As New frmChangePassword
        p.Show()
        p.txtNewPassword.Text = "secret"
        p.txtConfirmPassword.Text = "secret"
        ' Any message box that saving the password shows is closed by Answer.
        Dialogs.Answer(Sub() p.Button1.PerformClick())
        ' Reload reads the saved settings again. Clearing the global makes the second start take
        ' the new password from them.
        TorriVo.My.MySettings.Default.Reload()
        ApplicationUserPassword = Nothing
        start()
        ' The name is set back so that the registry subkey deleted next matches the one the
        ' licence check reads. With no key stored, the licence dialog opens.
        ApplicationName = "TorriVo MainWindowTests"
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree(ApplicationName.Replace(" ", "_"), False)
        ApplicationEmpresaUser = "None" ' The monitor is off for DORVANEX users.
        ' A timebomb of 300 makes the inactivity prompt come while the licence dialog is still
        ' waiting. Finally puts back 900000 even if showing the window throws.
        timebomb = 300
        Dim asked As Boolean = False
        ' If no prompt has come after 10 seconds, the licence dialog is cancelled anyway, so the
        ' test ends instead of waiting.
        Dim waited = Stopwatch.StartNew()
        Try
            ' The monitor starts before the licence check; while its dialog waits, the inactivity prompt comes.
            ' A wrong password's message is answered, so that the window closes.
            Dialogs.Answer(Sub() WithForms(Sub() f.Show(), Sub(o)
                                          If o.Text = "Inactivity Period" Then
                                              asked = True
                                              ' Raising the interval keeps the prompt from coming
                                              ' a second time before the window closes.
                                              Monitor().Interval = 900000
                                              o.Controls.OfType(Of TextBox).First().Text = "secret"
                                              o.AcceptButton.PerformClick()
                                          ElseIf (asked Or waited.ElapsedMilliseconds > 10000) AndAlso TypeOf o Is frmLicense Then
                                              CType(o, frmLicense).butCancel.PerformClick()
                                          End If
                                      End Sub))
        Finally
            timebomb = 900000
        End Try
        Assert.True(asked)
        ' The right password turned the monitor on again.
        Assert.True(Monitor().Enabled)
        ' The monitor is turned off and the settings reset, so the password and the monitor do not
        ' reach later tests.
        Monitor().Enabled = False
        TorriVo.My.MySettings.Default.Reset()
    End Sub

    <Fact>
    Public Sub SaveAsImageSavesTheMapWithoutTheDialogOverIt()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "mw-map.png")
        IO.File.Delete(file)
        ' The window on screen with its map where Load puts it, past the licence check.
        RemoveHandler f.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), f, "DORVANEXBrowser_Load"), EventHandler)
        f.Controls.Add(Utilities2.webBrowser)
        Utilities2.webBrowser.SetBounds(24, 56, f.Width - 40, f.Height - 116)
        f.Show()
        ' A timer's ticks count the messages that the window runs after the dialog has closed.
        Dim ticks = 0, closed = -1
        ' Each tick counts one pass of the window's message loop. closed records the count at the
        ' moment Save is clicked.
        Dim pump As New Timer With {.Interval = 20}
        AddHandler pump.Tick, Sub() ticks += 1
        pump.Start()
        WithForms(Sub() f.SaveAsImageToolStripMenuItem.PerformClick(), Sub(o)
                                                                          ' The Save As dialog is found by its title and is
                                                                          ' only handled once it is visible.
                                                                          If o.Text <> "Save As" OrElse Not o.Visible Then Exit Sub
                                                                          ' The file-name box is the plain ComboBox with
                                                                          ' DropDown style. Matching the exact type skips
                                                                          ' derived combo boxes on the dialog.
                                                                          o.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                                                          o.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                                                                          closed = ticks
                                                                      End Sub)
        pump.Dispose()
        ' The capture copies the screen, where the dialog was over the middle of the map until the
        ' window had run its messages (its repaint).
        Assert.True(ticks > closed)
        Using saved As New Bitmap(file)
            ' The centre pixel has the browser's background colour, so the dialog was not in the
            ' capture.
            Assert.Equal(Utilities2.webBrowser.BackColor.ToArgb, saved.GetPixel(saved.Width \ 2, saved.Height \ 2).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub TrafficOfTheConvenienceStoreProductIsTheGasolineTraffic()
        ' A traffic line with a gasoline traffic of 2500 and a single coordinate.
        BD.QueryInsert("insert into FLUJOS (ID, TrafficID, GASOLINE_TRAFFIC) values (9302, 9302, 2500)")
        BD.QueryInsert("insert into FLUJOS_COORDINATES (Traffic_ID, SeqNum, lat, lon) values (9302, 0, 4.1, -74.1)")
        ' Product 3 is the convenience-store product, and its traffic colour comes from the
        ' gasoline traffic. The product is set back to 1 straight after.
        ActiveProduct = 3
        Dialogs.Answer(Sub() f.ShowToolStripMenuItem1.PerformClick())
        ActiveProduct = 1
        BD.QueryDelete("delete from FLUJOS where ID=9302")
        BD.QueryDelete("delete from FLUJOS_COORDINATES where Traffic_ID=9302")
        Application.OpenForms.OfType(Of frmThematicFlujos).Single().Close()
        Assert.Equal("#01DF01", Calls("END_POLY_NEW_FLUJOS").Last()(0))
    End Sub

    Private Function Monitor() As UserInactivityMonitoring.IInactivityMonitor
        ' inactivityMonitor is a private field, read through reflection. Each call reads the field
        ' again, so it returns the window's current monitor.
        Return GetType(DORVANEXBrowser).GetField("inactivityMonitor", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function
End Class
