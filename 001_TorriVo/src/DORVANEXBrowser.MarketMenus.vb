' Holds the map browser form's handlers for product and tactic selection, map views, price zones,
' quality control and the market switch. Most handlers either open a separate form or drive the
' embedded map page by calling its script functions through webBrowser.Document.InvokeScript. They
' share form-wide state such as ActiveProduct, SelectecTacticID, Last_Lat/Last_Lon, Model and
' WherePriceZones. SwitchingModels links the market switch to the closing handler, so the switch
' closes this form without asking to exit.
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Threading
Imports TorriVo.MISAVEL.WebControlInWinforms
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports MaxLib.Maplnx
Imports System.Data.OleDb
Imports System.Net.Mail
Imports BCGbd
Imports BCGbd.BD
Imports QuabeRo.Utilitarios
Imports QuabeRo.QCONTROL_LA
Imports QuabeRo.QCONTROL_JP
Imports QuabeRo.QControlHonduras
Imports System.Text.RegularExpressions
Imports System.ServiceModel
Imports TorriVo.util

Partial Public Class DORVANEXBrowser
    Inherits System.Windows.Forms.Form

    Implements IMapControlInteractable

    ''' <summary>
    ''' Handles clicks on a product menu item. The item's text labels the status bar and its Tag
    ''' becomes ActiveProduct. Sender is late-bound, so it must expose Text and Tag.
    ''' </summary>
    Private Sub Product_handle_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        tslCurrenProduct.Text = "Active Product: " & sender.text
        ActiveProduct = sender.tag
        ' The last map centre is copied before the outlets and markers are reloaded, so the map
        ' can be re-centred on the same point afterwards.
        Dim lat, lon As Single
        lat = Last_Lat
        lon = Last_Lon
        If chbThematichMarker.Checked = True Then
            chbThematichMarker.Checked = False
        End If

        ' Declaring with upper bound 1 gives two elements, and only the first is set. In the LAGAS
        ' model, product 3 sends 0 to setsinMarca and any other product sends 1.
        Dim remuevemarcas(1) As Object

        If Model = "LAGAS" Then
            If ActiveProduct = 3 Then
                remuevemarcas(0) = 0
                webBrowser.Document.InvokeScript("setsinMarca", remuevemarcas)
            Else
                remuevemarcas(0) = 1
                webBrowser.Document.InvokeScript("setsinMarca", remuevemarcas)
            End If
        End If

        ' LoadOUTL must run before createMarkers, so the markers are built from the outlets just
        ' loaded for the new product.
        LoadOUTL(0)
        createMarkers()

        Dim args(2) As Object
        args(0) = lat
        args(1) = lon
        ' The third CenterMap argument is 0 here, while the previous-view handler passes a zoom
        ' level in the same place.
        args(2) = 0
        webBrowser.Document.InvokeScript("CenterMap", args)


    End Sub

    ''' <summary>
    ''' Stores the clicked tactic's Tag in SelectecTacticID, which the routing handler later passes
    ''' to frmRouting. It then asks the map to show that tactic's markers.
    ''' </summary>
    Private Sub tactic_handle_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim args(1) As Object
        args(0) = sender.tag

        SelectecTacticID = sender.tag

        webBrowser.Document.InvokeScript("ShowMarkersTactic", args)

    End Sub

    Private Sub CompareTacticRptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompareTacticRptToolStripMenuItem.Click
        Try
            Dim f As New frmTacCompare
            f.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the saved centre and zoom. The same three-element array is reused, so zoomMap
    ''' receives previousZoom, previousLng and previousZoom.
    ''' </summary>
    Private Sub PrevViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrevViewToolStripMenuItem.Click, PreviousViewToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        'Selecting last map center and zoom'
        Dim args(2) As Object
        args(0) = previousLat
        args(1) = previousLng
        args(2) = previousZoom
        webBrowser.Document.InvokeScript("CenterMap", args)

        args(0) = previousZoom
        webBrowser.Document.InvokeScript("zoomMap", args)

        BrowserContextMenu.Visible = False
        Cursor = Cursors.Default
    End Sub

    Private Sub VariableDetailByBrandToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmVariableDetailByBrand.Click
        Dim frmdet As New Frm_FAC_MERCH
        frmdet.Show()
    End Sub

    ''' <summary>
    ''' Creates a subkey under the current-user root and writes -1 as a DWord value named
    ''' MaxScriptStatements under the Internet Explorer Styles key. Any registry error is shown in a
    ''' message box.
    ''' </summary>
    Private Sub IEPatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IEPatchToolStripMenuItem.Click
        Try
            My.Computer.Registry.CurrentUser.CreateSubKey("MaxScriptStatements")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Styles", "MaxScriptStatements", -1, Microsoft.Win32.RegistryValueKind.DWord)
            MsgBox("Patch it!")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After a yes/no prompt in the user's language, closes every open form except this one and the
    ''' three forms named in the condition, then closes this form.
    ''' </summary>
    Private Sub CambiarMercadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarMercadoToolStripMenuItem.Click
        Dim mensaje As String

        If Language = "Spanish" Then
            mensaje = "Desea cambiarse a otro mercado?  "
        Else
            mensaje = "Do you want to switch to another market?  "
        End If

        Dim resp = MessageBox.Show(Me, mensaje, "Running...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If resp = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            ' This must be set before Close, because the FormClosing handler checks it and skips
            ' the exit prompt and the settings save.
            SwitchingModels = True
            ' The loop counts down because each Close removes a form from OpenForms, which would
            ' shift the later indexes of an upward loop.
            For i As Integer = My.Application.OpenForms.Count - 1 To 0 Step -1
                If Not My.Application.OpenForms.Item(i) Is Me And Not My.Application.OpenForms.Item(i).Name = "GoogleOpenMarket" And Not My.Application.OpenForms.Item(i).Name = "FrmloginStart" And Not My.Application.OpenForms.Item(i).Name = "DORVANEXAboutBox" Then
                    My.Application.OpenForms.Item(i).Close()
                End If
            Next
            loadBoundryFlag = False
            Cursor = Cursors.Default
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Adds one outlet to a growing filter. Each call appends " or OUTL_ID=n", so ids 5 then 7 give
    ''' " or OUTL_ID=5 or OUTL_ID=7".
    ''' </summary>
    Public Sub setWherePriceZones(ByVal outletId As Integer) Implements IMapControlInteractable.setWherePriceZones
        WherePriceZones = WherePriceZones + " or OUTL_ID=" & outletId
    End Sub

    ''' <summary>
    ''' Removes the first three characters, the leading " or", so the example becomes " OUTL_ID=5 or
    ''' OUTL_ID=7". It then shows the result. An empty filter is left unchanged and nothing is
    ''' shown.
    ''' </summary>
    Public Sub endWherePriceZones() Implements IMapControlInteractable.endWherePriceZones
        If WherePriceZones.Length > 0 Then
            WherePriceZones = WherePriceZones.Substring(3, WherePriceZones.Length - 3)
            MsgBox(WherePriceZones)
        End If
    End Sub

    Private Sub ShowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowToolStripMenuItem.Click
        frmShowZones1 = New frmShowZones
        frmShowZones1.Show()
    End Sub

    Private Sub ClearToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        webBrowser.Document.InvokeScript("PriceZonesClear")
    End Sub

    Private Sub CreateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM_Create_PricinAreas.Click
        Dim f As New frmCreatePricing
        f.Show()
    End Sub

    ''' <summary>
    ''' Runs on the timer's first tick. It brings the form forward, captures the browser control as
    ''' a bitmap and puts it on the clipboard. Disabling the timer through sender stops any further
    ''' ticks, so the capture happens once.
    ''' </summary>
    Private Sub TimerSaveEventHandler2(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Activate()
        Dim Control_image As Bitmap = CaptureControl(webBrowser)
        Clipboard.Clear()
        Clipboard.SetImage(Control_image)
        sender.enabled = False
    End Sub

    Private Sub SaveAsClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsClipboardToolStripMenuItem.Click
        ' The capture is not done inside the click handler. A timer created with the form's
        ' components fires it about 200 ms later.
        Dim tim As System.Windows.Forms.Timer = New System.Windows.Forms.Timer(components)
        tim.Interval = 200
        tim.Enabled = True
        AddHandler tim.Tick, AddressOf Me.TimerSaveEventHandler2
    End Sub

    Private Sub RoutingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As New frmRouting
        f.Show()
    End Sub

    Private Sub CROverrideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CROverrideToolStripMenuItem.Click
        Dim f As New CROverride
        ' The outlet id comes from OUTL_ID at the position currently selected in ComboIconOUTL.
        f.Ini_(OUTL_ID(ComboIconOUTL.SelectedIndex))
        f.Show()
    End Sub

    ''' <summary>
    ''' Fits the map to the extent of every BOUNDARIES row. The min/max query gives a bounding box
    ''' whose four corners are sent as points 0 to 3: max-lat/max-lon, min-lat/min-lon,
    ''' max-lat/min-lon and min-lat/max-lon. zoomToPoly then zooms to them. Any error is swallowed
    ''' and the view stays unchanged.
    ''' </summary>
    Private Sub FullMarketViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullMarketViewToolStripMenuItem.Click
        Dim args(2) As Object
        Try
            Dim tbParams As DataTable = BCGbd.BD.QueryView(" Select max(lat) as maxLAt, min(lat) as minLat, max(lon) as maxLon, min(lon) as minLon from BOUNDARIES")

            args(0) = tbParams.Rows(0).Item("maxLAt")
            args(1) = tbParams.Rows(0).Item("maxLon")
            args(2) = 0
            webBrowser.Document.InvokeScript("zoomPolyChargePoints", args)
            args(0) = tbParams.Rows(0).Item("minLAt")
            args(1) = tbParams.Rows(0).Item("minLon")
            args(2) = 1
            webBrowser.Document.InvokeScript("zoomPolyChargePoints", args)
            args(0) = tbParams.Rows(0).Item("maxLAt")
            args(1) = tbParams.Rows(0).Item("minLon")
            args(2) = 2
            webBrowser.Document.InvokeScript("zoomPolyChargePoints", args)
            args(0) = tbParams.Rows(0).Item("minLAt")
            args(1) = tbParams.Rows(0).Item("maxLon")
            args(2) = 3
            webBrowser.Document.InvokeScript("zoomPolyChargePoints", args)

            webBrowser.Document.InvokeScript("zoomToPoly")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub RoutingToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoutingToolStripMenuItem.Click
        Dim f As New frmRouting
        f.ini_(SelectecTacticID)
        f.Show()
    End Sub

    Private Sub FindAddressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindAddressToolStripMenuItem.Click
        Dim f As New frmFindAddress
        f.Show()
    End Sub

    ''' <summary>
    ''' Rebuilds the autocomplete list while the user types in the outlet combo. Escape hides the
    ''' list, and the navigation and Delete keys return early so the current suggestions stay.
    ''' </summary>
    Private Sub ComboIconOUTL_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboIconOUTL.KeyUp
        Try
            If e.KeyCode = Keys.Escape Then
                ListBox1.Visible = False
                Exit Sub
            End If
            If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Then
                Exit Sub
            End If
            ListBox1.ImageList = photoList
            ListBox1.Items.Clear()
            Dim counter As Integer = 0
            ' Single quotes are doubled so the typed text stays inside the DataTable filter
            ' literal. For example, O'Ro becomes word like '%O''Ro%'. Matches come back sorted by
            ' word.
            For Each foundrow As DataRow In tbAutoComplete.Select("word like '%" + ComboIconOUTL.Text.Replace("'", "''") + "%'", "word asc")
                ' Each item's icon index comes from Key_Num of the row's brand. A null brand is
                ' replaced with an empty string first.
                ListBox1.Items.Add(New ListBoxIconItem(foundrow.Item("word"), Key_Num(NZ(foundrow.Item("brand"), ""))))
                counter += 1
            Next
            ' A single match only sets a 25-pixel height and does not make the list visible. Two
            ' or more matches show it at 21 pixels per row, capped at 20 rows, so 30 matches give
            ' 420. With no matches the list's size and visibility are unchanged.
            If counter = 1 Then
                ListBox1.Height = 25
            ElseIf counter > 1 Then
                ListBox1.Visible = True
                If counter > 20 Then counter = 20
                ListBox1.Height = 21 * counter
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' The handler returns early when no item is selected, so only a real selection copies its
        ' text to the combo and hides the list.
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        ComboIconOUTL.Text = ListBox1.SelectedItem.ToString
        ListBox1.Visible = False
    End Sub

    Private Sub AutomaticTactics2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAutomaticTactic2.Click
        Dim frmauto As New frmAutoTactics2
        frmauto.Show()
    End Sub

    ''' <summary>
    ''' When VersionUnregister is set, nothing is saved and closing goes ahead. While switching
    ''' markets, the whole handler is skipped.
    ''' </summary>
    Private Sub DORVANEXBrowser_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If VersionUnregister Then Exit Sub
        If Not SwitchingModels Then
            ' With timeElapsedWrongPwd set, the map state is saved and the form closes without the
            ' confirmation prompt.
            If timeElapsedWrongPwd Then
                My.Settings.Last_Lat = Last_Lat
                My.Settings.Last_lon = Last_Lon
                My.Settings.Markers_Zoom = markerZoom
                My.Settings.Last_Session_Zoom = CenterZoom
                My.Settings.Setting_Map = MapView.SelectedIndex
                My.Settings.Save()
                e.Cancel = False
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to close " + Market_Name + " and exit the application?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' gLat and gLong are cleared only when both all_STORES and saved are false. The
                ' map state is then saved the same way as in the branch above.
                If Not all_STORES And Not saved Then
                    gLat = 0
                    gLong = 0
                End If
                My.Settings.Last_Lat = Last_Lat
                My.Settings.Last_lon = Last_Lon
                My.Settings.Markers_Zoom = markerZoom
                My.Settings.Last_Session_Zoom = CenterZoom
                My.Settings.Setting_Map = MapView.SelectedIndex
                My.Settings.Save()
                e.Cancel = False
            Else
                ' Answering No cancels the close, so the application stays open.
                e.Cancel = True
            End If


        End If
    End Sub

    ''' <summary>
    ''' Builds a single UPDATE that copies one outlet's row from OUTL_2 into OUTL for the same
    ''' OUTL_ID. Only columns present in both tables are copied, and ID is left out.
    ''' </summary>
    Private Sub migrateFromOUTLtoOUTL_Click_1()

        Dim all_outls As DataTable = BD.QueryView("select * from OUTL_2 where OUTL_ID=20200")
        ' Limit 0 returns no rows, only OUTL's columns, which are used as the list of target
        ' fields.
        Dim myOutl As DataTable = BD.QueryView("Select * from OUTL limit 0")
        Dim oneRow As DataRow = all_outls.Rows.Item(0)
        Dim strupdate As String = "Update OUTL set "

        For Each column As DataColumn In all_outls.Columns
            For Each dcOUTL As DataColumn In myOutl.Columns
                If column.ColumnName = dcOUTL.ColumnName And dcOUTL.ColumnName <> "ID" Then
                    If column.DataType Is Type.GetType("System.DateTime") Then
                        ' Null dates are skipped, so only real dates reach
                        ' the update.
                        If Not IsDBNull(oneRow(column.ColumnName)) Then
                            strupdate += dcOUTL.ColumnName + "='" + AssembleDate(oneRow(column.ColumnName)) + "',"
                        End If
                    Else
                        ' Null values are turned into "-1" by NZ and skipped, as is any value that
                        ' is itself "-1". Other values are quoted, with their single quotes
                        ' doubled.
                        If NZ(oneRow(column.ColumnName), "-1").ToString <> "-1" Then
                            strupdate += dcOUTL.ColumnName + "='" + oneRow(column.ColumnName).ToString.Replace("'", "''") + "',"
                        End If
                    End If
                    ' The matched column is removed from the schema table, so each target column
                    ' can be matched by only one source column.
                    myOutl.Columns.Remove(dcOUTL.ColumnName)
                    Exit For
                End If
            Next
        Next
        ' The trailing comma after the last assignment is dropped before the WHERE clause is
        ' added.
        strupdate = strupdate.Substring(0, strupdate.Length - 1)
        strupdate += " where OUTL_ID= 20200 "

        BD.QueryUpdate(strupdate)

    End Sub

    Private Sub ROToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ROToolStripMenuItem.Click
        ' Opens the edit form that matches the current Model for the outlet selected in the combo.
        ' Models other than the five listed open nothing.
        Dim outletId As Integer = OUTL_ID(ComboIconOUTL.SelectedIndex)
        If Model = "HOCST" Then
            Dim f As New frmOnePAGERHondurasEdit
            f.iniID(outletId)
            f.Show()
        ElseIf Model = "JPCST" Then
            Dim f5 As New frmRO_JP_Edit
            f5.iniID(outletId)
            f5.Show()
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Dim f4 As New frmGasLat_Edit
            f4.iniID(outletId)
            f4.Show()
        ElseIf Model = "CLSUPER" Then
            ' For CLSUPER, the form is held in the frmOpenForm field rather than a local variable,
            ' is switched to edit mode and is kept on top.
            frmOpenForm = New frmRO_Super_CL()
            frmOpenForm.iniID(outletId)
            frmOpenForm.setEditForm()
            frmOpenForm.topMost = True
            frmOpenForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Runs the model's logic checks on every OUTL row and writes each reported error to
    ''' Quality_Control_Run.txt in the settings folder, as ASCII. When done, it opens the file with
    ''' the system's default handler.
    ''' </summary>
    Private Sub GlobalQCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GlobalQCToolStripMenuItem.Click
        Dim outlets As DataTable = BD.queryDataTable("Select * From OUTL")
        Dim outlet_row As DataRow

        Dim archivo As New FileStream(My.Settings.SettingPermissFolder & "Quality_Control_Run.txt", FileMode.Create, FileAccess.Write)
        Dim log As New StreamWriter(archivo, System.Text.Encoding.ASCII)
        log.WriteLine("Error Messages for " & Market_Name)

        ' The line counter ii runs across all outlets, so error numbers keep increasing through
        ' the whole file instead of restarting for each outlet.
        Dim ii As Integer = 1

        For i = 0 To outlets.Rows.Count - 1
            outlet_row = outlets.Rows(i)

            If Model = "LAGAS" Or Model = "NAGAS" Then
                ' The outlet's row is copied into an empty clone with the same schema, and the
                ' clone's row is checked. Honduras checks take the row itself.
                Dim tbmp As DataTable = outlets.Clone
                Dim mirow As DataRow() = outlets.Select("outl_id=" & outlets.Rows(i).Item("outl_id"))
                For Each dr As DataRow In mirow
                    tbmp.ImportRow(dr)
                Next
                ' Only the first row matching the outlet id is checked. Error_Index_Lat then gives
                ' the number of errors found, and columns 1 and 2 of Errorlist_Lat hold the text
                ' written for each one.
                LogicChecks_Lat(tbmp.Rows(0), False)
                For m = 0 To Error_Index_Lat - 1
                    log.WriteLine(ii & "- " & outlet_row("OUTL_ID") & ": " & Errorlist_Lat(m, 1) & "| " & Errorlist_Lat(m, 2))
                    ii += 1
                Next
            ElseIf Model = "JPCST" Then
                Dim tbmp As DataTable = outlets.Clone
                Dim mirow As DataRow() = outlets.Select("outl_id=" & outlets.Rows(i).Item("outl_id"))
                For Each dr As DataRow In mirow
                    tbmp.ImportRow(dr)
                Next
                LogicChecks_Japan(tbmp.Rows(0))
                For m = 0 To Error_Index_JP - 1
                    log.WriteLine(ii & "- " & outlet_row("OUTL_ID") & ": " & Errorlist_JP(m, 1) & "| " & Errorlist_JP(m, 2))
                    ii += 1
                Next
            ElseIf Model = "HOCST" Then
                ' Error_IndexHonduras counts the errors from this check, and their texts are read
                ' from columns 1 and 2 of ErrorListHonduras.
                LogicChecks_Honduras(outlet_row)
                For m = 0 To Error_IndexHonduras - 1
                    log.WriteLine(ii & "- " & outlet_row("OUTL_ID") & ": " & ErrorListHonduras(m, 1) & "| " & ErrorListHonduras(m, 2))
                    ii += 1
                Next
            End If
        Next

        ' The writer is closed before the file is opened, so its contents are complete when the
        ' viewer starts.
        log.Close()
        MsgBox("Error cheched has finished.")
        System.Diagnostics.Process.Start(My.Settings.SettingPermissFolder & "Quality_Control_Run.txt")

    End Sub

    Private Sub TemplatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTemplates.Click
        Dim f As New FrmTemplates
        f.Show()
    End Sub

    ''' <summary>
    ''' Passes a pivot query to CT_mod.CT. This query groups PRICE rows for product 2 from
    ''' 2011/04/01 by outlet and date, and pivots on a single date. Any exception from CT is shown
    ''' in a message box.
    ''' </summary>
    Private Sub CrossTableQueryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrossTableQueryToolStripMenuItem.Click
        Dim brand As Integer = 1
        Dim field As String = "TYPE_OF_OPERATION"
        Dim SQL As String = "TRANSFORM Date1 AS `The Value` select OUTL_ID , Date1, Price from  PRICE where PRICE.PRODUCT_ID=2 and Date1 >= '2011/04/01'"
        SQL = "TRANSFORM count(VVSR.CALC_VOL) AS [The Value] SELECT VVSR.BR_NAME, count(VVSR.CALC_VOL) AS AvgOfV1_VOL FROM VVSR INNER JOIN OUTL as EDS ON VVSR.OUTL_ID = EDS.OUTL_ID WHERE ((((VVSR.CALC_VOL)) > 0) And ((VVSR.Ref_Prod) = " & brand & ")) GROUP BY VVSR.BR_NAME, VVSR.Ref_Prod PIVOT EDS." & field & " IN (1,2,3,4);"
        SQL = "TRANSFORM Date1 AS `The Value` select Date1, Price from  PRICE where PRICE.PRODUCT_ID=2 and Date1 >= '2011/04/01' group by OUTL_ID,Date1 PIVOT Date1 in ('2011-5-22');"
        Dim cttrans As New CT_mod
        Try
            SQL = cttrans.CT(SQL)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
