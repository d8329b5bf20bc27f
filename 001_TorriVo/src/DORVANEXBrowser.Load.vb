Imports System.Net
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports System.Threading
Imports System.Drawing.Imaging
Imports Ionic.Zip
Imports System.Web
Imports BCGbd
Imports QuabeRo.Utilitarios
Imports TorriVo.G_
Imports TorriVo.JAG
Imports TorriVo.JAG.UTL
Imports TorriVo.MainModule
Imports TorriVo.Util_Functions1
Imports TorriVo.Utilities2
Imports TorriVo.Utilitarios1
Partial Public Class DORVANEXBrowser
    Inherits System.Windows.Forms.Form
    Implements MISAVEL.WebControlInWinforms.IMapControlInteractable


    ''' <summary>
    ''' Sends a HEAD request to the given address and returns True only when the server answers 200
    ''' OK. Every other outcome returns False: a non-200 success status falls through to the end, a
    ''' WebException returns False explicitly, and any other exception (for example an invalid
    ''' address passed to WebRequest.Create) is swallowed by the outer Catch and yields the Boolean
    ''' default.
    ''' </summary>
    Public Function WEB_Exist(ByVal dir As String) As Boolean

        Try
            '' Creating the WebRequest
            Dim request As WebRequest = WebRequest.Create(dir)
            '' Setting the Request method HEAD, you can also use GET too.
            request.Method = "HEAD"
            ' The current Windows user's credentials go with the request, so servers that require
            ' integrated authentication can still answer 200.
            request.Credentials = CredentialCache.DefaultCredentials
            Try
                '' Getting the Web Response.
                Using response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
                    '' Returns TRUE if the Status code == 200
                    If response.StatusCode = HttpStatusCode.OK Then
                        Return True
                    End If
                End Using
                '' Any exception will returns false.
            Catch ex As WebException
                ' The error response, when there is one, is disposed here. Both branches of the
                ' 404 test are empty, so a 404 and any other HTTP error lead to the same False.
                Using resp As HttpWebResponse = DirectCast(ex.Response, HttpWebResponse)
                    If resp IsNot Nothing AndAlso resp.StatusCode = HttpStatusCode.NotFound Then
                    Else
                    End If
                End Using
                Return False
            End Try
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Map callback for an isochrone selection. It trims the trailing separator from the selection
    ''' text and opens a new frmIsoSelected window with it.
    ''' </summary>
    Public Sub IsoSelected(ByVal selected As String) Implements MISAVEL.WebControlInWinforms.IMapControlInteractable.IsoSelected
        Try
            ' An empty selection does nothing. A string of one or two characters makes Substring
            ' below throw (length 2 gives Substring(0, -1)), and the Catch shows that message
            ' instead.
            If selected.Length = 0 Then Exit Sub
            selected = selected.Substring(0, selected.Length - 3)
            Dim frm As New frmIsoSelected
            frm.ini_(selected)
            frm.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Map callback for a trade-area selection. It turns the selection text into a WHERE clause and
    ''' opens a summary window only when the TA_report2 user setting is non-zero.
    ''' </summary>
    Public Sub TASelected(ByVal selected As String) Implements MISAVEL.WebControlInWinforms.IMapControlInteractable.TASelected
        Try

            If selected.Length > 0 Then
                selected = selected.Substring(0, selected.Length - 3) 'quita el ultimo ,
                ' The query below joins OUTL and VVSR_TAC, and both have an OUTL_ID column.
                ' Qualifying the name keeps the condition unambiguous.
                selected = selected.Replace("OUTL_ID", "OUTL.OUTL_ID")
                If My.Settings.TA_report2 <> 0 Then
                    Dim frm2 As New frmTASummary
                    Dim qry As String = " FROM OUTL LEFT join VVSR_TAC on (" _
                                      & "OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and " _
                                      & "VVSR_TAC.Ref_Prod=1 and " _
                                      & "VVSR_TAC.Tactic_ID=0) where " _
                                      & selected & " Order by " _
                                      & "OUTL.OUTL_ID"
                    ' frmTASummary receives the FROM/WHERE/ORDER tail of a query, starting with "
                    ' FROM". It also receives the current ActiveProduct and SelectecTacticID, so
                    ' both must already be set by LoadMarket and the product menu.
                    frm2.ini_(ActiveProduct, SelectecTacticID, qry)
                    frm2.Show()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Form start-up. It reads the translation table and two feature probes from the database,
    ''' forces US English culture, and arms the inactivity monitor. It then runs verify and, if the
    ''' version is not registered, closes the form before LoadMarket and pushSettings can run.
    ''' </summary>
    Private Sub DORVANEXBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'THIS IS THE FIRST THING TO BE LOADED
        tbTranslation = BD.QueryView("Select " & Language & _
                                    ", upper(TEXTO) as `TEXT` from TRANSLATIONS where " & _
                                    Language & " is not null and " & _
                                    Language & " not like '';")


        ' The traffic check box is offered only when the FLUJOS table has at least one row.
        If BD.QueryView("select count(*) from FLUJOS").Rows(0)(0) > 0 Then
            chbTraffic.Visible = True
        Else
            chbTraffic.Visible = False
        End If

        ' The image-layers menu item depends only on whether a table named PicturesOverlay exists
        ' in the current database.
        If BD.QueryView("show tables like 'PicturesOverlay'").Rows.Count > 0 Then
            tsmImageLayers.Visible = True
        Else
            tsmImageLayers.Visible = False
        End If

        'se setea el language creture info
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        ' Both the thread and the My.Application cultures are set, so number and date parsing and
        ' formatting use en-US on this thread regardless of the machine's regional settings.
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
        My.Application.ChangeCulture("en-US")
        My.Application.ChangeUICulture("en-US")


        Try
            ' Is_It_Loading stays False until LoadMarket has filled the window's lists, where it
            ' is set to True.
            Is_It_Loading = False

            inactivityMonitor = UserInactivityMonitoring.MonitorCreator.CreateInstance(UserInactivityMonitoring.MonitorType.UserInactivity)

            ' Elapsed events are marshalled onto this form's thread, so TimeElapsed can touch
            ' controls directly.
            inactivityMonitor.SynchronizingObject = Me

            'If the form does not meet your conditions
            'make sure that you check monitorKeyboardEvents
            inactivityMonitor.MonitorKeyboardEvents = True
            inactivityMonitor.MonitorMouseEvents = True

            ' timebomb is the inactivity interval. For users other than DORVANEX, a value of 0
            ' leaves the monitor disabled. The DORVANEX user never gets the monitor but does get
            ' the tsmDORVANEX menu.
            inactivityMonitor.Interval = timebomb
            AddHandler inactivityMonitor.Elapsed, AddressOf TimeElapsed
            If ApplicationEmpresaUser <> "DORVANEX" Then
                If timebomb = 0 Then
                    inactivityMonitor.Enabled = False
                Else
                    inactivityMonitor.Enabled = True
                End If
                tsmDORVANEX.Visible = False
            Else
                inactivityMonitor.Enabled = False
                tsmDORVANEX.Visible = True
            End If

            ' verify sets VersionUnregister. Exit Sub here also skips pushSettings below, because
            ' it leaves the Sub from inside the Try.
            verify()
            If VersionUnregister Then
                Me.Close()
                Exit Sub
            End If
            LoadMarket()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs after the Try, so it still runs when LoadMarket or the monitor setup raised an
        ' error that was only shown in a message box.
        pushSettings()

    End Sub

    ''' <summary>
    ''' What Load does once the licence check has passed: the brand logos, the market's settings,
    ''' the map control, the outlets and the window's lists.
    ''' </summary>
    Public Sub LoadMarket()
        ' Errors in the logo block are reported and loading continues. Any other error aborts the
        ' rest of LoadMarket after one message.
        Try
            'VERIFICATION TO LOAD THE branches photos (Images)
            Dim tmpBrand As DataTable = BD.queryDataTable("Select distinct upper(BR_NAME) as BR_NAME From Brand;")
            Try
                ' The previous ImageList is disposed before it is replaced, so reloading a market
                ' does not keep the old bitmaps alive.
                If photoList IsNot Nothing Then
                    photoList.Dispose()
                End If


                photoList = New ImageList
                photoList.TransparentColor = Color.Blue
                photoList.ColorDepth = ColorDepth.Depth8Bit
                photoList.ImageSize = New Size(20, 20)

                Dim aux = My.Computer.FileSystem.GetFiles(Logos_Dir, FileIO.SearchOption.SearchTopLevelOnly, "*.bmp")
                ' ReDim takes an upper bound, so n logo files give n + 1 slots. For example, 5
                ' files give indices 0 to 5. Only the first photoIndex entries are filled.
                ReDim PhotoListName(CStr(aux.Count))
                Dim photoIndex As Integer = 0

                For Each foundFile As String In My.Computer.FileSystem.GetFiles(Logos_Dir, FileIO.SearchOption.SearchTopLevelOnly, "*.bmp")
                    Dim dv As DataView = tmpBrand.DefaultView.Table.DefaultView

                    ' The file name without its path is kept, and the last 4 characters are cut to
                    ' get the brand name. For example, "...\SHELL.bmp" becomes "SHELL".
                    Dim br As String = foundFile.Substring(foundFile.LastIndexOf("\") + 1).ToString
                    br = br.Substring(0, br.Length - 4)
                    ' Single quotes are doubled so a brand name containing an apostrophe still
                    ' forms a valid RowFilter literal.
                    dv.RowFilter = "[BR_NAME] = '" & br.Replace("'", "''") & "'"

                    If dv.Count > 0 _
                        Or br.ToUpper = "DORVANEX1" _
                        Or br.ToUpper = "UNRAN_TATIC" _
                        Or br.ToUpper = "FOLDER" _
                        Or br.ToUpper = "FOLDER_OPEN" _
                        Or br.ToUpper = "SUBFOLDER" _
                        Or br.ToUpper = "SUBFOLDER_OPEN" _
                        Or br.ToUpper = "BLANCA" _
                        Or br.ToUpper = "TAC_EDIT" _
                        Or br.ToUpper = "WORLD" _
                        Or br.ToUpper = "INDEPENDIENTE" _
                        Or br.ToUpper = "TAC_EDIT" _
                        Or br.ToUpper = "DORVANEX3" _
                        Or br.ToUpper = "PUMPICON" _
                        Or br.ToUpper = "CLOSED" _
                        Or br.ToUpper = "SUPER" _
                        Or br.ToUpper = "NOT INCLUDED" _
                        Or br.ToUpper = "UNDER CONSTRUCTION" Then
                        ' Image.FromFile keeps the file open until it is disposed. Copying into a
                        ' new Bitmap and then disposing the original releases the file while the
                        ' list keeps its own image.
                        Using img As Image = Image.FromFile(foundFile)
                            photoList.Images.Add(foundFile.Substring(foundFile.LastIndexOf("\") + 1).ToString, New Bitmap(img))
                        End Using
                        ' Keys in photoList keep the file's case and extension, while
                        ' PhotoListName holds the same file name upper-cased. Both are added at
                        ' the same position.
                        PhotoListName(photoIndex) = foundFile.Substring(foundFile.LastIndexOf("\") + 1).ToString.ToUpper
                        photoIndex = photoIndex + 1
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Dim sett As DataTable = BD.QueryView("select C.AsTheCrowFlies , DmdDsl100, C.LANGUAGES, C.PHOTOS_DIR, C.Market_Name,C.KML_DIR, C.Isochrone, C.MAX_LAT,C.MIN_LAT,C.MAX_LON,C.MIN_LON, C.MODEL, C.PRICING_MODULE, C.Survey_Date from SETTINGS as C")
            ' Without a SETTINGS row nothing else can be configured, so the rest of the market
            ' load is skipped.
            If sett.Rows.Count = 0 Then
                MsgBox("Table Settings is empty.  Program cannot continue...")
                Exit Sub
            End If
            ' ATCF becomes 1 whenever SETTINGS says AsTheCrowFlies. When it says False, ATCF is
            ' changed only if it is still -1, which then becomes 0 (the inner test repeats the
            ' outer one). A stored 0 or 1 is kept.
            If CType(sett.Rows(0)("AsTheCrowFlies"), Boolean) Then
                My.Settings.ATCF = 1
            Else
                If My.Settings.ATCF = -1 Then
                    If CType(sett.Rows(0)("AsTheCrowFlies"), Boolean) Then
                        My.Settings.ATCF = 1
                    Else
                        My.Settings.ATCF = 0
                    End If
                End If
            End If
            My.Settings.Save()

            Survey_Date = NZ(BD.QueryView("Select SRVY_DATE From MKT;").Rows(0)(0), "")
            Photos_Dir = CType(sett.Rows(0)("PHOTOS_DIR"), String)
            Market_Name = CType(sett.Rows(0)("Market_Name"), String)
            Model = CType(sett.Rows(0)("Model"), String)
            KML_DIR = NZ(sett.Rows(0)("KML_DIR"), "")
            limit_max_lon = NZ(sett.Rows(0)("MAX_LON"), "")
            limit_min_lon = NZ(sett.Rows(0)("MIN_LON"), "")
            limit_max_lat = NZ(sett.Rows(0)("MAX_LAT"), "")
            limit_min_lat = NZ(sett.Rows(0)("MIN_LAT"), "")
            Language = CType(sett.Rows(0)("LANGUAGES"), String)
            If CType(sett.Rows(0)("DmdDsl100"), Boolean) Then
                DmdDsl100 = True
            Else
                DmdDsl100 = False
            End If

            Dim dt As DataTable = BD.queryDataTable("Select Version From MKT")
            Version1 = dt.Rows(0)(0)
            ' The user's Setting_Language replaces the LANGUAGES value just read from SETTINGS.
            ' From here on, the OUTL_LABEL query and translation use this value.
            Language = My.Settings.Setting_Language

            If Model = "LAGAS" Or Model = "NAGAS" Then
                ' Every model's product-name array keeps slot 0 empty, so the names sit at indices
                ' 1 to 4.
                Nombre_Productos = New String() {"", "GAS", "DSL", "T-C", "GNV"}
            ElseIf Model = "CLSUPER" Then
                Nombre_Productos = New String() {"", "SUPER", "", "", ""}
            Else
                Nombre_Productos = New String() {"", "CVS", "SUPER", "N/A", "N/A"}
                ' The traffic menu is hidden for every model except LAGAS, NAGAS and CLSUPER.
                TrafficToolStripMenuItem.Visible = False

            End If
            If Model = "LAGAS" Or Model = "NAGAS" Then
                tsmVariableDetailByBrand.Visible = True
            Else
                tsmVariableDetailByBrand.Visible = False
            End If

            If CType(sett.Rows(0)("PRICING_MODULE"), Boolean) Then
                tsmPriceZones.Visible = True
            Else
                tsmPriceZones.Visible = False
            End If

            Me.Text = " DORVANEX Planner Web - " & Market_Name

            webBrowser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                                                  Or System.Windows.Forms.AnchorStyles.Left) _
                                                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
            webBrowser.Location = New System.Drawing.Point(24, 56)
            webBrowser.MinimumSize = New System.Drawing.Size(22, 20)
            webBrowser.Name = "webBrowser"
            webBrowser.ScrollBarsEnabled = False
            ' The browser fills the form minus margins. For example, a 1000 x 700 form gives 960 x
            ' 584 (700 - 56 - 40 - 20).
            webBrowser.Size = New System.Drawing.Size(Me.Width - 40, Me.Height - 56 - 40 - 20)
            webBrowser.TabIndex = 39

            ' The page may not navigate away by itself. New-window requests go to
            ' webBrowser1_NewWindow, and page load completion goes to
            ' webBrowser_DocumentCompleted.
            webBrowser.AllowNavigation = False
            Me.Controls.Add(webBrowser)

            AddHandler webBrowser.DocumentCompleted, AddressOf webBrowser_DocumentCompleted
            AddHandler webBrowser.NewWindow, AddressOf webBrowser1_NewWindow

            'cboOUTL_ID
            LoadOUTL(0)

            'cboActions
            With cboActions
                .Items.Clear()
                .Items.Add("Data")
                .Items.Add("Photo")
                .Items.Add("T.A.")
                .Items.Add("Chart")
                If ApplicationEmpresaUser = "DORVANEX" Then .Items.Add("Relocate")
                .Items.Add("Review")

                ' The default action is "Data", the first item. Relocate is offered only to the
                ' DORVANEX user, and Isochrone, when enabled below, is appended after Review.
                .SelectedIndex = 0
            End With
            If ApplicationEmpresaUser <> "DORVANEX" Then
                chbDragTraffic.Visible = False
                Importing20TacticsToolStripMenuItem.Visible = False
                PopulateFitToolStripMenuItem.Visible = False
                TSM_Create_PricinAreas.Visible = False
                CROverrideToolStripMenuItem.Visible = False
                CreateTypOpDataToolStripMenuItem.Visible = True
                ' The visibility is set twice, and the last assignment wins, so this item ends
                ' hidden for non-DORVANEX users.
                CreateTypOpDataToolStripMenuItem.Visible = False
            End If

            chbIsocrome.Visible = False
            tsmIsochrone.Visible = False

            ' NZ is given False as its second argument, so a null Isochrone column is treated as
            ' not enabled.
            If NZ(sett.Rows(0)("Isochrone"), False) Then
                cboActions.Items.Add("Isochrone")
            End If
            'MapView
            With MapView
                .Items.Clear()
                .Items.Add("ROAD")
                .Items.Add("SATELLITE")
                .Items.Add("HYBRID")
                .Items.Add("TERRAIN")
                .Items.Add("WebM1")
                .Items.Add("WebM2")
                .Items.Add("ArcGIS")
                .Items.Add("ArcGIS & Labels")

            End With


            OUTL.Checked = True
            Labels.Checked = True
            MenuStrip1.ShowItemToolTips = True
            If Language = "Japanese" Then
                tsmTactic.ToolTipText = "Tactic"
                tsmAnalyze.ToolTipText = "Analyze"
                MarketReviewToolStripMenuItem.ToolTipText = "Market Review"
            End If


            'cboLabel
            FillComboBox(cboLabel, BD.QueryView("Select NameID, if(" & Language & " = '',english," & Language & ") as leng from OUTL_LABEL order by leng"), True, "")
            ' Chooses the OUTL_ID entry of cboLabel, which FillComboBox has just filled from
            ' OUTL_LABEL. Each row's display text falls back to the english column when the
            ' language column is empty.
            cboLabel.SelectedValue = "OUTL_ID"


            flag = True
            flagLabel = True

            Try
                ' Any error from clearing the icon selection is ignored.
                ComboIconOUTL.SelectedIndex = -1

            Catch ex As Exception

            End Try

            ' The lists are filled at this point. Translation and layout follow, so they see the
            ' final texts and visibility.
            Is_It_Loading = True

            translation()
            ' Layout runs after translation, so widths reflect the translated captions.
            Acomodarcheckboxes()


            'DDLProduct
            Dim dta As DataTable = BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1")
            DDLProduct.DropDownItems().Clear()
            Dim row As DataRow
            For i As Integer = 0 To dta.Rows.Count - 1
                row = dta.Rows(i)
                DDLProduct.DropDownItems().Add(row("ABREVIACION"), Nothing, AddressOf Product_handle_Click)
                ' The menu is cleared first, so item i lines up with data row i. Its Tag holds
                ' REF_PROD for Product_handle_Click.
                DDLProduct.DropDownItems(i).Tag = row("REF_PROD")
            Next
            ' The first modeled product becomes active. With no modeled products, Rows(0) throws
            ' and the outer Catch stops the load before the TEST block.
            row = dta.Rows(0)
            tslCurrenProduct.Text = "Active Product: " & row("ABREVIACION")
            ActiveProduct = row("REF_PROD")

            ' The TEST user gets a reduced window: the planning, analysis and editing menus and
            ' controls are hidden.
            If ApplicationEmpresaUser = "TEST" Then
                tsmDORVANEX.Visible = False
                tsmPriceZones.Visible = False
                tsmWindows.Visible = False
                tsmSupport.Visible = False
                tsmTactic.Visible = False
                tsmAnalyze.Visible = False
                tsmQuery.Visible = False
                tsmThemes.Visible = False
                tsmTA.Visible = False
                tsmNew.Visible = False
                butOpen.Visible = False
                cboActions.Visible = False
                MyGroupBox1.Visible = False
                chbRunNB.Visible = False
                cbPlotPoly.Visible = False
                chbDistanceCalculator.Visible = False
                chbDragTraffic.Visible = False
                DDLProduct.Visible = False
                tslCurrentView.Visible = False
                tslCurrenProduct.Visible = False

            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Lays out two rows of controls left to right: one row after chbRunNB and one after
    ''' chbLabelsBoth.
    ''' </summary>
    Public Sub Acomodarcheckboxes()
        Dim lastX As Integer = chbRunNB.Location.X
        Dim lastY As Integer = chbRunNB.Location.Y
        Dim lastWidth As Integer = chbRunNB.Size.Width

        ' For example, with chbRunNB at X = 10 and width 60, cbPlotPoly goes to X = 75. If
        ' cbPlotPoly is visible with width 80, the next control goes to 160. If it is hidden, the
        ' next one also goes to 75.
        workWithCheckBoxes(cbPlotPoly, lastX, lastWidth, lastY)

        workWithCheckBoxes(chbDistanceCalculator, lastX, lastWidth, lastY)

        workWithCheckBoxes(chbDragTraffic, lastX, lastWidth, lastY)

        workWithCheckBoxes(chbPTA, lastX, lastWidth, lastY)

        'los de abajo


        lastX = chbLabelsBoth.Location.X
        lastY = chbLabelsBoth.Location.Y
        lastWidth = chbLabelsBoth.Size.Width

        workWithCheckBoxes(OUTL, lastX, lastWidth, lastY)

        workWithCheckBoxes(Labels, lastX, lastWidth, lastY)
        ' The combo box is placed 4 pixels higher than the check boxes in the same row.
        workWithCheckBoxes(cboLabel, lastX, lastWidth, lastY - 4)
        workWithCheckBoxes(chbThematichMarker, lastX, lastWidth, lastY)

    End Sub

    ''' <summary>
    ''' Every control is moved next to the last visible one, 5 pixels to its right. Only a visible
    ''' control updates lastX and lastWidth, so hidden controls take up no room in the row.
    ''' </summary>
    Public Sub workWithCheckBoxes(ByRef aux As System.Windows.Forms.Control, ByRef lastX As Integer, ByRef lastWidth As Integer, ByVal lastY As Integer)
        With aux
            .Location = New Point(lastX + lastWidth + 5, lastY)
            If .Visible Then
                lastX = .Location.X
                lastWidth = .Size.Width
            End If
        End With
    End Sub


    ''' <summary>
    ''' Replaces captions through Translated_Str, which looks up the text to translate. It walks the
    ''' form's top-level controls plus one level inside GroupBox and myGroupBox. In the menu, only
    ''' top-level items and their direct drop-down items are translated.
    ''' </summary>
    Public Sub translation()
        For Each ctrl As Control In Me.Controls
            ' TypeName matches the exact runtime class name, so derived controls whose class has
            ' another name are not translated.
            If TypeName(ctrl) = "GroupBox" Or TypeName(ctrl) = "myGroupBox" Then
                For Each c As Object In ctrl.Controls

                    If TypeName(c) = "Label" Or TypeName(c) = "Button" Or TypeName(c) = "CheckBox" Then
                        Try
                            c.Text = Translated_Str(c.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            Else
                If TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then
                    Try
                        ctrl.Text = Translated_Str(ctrl.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
            If TypeName(ctrl) = "MenuStrip" Then
                For Each mi As ToolStripItem In MenuStrip1.Items
                    ' Separators and other non-menu items are skipped. Each failed lookup is
                    ' reported, and the walk goes on to the next item.
                    If Not TypeOf mi Is ToolStripMenuItem Then Continue For
                    Dim m As ToolStripMenuItem = DirectCast(mi, ToolStripMenuItem)
                    Try
                        m.Text = Translated_Str(m.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    For Each m1 As ToolStripItem In m.DropDownItems
                        If Not TypeOf m1 Is ToolStripMenuItem Then Continue For
                        Try
                            m1.Text = Translated_Str(m1.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    Next
                Next
            End If


        Next
        ' The form's title is translated last. LoadMarket sets it just before this runs.
        Me.Text = Translated_Str(Me.Text)
    End Sub


End Class
