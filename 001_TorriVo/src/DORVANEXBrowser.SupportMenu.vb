Imports System.Configuration
Imports System.IO
Imports System.Net
Imports Ionic.Zip
Imports MySql.Data.MySqlClient
Imports QuabeRo

''' <summary>
''' Handlers of the Market, Query, Support and DORVANEXBOX menu items that the window lacked, and
''' the start of the map's routing for frmRouting.
''' </summary>
Partial Public Class DORVANEXBrowser

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Dim frm As New frmEditMKTsettings
        frm.ShowDialog()
    End Sub

    ''' <summary>Market > Print: prints the map as the window shows it.</summary>
    Private Sub tsmPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPrint.Click
        Dim pd As New Printing.PrintDocument
        pd.DocumentName = Market_Name
        AddHandler pd.PrintPage, AddressOf PrintMap_PrintPage
        Dim dlg As New PrintDialog
        dlg.Document = pd
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            pd.Print()
        End If
    End Sub

    Private Sub PrintMap_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        Dim mapImage As Bitmap = CaptureControl(webBrowser)
        ' Scaled down to the printable width, keeping its proportions.
        Dim scale As Single = Math.Min(1, e.MarginBounds.Width / mapImage.Width)
        e.Graphics.DrawImage(mapImage, e.MarginBounds.Left, e.MarginBounds.Top, mapImage.Width * scale, mapImage.Height * scale)
    End Sub

    ''' <summary>
    ''' Asks the map for the first route of Funciones_Distancia.tbCalcRoute (frmRouting fills it);
    ''' SaveCalRout asks for the others, one per answer of the map, for tactic tacID.
    ''' </summary>
    Public Sub StartRouting(ByVal tacID As Integer)
        i_address = 0
        Dim args2(7) As Object
        args2(0) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("lat1")
        args2(1) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("lon1")
        args2(2) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("LATY_NUM")
        args2(3) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("LONX_NUM")
        args2(4) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("fromID")
        args2(5) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("ToID")
        args2(6) = tacID
        args2(7) = False
        webBrowser.Document.InvokeScript("obtenerRutaDistance", args2)
    End Sub

    Private Sub SQLQueryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SQLQueryToolStripMenuItem.Click
        Dim frm As New frmQueryBuilder
        frm.Show()
    End Sub

    Private Sub TranslationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TranslationsToolStripMenuItem.Click
        Dim frm As New LanguageTranslator
        frm.Show()
    End Sub

    ''' <summary>Window > Help: what each menu of this window does, from Help.txt beside the program.</summary>
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        MsgBox(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help.txt")), MsgBoxStyle.Information, HelpToolStripMenuItem.Text)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim frm As New DORVANEXAboutBox
        frm.Show()
    End Sub

    ''' <summary>
    ''' Support > Remote Contact: starts the remote-support program that the settings file names
    ''' (RemoteSupport, with RemoteSupportArguments), which lets support see and use this screen.
    ''' </summary>
    Private Sub RemoteContactToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoteContactToolStripMenuItem.Click
        Try
            Process.Start(ConfigurationManager.AppSettings("RemoteSupport"), ConfigurationManager.AppSettings("RemoteSupportArguments"))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Support > ZIP files: packs the files picked into one ZIP file.</summary>
    Private Sub ZIPFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZIPFilesToolStripMenuItem.Click
        Dim open As New OpenFileDialog
        open.Multiselect = True
        If open.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim save As New SaveFileDialog
        save.Filter = "ZIP|*.zip"
        save.FileName = Market_Name & ".zip"
        If save.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        ZipFiles(open.FileNames, save.FileName)
        MsgBox(Translated_Str("Files zipped") & ": " & save.FileName)
    End Sub

    Public Sub ZipFiles(ByVal files As String(), ByVal zipName As String)
        Using zip As New ZipFile
            zip.AddFiles(files, "")
            zip.Save(zipName)
        End Using
    End Sub

    ''' <summary>
    ''' Support > Load Photos/Files: sends the files picked to the FTP server of the settings file
    ''' (FTPServer, FTPUser, FTPPassword), where the outlets' photos are kept.
    ''' </summary>
    Private Sub FTPUploadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTPUploadToolStripMenuItem.Click
        Dim open As New OpenFileDialog
        open.Multiselect = True
        open.Filter = "Photos|*.jpg;*.jpeg;*.png;*.bmp|*.*|*.*"
        If open.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            UploadFiles(open.FileNames, ConfigurationManager.AppSettings("FTPServer"), ConfigurationManager.AppSettings("FTPUser"), ConfigurationManager.AppSettings("FTPPassword"))
            Cursor = Cursors.Default
            MsgBox(open.FileNames.Length & " " & Translated_Str("files loaded"))
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub UploadFiles(ByVal files As String(), ByVal server As String, ByVal user As String, ByVal password As String)
        Using wc As New WebClient
            wc.Credentials = New NetworkCredential(user, password)
            For Each f As String In files
                wc.UploadFile(server & Path.GetFileName(f), f)
            Next
        End Using
    End Sub

    Private Sub CheckPhotosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckPhotosToolStripMenuItem.Click
        CheckPhotos(False)
    End Sub

    Private Sub CheckExistingPhotosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckExistingPhotosToolStripMenuItem.Click
        CheckPhotos(True)
    End Sub

    ''' <summary>
    ''' The photos of outlet N are Photos_Dir &amp; N &amp; "A.jpg" to "G.jpg", as MyPhotos shows them.
    ''' Writes to SettingPermissFolder either the outlets that have no photo (Missing_Photos.txt)
    ''' or each outlet with the photos it has (Existing_Photos.txt).
    ''' </summary>
    Private Sub CheckPhotos(ByVal existing As Boolean)
        Cursor = Cursors.WaitCursor
        Dim outlets As DataTable = BD.QueryView("select OUTL_ID, OUTL_NAME from OUTL order by OUTL_ID")
        Dim fileName As String = My.Settings.SettingPermissFolder & If(existing, "Existing_Photos.txt", "Missing_Photos.txt")
        Dim count As Integer = 0
        Using log As New StreamWriter(fileName, False)
            log.WriteLine(If(existing, "Photos of ", "Outlets without photos in ") & Market_Name)
            For Each row As DataRow In outlets.Rows
                Dim found As String = ""
                For Each letter As String In New String() {"A", "B", "C", "D", "E", "F", "G"}
                    If PhotoExists(Photos_Dir & row("OUTL_ID") & letter) Then found += letter
                Next
                If existing = (found <> "") Then
                    log.WriteLine(row("OUTL_ID") & ": " & NZ(row("OUTL_NAME"), "") & If(existing, " | " & found, ""))
                    count += 1
                End If
            Next
        End Using
        Cursor = Cursors.Default
        MsgBox(count & " " & Translated_Str("outlets") & ": " & fileName)
    End Sub

    Private Function PhotoExists(ByVal photo As String) As Boolean
        If Photos_Dir.ToUpper.StartsWith("HTTP") Then Return WEB_Exist(photo & ".JPG") OrElse WEB_Exist(photo & ".jpg")
        Return File.Exists(photo & ".JPG") OrElse File.Exists(photo & ".jpg")
    End Function

    ''' <summary>The hidden price-sheet box: "..." picks the Excel file to load.</summary>
    Private Sub butOpenOldXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOpenOldXLS.Click
        Dim open As New OpenFileDialog
        open.Filter = "Excel|*.xls;*.xlsx"
        If open.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtOpenOldXLSfile.Text = open.FileName
        End If
    End Sub

    ''' <summary>
    ''' DORVANEXBOX > create KML with OUTL_POI: the outlets as points of interest, in OUTL_POI.kml
    ''' of the market's KML folder (KML_DIR).
    ''' </summary>
    Private Sub CreateKMLWithOUTLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateKMLWithOUTLToolStripMenuItem.Click
        Dim outlets As DataTable = BD.QueryView("select OUTL_ID, OUTL_NAME, P1_BR_NAME, LATY_NUM, LONX_NUM from OUTL order by OUTL_ID")
        Dim kml As New Text.StringBuilder
        kml.AppendLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
        kml.AppendLine("<kml xmlns=""http://www.opengis.net/kml/2.2""><Document><name>OUTL_POI</name>")
        For Each row As DataRow In outlets.Rows
            kml.AppendLine("<Placemark><name>" & row("OUTL_ID") & "</name><description>" & System.Security.SecurityElement.Escape(NZ(row("OUTL_NAME"), "") & " - " & NZ(row("P1_BR_NAME"), "")) & "</description>" & _
                           "<Point><coordinates>" & CDbl(NZ(row("LONX_NUM"), 0)).ToString(Globalization.CultureInfo.InvariantCulture) & "," & CDbl(NZ(row("LATY_NUM"), 0)).ToString(Globalization.CultureInfo.InvariantCulture) & ",0</coordinates></Point></Placemark>")
        Next
        kml.AppendLine("</Document></kml>")
        File.WriteAllText(KML_DIR & "OUTL_POI.kml", kml.ToString)
        MsgBox(outlets.Rows.Count & " " & Translated_Str("outlets") & ": " & KML_DIR & "OUTL_POI.kml")
    End Sub

End Class
