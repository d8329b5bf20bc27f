Imports System.Reflection
Imports TorriVo
''' <summary>The Market, Query and Support menu items of the main window, through its handlers.</summary>
Public Class MenuWindowTests
    Private Shared Function NewWindow() As Object
        ' The window is built by reflection and returned as Object, so its private handlers and
        ' its public methods are reached late-bound.
        Return Activator.CreateInstance(GetType(frmQueryBuilder).Assembly.GetType("TorriVo.DORVANEXBrowser"))
    End Function

    Private Shared Sub Click(w As Object, handler As String, Optional e As EventArgs = Nothing)
        ' The handler is called directly with a Nothing sender. EventArgs.Empty is passed when the
        ' caller gives no event arguments.
        w.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w, New Object() {Nothing, If(e, EventArgs.Empty)})
    End Sub

    Private Shared Sub Outlet(id As Integer)
        BD.QueryDelete("DELETE FROM OUTL WHERE OUTL_ID=" & id)
        ' Only the name and coordinates are set here, with no address or operation type.
        BD.QueryInsert("INSERT INTO OUTL (OUTL_ID, OUTL_NAME, LATY_NUM, LONX_NUM) VALUES (" & id & ", 'Mnu " & id & "', 10.5, -66.9)")
    End Sub

    Private Shared Function TempFolder() As String
        ' Each call makes a fresh folder. The path ends in a separator so callers can append file
        ' names straight on.
        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), "mnu" & Guid.NewGuid.ToString("N")) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(d)
        Return d
    End Function

    <Fact>
    Public Sub SwitchMarketClosesTheOtherFormsButKeepsTheAboutBox()
        Dim w = NewWindow()
        Dim other As New LanguageTranslator
        other.Show()
        Dim about As New DORVANEXAboutBox
        about.Show()
        ' Answering Yes confirms the switch. Every other open form must be disposed while the
        ' about box stays, and the SwitchingModels flag must be raised. The flag is reset at the
        ' end so later tests do not see a switch in progress.
        Dialogs.Answer(Sub() Click(w, "CambiarMercadoToolStripMenuItem_Click"), DialogResult.Yes)
        Assert.True(other.IsDisposed)
        Assert.False(about.IsDisposed)
        Assert.True(Utilitarios.SwitchingModels)
        about.Close()
        Utilitarios.SwitchingModels = False
    End Sub

    <Fact>
    Public Sub ClosingAsksAndThenSavesTheMapState()
        Dim w = NewWindow()
        ' As in a registered run, past the licence check of the start.
        w.GetType().GetField("VersionUnregister", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(w, False)
        ' Last_Lat holds a Single, 4.65, which a confirmed close must write into the settings.
        w.GetType().GetField("Last_Lat", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(w, 4.65!)
        Dim e As New FormClosingEventArgs(CloseReason.UserClosing, False)
        ' Answering No to the close question sets Cancel. A fresh args object is used for the Yes
        ' pass, so Cancel starts again as False.
        Dialogs.Answer(Sub() Click(w, "DORVANEXBrowser_FormClosing", e), DialogResult.No)
        Assert.True(e.Cancel)
        e = New FormClosingEventArgs(CloseReason.UserClosing, False)
        Dialogs.Answer(Sub() Click(w, "DORVANEXBrowser_FormClosing", e), DialogResult.Yes)
        Assert.False(e.Cancel)
        ' The setting is text and is read back with Val. Five places allow for the Single's
        ' rounding.
        Assert.Equal(4.65, CDbl(Val(TorriVo.My.MySettings.Default.Last_Lat)), 5)
    End Sub

    <Fact>
    Public Sub PrintAsksForThePrinterThenPrintsTheMap()
        Dim asked As Boolean = False
        ' A Windows Forms timer ticks on the UI thread. It can therefore find and accept the
        ' dialog titled "Print" while the handler waits on it modally.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Print")
                                   If d IsNot Nothing Then asked = True : d.DialogResult = DialogResult.OK : d.Close()
                               End Sub
        timer.Start()
        ' No printer is installed here, so the map's page stops at the printer.
        Dim ex = Assert.Throws(Of TargetInvocationException)(Sub() Click(NewWindow(), "tsmPrint_Click"))
        timer.Dispose()
        Assert.True(asked)
        ' Invoke wraps whatever the handler throws, so the printer error is checked as the inner
        ' exception.
        Assert.IsType(Of Printing.InvalidPrinterException)(ex.InnerException)
    End Sub

    <Fact>
    Public Sub CalculateBAScoresTheBrandAgainstTheMarket()
        BD.QueryDelete("DELETE FROM VVSR WHERE BR_NAME='TERPEL'")
        BD.QueryDelete("DELETE FROM VVSR_TAC WHERE BR_NAME='TERPEL'")
        ' Product 1 has three sites with 1000 + 3000 + 20000 = 24000. Product 2 has one site with
        ' 500. The tactic-1 copy carries the same volumes and a score factor of 50.
        BD.QueryInsert("INSERT INTO VVSR (OUTL_ID, Ref_Prod, BR_NAME, Survey_Vol) VALUES (95901, 1, 'TERPEL', 1000), (95902, 1, 'TERPEL', 3000), (95903, 1, 'TERPEL', 20000), (95901, 2, 'TERPEL', 500)")
        BD.QueryInsert("INSERT INTO VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, BR_NAME, Survey_Vol, CALC_VOL, Fac_SCR) VALUES (1, 95901, 1, 'TERPEL', 1000, 1000, 50), (1, 95902, 1, 'TERPEL', 3000, 3000, 50), (1, 95903, 1, 'TERPEL', 20000, 20000, 50), (1, 95901, 2, 'TERPEL', 500, 500, 50)")
        ' Under a culture with a decimal comma, as on a Colombian machine.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' es-CO writes decimals with a comma. The old culture is put back in Finally, even when
        ' the handler throws.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-CO")
        Try
            Dialogs.Answer(Sub() Click(NewWindow(), "CalculateBAToolStripMenuItem_Click"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        For Each k In {1, 2}
            ' Market totals are taken over all of VVSR for the product, not only this brand.
            Dim mkt = BD.QueryView("SELECT Sum(Survey_Vol), Count(OUTL_ID) FROM VVSR WHERE Survey_Vol>0 AND Ref_Prod=" & k).Rows(0)
            Dim vol = If(k = 1, 24000.0, 500.0), n = If(k = 1, 3, 1)
            ' Share is a percent of market volume. Efficiency is 16 × volume share ÷ site share,
            ' capped at 32. For example, if these were the only rows, share would be 100 and
            ' efficiency 16 × 1 / 1 = 16.
            Dim share = 100 * vol / CDbl(mkt(0)), eff = Math.Min(32, 16 * (vol / CDbl(mkt(0))) / (n / CDbl(mkt(1))))
            Dim ba = BD.QueryView("SELECT Total_Vol, N_Sites, MS, Mkt_Efft, BA_SCR FROM BA_CALC_TB WHERE BR_NAME='TERPEL' AND Ref_Prod=" & k).Rows(0)
            Assert.Equal({vol, n}, {CDbl(ba(0)), CDbl(ba(1))})
            Assert.Equal(share, CDbl(ba(2)), 3)
            ' The stored market efficiency is that value divided by 16, so 1 means the brand's
            ' volume share equals its site share.
            Assert.Equal(eff / 16, CDbl(ba(3)), 3)
            ' One site: the plain ba score, 8.5 x sqrt(10 x share + 10) + market efficiency.
            If n = 1 Then Assert.Equal(Math.Round(8.5 * Math.Sqrt(10 * share + 10) + eff), CDbl(ba(4)))
            ' Several sites: 20 x (mean volume ratio - 2 standard errors over all the sites) + 0.8 x ba.
            If n = 3 Then
                ' Each site's volume is divided by the market's mean volume per site.
                Dim ratios = {1000.0, 3000.0, 20000.0}.Select(Function(v) v / (CDbl(mkt(0)) / CDbl(mkt(1)))).ToArray()
                ' The squared deviations are divided by 3 − 1 = 2 for the sample deviation, then
                ' by √3 sites for the standard error.
                Dim se = Math.Sqrt(ratios.Sum(Function(r) (r - ratios.Average()) ^ 2) / 2) / Math.Sqrt(3)
                Assert.Equal(Math.Round(20 * (ratios.Average() - 2 * se) + 0.8 * (8.5 * Math.Sqrt(10 * share + 10) + eff)), CDbl(ba(4)))
            End If
        Next
    End Sub

    <Fact>
    Public Sub IEPatchRaisesTheScriptLimitInTheRegistry()
        Dialogs.Answer(Sub() Click(NewWindow(), "IEPatchToolStripMenuItem_Click"))
        ' The DWORD is expected to read back as −1, its bits all set. GetValue returns 0 when the
        ' value is missing.
        Assert.Equal(-1, CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Styles", "MaxScriptStatements", 0)))
    End Sub

    <Fact>
    Public Sub CheckPhotosListsTheOutletsWithoutAndWithPhotos()
        Outlet(95601) : Outlet(95602)
        Dim folder = TempFolder()
        ' Outlet 95601 gets photos A and C and 95602 gets none. The files are empty because only
        ' their names count.
        IO.File.WriteAllText(folder & "95601A.jpg", "") : IO.File.WriteAllText(folder & "95601C.jpg", "")
        MainModule.Photos_Dir = folder
        ' The photo folder and the output folder are both the temp folder, where the two lists are
        ' written.
        TorriVo.My.MySettings.Default.SettingPermissFolder = folder
        Dim w = NewWindow()
        Dialogs.Answer(Sub() Click(w, "CheckPhotosToolStripMenuItem_Click"))
        Dialogs.Answer(Sub() Click(w, "CheckExistingPhotosToolStripMenuItem_Click"))
        Dim missing = IO.File.ReadAllText(folder & "Missing_Photos.txt"), existing = IO.File.ReadAllText(folder & "Existing_Photos.txt")
        Assert.Contains("95602: Mnu 95602", missing)
        Assert.DoesNotContain("95601:", missing)
        ' An existing line ends with the letters of the photos found, here "AC".
        Assert.Contains("95601: Mnu 95601 | AC", existing)
        Assert.DoesNotContain("95602:", existing)
    End Sub

    <Fact>
    Public Sub ZipFilesPacksThePickedFiles()
        Dim folder = TempFolder()
        IO.File.WriteAllText(folder & "mnu1.txt", "one") : IO.File.WriteAllText(folder & "mnu2.txt", "two")
        ' ZipFiles is called late-bound on a new window.
        NewWindow().ZipFiles(New String() {folder & "mnu1.txt", folder & "mnu2.txt"}, folder & "pack.zip")
        Dim zip = IO.File.ReadAllText(folder & "pack.zip")
        ' The zip is read as text: it must start with the "PK" signature, and each entry name is
        ' stored as plain text in its header.
        Assert.StartsWith("PK", zip)
        Assert.Contains("mnu1.txt", zip)
        Assert.Contains("mnu2.txt", zip)
    End Sub

    <Fact>
    Public Sub LoadPhotosSendsTheFilesToTheFtpServer()
        Dim served = TempFolder(), folder = TempFolder()
        IO.File.WriteAllText(folder & "95601B.jpg", "photo")
        ' A local FTP server with write access (Python's pyftpdlib) serves the empty temp folder
        ' on port 2121.
        Dim server = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p 2121 -w -d " & served) With {.UseShellExecute = False, .RedirectStandardError = True})
        Try
            ' The pause gives the server time to start listening before the upload.
            Threading.Thread.Sleep(1500)
            NewWindow().UploadFiles(New String() {folder & "95601B.jpg"}, "ftp://127.0.0.1:2121/", "anonymous", "mnu")
            Assert.Equal("photo", IO.File.ReadAllText(served & "95601B.jpg"))
        Finally
            ' The server is killed in Finally, so a failed upload does not leave it running.
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub RoutingWritesTheRoadDistancesAndRunsTheTactic()
        Outlet(95701) : Outlet(95702)
        For Each t In {"CR", "VVSR_TAC"}
            ' Tactic 9571's rows are removed from both tables so reruns start clean.
            BD.QueryDelete("DELETE FROM " & t & " WHERE TACTIC_ID=9571")
        Next
        ' Two directed pairs have ORIG_CR 0.5, plus a self row that the later check leaves out.
        BD.QueryInsert("INSERT INTO CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE, ORIG_CR) VALUES (9571, 95701, 95702, 1, 0.5), (9571, 95702, 95701, 1, 0.5), (9571, 95701, 95701, 0, 0)")
        ' Support > Routing in the program's main window, for the tactic last shown on the map.
        Dim w = TorriVo.My.MyProject.Forms.DORVANEXBrowser
        MainModule.Model = "LAGAS" ' the sample market's model, which the window's Load reads from SETTINGS
        ' The routing form acts on this tactic id.
        Util_Functions.SelectecTacticID = 9571
        Click(w, "RoutingToolStripMenuItem_Click_1")
        Dim f = Application.OpenForms.OfType(Of frmRouting).Single()
        f.Button1.PerformClick()
        f.Close()
        Dim c = Utilities2.webBrowser.Document.Calls.Last
        Assert.Equal("obtenerRutaDistance", c.Key)
        ' Both outlets share the coordinates 10.5, −66.9. The call carries both positions, both
        ' ids, the tactic and a trailing 0.
        Assert.Equal({10.5, -66.9, 10.5, -66.9, 95701, 95702, 9571, 0}, c.Value.Select(Function(v) CDbl(v)).ToArray)
        ' The page answers each route in metres (two miles; -1 when it finds none), then the tactic runs.
        Dialogs.Answer(Sub()
                           ' 3218.688 metres is two miles.
                           w.SaveCalRout(95701, 95702, 3218.688, 9571, False)
                           w.SaveCalRout(95702, 95701, -1, 9571, False)
                       End Sub)
        ' Rows are ordered by FR_OUTL_ID. The 95701 → 95702 row got a route and becomes 2. The
        ' 95702 → 95701 row got −1 and holds 0.5, the value of its ORIG_CR.
        Assert.Equal({2.0, 0.5}, BD.QueryView("SELECT CONV_RATE FROM CR WHERE TACTIC_ID=9571 AND FR_OUTL_ID<>TO_OUTL_ID ORDER BY FR_OUTL_ID").Rows.Cast(Of DataRow).Select(Function(r) Math.Round(CDbl(r(0)), 6)))
        ' Running the tactic leaves one VVSR_TAC row per VVSR row.
        Assert.Equal(BD.QueryView("SELECT COUNT(*) FROM VVSR").Rows(0)(0), BD.QueryView("SELECT COUNT(*) FROM VVSR_TAC WHERE TACTIC_ID=9571").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub CreateKMLWritesTheOutletsAsPointsOfInterest()
        Outlet(95801)
        Dim folder = TempFolder()
        Dim w = NewWindow()
        ' KML_DIR is private, so reflection points it at the temp folder. The file name is always
        ' OUTL_POI.kml.
        w.GetType().GetField("KML_DIR", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(w, folder)
        Dialogs.Answer(Sub() Click(w, "CreateKMLWithOUTLToolStripMenuItem_Click"))
        Dim kml = IO.File.ReadAllText(folder & "OUTL_POI.kml")
        ' KML orders coordinates as longitude, latitude, altitude, so −66.9 comes before 10.5. The
        ' description has nothing after its dash.
        Assert.Contains("<Placemark><name>95801</name><description>Mnu 95801 - </description><Point><coordinates>-66.9,10.5,0</coordinates></Point></Placemark>", kml)
    End Sub
End Class
