' Shared helpers used by the application's forms. They cover null defaulting, an internet
' reachability probe that also records its outcome in a module-level flag, map centring through a
' hosted page script, and styling and translating a form before it is shown. They also fill combo
' boxes from a two-column table, supply localized option lists for survey fields, build date
' strings, and run two lookups against the OUTL table. Translation goes through Translated_Str,
' which endLoadFormShowDialog calls for every reached control and menu item, so tbTranslation must
' be loaded before forms open. DLookup_Array depends on the module-wide Language and Version1
' values being set before any form asks for its options.
Imports System.ComponentModel
Imports QuabeRo
Imports QuabeRo.Strings
Imports BCGbd

Module Utilitarios1
    ''' <summary>
    ''' Written by IsConnectionAvailable on every call. It is True only if the most recent probe got
    ''' a response, and False after a failed probe or before any probe has run.
    ''' </summary>
    Public IsConnected As Boolean = False
    ''' <summary>
    ''' Returns Def only when S is DBNull; Nothing and empty strings pass through unchanged. The
    ''' parameters and result are untyped, so the caller's conversion fixes the final type, e.g.
    ''' Integer = NZ(DBNull.Value, 0) gives 0.
    ''' </summary>
    Public Function NZ(ByVal S, ByVal Def)
        If IsDBNull(S) Then
            Return Def
        Else
            Return S
        End If
    End Function
    ''' <summary>
    ''' Tests connectivity by requesting a fixed external web page. Any exception counts as offline,
    ''' whether it comes from name resolution, a timeout or an HTTP error status that GetResponse
    ''' raises as a WebException. The result is both returned and stored in IsConnected.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Dim objWebReq As System.Net.WebRequest = System.Net.WebRequest.Create("http://www.Google.com/")
        Dim objResp As System.Net.WebResponse
        Try
            ' Getting a response is all that matters here; the body is never read.
            objResp = objWebReq.GetResponse
            ' The response is closed straight away so its connection is released and not left
            ' waiting for collection.
            objResp.Close()
            objWebReq = Nothing
            IsConnected = True
            Return True
        Catch ex As Exception
            objResp = Nothing
            objWebReq = Nothing
            IsConnected = False
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Forwards a position to the page's CenterMap function, which must be defined in the document
    ''' loaded into webBrowser.
    ''' </summary>
    Sub Center_GMAP(ByVal X As Single, ByVal Y As Single)

        Dim x1(1) As Object
        ' InvokeScript passes array elements positionally, so CenterMap receives Y as its first
        ' argument and X as its second; reordering these two lines changes which coordinate the
        ' script reads first.
        x1(0) = Y
        x1(1) = X
        ' Document is Nothing until webBrowser has loaded a page, so this call needs a completed
        ' navigation before it runs.
        webBrowser.Document.InvokeScript("CenterMap", x1)

    End Sub
    ''' <summary>
    ''' Shows the form after applying only the style with an empty description; none of the text
    ''' translation done by endLoadFormShowDialog happens here.
    ''' </summary>
    Sub endLoadFormShowDialogOLD(ByVal myform As Form)
        Control_Style.Set_BCGS_Style1(myform, "")

        For Each ctrl In myform.Controls

        Next
        myform.Show()
        myform.WindowState = System.Windows.Forms.FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Styles the form, translates control texts in tab order, translates context menu items, then
    ''' shows the form non-modally. DORVANEXAboutBox gets the form-level styling but skips
    ''' translation and per-control styling. myform must be a Control for the assignment below to
    ''' succeed.
    ''' </summary>
    Sub endLoadFormShowDialog(ByVal myform As Object, ByVal DorvanexStyle1 As DORVANEXStyle, ByVal myComponents As Object)
        ' The style is applied twice, first with an empty description and then with the one
        ' DorvanexStyle1 returns for this form, so the second call's settings land on top of the
        ' first.
        Control_Style.Set_BCGS_Style1(myform, "")
        Control_Style.Set_BCGS_Style1(myform, DorvanexStyle1.GetDescription(myform))
        Dim ctrl As Control = myform
        If ctrl.Name <> "DORVANEXAboutBox" Then
            ' The walk starts from the form itself; GetNextControl(ctrl, True) returns each nested
            ' control in tab order and Nothing after the last one, which ends the loop.
            Do
                ctrl = myform.GetNextControl(ctrl, True)
                If Not ctrl Is Nothing Then
                    ' TypeName gives the exact runtime class name, so subclasses of these
                    ' controls, such as a custom Button type, do not match and keep their original
                    ' text.
                    If TypeName(ctrl) = "Form" Or TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Or TypeName(ctrl) = "RadioButton" Or TypeName(ctrl) = "ToolStripMenuItem" Then
                        ctrl.Text = Translated_Str(ctrl.Text)
                    ElseIf TypeName(ctrl) = "MenuStrip" Then
                        Dim myMStrip As MenuStrip = DirectCast(ctrl, MenuStrip)
                        ' Top-level menu items are translated, then one level of their drop-down
                        ' items; submenus below that keep their text.
                        For Each X In myMStrip.Items
                            X.Text = Translated_Str(X.Text)
                            ' An exception while walking one item's drop-down is swallowed so the
                            ' remaining items of the menu bar are still translated.
                            Try
                                If X.GetType.Name = "ToolStripMenuItem" Then
                                    For Each Y In DirectCast(X, ToolStripMenuItem).DropDownItems
                                        Y.Text = Translated_Str(Y.Text)
                                    Next
                                End If
                            Catch ex As Exception

                            End Try
                        Next
                    End If
                    ' Every control reached is styled, whether or not its text was translated.
                    Control_Style.Set_BCGS_Style1(ctrl, DorvanexStyle1.GetDescription(ctrl))
                End If
            Loop While Not ctrl Is Nothing
            ' Context menus are not part of the Controls tree, so they are found through the
            ' component container passed in. Components is resolved late-bound, so myComponents
            ' must expose it, and a Nothing container raises an exception here.
            For Each cmp As Component In myComponents.Components
                If TypeOf cmp Is ContextMenuStrip Then
                    Dim myMStrip As ContextMenuStrip = DirectCast(cmp, ContextMenuStrip)
                    For Each X In myMStrip.Items
                        X.Text = Translated_Str(X.Text)
                        ' Unlike the MenuStrip branch, this walk has no Try, so an error on one
                        ' drop-down item aborts the whole method before the form is shown.
                        If TypeOf X Is ToolStripMenuItem Then
                            Dim TMI As ToolStripMenuItem = DirectCast(X, ToolStripMenuItem)
                            For Each Y In TMI.DropDownItems
                                Y.Text = Translated_Str(Y.Text)
                            Next
                        End If
                    Next
                End If
            Next
        End If

        myform.Show()
        ' WindowState is set back to Normal after Show, so a form designed as minimized or
        ' maximized still opens at its normal size.
        myform.WindowState = System.Windows.Forms.FormWindowState.Normal
    End Sub

    Sub queries()
        ' Builds an INSERT ... SELECT that copies OUTL rows into EDS. The two column lists match
        ' by position, not by name: OUTL_ID feeds EDS_ID, ADDRESS_PRIMARY feeds CALLE_PRINCIPAL,
        ' ADDRESS_SECONDARY feeds CALLE_SECUNDARIA and COMMENTS feeds Comentarios. A column added
        ' to one list needs its partner at the same position in the other.
        Dim q As String = "insert into EDS(`EDS_ID`,`EDS_ID_OLD`,`ACCESS_2_PRIMARY_ST`,`ACCESS_TO_3RD_STREET`,`ACCESSIBILITY_RATING`,`CALLE_PRINCIPAL`,`CALLE_SECUNDARIA`,`ADDRESS1_BARRIER`,`ADDRESS1_NEAR_TRAFFIC_CONTROL`,`ADDRESS1_THRU_LANES`,`ADDRESS1_TRAFFIC`,`ADDRESS2_BARRIER`,`ADDRESS2_NEAR_TRAFFIC_CONTROL`,`ADDRESS2_THRU_LANES`, `ADDRESS2_TRAFFIC`,`APPEARANCE_RATING`,`BYPASS_LANES`,`CNG_ADDR1_TRAFF`,`CNG_ADDR2_TRAFF`,`CNG_CANOPY_SFP`,`CNG_NO_CANOPY_SFP`,`CNG_NOZ`,`CNG_PRICE`,`CNG_PRICE_POST`,`CNG_PUMPS`,`CNG_ACCESS_RATE`,`CNG_LAYOUT`,`CNG_BSNS_CREDIT_DAYS`,`CNG_CREDIT_PCT`,`CREDIT_CARD_BANK`,`CST_COOLER_DOORS`,`CST_DED_PARK_SPACES`,`CST_FF_MODULE`,`CST_GONDOLAS`,`CST_GONDOLAS_SIZE`,`CST_HOT_DRINKS`,`CST_INSIDE_APPEARANCE`,`CST_PED_RATE`,`CST_PRICE_1`,`CST_PRICE_2`,`CST_PRICE_3`, `CST_SEATS`,`CST_SELLING_AREA`,`CST_STORE_TYPE`,`CST_WINE_LIQUOR`,`DSL_ACCESS_RATE`,`DSL_ADR1_AADT_TRAFF`,`DSL_ADR2_AADT_TRAFF`,`DSL_ATTD_CANOPY_SFP`,`DSL_ATTD_GRD1_PRICE`,`DSL_ATTD_GRD1_PRICE_POST`,`DSL_ATTD_GRD2_PRICE`,`DSL_ATTD_GRD2_PRICE_POST`,`DSL_ATTD_NO_CANOPY_SFP`,`DSL_ATTD_NOZ`,`DSL_ATTD_PUMPS`,`DSL_BSNS_CREDIT_DAYS`, `DSL_BSNS_CREDIT_PCT`,`DSL_GRD1_SFP`,`DSL_GRD2_SFP`,`DSL_SELF_CANOPY_SFP`,`DSL_SELF_GRD1_PRICE`,`DSL_SELF_GRD1_PRICE_POST`,`DSL_SELF_GRD2_PRICE`,`DSL_SELF_GRD2_PRICE_POST`,`DSL_SELF_NO_CANOPY_SFP`,`DSL_SELF_NOZ`,`DSL_SELF_PUMPS`,`ELECTRONIC_PUMPS`,`FORECOURT_LAYOUT`,`GAS_ALC_POST_DATED_CHECKS_DAYS`,`GAS_ALC_POST_DATED_CHECKS_PCT`,`GAS_ATTD_CANOPY_FP`,`GAS_ATTD_GRD1_PRICE`,`GAS_ATTD_GRD2_PRICE`,`GAS_ATTD_GRD3_PRICE`,`GAS_ATTD_NO_CANOPY_FP`,`GAS_ATTD_NOZZLES`,`GAS_ATTD_OCT1_POSTED`,`GAS_ATTD_OCT2_POSTED`,`GAS_ATTD_OCT3_POSTED`,`GAS_ATTD_PUMPS`,`GAS_CREDIT_DAYS`,`GAS_CREDIT_PCT`,`GAS_OCT1_SFP`,`GAS_OCT2_SFP`,`GAS_OCT3_SFP`,`GAS_SELF_CANOPY_FP`,`GAS_SELF_GRD1_PRICE`,`GAS_SELF_GRD2_PRICE`,`GAS_SELF_GRD3_PRICE`,`GAS_SELF_NO_CANOPY_FP`,`GAS_SELF_NOZZLES`,`GAS_SELF_OCT1_POST`,`GAS_SELF_OCT2_POST`,`GAS_SELF_OCT3_POST`,`GAS_SELF_PUMPS`,`HOURS_ATTD_NOT_OFRD`,`HOURS_CST_NOT_OFRD`,`HOURS_OPEN_MON_FRI`,`HOURS_OPEN_SAT`,`HOURS_OPEN_SUN`,`HYPERMARKET_TYPE`,`INTERSTATE_AWARENESS_RATING`,`INTERSTATE_CONVENIENCE_RATING`,`ISL_GRP_NUM`,`LATY_NUM`,`LONX_NUM`,`LOTDEPTH`,`LOTFRONT`,`MECHANICAL_PUMPS`,`MULTI_HOSE_MPD`,`NEAR_FAR_CORNER`,`NO_OF_REGISTERS`,`NORMAL_OIL_CHANGE_BAYS`,`OIL_CHANGE_VOL`,`OUTL_NAME` ,`P1_BR_NAME`,`P1_OFFR_ANS`,`P1_OVRD_A_SCR`,`P1_VOL`,`P2_BR_NAME`,`P2_OFFR_ANS`,`P2_VOL`,`P3_BR_NAME`,`P3_OFFR_ANS`,`P3_OVRD_A_SCR`,`P3_VOL`,`P4_BR_NAME`,`P4_OFFR_ANS`,`P4_OVRD_A_SCR`,`P4_OVRD_B_SCR_B1_NUM`,`P4_VOL`,`P4VS3_OVRD_VAR_SCR`,`P5_BR_NAME`,`P5_OFFR_ANS`,`P5_OVRD_A_SCR`,`P5_OVRD_B_SCR_B1_NUM`,`P5_VOL`,`P5VS3_OVRD_VAR_SCR`,`PAYMENT_LOCATION`,`PMT_CRED_CARD_ACCEPTOR`,`PMT_EXACT_CHG_AFT_HRS`,`PMT_POST_PAY`,`PMT_PRE_PAY`,`QSR_BREAKFAST_SERVED`,`QSR_CHAIN1`,`QSR_CHAIN2`,`QSR_CHICKEN`,`QSR_DINNER_SERVED`,`QSR_DONUTS`,`QSR_Drive_Up`,`QSR_EMPANADAS`,`QSR_HAMBURGER`,`QSR_INSIDE_SEATS`,`QSR_LUNCH_SERVED`,`QSR_OTHER`,`QSR_PIZZA`,`QSR_SALES`,`QSR_SANDWICH`,`QUICK_OIL_CHANGE_BAYS`,`SERV_ATM`,`SERV_AUTO_REPAIR_BAYS`,`SERV_CHECK_CASHING`,`SERV_KIOSK`,`SERV_LUNCH_BAR`,`SERV_OTHER`,`SERV_RESTAURANT`,`SERV_TBA`,`SERV_TIRE_REPAIR`,`SERV_TRUCK_OIL_CHG`,`SITE_LOCATION`,`SITE_LOCATION_DIRECTION`,`SRVY_DATE`,`STRAT_LK`,`SUB_MKTS_NUM`,`SUBURB`,`TAC_TYPE`,`TYPE_LOCATION`,`TYPE_OF_OPERATION`,`VISIBILITY_RATING`,`WSH_BAYS`,`WSH_BRUSH`,`WSH_BRUSHLESS`,`WSH_BY_HAND`,`WSH_CLOTH`,`WSH_DRYER`,`WSH_FAC_TYPE`,`WSH_TRUCKS`,`WSH_UNDERBODY`,`WSH_VOL`,`WSH_WAX`,`N_TCounts`,`N_TCounts_Final`,`TERRITORY_ID`,`TC_TERR`,`Comentarios`,`REGION`,`CITY`,`GNV_Accesibilidad`,`GNV_CREDITO_DIAS`,`GNV_CREDITO_PERCENT`,`P1_O_OVRD`,`P2_O_OVRD`,`P3_O_OVRD`,`P4_O_OVRD`,`P1_A_OVRD`,`P2_A_OVRD`,`P3_A_OVRD`,`P4_A_OVRD`,`P1_GM_OVRD`,`P2_GM_OVRD`,`P3_GM_OVRD`,`P4_GM_OVRD`,`Disposicion_Islas_GNV`,`ADDRESS`,`Area_Venta`,`GAS_VOL_CONF`,`DSL_VOL_CONF`,`T_C_VOL_CONF`) select `OUTL_ID`,`EDS_ID_OLD`,`ACCESS_2_PRIMARY_ST`,`ACCESS_TO_3RD_STREET`,`ACCESSIBILITY_RATING`,`ADDRESS_PRIMARY`,`ADDRESS_SECONDARY`,`ADDRESS1_BARRIER`,`ADDRESS1_NEAR_TRAFFIC_CONTROL`,`ADDRESS1_THRU_LANES`,`ADDRESS1_TRAFFIC`,`ADDRESS2_BARRIER`,`ADDRESS2_NEAR_TRAFFIC_CONTROL`,`ADDRESS2_THRU_LANES`,`ADDRESS2_TRAFFIC`,`APPEARANCE_RATING`,`BYPASS_LANES`,`CNG_ADDR1_TRAFF`,`CNG_ADDR2_TRAFF`,`CNG_CANOPY_SFP`,`CNG_NO_CANOPY_SFP`,`CNG_NOZ`,`CNG_PRICE`,`CNG_PRICE_POST`,`CNG_PUMPS`,`CNG_ACCESS_RATE`,`CNG_LAYOUT`,`CNG_BSNS_CREDIT_DAYS`,`CNG_CREDIT_PCT`,`CREDIT_CARD_BANK`,`CST_COOLER_DOORS`,`CST_DED_PARK_SPACES`,`CST_FF_MODULE`,`CST_GONDOLAS`,`CST_GONDOLAS_SIZE`,`CST_HOT_DRINKS`,`CST_INSIDE_APPEARANCE`,`CST_PED_RATE`,`CST_PRICE_1`,`CST_PRICE_2`,`CST_PRICE_3`,`CST_SEATS`,`CST_SELLING_AREA`,`CST_STORE_TYPE`,`CST_WINE_LIQUOR`,`DSL_ACCESS_RATE`,`DSL_ADR1_AADT_TRAFF`,`DSL_ADR2_AADT_TRAFF`,`DSL_ATTD_CANOPY_SFP`,`DSL_ATTD_GRD1_PRICE`,`DSL_ATTD_GRD1_PRICE_POST`,`DSL_ATTD_GRD2_PRICE`,`DSL_ATTD_GRD2_PRICE_POST`,`DSL_ATTD_NO_CANOPY_SFP`,`DSL_ATTD_NOZ`,`DSL_ATTD_PUMPS`,`DSL_BSNS_CREDIT_DAYS`,`DSL_BSNS_CREDIT_PCT`,`DSL_GRD1_SFP`,`DSL_GRD2_SFP`,`DSL_SELF_CANOPY_SFP`,`DSL_SELF_GRD1_PRICE`,`DSL_SELF_GRD1_PRICE_POST`,`DSL_SELF_GRD2_PRICE`,`DSL_SELF_GRD2_PRICE_POST`,`DSL_SELF_NO_CANOPY_SFP`,`DSL_SELF_NOZ`,`DSL_SELF_PUMPS`,`ELECTRONIC_PUMPS`,`FORECOURT_LAYOUT`,`GAS_ALC_POST_DATED_CHECKS_DAYS`,`GAS_ALC_POST_DATED_CHECKS_PCT`,`GAS_ATTD_CANOPY_FP`,`GAS_ATTD_GRD1_PRICE`,`GAS_ATTD_GRD2_PRICE`,`GAS_ATTD_GRD3_PRICE`,`GAS_ATTD_NO_CANOPY_FP`,`GAS_ATTD_NOZZLES`,`GAS_ATTD_OCT1_POSTED`,`GAS_ATTD_OCT2_POSTED`,`GAS_ATTD_OCT3_POSTED`,`GAS_ATTD_PUMPS`,`GAS_CREDIT_DAYS`,`GAS_CREDIT_PCT`,`GAS_OCT1_SFP`,`GAS_OCT2_SFP`,`GAS_OCT3_SFP`,`GAS_SELF_CANOPY_FP`,`GAS_SELF_GRD1_PRICE`,`GAS_SELF_GRD2_PRICE`,`GAS_SELF_GRD3_PRICE`,`GAS_SELF_NO_CANOPY_FP`,`GAS_SELF_NOZZLES`,`GAS_SELF_OCT1_POST`,`GAS_SELF_OCT2_POST`,`GAS_SELF_OCT3_POST`,`GAS_SELF_PUMPS`,`HOURS_ATTD_NOT_OFRD`,`HOURS_CST_NOT_OFRD`,`HOURS_OPEN_MON_FRI`,`HOURS_OPEN_SAT`,`HOURS_OPEN_SUN`,`HYPERMARKET_TYPE`,`INTERSTATE_AWARENESS_RATING`,`INTERSTATE_CONVENIENCE_RATING`,`ISL_GRP_NUM`,`LATY_NUM`,`LONX_NUM`,`LOTDEPTH`,`LOTFRONT`,`MECHANICAL_PUMPS`,`MULTI_HOSE_MPD`,`NEAR_FAR_CORNER`,`NO_OF_REGISTERS`,`NORMAL_OIL_CHANGE_BAYS`,`OIL_CHANGE_VOL`,`OUTL_NAME`,`P1_BR_NAME`,`P1_OFFR_ANS`,`P1_OVRD_A_SCR`,`P1_VOL`,`P2_BR_NAME`,`P2_OFFR_ANS`,`P2_VOL`,`P3_BR_NAME`,`P3_OFFR_ANS`,`P3_OVRD_A_SCR`,`P3_VOL`,`P4_BR_NAME`,`P4_OFFR_ANS`,`P4_OVRD_A_SCR`,`P4_OVRD_B_SCR_B1_NUM`,`P4_VOL`,`P4VS3_OVRD_VAR_SCR`,`P5_BR_NAME`,`P5_OFFR_ANS`,`P5_OVRD_A_SCR`,`P5_OVRD_B_SCR_B1_NUM`,`P5_VOL`,`P5VS3_OVRD_VAR_SCR`,`PAYMENT_LOCATION`,`PMT_CRED_CARD_ACCEPTOR`,`PMT_EXACT_CHG_AFT_HRS`,`PMT_POST_PAY`,`PMT_PRE_PAY`,`QSR_BREAKFAST_SERVED`,`QSR_CHAIN1`,`QSR_CHAIN2`,`QSR_CHICKEN`,`QSR_DINNER_SERVED`,`QSR_DONUTS`,`QSR_Drive_Up`,`QSR_EMPANADAS`,`QSR_HAMBURGER`,`QSR_INSIDE_SEATS`,`QSR_LUNCH_SERVED`,`QSR_OTHER`,`QSR_PIZZA`,`QSR_SALES`,`QSR_SANDWICH`,`QUICK_OIL_CHANGE_BAYS`,`SERV_ATM`,`SERV_AUTO_REPAIR_BAYS`,`SERV_CHECK_CASHING`,`SERV_KIOSK`,`SERV_LUNCH_BAR`,`SERV_OTHER`,`SERV_RESTAURANT`,`SERV_TBA`,`SERV_TIRE_REPAIR`,`SERV_TRUCK_OIL_CHG`,`SITE_LOCATION`,`SITE_LOCATION_DIRECTION`,`SRVY_DATE`,`STRAT_LK`,`SUB_MKTS_NUM`,`SUBURB`,`TAC_TYPE`,`TYPE_LOCATION`,`TYPE_OF_OPERATION`,`VISIBILITY_RATING`,`WSH_BAYS`,`WSH_BRUSH`,`WSH_BRUSHLESS`,`WSH_BY_HAND`,`WSH_CLOTH`,`WSH_DRYER`,`WSH_FAC_TYPE`,`WSH_TRUCKS`,`WSH_UNDERBODY`,`WSH_VOL`,`WSH_WAX`,`N_TCounts`,`N_TCounts_Final`,`TERRITORY_ID`,`TC_TERR`,`COMMENTS`,`REGION`,`CITY`,`GNV_Accesibilidad`,`GNV_CREDITO_DIAS`,`GNV_CREDITO_PERCENT`,`P1_O_OVRD`,`P2_O_OVRD`,`P3_O_OVRD`,`P4_O_OVRD`,`P1_A_OVRD`,`P2_A_OVRD`,`P3_A_OVRD`,`P4_A_OVRD`,`P1_GM_OVRD`,`P2_GM_OVRD`,`P3_GM_OVRD`,`P4_GM_OVRD`,`Disposicion_Islas_GNV`,`ADDRESS`,`Area_Venta`,`GAS_VOL_CONF`,`DSL_VOL_CONF`,`T_C_VOL_CONF` from OUTL"

    End Sub
    ''' <summary>
    ''' Only the first two columns of each row in tb are used, as value and caption; any further
    ''' columns are ignored. For example, tb rows (5,"A") and (7,"B") with FirstEmpty and Text
    ''' "Pick" bind as ("0","Pick"), ("5","A"), ("7","B").
    ''' </summary>
    Public Sub FillComboBox(ByVal Combo As ComboBox, ByVal tb As DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")

        'this part of the code allows to fill a combobox with a query:
        'we create a table with only the results from the query in order to have control on what we show
        Dim TableForFill As New DataTable
        Dim tempColumn As New DataColumn
        ' Both columns are String, so numeric IDs from tb are stored as text and SelectedValue
        ' comes back as a String, not the source's numeric type.
        tempColumn.DataType = System.Type.GetType("System.String")
        tempColumn.ColumnName = "ID"
        TableForFill.Columns.Add(tempColumn)
        tempColumn = New DataColumn
        tempColumn.DataType = System.Type.GetType("System.String")
        tempColumn.ColumnName = "Display"
        TableForFill.Columns.Add(tempColumn)

        If FirstEmpty Then
            'first record of the combobox is always empty
            Dim TempRow As DataRow = TableForFill.NewRow
            ' The placeholder's ID is the number 0 written into a String column, so it is stored
            ' as "0".
            TempRow.Item(0) = 0
            If Text = "" Then
                TempRow.Item(1) = ""
            Else
                TempRow.Item(1) = Text
            End If
            TableForFill.Rows.Add(TempRow)
            TempRow = Nothing
        End If

        Dim cont As Integer = 0
        Try
            ' An empty tb still binds, leaving at most the placeholder row. A tb with fewer than
            ' two columns, or a Nothing tb, fails inside this block and ends at the message box
            ' without binding.
            While cont < tb.Rows.Count


                Dim TempRow As DataRow = TableForFill.NewRow
                TempRow.Item(0) = tb.Rows(cont).Item(0)
                TempRow.Item(1) = tb.Rows(cont).Item(1)
                TableForFill.Rows.Add(TempRow)

                TempRow = Nothing

                cont += 1

            End While


            ' The binding is set only after every row has been copied, so a failure during the
            ' copy leaves the combo's earlier binding in place.
            Combo.DataSource = TableForFill
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"

        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the captions for a survey field's options, chosen by the module-wide Language and,
    ''' for two Spanish fields, by Version1. Several field names share one list. The initial X_Array
    ''' is what the caller gets for any field name not handled, or for a Language other than the
    ''' three tested.
    ''' </summary>
    Public Function DLookup_Array(ByVal Nombre_Array As String) As Array
        Dim X_Array As Array = {"", "", "", "", "Mall"}
        ' Y_Array is the six-step rating scale. The Spanish branch replaces it with Spanish
        ' captions before its rating cases copy it; it is local, so a fresh copy exists on every
        ' call.
        Dim Y_Array As String() = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}

        If Language = "English" Then
            Select Case Nombre_Array
                Case "TYPE_LOCATION"
                    X_Array = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                Case "DSL_ACCESS_RATE", "CNG_ACCESS_RATE", "GNV_Accesibilidad", "APPEARANCE_RATING", "ACCESSIBILITY_RATING"
                    X_Array = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                Case "VISIBILITY_RATING"
                    X_Array = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                Case "CST_PED_RATE"
                    X_Array = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                Case "HYPERMARKET_TYPE"
                    X_Array = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                Case "SITE_LOCATION"
                    X_Array = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                Case "TYPE_OF_OPERATION"
                    ' This list has seven entries, one more than the six-entry Spanish list used
                    ' when Version1 is not above 1.
                    Dim tmp = {"None", "Arrendatario", "Compania", "Distribuidor", "Other", "Closed", "U. Const."}
                    X_Array = tmp
                Case "CST_INSIDE_APPEARANCE"
                    X_Array = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                    Dim A_Scr2 = {"None", "Total", "Partial"}
                    X_Array = A_Scr2
                Case "NEAR_FAR_CORNER"
                    Dim B_Scr1 = {"None", "NEAR", "FAR"}
                    X_Array = B_Scr1
                Case "FORECOURT_LAYOUT", "Disposicion_Islas_GNV"
                    Dim FLayout = {"None", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
                    X_Array = FLayout
                Case "PAYMENT_LOCATION"
                    Dim LocBomba = {"None", "Pump Island", "Sales Office"}
                    X_Array = LocBomba
                Case "LOTFRONT", "LOTDEPTH"
                    Dim vol_o = {"None", "20M or Less", "21-30M", "31-40M", "41-60M", "61-100M", "More than 100M"}
                    X_Array = vol_o
                Case "CST_SELLING_AREA"
                    Dim vol_r = {"None", "Less than 40", "40-80", "81-120M", "121-160", "More than 160"}
                    X_Array = vol_r
                Case "CST_STORE_TYPE"
                    Dim SubMarket = {"None", "C. Store", "Snack Shop", "Stand-Alone"}
                    X_Array = SubMarket
                Case "CST_GONDOLAS_SIZE"
                    Dim Size = {"None", "Small", "Medium", "Large"}
                    X_Array = Size
                Case "WSH_FAC_TYPE"
                    Dim trans = {"None", "Manual", "Automatic"}
                    X_Array = trans

            End Select


        ElseIf Language = "Spanish" Then
            Y_Array = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}

            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    Dim arr1 = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const."}
                    Dim arr2 = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                    ' The four-slot allocation is replaced by the assignment below. When Version1
                    ' is above 1 the result is arr1 with seven entries, otherwise arr2 with six,
                    ' so both the length and the meaning of each index depend on Version1.
                    Dim arr3(3) As String
                    If Version1 > 1 Then
                        arr3 = arr1
                    Else
                        arr3 = arr2
                    End If
                    X_Array = arr3
                Case "DSL_ACCESS_RATE"
                    Dim arr1(5) As String
                    ' Assigning an array variable replaces the reference, so arr1 and X_Array end
                    ' up pointing to Y_Array itself, not to the six-slot array declared above.
                    arr1 = Y_Array
                    X_Array = arr1
                Case "CNG_ACCESS_RATE"
                    Dim arr1(5) As String
                    arr1 = Y_Array
                    X_Array = arr1
                Case "GNV_Accesibilidad"
                    Dim arr1(5) As String
                    arr1 = Y_Array
                    X_Array = arr1
                Case "VISIBILITY_RATING"
                    Dim arr1(5) As String
                    arr1 = Y_Array
                    X_Array = arr1
                Case "CST_PED_RATE"
                    Dim arr1(5) As String
                    arr1 = Y_Array
                    X_Array = arr1
                Case "TYPE_LOCATION"
                    Dim arr1 = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                    X_Array = arr1
                Case "HYPERMARKET_TYPE"
                    Dim arr1 = {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                    X_Array = arr1
                Case "SITE_LOCATION"
                    ' The seventh entry is empty, which keeps this list the same length (7) as the
                    ' English and Portuguese SITE_LOCATION lists.
                    Dim arr1 = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                    X_Array = arr1
                Case "APPEARANCE_RATING"
                    Dim arr1(5) As String
                    arr1 = Y_Array
                    X_Array = arr1
                Case "CST_INSIDE_APPEARANCE"
                    Dim arr1(5) As String
                    arr1 = Y_Array
                    X_Array = arr1
                Case "ADDRESS1_BARRIER"
                    ' The first barrier entry here reads "Sin" rather than "N/A", unlike most
                    ' Spanish lists.
                    Dim arr1 = {"Sin", "Total", "Parcial"}
                    X_Array = arr1
                Case "ADDRESS2_BARRIER"
                    Dim arr1 = {"Sin", "Total", "Parcial"}
                    X_Array = arr1
                Case "NEAR_FAR_CORNER"
                    Dim arr1 = {"N/A", "Cercana", "Lejana"}
                    X_Array = arr1
                Case "FORECOURT_LAYOUT"
                    Dim Gazebo_arr = {"N/A", "Otro", "Four Square", "Peaje"}
                    Dim arr1 = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                    Dim arr1other(3) As String
                    ' Version1 above 1 gives the four-entry list, otherwise the six-entry one.
                    ' Index 1 therefore means "Otro" in one case and "Paralelo" in the other,
                    ' while index 2 is "Four Square" in both.
                    If Version1 > 1 Then
                        arr1other = Gazebo_arr
                    Else
                        ReDim arr1other(5)
                        arr1other = arr1
                    End If
                    X_Array = arr1other

                Case "Disposicion_Islas_GNV"
                    Dim Gazebo_arrGNV = {"N/A", "Otro", "Four Square", "Peaje"}
                    Dim arr1GNV = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                    Dim arr1otherGNV(3) As String
                    ' Same Version1 rule and the same two lists as FORECOURT_LAYOUT, kept as
                    ' separate arrays.
                    If Version1 > 1 Then
                        arr1otherGNV = Gazebo_arrGNV
                    Else
                        ReDim arr1otherGNV(5)
                        arr1otherGNV = arr1GNV
                    End If
                    X_Array = arr1otherGNV
                Case "PAYMENT_LOCATION"
                    ' The Spanish payment list has four entries, against three in the English and
                    ' Portuguese lists.
                    Dim arr1 = {" ", "Isla", "T-C", "Caseta"}
                    X_Array = arr1

                Case "LOTFRONT"
                    Dim arr1 = {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    X_Array = arr1
                Case "LOTDEPTH"
                    ' LOTDEPTH differs from LOTFRONT only in the caption at index 0.
                    Dim arr1 = {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    X_Array = arr1
                Case "ACCESSIBILITY_RATING"
                    X_Array = Y_Array
                Case "CST_SELLING_AREA"
                    Dim arr1 = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                    X_Array = arr1
                Case "CST_STORE_TYPE"
                    Dim arr1 = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                    X_Array = arr1
                Case "CST_GONDOLAS_SIZE"
                    Dim arr2 = {"N/A", "Pequeña", "Mediana", "Grande"}
                    X_Array = arr2
                Case "WSH_FAC_TYPE"
                    Dim arr = {" ", "Manual", "Automatico"}
                    X_Array = arr
            End Select

        ElseIf Language = "Portuguese" Then
            ' All Portuguese lists are built before the Select, which only picks one of them.
            ' Several field names share the same array, as in the English branch.
            Dim Delimitacao = {" ", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
            Dim Tipo_Hipermercado = {" ", "Grande", "Pequeno", "Atacadista", "Especialista", "Outro"}
            Dim SiteLocation = {" ", "Mitad de Cuadra", "Esquina", "Interseccion-T", "Esq. con 1 Acceso", "Lejos de Calle", "Especifique"}
            Dim L_Ops = {"Nenhum", "Arrendatario", "Compania", "Distribuidor", "Outro", "Fechado", "Em Const."}
            Dim Apperance = {"Nenhuma", "Inferior", "< Media", "Media", "> Media", "Superior"}
            Dim OLC_Barrier = {"Sem", "Total", "Parcial"}
            Dim Bay_Location = {" ", "NEAR", "FAR"}
            Dim FC_Layout = {" ", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
            Dim LocBomba = {" ", "Ilha de Bombas", "Loja"}
            Dim vol_o = {"Nenhum", "20M o Menos", "21-30M", "31-40M", "41-60M", "61-100M", "Mas de 100M"}
            Dim vol_r = {" ", "Menos de 40", "40-80", "81-120M", "121-160", "Mais que 160"}
            Dim SubMarket = {" ", "Loja Conv.", "Snack Shop", "Stand-Alone"}
            Dim Size = {" ", "Pequeno", "Medio", "Grande"}

            Dim trans = {"Nenhum", "Manual", "Automatica"}
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    X_Array = L_Ops
                Case "TYPE_LOCATION"
                    X_Array = Delimitacao
                Case "HYPERMARKET_TYPE"
                    X_Array = Tipo_Hipermercado
                Case "SITE_LOCATION"
                    X_Array = SiteLocation
                Case "DSL_ACCESS_RATE", "CNG_ACCESS_RATE", "GNV_Accesibilidad", "VISIBILITY_RATING", "CST_PED_RATE", "APPEARANCE_RATING", "CST_INSIDE_APPEARANCE", "ACCESSIBILITY_RATING"
                    X_Array = Apperance
                Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                    X_Array = OLC_Barrier
                Case "NEAR_FAR_CORNER"
                    X_Array = Bay_Location
                Case "FORECOURT_LAYOUT", "Disposicion_Islas_GNV"
                    X_Array = FC_Layout
                Case "PAYMENT_LOCATION"
                    X_Array = LocBomba
                Case "LOTFRONT", "LOTDEPTH"
                    X_Array = vol_o
                Case "CST_SELLING_AREA"
                    X_Array = vol_r
                Case "CST_STORE_TYPE"
                    X_Array = SubMarket
                Case "CST_GONDOLAS_SIZE"
                    X_Array = Size
                Case "WSH_FAC_TYPE"
                    X_Array = trans
            End Select


        End If

        ' When no case matches, the default array set at the top is returned unchanged.
        Return X_Array
    End Function
    ''' <summary>
    ''' Looks up the upper-cased text in the TEXT column of tbTranslation and returns column 0 of
    ''' the first matching row, e.g. "Save" is searched as "SAVE". With no match, a DBNull in column
    ''' 0, or any error (tbTranslation not loaded, str Nothing), it returns str as given.
    ''' </summary>
    Function Translated_Str(ByVal str As String) As String
        Dim dv As DataView
        Try
            ' This is the table's shared DefaultView, so the RowFilter set here stays on it after
            ' the call, and anything else bound to that view sees only the last looked-up row.
            dv = tbTranslation.DefaultView.Table.DefaultView
            ' Single quotes are doubled so text such as DON'T still forms a valid filter literal.
            dv.RowFilter = "[TEXT] = '" & str.ToUpper.Replace("'", "''") & "'"
            If dv.Count > 0 Then
                ' NZ falls back to the original str when the matched row has DBNull in column 0.
                Return NZ(dv.Item(0).Row.Item(0), str)
            End If
            Return str
        Catch ex As Exception
            Return str
        End Try

    End Function
    Function AssembleDate(ByVal fecha As DateTime) As String
        ' Parts are not zero-padded: month 3 and day 5 give "-3-5", not "-03-05".
        Return fecha.Year & "-" & fecha.Month & "-" & fecha.Day
    End Function

    Function AssembleDateTime(ByVal fecha As DateTime) As String
        ' Uses the 24-hour Hour with no padding, so 9:05:07 in the evening gives "21:5:7".
        Return fecha.Year & "-" & fecha.Month & "-" & fecha.Day & " " & fecha.Hour & ":" & fecha.Minute & ":" & fecha.Second
    End Function
    ''' <summary>
    ''' Returns the highest OUTL_ID, or 0 when OUTL is empty; in that case MAX yields one row
    ''' holding NULL, which NZ turns into 0.
    ''' </summary>
    Public Function Get_TopOUTL() As Integer
        Dim tbMax As New DataTable
        ' The query runs through BD.queryDataTable and is not wrapped in a Try, so a failure there
        ' reaches the caller.
        tbMax = BD.queryDataTable("SELECT Max(OUTL.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL;")
        If tbMax.Rows.Count > 0 Then
            Return NZ(tbMax.Rows(0).Item(0), 0)
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Returns True only when exactly one OUTL row has the given id; a count of 0, or of 2 or more,
    ''' gives False. Errors are shown in a message box and then rethrown, so callers still have to
    ''' handle them.
    ''' </summary>
    Public Function Does_OUTL_ID_exist(ByVal EDSNum As Integer, ByVal cnnStr As String) As Boolean
        Dim tbChk As New DataTable
        Try
            tbChk = BD.queryDataTable("Select  count(*) from OUTL Where OUTL_ID=" & EDSNum & ";")
            ' The late-bound comparison works with whichever numeric type the provider returns for
            ' count(*).
            If tbChk.Rows(0).Item(0) = 1 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox("Error in Does OUTL Exist routine: " & vbCrLf & ex.Message)
            Throw
        End Try
    End Function
End Module
