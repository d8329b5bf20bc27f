''' <summary>
''' Shared helpers for a Windows Forms program backed by MySQL: a connectivity probe, map centering
''' in a hosted browser, translating and styling forms before they are shown, rebuilding the
''' per-operation-type summary tables from VVSR_TAC and OUTL, importing Access tables into RC,
''' OUTL_TAC, VVSR_TAC, VVSR and Brand, loading a tactic file into OUTL_TAC, and small lookup,
''' formatting and schema checks. MainModule.Model picks the Access source tables and column renames
''' for every import, while MainModule.Language and MainModule.Version pick the label arrays.
''' Translated_Str feeds endLoadFormShowDialog, NZ absorbs database nulls, and SqlText escapes every
''' value pasted into import SQL. Create_ByTypeOP_Data reads the TACTIC_ID 0 rows of VVSR_TAC that
''' Populate_Fit_From_Access replaces.
''' </summary>
Module Utilitarios
    Private Sql_Strg As String
    Public ghighwayId As Integer
    ''' <summary>
    ''' The import routines below declare their own local ds, which shadows this module-level
    ''' DataSet inside those routines.
    ''' </summary>
    Dim ds As New DataSet
    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
    Public timebomb As Integer = 900000
    Private TimeOut As Integer

    Public SwitchingModels As Boolean = False

    ''' <summary>
    ''' Holds the outcome of the most recent IsConnectionAvailable probe; the function returns the
    ''' same value, so callers can use either.
    ''' </summary>
    Private IsConnected As Boolean
    ''' <summary>
    ''' Reports network reachability by requesting a fixed public web page and treating any response
    ''' as success. The call blocks the calling thread until a response arrives or the request's
    ''' default timeout expires, so calling it from the UI thread freezes the window for that long
    ''' when offline.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean

        ' The URL address Of the web site 
        ' The web site must be from big company, 
        ' like google, microsoft Or any other.
        ' Setting up the Webrequest
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create("http://www.Google.com/")
        Dim objResp As System.Net.WebResponse
        ' Any failure to get a response lands in the Catch and yields False: a name-resolution
        ' error, a refused connection, a timeout, or an HTTP error status, which WebRequest raises
        ' as a WebException.
        Try
            ' Attempting to get response from google
            objResp = objWebReq.GetResponse
            ' closing the connection after geting the response
            objResp.Close()
            objWebReq = Nothing
            ' Seting the IsConnected property 
            ' to true since we got a response
            IsConnected = True
            ' return a true value
            Return True
        Catch ex As Exception
            ' set the resp object to null
            objResp = Nothing
            ' set the web request object to nothing
            objWebReq = Nothing
            ' we got an error, set the IsConnected property 
            ' to false
            IsConnected = False
            ' return a false value
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Forwards the point to the page's CenterMap script through the hosted browser. The Object
    ''' array passes its elements in order as the script's arguments, so Y goes first and X second.
    ''' The page must already be loaded, because InvokeScript runs against the current Document.
    ''' </summary>
    Public Sub Center_GMAP(X As Single, Y As Single)
        Utilities2.webBrowser.Document.InvokeScript("CenterMap", New Object() {Y, X})
    End Sub
    ''' <summary>
    ''' Applies the form-level style call with an empty description and then shows the form. The For
    ''' Each body is empty, so no child control is visited. Despite the name, the form is shown
    ''' modelessly with Show, and the window state is forced back to Normal afterwards.
    ''' </summary>
    Sub endLoadFormShowDialogOLD(myform As Form)
        Control_Style.Set_BCGS_Style1(myform, "")
        For Each myControl In myform.Controls
            'TenemosMal no debemos poner Style Global, sino loc control x control
        Next
        myform.Show()
        myform.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Prepares a form for display: styles the form, walks every child control in tab order to
    ''' translate captions and style each one, translates the context menus held in the form's
    ''' component container, and then shows the form. The form's own Text is never passed to
    ''' Translated_Str here, because the walk starts after the form itself. myform and myComponents
    ''' are late-bound Objects, so a wrong type only fails when a member is used.
    ''' </summary>
    Sub endLoadFormShowDialog(ByVal myform As Object, ByVal DorvanexStyle1 As DORVANEXStyle, ByVal myComponents As Object)
        Control_Style.Set_BCGS_Style1(myform, "")
        ' The form gets the style call twice before any child is visited, first with an empty
        ' description and then with the description GetDescription returns for the form.
        Control_Style.Set_BCGS_Style1(myform, DorvanexStyle1.GetDescription(myform))

        Dim currentControl As Control

        ' Seeding the walk with the form makes the first GetNextControl call return the first
        ' child in tab order rather than skipping it.
        currentControl = myform
        Dim MyMenu As MenuStrip
        Dim SMenu As Object
        Dim ToolMenu As ToolStripMenuItem
        Dim SubMenu As Object
        Dim ex As Exception
        Dim c As Component
        Dim contextMenu_strip As ContextMenuStrip
        Dim Control_Menu As Object
        Dim SControl_Menu As Object
        Dim SSControl_Menu As Object


        ' A form with this Name skips translation, child styling and context-menu handling
        ' entirely, but it is still styled at the form level and shown.
        If currentControl.Name <> "DORVANEXAboutBox" Then
            Do
                ' With forward set to True, GetNextControl descends into containers such as panels
                ' and group boxes, so nested controls are reached as well. It returns Nothing
                ' after the last control, which ends the Do loop.
                currentControl = myform.GetNextControl(currentControl, True)
                If Not currentControl Is Nothing Then
                    ' TypeName returns the runtime class name without its namespace, so only these
                    ' exact classes are translated. For example, a control of a class derived from
                    ' Button reports its own class name and keeps its original text, although it
                    ' is still styled below.
                    If (TypeName(currentControl) = "Form") Or (TypeName(currentControl) = "Label") Or (TypeName(currentControl) = "Button") Or (TypeName(currentControl) = "CheckBox") Or (TypeName(currentControl) = "RadioButton") Or (TypeName(currentControl) = "ToolStripMenuItem") Then
                        currentControl.Text = Translated_Str(currentControl.Text)
                    ElseIf (TypeName(currentControl) = "MenuStrip") Then
                        ' A MenuStrip is a Control and is reached by the walk, but its items are
                        ' not, so their texts are translated here instead.
                        MyMenu = currentControl
                        For Each SMenu In MyMenu.Items
                            ' The strip's own Text is sent through the translation once for every
                            ' top-level item, not once per strip.
                            MyMenu.Text = Translated_Str(MyMenu.Text)
                            ' Any exception while handling one menu item is swallowed, so the
                            ' remaining items and controls are still processed.
                            Try
                                If SMenu.GetType.ToString = "ToolStripMenuItem" Then
                                    ToolMenu = SMenu
                                    For Each SubMenu In ToolMenu.DropDownItems
                                        SubMenu.Text = Translated_Str(CStr(SubMenu.Text))
                                    Next

                                End If
                            Catch ex
                            End Try

                        Next
                    End If
                    ' Every control the walk reaches is styled with its own description, whether
                    ' or not its text was translated.
                    Control_Style.Set_BCGS_Style1(currentControl, DorvanexStyle1.GetDescription(currentControl))
                End If
            Loop While Not (currentControl Is Nothing)
            'Verificamos los ContextMenu
            For Each c In myComponents.Components
                ' Non-menu components in the container, such as timers or tooltips, are skipped by
                ' this type test.
                If TypeOf c Is ContextMenuStrip Then
                    contextMenu_strip = CType(c, ContextMenuStrip)
                    For Each Control_Menu In contextMenu_strip.Items
                        Control_Menu.Text = Translated_Str((CType(Control_Menu, Object).Text))
                        ' Every item in a context menu is expected to be a ToolStripMenuItem.
                        ' Another item type, such as a separator, makes this cast throw, and
                        ' nothing in this method catches it. Only one level of sub-items below
                        ' each entry is translated.
                        With CType(Control_Menu, ToolStripMenuItem)
                            For Each SControl_Menu In .DropDownItems
                                SControl_Menu.Text = Translated_Str((CType(SControl_Menu, Object).Text))
                            Next
                        End With
                    Next
                End If
            Next
        End If

        ' The form is shown modelessly, and the window state is then reset so that a form saved as
        ' minimized or maximized opens in Normal state.
        myform.Show()
        myform.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Rebuilds TYPE_OP_DATA and N_OUTLETS_TYPE_OP from the TACTIC_ID 0 rows of VVSR_TAC joined to
    ''' OUTL. Per brand, it splits each metric into four columns by OUTL.Type_Of_Operation 1 to 4:
    ''' type 1 goes to CODO, 2 to COCO, 3 to DODO and 4 to OTHER in TYPE_OP_DATA, and to columns `1`
    ''' to `4` in N_OUTLETS_TYPE_OP. Rows whose outlet has another operation type, or no matching
    ''' OUTL row, add to none of the four columns.
    ''' </summary>
    Sub Create_ByTypeOP_Data()
        'Aqui debemos hace todo lo de la Macro de Operaciones Echo Local
        '
        Dim myOp(20) As String
        Dim MyTables(20) As String
        Dim I, J, K, L, m, n, o, q, s, t, total1, total As Integer
        Dim MyStr, Feat As String
        Dim tb As New DataTable
        Dim row1 As DataRow
        MyTables(0) = "Outlet Share"
        MyTables(1) = "Market Share"
        MyTables(2) = "Market Effectiveness"
        MyTables(3) = "Total Market Volume"
        MyTables(4) = "V1_vol"
        MyTables(5) = "V2_Vol"
        MyTables(6) = "Location Effectiveness"
        MyTables(7) = "Fac_SCR"
        MyTables(8) = "Brand Contribution"
        MyTables(9) = "merch_scr"
        MyTables(10) = "price_scr"
        MyTables(11) = "Operational Effectiveness"

        Feat = "Type_Of_Operation"

        ' Both tables are created only when they do not exist, so an older table with different
        ' columns is kept, and the INSERTs below must match its columns.
        BD.QueryInsert("CREATE TABLE IF NOT EXISTS TYPE_OP_DATA" + _
       " (BRAND Char(40), DATA Char(40), " + _
       " PRODUCT Integer,  COCO DOUBLE, CODO DOUBLE, DODO DOUBLE, OTHER DOUBLE, `BRAND TOTAL` DOUBLE)")

        BD.QueryInsert("CREATE TABLE IF NOT EXISTS N_OUTLETS_TYPE_OP" + _
                       " (BRAND Char(40), DATA Char(40), " + _
                       " PRODUCT Integer,  `1` DOUBLE, `2` DOUBLE, `3` DOUBLE, `4` DOUBLE, `BRAND TOTAL` DOUBLE)")

        ' The wait cursor is put back at the end of the method, after the closing message box.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Both tables are emptied completely, with no brand or product filter, so every run
        ' rebuilds them from scratch.
        BD.QueryUpdate("DELETE FROM TYPE_OP_DATA;")
        BD.QueryUpdate("DELETE FROM N_OUTLETS_TYPE_OP;")

        ' Visual Basic names are case-insensitive, so TOTAL and total are the same Integer. The
        ' For loop below reads its upper bound once, when it starts, so the later reassignments of
        ' total inside the loop do not change the count. With TOTAL set to 1, only product 1 is
        ' processed.
        TOTAL = 1
        MyOp(3) = "VVSR_TAC.CALC_VOL"
        MyOp(4) = "VVSR_TAC.CALC_VOL"
        MyOp(5) = "VVSR_TAC.LOC_VOL"
        ' In MySQL, a zero LOC_VOL makes this ratio NULL instead of raising an error, and the AVG
        ' in the metric query then leaves that outlet out of the average.
        MyOp(6) = "VVSR_TAC.CALC_VOL/VVSR_TAC.LOC_VOL"
        MyOp(7) = "VVSR_TAC.Fac_SCR"
        ' Converting both volumes to signed makes the subtraction signed integer arithmetic, so a
        ' brand volume below the FL volume gives a negative number, for example 300 - 500 = -200.
        MyOp(8) = "(convert(VVSR_TAC.BRD_VOL , signed) - convert(VVSR_TAC.FL_VOL, signed))"
        MyOp(9) = "VVSR_TAC.Merch_scr"
        MyOp(10) = "VVSR_TAC.Price_scr"
        ' As with metric 6, a zero BRD_VOL yields NULL in MySQL, so that outlet drops out of the
        ' averages.
        MyOp(11) = "VVSR_TAC.CALC_VOL/VVSR_TAC.BRD_VOL"


        For q = 1 To TOTAL
            MyOp(0) = "100*Count(VVSR.CALC_VOL)/((select count(CALC_VOL) from VVSR where CALC_VOL>0 and Ref_Prod= " & q & "))"
            MyOp(1) = "100*Sum(VVSR.CALC_VOL)/((select sum(CALC_VOL) from VVSR where CALC_VOL>1 and Ref_Prod= " & q & "))"
            MyOp(2) = "Avg(VVSR.CALC_VOL)/((select Avg(CALC_VOL) from VVSR where CALC_VOL>1 and Ref_Prod= " & q & "))"

            MyOp(0) = "If(CALC_VOL>0,1,0)"

            ' Aqui hay que meter lo del N_OUTLETS
            If 1 = 1 Then
                ' The inner query emits one row per positive-volume VVSR_TAC row for product q and
                ' tactic 0. It puts an indicator in the a1 to a4 column that matches the outlet's
                ' operation type and NULL in the other three. The outer query sums those
                ' indicators per brand. Because the WHERE clause already requires CALC_VOL > 0,
                ' each indicator is 1, so each sum is a row count.
                tb = New DataTable
                MyStr = "select  BR_NAME, Ref_Prod ,  Sum(a1) as '1', SUM(a2) as '2', SUM(a3) as '3', SUM(a4) as '4'from (SELECT VVSR_TAC.BR_NAME, VVSR_TAC.Ref_Prod, if(CALC_VOL>0,1,0) AS `The Value`, " & _
                        "IF(OUTL.Type_Of_Operation IN (1),if(CALC_VOL>0,1,0),Null) AS 'a1', " & _
                        " IF(OUTL.TYPE_OF_OPERATION IN (2),if(CALC_VOL>0,1,0),Null) AS 'a2', " & _
                        " IF(OUTL.Type_Of_Operation IN (3),if(CALC_VOL>0,1,0),Null) AS 'a3', " & _
                        " IF(OUTL.TYPE_OF_OPERATION IN (4),if(CALC_VOL>0,1,0),Null) AS 'a4' " & _
                        " FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " & _
                        " Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & q & " And VVSR_TAC.TACTIC_ID = 0)" & _
                        " ) as tab2  GROUP BY BR_NAME, Ref_Prod  ORDER BY BR_NAME, Ref_Prod;"
                ' Result columns: 0 is BR_NAME, 1 is Ref_Prod, and 2 to 5 are the counts for
                ' operation types 1 to 4. For example, a brand with three rows at type-1 outlets
                ' and two at type-3 outlets returns 3, NULL, 2, NULL.
                tb = BD.QueryDataTable(MyStr)
                If tb.Rows.Count > 0 Then
                    For n = 0 To tb.Rows.Count - 1
                        row1 = tb.Rows(n)
                        ' SUM over a type with no rows returns NULL, so NZ turns it into 0. In the
                        ' example above, the row stores 3, 0, 2, 0.
                        MyStr = " INSERT INTO N_OUTLETS_TYPE_OP (Brand, Data, Product, `1`,`2`,`3`,`4`) VALUES ('" & row1(0) & "', 'Number of Outlets', " & q & " , " & NZ(row1(2), 0) & ", " & NZ(row1(3), 0) & ", " & NZ(row1(4), 0) & ", " & NZ(row1(5), 0) & ") "
                        BD.QueryUpdate(MyStr)
                        'Sacamos Outlet Share y market Share
                        total = BD.QueryView("Select Count(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & q & " And TACTIC_ID=0").Rows(0).Item(0)
                        ' This guard keeps the divisions below from running with a zero
                        ' denominator. Because the / operator performs floating-point division, a
                        ' brand with 3 type-1 rows out of 10 stores 0.3 in CODO, a fraction rather
                        ' than a percentage.
                        If total > 0 Then

                            ' `Brand Total` receives column 1 of the result row, which the query
                            ' selects as Ref_Prod. The same applies to every TYPE_OP_DATA insert
                            ' in this method.
                            MyStr = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`)  VALUES ('" & row1(0) & "', 'Outlet Share', " & q & " , " & _
                                    NZ(row1(2), 0) / total & ", " & _
                                    NZ(row1(3), 0) / total & ", " & _
                                    NZ(row1(4), 0) / total & ", " & _
                                    NZ(row1(5), 0) / total & ", " & _
                                    NZ(row1(1), 0) & ") ;"

                            BD.QueryUpdate(MyStr)
                        End If
                    Next
                End If
                'Termina lo de Outlets
            End If
            ' Each pass builds and stores one metric, using the MyOp expression and MyTables label
            ' at index I.
            For I = 3 To 11
                tb.Rows.Clear()
                tb.Columns.Clear()

                ' Metrics 6 and 11 are ratios whose averages usually fall between 0 and 1, and
                ' rounding would reduce a value such as 0.37 to 0. For these two metrics the
                ' function name is left empty, leaving only the parentheses, so their averages
                ' keep their decimals. The other metrics are rounded to whole numbers.
                Dim rndFn As String = If(I = 6 OrElse I = 11, "", "Round")
                ' Result columns: 0 is BR_NAME, 1 is Ref_Prod, 2 to 5 are the per-type averages,
                ' and 6 to 9 are the per-type sums of the same expression. Because AVG and SUM
                ' skip NULLs, each column covers only the outlets of its operation type.
                MyStr = "Select  BR_NAME, Ref_Prod ,  " & rndFn & "(AVG(a1)) as '1', " & rndFn & "(AVG(a2)) as '2', " & rndFn & "(AVG(a3)) as '3', " & rndFn & "(AVG(a4)) as '4', SUM(a1), SUM(a2), SUM(a3), SUM(a4)" & _
                     "  from (  SELECT VVSR_TAC.BR_NAME, VVSR_TAC.Ref_Prod, " & myOp(I) & " AS `The Value`," & _
                     "      IF(OUTL.Type_Of_Operation IN (1)," & MyOp(i) & ",Null) AS 'a1'," & _
                     "      IF(OUTL.TYPE_OF_OPERATION IN (2)," & MyOp(i) & ",Null) AS 'a2'," & _
                     "      IF(OUTL.Type_Of_Operation IN (3)," & MyOp(i) & ",Null) AS 'a3'," & _
                     "      IF(OUTL.TYPE_OF_OPERATION IN (4)," & MyOp(i) & ",Null) AS 'a4'" & _
                     "     FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " & _
                     "                 Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & q & " And VVSR_TAC.TACTIC_ID = 0)" & _
                     " ) as tab2   GROUP BY BR_NAME, Ref_Prod" & _
                     "   ORDER BY BR_NAME, Ref_Prod;"

                tb = BD.QueryDataTable(MyStr)
                If tb.Rows.Count > 0 Then
                    For m = 0 To tb.Rows.Count - 1
                        row1 = tb.Rows(m)
                        ' Str always writes a period as the decimal separator and puts a leading
                        ' space before non-negative values, so an average of 12.5 enters the SQL
                        ' as " 12.5" whatever the Windows regional settings are.
                        MyStr = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`)  VALUES ('" & row1(0) & "', '" & MyTables(i) & "', " & q & " , " & _
                                Str(NZ(row1(2), 0)) & ", " & _
                                Str(NZ(row1(3), 0)) & ", " & _
                                Str(NZ(row1(4), 0)) & ", " & _
                                Str(NZ(row1(5), 0)) & ", " & _
                                NZ(row1(1), 0) & ") ;"

                        BD.QueryUpdate(MyStr)
                        'Sacamos Outlet Share y market Share
                        If i = 3 Then
                            ' The product's total positive volume is assigned to an Integer, so a
                            ' fractional sum is rounded and a sum above 2,147,483,647 throws an
                            ' OverflowException. For example, a brand selling 400 at type-1
                            ' outlets out of a total of 2000 stores 0.2 in CODO.
                            total = BD.QueryView("Select Sum(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & q & " And TACTIC_ID=0").Rows(0).Item(0)
                            MyStr = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`)  VALUES ('" & row1(0) & "', 'Market Share', " & q & " , " & _
                            NZ(row1(6), 0) / total & ", " & _
                            NZ(row1(7), 0) / total & ", " & _
                            NZ(row1(8), 0) / total & ", " & _
                            NZ(row1(9), 0) / total & ", " & _
                            NZ(row1(1), 0) & ") ;"

                            BD.QueryUpdate(MyStr)
                            ' This is the average positive volume across every outlet of the
                            ' product, rounded to an Integer when it is assigned.
                            total1 = BD.QueryView("Select Avg(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & q & " And TACTIC_ID=0").Rows(0).Item(0)

                            ' Market effectiveness divides each per-type rounded average (columns
                            ' 2 to 5) by the overall average. For example, 150 / 120 = 1.25, so
                            ' values above 1 mean the brand's outlets of that type average more
                            ' than the market.
                            MyStr = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`)  VALUES ('" & row1(0) & "', 'Market Effectiveness', " & q & " , " & _
                            NZ(row1(2), 0) / total1 & ", " & _
                            NZ(row1(3), 0) / total1 & ", " & _
                            NZ(row1(4), 0) / total1 & ", " & _
                            NZ(row1(5), 0) / total1 & ", " & _
                            NZ(row1(1), 0) & ") ;"

                            BD.QueryUpdate(MyStr)
                        End If
                    Next
                End If
            Next
        Next
        ' The message is shown before the cursor is restored, so the wait cursor stays visible
        ' until the box is dismissed.
        MsgBox("All Tables have been populated successfully. Thanks for your patience")
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Runs one SQL statement inside its own transaction on a new connection. The connection string
    ''' comes from BD.getConnecionString, and the Conn_str argument is not read. A failure of the
    ''' statement itself is reported in a message box that includes the SQL text, and is not
    ''' rethrown. Failures while opening the connection or starting the transaction happen before
    ''' the Try and propagate to the caller.
    ''' </summary>
    Public Sub mysqlexecutexx(ByVal strSQL As String, ByVal Conn_str As String)
        Dim myCMD As New MySql.Data.MySqlClient.MySqlCommand
        Dim myConnection As New MySql.Data.MySqlClient.MySqlConnection(BD.getConnecionString)
        myConnection.Open()
        myCMD.Connection = myConnection

        '********** declaratenItem Variables **********
        Dim intCount As Integer
        '********** declaratenItem Variables - end **********

        '********** Get the command object name **********
        Dim objTrans As MySql.Data.MySqlClient.MySqlTransaction = myConnection.BeginTransaction

        Try
            ' The command is bound to the transaction opened above, so its effect becomes
            ' permanent only through the Commit that follows.
            myCMD = New MySql.Data.MySqlClient.MySqlCommand(strSQL, myConnection, objTrans)
            intCount = myCMD.ExecuteNonQuery
        Catch ex As Exception
            MsgBox("Yikes, Can't execute command!" & vbCrLf & ex.Message & vbCrLf & strSQL, MsgBoxStyle.Exclamation)
        End Try
        ' Commit runs whether or not the statement failed. The affected-row count in intCount is
        ' not returned.
        objTrans.Commit()
        myConnection.Close()
        myCMD.Dispose()
        myConnection.Dispose()
        objTrans.Dispose()
        '********** Get the command object name - enditem **********

    End Sub
    ''' <summary>
    ''' Replaces local tables with the contents of a chosen Access file, in this order: RC, the
    ''' TACTIC_ID 0 rows of OUTL_TAC, the TACTIC_ID 0 rows of VVSR_TAC, all of VVSR, and all of
    ''' Brand. Each step first deletes the target rows and then copies every column whose name
    ''' appears in both the Access table and the local table, plus fixed renames chosen by
    ''' MainModule.Model. The steps are not in a transaction, so a failure midway leaves the earlier
    ''' tables replaced and stops at the failing one.
    ''' </summary>
    Public Sub Populate_Fit_From_Access()
        Dim Updatestr As String
        Dim i, myposition As Integer
        Dim mimodel() As String
        Dim MyMDB As String
        Dim dr, dr2 As DataRow
        Dim ds As DataSet
        Dim dt1, dt2 As DataTable
        Dim Otro As Boolean
        Dim MysqlDA As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim MyDC As New MySql.Data.MySqlClient.MySqlCommandBuilder
        Dim SqlConnection1 As New MySql.Data.MySqlClient.MySqlConnection
        Dim dc1, dc2 As DataColumn
        Dim tactics_str As String
        Dim tactics(,) As String
        Dim tacticcount As Integer
        Dim fldrow As DataRow
        Dim r, row2 As DataRow
        Try
            Cursor.Current = Cursors.WaitCursor

            MyMDB = ""
            Dim ObjDialog As New OpenFileDialog()
            With ObjDialog
                .Filter = "Text files (*.mdb)|*.mdb|All files (*.*)|*.*"
                .FilterIndex = 1
                .InitialDirectory = "C:\DORVANEX"
                .Title = "Save Windows"
                .CheckFileExists = False
            End With
            ' Cancelling the dialog leaves MyMDB empty but does not stop the method; every step
            ' below still runs with that value.
            If ObjDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                MyMDB = ObjDialog.FileName
            End If
            ObjDialog = Nothing


            '
            '********************************************************************************************************************************
            'Aqui vamos a registrar lo de productos simulados
            BD.QueryDelete("Delete from RC;")
            ' Loading the local table with limit 0 returns only its columns, which are used for
            ' name matching against the Access table.
            dt1 = BD_ACCESS.QueryView("select * From RC", MyMDB) 'Access
            dt2 = BD.QueryView("select * from RC limit 0") ' Echo Local
            For myposition = 0 To dt1.Rows.Count - 1
                row2 = dt1.Rows(myposition)
                'Aqui viene lo duro
                'Hay que diferentniar si en la tabla de Access existe el campo que estoy actualizando
                BD.QueryInsert("INSERT INTO RC (Ref_Prod) values('" & SqlText(row2.Item("Ref_Prod")) & "')")
                Updatestr = "Update RC set "
                For Each dc1 In dt1.Columns()
                    Otro = False
                    For Each dc2 In dt2.Columns()
                        ' Column names are compared with the String = operator, so a name must
                        ' match exactly to be copied, and every value is written as a quoted text
                        ' literal.
                        If dc1.ColumnName = dc2.ColumnName Then

                            Updatestr = Updatestr & dc2.ColumnName & "='" & SqlText(row2.Item(dc1.ColumnName)) & "',"
                            Otro = True
                            Exit For
                        End If
                    Next
                Next
                ' Left removes the final comma. For example, matching columns Ref_Prod and NAME
                ' give: Update RC set Ref_Prod='7',NAME='abc' where Ref_Prod= '7'.
                Updatestr = Left(Updatestr, Len(Updatestr) - 1) & " where Ref_Prod= '" & SqlText(row2("Ref_Prod")) & "'"
                BD.QueryUpdate(Updatestr)
            Next
            ' Aqui terminamos lo de productos simulados
            '****************************************************************************************************************************
            '
            ' Aqui vamos a meter a las Tiendas
            'Ya he borrado incluso a los competidores existentes.
            SqlConnection1 = New MySql.Data.MySqlClient.MySqlConnection

            ' This one connection serves all three adapter-based loads below and is closed only at
            ' the end of the Try block.
            SqlConnection1.ConnectionString = BD.getConnecionString()
            SqlConnection1.Open()

            'Ahora actualizamos la tabla de Stores o EDS
            ds = New DataSet
            ' Each row of tactics is a mapping: slot 0 holds the local target column and slot 1
            ' the Access source column. The same array is refilled for every table.
            ReDim tactics(0, 2)
            tacticcount = 0
            ' Primero borramos la tabla OUTL
            BD.QueryDelete("Delete  from OUTL_TAC Where TACTIC_ID=0;")
            'Luego aprovechamos la estructura de las antiguas tablas
            If MainModule.Model = "JPCST" Then
                ' For any Model value other than the three tested here, dt1 still holds the Access
                ' RC table loaded above.
                dt1 = BD_ACCESS.QueryView("Select * from STORES", MyMDB) 'Access
            ElseIf MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                dt1 = BD_ACCESS.QueryView("Select * from EDS", MyMDB) 'Access
            End If
            ' ReDim tactics(n, 2) with n equal to the source row count gives n + 1 mapping rows,
            ' and tacticcount counts how many of them are filled.
            ReDim tactics(dt1.Rows.Count, 2)
            dt2 = BD.QueryView("Select * from OUTL_TAC limit 0") ' Echo Local
            For Each dc1 In dt1.Columns()
                For Each dc2 In dt2.Columns()
                    ' A column present under the same name on both sides maps to itself.
                    If dc1.ColumnName = dc2.ColumnName Then
                        tactics(tacticcount, 0) = dc2.ColumnName
                        tactics(tacticcount, 1) = dc2.ColumnName
                        tacticcount = tacticcount + 1
                        Exit For
                    End If
                Next
            Next
            ' For these two models, four Access columns with different names are mapped onto local
            ' ones, for example Calle_Principal into ADDRESS_PRIMARY and EDS_ID into OUTL_ID.
            If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                tactics(tacticcount, 0) = "ADDRESS_PRIMARY"
                tactics(tacticcount, 1) = "Calle_Principal"
                tacticcount = tacticcount + 1
                tactics(tacticcount, 0) = "ADDRESS_SECONDARY"
                tactics(tacticcount, 1) = "Calle_Secundaria"
                tacticcount = tacticcount + 1
                tactics(tacticcount, 0) = "OUTL_ID"
                tactics(tacticcount, 1) = "EDS_ID"
                tacticcount = tacticcount + 1
                tactics(tacticcount, 0) = "COMMENTS"
                tactics(tacticcount, 1) = "Comentarios"
                tacticcount = tacticcount + 1
            ElseIf MainModule.Model = "JPCST" Then
                tactics(tacticcount, 0) = "OUTL_ID"
                tactics(tacticcount, 1) = "STORE_ID"
                tacticcount = tacticcount + 1
            End If
            ' Aqui llenamos la tabla de Outlets
            ds = New DataSet
            ' Selecting with limit 0 gives an empty table with the OUTL_TAC schema. The command
            ' builder derives the INSERT from that select, so Update below sends one INSERT for
            ' each row added.
            MysqlDA = New MySql.Data.MySqlClient.MySqlDataAdapter("Select * from OUTL_TAC limit 0", SqlConnection1)
            MyDC = New MySql.Data.MySqlClient.MySqlCommandBuilder(MysqlDA)
            MysqlDA.Fill(ds)
            For myposition = 0 To dt1.Rows.Count - 1
                row2 = dt1.Rows(myposition)
                dr = ds.Tables(0).NewRow()
                'Aqui metemos todos los campos
                For i = 0 To tacticcount - 1
                    dr.Item(tactics(i, 0)) = row2.Item(tactics(i, 1))
                Next
                ' Every imported outlet is stored as tactic 0, the set that the TACTIC_ID 0 delete
                ' above cleared.
                dr.Item("Tactic_ID") = 0
                ds.Tables(0).Rows.Add(dr)
            Next
            ' Rows are sent only here, in one Update after the loop, so a failure partway through
            ' the rows leaves the earlier rows of this batch already inserted.
            MysqlDA.Update(ds)

            '************************************************************************************************************
            '*********************************************************
            ' Aqui empezamos por lo de los VVSR_TAC
            BD.QueryDelete("Delete from VVSR_TAC where Tactic_ID=0;")

            'Luego aprovechamos la estructura de las antiguas tablas
            dt1 = BD_ACCESS.QueryView("select * from VVSR", MyMDB) 'Access
            ' VVSR_TAC takes the Access VVSR table, matched by column name as above.
            dt2 = BD.QueryView("select * from VVSR_TAC limit 0") ' Echo Local
            ReDim tactics(dt1.Rows.Count, 2)
            '
            'Encontramos las columnas en común
            tacticcount = 0
            For Each dc1 In dt1.Columns()
                For Each dc2 In dt2.Columns()
                    If dc1.ColumnName = dc2.ColumnName Then
                        tactics(tacticcount, 0) = dc2.ColumnName
                        tactics(tacticcount, 1) = dc2.ColumnName
                        tacticcount = tacticcount + 1
                        Exit For
                    End If
                Next
            Next
            ' The outlet name and id come from model-specific Access columns: Nombre_EDS and
            ' site_ID for LAGAS and NAGAS, STORE_ID for JPCST.
            If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                tactics(tacticcount, 0) = "OUTL_NAME"
                tactics(tacticcount, 1) = "Nombre_EDS"
                tacticcount = tacticcount + 1
                tactics(tacticcount, 0) = "OUTL_ID"
                tactics(tacticcount, 1) = "site_ID"
                tacticcount = tacticcount + 1
            ElseIf MainModule.Model = "JPCST" Then
                tactics(tacticcount, 0) = "OUTL_ID"
                tactics(tacticcount, 1) = "STORE_ID"
                tacticcount = tacticcount + 1
            End If
            ' Aqui llenamos la tabla de VVVSR_TAC
            ds = New DataSet
            MysqlDA = New MySql.Data.MySqlClient.MySqlDataAdapter("Select * from VVSR_TAC limit 0", SqlConnection1)
            MyDC = New MySql.Data.MySqlClient.MySqlCommandBuilder(MysqlDA)
            MysqlDA.Fill(ds)
            For myposition = 0 To dt1.Rows.Count - 1
                row2 = dt1.Rows(myposition)
                dr = ds.Tables(0).NewRow()
                'Aqui metemos todos los campos
                For i = 0 To tacticcount - 1
                    dr.Item(tactics(i, 0)) = row2.Item(tactics(i, 1))
                Next
                ' Tactic_ID is set after the mapping loop, so it is 0 even if the Access table has
                ' a Tactic_ID column of its own.
                dr.Item("Tactic_ID") = 0
                ds.Tables(0).Rows.Add(dr)
            Next
            MysqlDA.Update(ds)


            ' Aqui terminamos lo de Tiendas.  Ahora pasmos a ByTypeOP DATA
            '
            '*******************************************************************************************************************************************

            '

            ' Aqui terminamos lo de productos simulados tambien lo del VVSR_TAC
            '****************************************************************************************************************************
            ' Aqui vamos a meter lo de VVSR
            BD.QueryDelete("Delete from VVSR;")

            'Luego aprovechamos la estructura de las antiguas tablas
            dt1 = BD_ACCESS.QueryView("select * from VVSR", MyMDB) 'Access
            ' VVSR is loaded from the same Access VVSR table as VVSR_TAC, with the same renames,
            ' but without a Tactic_ID value.
            dt2 = BD.QueryView("select * from VVSR limit 0") ' Echo Local
            ReDim tactics(dt1.Rows.Count, 2)
            tacticcount = 0
            For Each dc1 In dt1.Columns()
                For Each dc2 In dt2.Columns()
                    If dc1.ColumnName = dc2.ColumnName Then
                        tactics(tacticcount, 0) = dc2.ColumnName
                        tactics(tacticcount, 1) = dc2.ColumnName
                        tacticcount = tacticcount + 1
                        Exit For
                    End If
                Next
            Next
            If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                tactics(tacticcount, 0) = "OUTL_NAME"
                tactics(tacticcount, 1) = "Nombre_EDS"
                tacticcount = tacticcount + 1
                tactics(tacticcount, 0) = "OUTL_ID"
                tactics(tacticcount, 1) = "site_ID"
                tacticcount = tacticcount + 1
            ElseIf MainModule.Model = "JPCST" Then
                tactics(tacticcount, 0) = "OUTL_ID"
                tactics(tacticcount, 1) = "STORE_ID"
                tacticcount = tacticcount + 1
            End If
            ' Aqui llenamos la tabla de VVVSR_TAC
            ds = New DataSet
            MysqlDA = New MySql.Data.MySqlClient.MySqlDataAdapter("Select * from VVSR limit 0", SqlConnection1)
            MyDC = New MySql.Data.MySqlClient.MySqlCommandBuilder(MysqlDA)
            MysqlDA.Fill(ds)
            For myposition = 0 To dt1.Rows.Count - 1
                row2 = dt1.Rows(myposition)
                dr = ds.Tables(0).NewRow()
                'Aqui metemos todos los campos
                For i = 0 To tacticcount - 1
                    dr.Item(tactics(i, 0)) = row2.Item(tactics(i, 1))
                Next
                ds.Tables(0).Rows.Add(dr)
            Next
            MysqlDA.Update(ds)
            '
            '************************************************************************************************************
            '
            ' Aqui empezamos por lo de las Brands
            BD.QueryDelete("Delete from Brand;")
            ' Brand is copied with only the columns whose names match, with no renames for any
            ' model.
            dt1 = BD_ACCESS.QueryView("Select * From Brand", MyMDB)
            dt2 = BD.QueryView("Select * from Brand limit 0") ' Echo Local
            ReDim tactics(dt1.Rows.Count, 2)
            tacticcount = 0
            For Each dc1 In dt1.Columns()
                For Each dc2 In dt2.Columns()
                    If dc1.ColumnName = dc2.ColumnName Then
                        tactics(tacticcount, 0) = dc2.ColumnName
                        tactics(tacticcount, 1) = dc2.ColumnName
                        tacticcount = tacticcount + 1
                        Exit For
                    End If
                Next
            Next
            ds = New DataSet
            MysqlDA = New MySql.Data.MySqlClient.MySqlDataAdapter("Select * from Brand limit 0", SqlConnection1)
            MyDC = New MySql.Data.MySqlClient.MySqlCommandBuilder(MysqlDA)
            MysqlDA.Fill(ds)
            For myposition = 0 To dt1.Rows.Count - 1
                row2 = dt1.Rows(myposition)
                dr = ds.Tables(0).NewRow()
                'Aqui metemos todos los campos
                For i = 0 To tacticcount - 1
                    dr.Item(tactics(i, 0)) = row2.Item(tactics(i, 1))
                Next
                ds.Tables(0).Rows.Add(dr)
            Next
            MysqlDA.Update(ds)

            'Hay que cerrar todo
            MysqlDA.Update(ds)
            ds = Nothing
            MysqlDA.Dispose()
            MyDC.Dispose()
            MysqlDA = Nothing
            MyDC = Nothing
            SqlConnection1.Close()
            SqlConnection1.Dispose()
            Cursor.Current = Cursors.Default
            MsgBox("Finished with: " & MyMDB)
        Catch Excepcion As Exception
            MsgBox(Excepcion.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Imports the same Access tables with one INSERT followed by one UPDATE per row, instead of
    ''' adapters. Here OUTL is emptied and refilled, and VVSR_TAC rows are inserted with TACTIC_ID
    ''' 0. VVSR rows are inserted without first clearing VVSR. There is no Try block, so any failure
    ''' propagates to the caller.
    ''' </summary>
    Public Sub Populate_Fit_From_Access_old1()

        Dim Updatestr As String
        Dim q, p, i, j, h, n, m, k, myposition As Integer
        Dim mimodel() As String
        Dim MyMDB As String
        Dim dr, dr2 As DataRow
        Dim ds As DataSet
        Dim dt1, dt2 As DataTable
        Dim Otro As Boolean
        Dim MysqlDA As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim MyDC As MySql.Data.MySqlClient.MySqlCommandBuilder
        Dim SqlConnection1 As MySql.Data.MySqlClient.MySqlConnection
        Dim dc1, dc2 As DataColumn
        Dim tactics_str As String
        Dim tactics(,) As String
        Dim tacticcount As Integer
        Dim fldrow As DataRow
        Dim r, row2 As DataRow
        Cursor.Current = Cursors.WaitCursor

        MyMDB = ""
        Dim ObjDialog As New OpenFileDialog()
        With ObjDialog
            .Filter = "Text files (*.mdb)|*.mdb|All files (*.*)|*.*"
            .FilterIndex = 1
            .InitialDirectory = "C:\DORVANEX"
            .Title = "Save Windows"
            .CheckFileExists = False
        End With
        If ObjDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            MyMDB = ObjDialog.FileName
        End If
        ObjDialog = Nothing


        '
        '********************************************************************************************************************************
        'Aqui vamos a registrar lo de productos simulados
        BD.QueryDelete("Delete from RC;")
        ' Same RC copy as in Populate_Fit_From_Access: the key row is inserted, then an UPDATE
        ' sets all columns with matching names.
        dt1 = BD_ACCESS.QueryView("select * From RC", MyMDB) 'Access
        dt2 = BD.QueryView("select * from RC limit 0") ' Echo Local
        For myposition = 0 To dt1.Rows.Count - 1
            row2 = dt1.Rows(myposition)
            'Aqui viene lo duro
            'Hay que diferentniar si en la tabla de Access existe el campo que estoy actualizando
            BD.QueryInsert("INSERT INTO RC (Ref_Prod) values('" & SqlText(row2.Item("Ref_Prod")) & "')")
            Updatestr = "Update RC set "
            For Each dc1 In dt1.Columns()
                Otro = False
                For Each dc2 In dt2.Columns()
                    If dc1.ColumnName = dc2.ColumnName Then

                        Updatestr = Updatestr & dc2.ColumnName & "='" & SqlText(row2.Item(dc1.ColumnName)) & "',"
                        Otro = True
                        Exit For
                    End If
                Next
            Next
            Updatestr = Left(Updatestr, Len(Updatestr) - 1) & " where Ref_Prod= '" & SqlText(row2("Ref_Prod")) & "'"
            BD.QueryUpdate(Updatestr)
        Next
        ' Aqui terminamos lo de productos simulados
        '****************************************************************************************************************************
        '
        ' Aqui vamos a meter a las Tiendas
        'Ya he borrado incluso a los competidores existentes.
        BD.QueryDelete("Delete  from OUTL;")

        ' For any Model value other than these three, dt1 keeps the Access RC table.
        If MainModule.Model = "JPCST" Then
            dt1 = BD_ACCESS.QueryView("Select * from STORES", MyMDB) 'Access
        ElseIf MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
            dt1 = BD_ACCESS.QueryView("Select * from EDS", MyMDB) 'Access
        End If

        dt2 = BD.QueryView("Select * from OUTL limit 0") ' Echo Local
        For myposition = 0 To dt1.Rows.Count - 1
            row2 = dt1.Rows(myposition)
            Otro = False
            If MainModule.Model = "JPCST" Then
                ' The outlet key comes from STORE_ID for JPCST and from EDS_ID for LAGAS and
                ' NAGAS. The WHERE clause below uses the same column, so the UPDATE finds the row
                ' inserted here.
                BD.QueryInsert("INSERT INTO OUTL (OUTL_ID) values('" & SqlText(row2.Item("STORE_ID")) & "')")
            ElseIf MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                BD.QueryInsert("INSERT INTO OUTL (OUTL_ID) values('" & SqlText(row2.Item("EDS_ID")) & "')")
            End If
            Updatestr = "Update OUTL set "
            For Each dc1 In dt1.Columns()
                Otro = False
                For Each dc2 In dt2.Columns()
                    If dc1.ColumnName = dc2.ColumnName Then
                        Updatestr = Updatestr & dc2.ColumnName & "='" & SqlText(row2.Item(dc1.ColumnName)) & "',"
                        Otro = True
                        Exit For
                    End If
                Next
            Next
            ' For JPCST the trailing comma is trimmed. For LAGAS and NAGAS the three renamed
            ' address and comment fields are appended after that comma instead, so it becomes a
            ' separator.
            If MainModule.Model = "JPCST" Then
                Updatestr = Left(Updatestr, Len(Updatestr) - 1)
            ElseIf MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then

                Updatestr = Updatestr & " ADDRESS_PRIMARY ='" & SqlText(row2.Item("Calle_Principal")) & "',ADDRESS_SECONDARY ='" & SqlText(row2.Item("Calle_Secundaria")) & "',COMMENTS ='" & SqlText(row2.Item("Comentarios")) & "'"
            End If
            If MainModule.Model = "JPCST" Then
                Updatestr = Updatestr & " where OUTL_ID= '" & SqlText(row2.Item("STORE_ID")) & "'"
            ElseIf MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                Updatestr = Updatestr & " where OUTL_ID= '" & SqlText(row2.Item("EDS_ID")) & "'"
            End If
            BD.QueryUpdate(Updatestr)
        Next
        '************************************************************************************************************
        '*********************************************************
        ' Aqui empezamos por lo de los VVSR_TAC
        BD.QueryDelete("Delete from VVSR_TAC Where Tactic_ID=0;")

        'Luego aprovechamos la estructura de las antiguas tablas
        dt1 = BD_ACCESS.QueryView("select * from VVSR", MyMDB) 'Access
        dt2 = BD.QueryView("select * from VVSR limit 0") ' Echo Local

        ' Each VVSR_TAC row is keyed by outlet, product and tactic 0, so the UPDATE below targets
        ' exactly the row just inserted.
        For myposition = 0 To dt1.Rows.Count - 1
            row2 = dt1.Rows(myposition)
            'Aqui viene lo duro
            If MainModule.Model = "JPCST" Then
                BD.QueryInsert("INSERT INTO VVSR_TAC (OUTL_ID, Ref_Prod, TACTIC_ID) values('" & SqlText(row2.Item("STORE_ID")) & "', '" & SqlText(row2.Item("Ref_Prod")) & "',0 )")
            ElseIf MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                BD.QueryInsert("INSERT INTO VVSR_TAC (OUTL_ID, Ref_Prod, TACTIC_ID) values('" & SqlText(row2.Item("site_ID")) & "', '" & SqlText(row2.Item("Ref_Prod")) & "',0 )")
            End If
            Updatestr = "Update VVSR_TAC set "
            For Each dc1 In dt1.Columns()
                Otro = False
                For Each dc2 In dt2.Columns()
                    If dc1.ColumnName = dc2.ColumnName Then
                        Updatestr = Updatestr & dc2.ColumnName & "='" & SqlText(row2.Item(dc1.ColumnName)) & "',"
                        Otro = True
                        Exit For
                    End If
                Next
            Next
            ' For LAGAS and NAGAS, OUTL_NAME is filled from Nombre_EDS after the trailing comma.
            ' JPCST has no rename and trims the comma instead.
            If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                Updatestr = Updatestr & "OUTL_NAME ='" & SqlText(row2.Item("Nombre_EDS")) & "'"
            ElseIf MainModule.Model = "JPCST" Then
                Updatestr = Left(Updatestr, Len(Updatestr) - 1)
            End If
            If MainModule.Model = "JPCST" Then
                Updatestr = Updatestr & " where OUTL_ID= '" & SqlText(row2.Item("STORE_ID")) & "' and Ref_Prod='" & SqlText(row2.Item("Ref_Prod")) & "' And TACTIC_ID=0;"
            ElseIf MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                Updatestr = Updatestr & " where OUTL_ID= '" & SqlText(row2.Item("site_ID")) & "' and Ref_Prod='" & SqlText(row2.Item("Ref_Prod")) & "' And TACTIC_ID=0;"
            End If
            BD.QueryUpdate(Updatestr)
        Next
        ' This message appears between steps, and the VVSR and Brand imports start only after it
        ' is dismissed.
        MsgBox("Loaded VVSR_TAC TACTICID=0")
        ' Aqui terminamos lo de Tiendas.  Ahora pasmos a ByTypeOP DATA
        '
        '*******************************************************************************************************************************************

        ' Aqui terminamos lo de productos simulados tambien lo del VVSR_TAC
        '****************************************************************************************************************************
        ' Aqui vamos a meter lo de VVSR

        'Luego aprovechamos la estructura de las antiguas tablas
        dt1 = BD_ACCESS.QueryView("select * from VVSR", MyMDB) 'Access
        dt2 = BD.QueryView("select * from VVSR limit 0") ' Echo Local
        For myposition = 0 To dt1.Rows.Count - 1
            row2 = dt1.Rows(myposition)
            'Aqui viene lo duro
            'Hay que diferentniar si en la tabla de Access existe el campo que estoy actualizando
            If MainModule.Model = "JPCST" Then
                ' The VVSR key pairs the model's outlet column with Ref_Prod, the same pair used
                ' in the WHERE clause below.
                BD.QueryInsert("INSERT INTO VVSR (OUTL_ID, Ref_Prod) values('" & SqlText(row2.Item("STORE_ID")) & "', '" & SqlText(row2.Item("Ref_Prod")) & "')")
            ElseIf MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                BD.QueryInsert("INSERT INTO VVSR (OUTL_ID, Ref_Prod) values('" & SqlText(row2.Item("site_ID")) & "', '" & SqlText(row2.Item("Ref_Prod")) & "')")
            End If
            Updatestr = "Update VVSR set "
            For Each dc1 In dt1.Columns()
                Otro = False
                For Each dc2 In dt2.Columns()
                    If dc1.ColumnName = dc2.ColumnName Then

                        Updatestr = Updatestr & dc2.ColumnName & "='" & SqlText(row2.Item(dc1.ColumnName)) & "',"
                        Otro = True
                        Exit For
                    End If
                Next
            Next
            If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                Updatestr = Updatestr & "OUTL_NAME ='" & SqlText(row2.Item("Nombre_EDS")) & "'"
            ElseIf MainModule.Model = "JPCST" Then
                Updatestr = Left(Updatestr, Len(Updatestr) - 1)
            End If
            If MainModule.Model = "JPCST" Then
                Updatestr = Updatestr & " where OUTL_ID= '" & SqlText(row2.Item("STORE_ID")) & "' and Ref_Prod='" & SqlText(row2.Item("Ref_Prod")) & "'"
            ElseIf MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                Updatestr = Updatestr & " where OUTL_ID= '" & SqlText(row2.Item("site_ID")) & "' and Ref_Prod='" & SqlText(row2.Item("Ref_Prod")) & "'"
            End If
            BD.QueryUpdate(Updatestr)
        Next
        '
        '************************************************************************************************************
        '
        ' Aqui empezamos por lo de las Brands
        BD.QueryDelete("Delete from Brand;")
        dt1 = BD_ACCESS.QueryView("Select * From Brand", MyMDB)
        dt2 = BD.QueryView("Select * from Brand limit 0") ' Echo Local
        For myposition = 0 To dt1.Rows.Count - 1
            row2 = dt1.Rows(myposition)
            ' Brand values are written inside double quotes, which MySQL reads as string literals
            ' unless ANSI_QUOTES is enabled. The escaping done by SqlText also covers the
            ' double-quote character.
            BD.QueryInsert("INSERT INTO Brand (BR_NAME, Ref_Prod) values(""" & SqlText(row2.Item("BR_NAME")) & """,'" & SqlText(row2.Item("Ref_Prod")) & "')")
            Updatestr = "Update Brand set "
            For Each dc1 In dt1.Columns()
                Otro = False
                For Each dc2 In dt2.Columns()
                    If dc1.ColumnName = dc2.ColumnName Then
                        Updatestr = Updatestr & dc2.ColumnName & "=""" & SqlText(row2.Item(dc1.ColumnName)) & ""","
                        Otro = True
                        Exit For
                    End If
                Next
            Next
            ' A Brand row is identified by the BR_NAME and Ref_Prod pair, so two Access rows with
            ' the same pair update the same local row.
            Updatestr = Left(Updatestr, Len(Updatestr) - 1) & " where BR_NAME= """ & SqlText(row2.Item("BR_NAME")) & """ And Ref_Prod='" & SqlText(row2.Item("Ref_Prod")) & "';"
            BD.QueryUpdate(Updatestr)
        Next
        Cursor.Current = Cursors.Default
        MsgBox("Finished with: " & MyMDB)
    End Sub
    ''' <summary>
    ''' Builds an INSERT ... SELECT that copies OUTL rows into EDS and holds it in a local string.
    ''' </summary>
    Public Sub queries()
        Dim str As String
        ' The two column lists pair by position, not by name. OUTL_ID feeds EDS_ID,
        ' ADDRESS_PRIMARY feeds CALLE_PRINCIPAL, ADDRESS_SECONDARY feeds CALLE_SECUNDARIA and
        ' COMMENTS feeds Comentarios, so any column added or removed must change both lists at the
        ' same index.
        str = "insert into EDS(`EDS_ID`,`EDS_ID_OLD`,`ACCESS_2_PRIMARY_ST`,`ACCESS_TO_3RD_STREET`,`ACCESSIBILITY_RATING`,`CALLE_PRINCIPAL`,`CALLE_SECUNDARIA`,`ADDRESS1_BARRIER`,`ADDRESS1_NEAR_TRAFFIC_CONTROL`,`ADDRESS1_THRU_LANES`,`ADDRESS1_TRAFFIC`,`ADDRESS2_BARRIER`,`ADDRESS2_NEAR_TRAFFIC_CONTROL`,`ADDRESS2_THRU_LANES`, `ADDRESS2_TRAFFIC`,`APPEARANCE_RATING`,`BYPASS_LANES`,`CNG_ADDR1_TRAFF`,`CNG_ADDR2_TRAFF`,`CNG_CANOPY_SFP`,`CNG_NO_CANOPY_SFP`,`CNG_NOZ`,`CNG_PRICE`,`CNG_PRICE_POST`,`CNG_PUMPS`,`CNG_ACCESS_RATE`,`CNG_LAYOUT`,`CNG_BSNS_CREDIT_DAYS`,`CNG_CREDIT_PCT`,`CREDIT_CARD_BANK`,`CST_COOLER_DOORS`,`CST_DED_PARK_SPACES`,`CST_FF_MODULE`,`CST_GONDOLAS`,`CST_GONDOLAS_SIZE`,`CST_HOT_DRINKS`,`CST_INSIDE_APPEARANCE`,`CST_PED_RATE`,`CST_PRICE_1`,`CST_PRICE_2`,`CST_PRICE_3`, `CST_SEATS`,`CST_SELLING_AREA`,`CST_STORE_TYPE`,`CST_WINE_LIQUOR`,`DSL_ACCESS_RATE`,`DSL_ADR1_AADT_TRAFF`,`DSL_ADR2_AADT_TRAFF`,`DSL_ATTD_CANOPY_SFP`,`DSL_ATTD_GRD1_PRICE`,`DSL_ATTD_GRD1_PRICE_POST`,`DSL_ATTD_GRD2_PRICE`,`DSL_ATTD_GRD2_PRICE_POST`,`DSL_ATTD_NO_CANOPY_SFP`,`DSL_ATTD_NOZ`,`DSL_ATTD_PUMPS`,`DSL_BSNS_CREDIT_DAYS`, `DSL_BSNS_CREDIT_PCT`,`DSL_GRD1_SFP`,`DSL_GRD2_SFP`,`DSL_SELF_CANOPY_SFP`,`DSL_SELF_GRD1_PRICE`,`DSL_SELF_GRD1_PRICE_POST`,`DSL_SELF_GRD2_PRICE`,`DSL_SELF_GRD2_PRICE_POST`,`DSL_SELF_NO_CANOPY_SFP`,`DSL_SELF_NOZ`,`DSL_SELF_PUMPS`,`ELECTRONIC_PUMPS`,`FORECOURT_LAYOUT`,`GAS_ALC_POST_DATED_CHECKS_DAYS`,`GAS_ALC_POST_DATED_CHECKS_PCT`,`GAS_ATTD_CANOPY_FP`,`GAS_ATTD_GRD1_PRICE`,`GAS_ATTD_GRD2_PRICE`,`GAS_ATTD_GRD3_PRICE`,`GAS_ATTD_NO_CANOPY_FP`,`GAS_ATTD_NOZZLES`,`GAS_ATTD_OCT1_POSTED`,`GAS_ATTD_OCT2_POSTED`,`GAS_ATTD_OCT3_POSTED`,`GAS_ATTD_PUMPS`,`GAS_CREDIT_DAYS`,`GAS_CREDIT_PCT`,`GAS_OCT1_SFP`,`GAS_OCT2_SFP`,`GAS_OCT3_SFP`,`GAS_SELF_CANOPY_FP`,`GAS_SELF_GRD1_PRICE`,`GAS_SELF_GRD2_PRICE`,`GAS_SELF_GRD3_PRICE`,`GAS_SELF_NO_CANOPY_FP`,`GAS_SELF_NOZZLES`,`GAS_SELF_OCT1_POST`,`GAS_SELF_OCT2_POST`,`GAS_SELF_OCT3_POST`,`GAS_SELF_PUMPS`,`HOURS_ATTD_NOT_OFRD`,`HOURS_CST_NOT_OFRD`,`HOURS_OPEN_MON_FRI`,`HOURS_OPEN_SAT`,`HOURS_OPEN_SUN`,`HYPERMARKET_TYPE`,`INTERSTATE_AWARENESS_RATING`,`INTERSTATE_CONVENIENCE_RATING`,`ISL_GRP_NUM`,`LATY_NUM`,`LONX_NUM`,`LOTDEPTH`,`LOTFRONT`,`MECHANICAL_PUMPS`,`MULTI_HOSE_MPD`,`NEAR_FAR_CORNER`,`NO_OF_REGISTERS`,`NORMAL_OIL_CHANGE_BAYS`,`OIL_CHANGE_VOL`,`OUTL_NAME` ,`P1_BR_NAME`,`P1_OFFR_ANS`,`P1_OVRD_A_SCR`,`P1_VOL`,`P2_BR_NAME`,`P2_OFFR_ANS`,`P2_VOL`,`P3_BR_NAME`,`P3_OFFR_ANS`,`P3_OVRD_A_SCR`,`P3_VOL`,`P4_BR_NAME`,`P4_OFFR_ANS`,`P4_OVRD_A_SCR`,`P4_OVRD_B_SCR_B1_NUM`,`P4_VOL`,`P4VS3_OVRD_VAR_SCR`,`P5_BR_NAME`,`P5_OFFR_ANS`,`P5_OVRD_A_SCR`,`P5_OVRD_B_SCR_B1_NUM`,`P5_VOL`,`P5VS3_OVRD_VAR_SCR`,`PAYMENT_LOCATION`,`PMT_CRED_CARD_ACCEPTOR`,`PMT_EXACT_CHG_AFT_HRS`,`PMT_POST_PAY`,`PMT_PRE_PAY`,`QSR_BREAKFAST_SERVED`,`QSR_CHAIN1`,`QSR_CHAIN2`,`QSR_CHICKEN`,`QSR_DINNER_SERVED`,`QSR_DONUTS`,`QSR_Drive_Up`,`QSR_EMPANADAS`,`QSR_HAMBURGER`,`QSR_INSIDE_SEATS`,`QSR_LUNCH_SERVED`,`QSR_OTHER`,`QSR_PIZZA`,`QSR_SALES`,`QSR_SANDWICH`,`QUICK_OIL_CHANGE_BAYS`,`SERV_ATM`,`SERV_AUTO_REPAIR_BAYS`,`SERV_CHECK_CASHING`,`SERV_KIOSK`,`SERV_LUNCH_BAR`,`SERV_OTHER`,`SERV_RESTAURANT`,`SERV_TBA`,`SERV_TIRE_REPAIR`,`SERV_TRUCK_OIL_CHG`,`SITE_LOCATION`,`SITE_LOCATION_DIRECTION`,`SRVY_DATE`,`STRAT_LK`,`SUB_MKTS_NUM`,`SUBURB`,`TAC_TYPE`,`TYPE_LOCATION`,`TYPE_OF_OPERATION`,`VISIBILITY_RATING`,`WSH_BAYS`,`WSH_BRUSH`,`WSH_BRUSHLESS`,`WSH_BY_HAND`,`WSH_CLOTH`,`WSH_DRYER`,`WSH_FAC_TYPE`,`WSH_TRUCKS`,`WSH_UNDERBODY`,`WSH_VOL`,`WSH_WAX`,`N_TCounts`,`N_TCounts_Final`,`TERRITORY_ID`,`TC_TERR`,`Comentarios`,`REGION`,`CITY`,`GNV_Accesibilidad`,`GNV_CREDITO_DIAS`,`GNV_CREDITO_PERCENT`,`P1_O_OVRD`,`P2_O_OVRD`,`P3_O_OVRD`,`P4_O_OVRD`,`P1_A_OVRD`,`P2_A_OVRD`,`P3_A_OVRD`,`P4_A_OVRD`,`P1_GM_OVRD`,`P2_GM_OVRD`,`P3_GM_OVRD`,`P4_GM_OVRD`,`Disposicion_Islas_GNV`,`ADDRESS`,`Area_Venta`,`GAS_VOL_CONF`,`DSL_VOL_CONF`,`T_C_VOL_CONF`) select `OUTL_ID`,`EDS_ID_OLD`,`ACCESS_2_PRIMARY_ST`,`ACCESS_TO_3RD_STREET`,`ACCESSIBILITY_RATING`,`ADDRESS_PRIMARY`,`ADDRESS_SECONDARY`,`ADDRESS1_BARRIER`,`ADDRESS1_NEAR_TRAFFIC_CONTROL`,`ADDRESS1_THRU_LANES`,`ADDRESS1_TRAFFIC`,`ADDRESS2_BARRIER`,`ADDRESS2_NEAR_TRAFFIC_CONTROL`,`ADDRESS2_THRU_LANES`,`ADDRESS2_TRAFFIC`,`APPEARANCE_RATING`,`BYPASS_LANES`,`CNG_ADDR1_TRAFF`,`CNG_ADDR2_TRAFF`,`CNG_CANOPY_SFP`,`CNG_NO_CANOPY_SFP`,`CNG_NOZ`,`CNG_PRICE`,`CNG_PRICE_POST`,`CNG_PUMPS`,`CNG_ACCESS_RATE`,`CNG_LAYOUT`,`CNG_BSNS_CREDIT_DAYS`,`CNG_CREDIT_PCT`,`CREDIT_CARD_BANK`,`CST_COOLER_DOORS`,`CST_DED_PARK_SPACES`,`CST_FF_MODULE`,`CST_GONDOLAS`,`CST_GONDOLAS_SIZE`,`CST_HOT_DRINKS`,`CST_INSIDE_APPEARANCE`,`CST_PED_RATE`,`CST_PRICE_1`,`CST_PRICE_2`,`CST_PRICE_3`,`CST_SEATS`,`CST_SELLING_AREA`,`CST_STORE_TYPE`,`CST_WINE_LIQUOR`,`DSL_ACCESS_RATE`,`DSL_ADR1_AADT_TRAFF`,`DSL_ADR2_AADT_TRAFF`,`DSL_ATTD_CANOPY_SFP`,`DSL_ATTD_GRD1_PRICE`,`DSL_ATTD_GRD1_PRICE_POST`,`DSL_ATTD_GRD2_PRICE`,`DSL_ATTD_GRD2_PRICE_POST`,`DSL_ATTD_NO_CANOPY_SFP`,`DSL_ATTD_NOZ`,`DSL_ATTD_PUMPS`,`DSL_BSNS_CREDIT_DAYS`,`DSL_BSNS_CREDIT_PCT`,`DSL_GRD1_SFP`,`DSL_GRD2_SFP`,`DSL_SELF_CANOPY_SFP`,`DSL_SELF_GRD1_PRICE`,`DSL_SELF_GRD1_PRICE_POST`,`DSL_SELF_GRD2_PRICE`,`DSL_SELF_GRD2_PRICE_POST`,`DSL_SELF_NO_CANOPY_SFP`,`DSL_SELF_NOZ`,`DSL_SELF_PUMPS`,`ELECTRONIC_PUMPS`,`FORECOURT_LAYOUT`,`GAS_ALC_POST_DATED_CHECKS_DAYS`,`GAS_ALC_POST_DATED_CHECKS_PCT`,`GAS_ATTD_CANOPY_FP`,`GAS_ATTD_GRD1_PRICE`,`GAS_ATTD_GRD2_PRICE`,`GAS_ATTD_GRD3_PRICE`,`GAS_ATTD_NO_CANOPY_FP`,`GAS_ATTD_NOZZLES`,`GAS_ATTD_OCT1_POSTED`,`GAS_ATTD_OCT2_POSTED`,`GAS_ATTD_OCT3_POSTED`,`GAS_ATTD_PUMPS`,`GAS_CREDIT_DAYS`,`GAS_CREDIT_PCT`,`GAS_OCT1_SFP`,`GAS_OCT2_SFP`,`GAS_OCT3_SFP`,`GAS_SELF_CANOPY_FP`,`GAS_SELF_GRD1_PRICE`,`GAS_SELF_GRD2_PRICE`,`GAS_SELF_GRD3_PRICE`,`GAS_SELF_NO_CANOPY_FP`,`GAS_SELF_NOZZLES`,`GAS_SELF_OCT1_POST`,`GAS_SELF_OCT2_POST`,`GAS_SELF_OCT3_POST`,`GAS_SELF_PUMPS`,`HOURS_ATTD_NOT_OFRD`,`HOURS_CST_NOT_OFRD`,`HOURS_OPEN_MON_FRI`,`HOURS_OPEN_SAT`,`HOURS_OPEN_SUN`,`HYPERMARKET_TYPE`,`INTERSTATE_AWARENESS_RATING`,`INTERSTATE_CONVENIENCE_RATING`,`ISL_GRP_NUM`,`LATY_NUM`,`LONX_NUM`,`LOTDEPTH`,`LOTFRONT`,`MECHANICAL_PUMPS`,`MULTI_HOSE_MPD`,`NEAR_FAR_CORNER`,`NO_OF_REGISTERS`,`NORMAL_OIL_CHANGE_BAYS`,`OIL_CHANGE_VOL`,`OUTL_NAME`,`P1_BR_NAME`,`P1_OFFR_ANS`,`P1_OVRD_A_SCR`,`P1_VOL`,`P2_BR_NAME`,`P2_OFFR_ANS`,`P2_VOL`,`P3_BR_NAME`,`P3_OFFR_ANS`,`P3_OVRD_A_SCR`,`P3_VOL`,`P4_BR_NAME`,`P4_OFFR_ANS`,`P4_OVRD_A_SCR`,`P4_OVRD_B_SCR_B1_NUM`,`P4_VOL`,`P4VS3_OVRD_VAR_SCR`,`P5_BR_NAME`,`P5_OFFR_ANS`,`P5_OVRD_A_SCR`,`P5_OVRD_B_SCR_B1_NUM`,`P5_VOL`,`P5VS3_OVRD_VAR_SCR`,`PAYMENT_LOCATION`,`PMT_CRED_CARD_ACCEPTOR`,`PMT_EXACT_CHG_AFT_HRS`,`PMT_POST_PAY`,`PMT_PRE_PAY`,`QSR_BREAKFAST_SERVED`,`QSR_CHAIN1`,`QSR_CHAIN2`,`QSR_CHICKEN`,`QSR_DINNER_SERVED`,`QSR_DONUTS`,`QSR_Drive_Up`,`QSR_EMPANADAS`,`QSR_HAMBURGER`,`QSR_INSIDE_SEATS`,`QSR_LUNCH_SERVED`,`QSR_OTHER`,`QSR_PIZZA`,`QSR_SALES`,`QSR_SANDWICH`,`QUICK_OIL_CHANGE_BAYS`,`SERV_ATM`,`SERV_AUTO_REPAIR_BAYS`,`SERV_CHECK_CASHING`,`SERV_KIOSK`,`SERV_LUNCH_BAR`,`SERV_OTHER`,`SERV_RESTAURANT`,`SERV_TBA`,`SERV_TIRE_REPAIR`,`SERV_TRUCK_OIL_CHG`,`SITE_LOCATION`,`SITE_LOCATION_DIRECTION`,`SRVY_DATE`,`STRAT_LK`,`SUB_MKTS_NUM`,`SUBURB`,`TAC_TYPE`,`TYPE_LOCATION`,`TYPE_OF_OPERATION`,`VISIBILITY_RATING`,`WSH_BAYS`,`WSH_BRUSH`,`WSH_BRUSHLESS`,`WSH_BY_HAND`,`WSH_CLOTH`,`WSH_DRYER`,`WSH_FAC_TYPE`,`WSH_TRUCKS`,`WSH_UNDERBODY`,`WSH_VOL`,`WSH_WAX`,`N_TCounts`,`N_TCounts_Final`,`TERRITORY_ID`,`TC_TERR`,`COMMENTS`,`REGION`,`CITY`,`GNV_Accesibilidad`,`GNV_CREDITO_DIAS`,`GNV_CREDITO_PERCENT`,`P1_O_OVRD`,`P2_O_OVRD`,`P3_O_OVRD`,`P4_O_OVRD`,`P1_A_OVRD`,`P2_A_OVRD`,`P3_A_OVRD`,`P4_A_OVRD`,`P1_GM_OVRD`,`P2_GM_OVRD`,`P3_GM_OVRD`,`P4_GM_OVRD`,`Disposicion_Islas_GNV`,`ADDRESS`,`Area_Venta`,`GAS_VOL_CONF`,`DSL_VOL_CONF`,`T_C_VOL_CONF` from OUTL"
    End Sub
    ''' <summary>
    ''' Turns a chosen tactic file into a new tactic. It registers the next TACTIC id under the file
    ''' path without its extension, copies the file's outlet table into OUTL_TAC under that id, and
    ''' clears any VVSR_TAC rows for the id. The final message appears even when the dialog was
    ''' cancelled or the path was rejected.
    ''' </summary>
    Sub Copy2_0TACTICS(Tactic_Dir As String)
        Dim tb, tb2 As DataTable
        Dim MyDir, MyStr, MyField As String
        Dim i As Integer
        Dim dr As DataRow
        Dim ObjDialog As New OpenFileDialog()
        Dim myposition As Integer
        Dim dc1 As DataColumn
        Dim strvalues As String()
        MyDir = ""

        With ObjDialog
            .Filter = "Text files (*.DORVANEX)|*.dorvanex|All files (*.*)|*.*"
            .FilterIndex = 1
            .InitialDirectory = Tactic_Dir
            .Title = "Save Windows"
            .CheckFileExists = False
        End With
        If ObjDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            MyDir = ObjDialog.FileName
        End If
        ObjDialog = Nothing

        ' The file must end in a dot plus the eight-letter extension tested here, and its path
        ' with those nine characters removed must differ from MainModule.Market_Name, compared
        ' without regard to case. The whole path, including folders, is compared, not just the
        ' file name.
        If Len(MyDir) >= 9 AndAlso Not (UCase(Left(MyDir, Len(MyDir) - 9)) = UCase(MainModule.Market_Name)) And UCase(Right(MyDir, 8)) = "DORVANEX" Then
            MyStr = Left(MyDir, Len(MyDir) - 9)
            ' The new id is one above the highest positive TACTIC_ID, for example 4 gives 5. With
            ' no positive tactics, MAX returns NULL, NZ turns it into 0, and the id becomes 1.
            i = NZ(BD.QueryView("select max(tactic_ID) FROM TACTIC WHERE TACTIC_ID>0").Rows(0).Item(0), 0) + 1
            ' The delete clears any row already stored at the new id before it is inserted.
            BD.QueryInsert("Delete From TACTIC where TACTIC_ID=" & i)
            BD.QueryInsert("insert into TACTIC(tactic_ID,TACTIC_DESC) values (" & i & ",'" & SqlText(MyStr) & "')")
            MyField = "STORE_ID"
            If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                MyField = "EDS_ID"
            End If
            ' The Access source table is EDS for LAGAS and NAGAS and STORES for every other model.
            ' MyField picks the matching key column.
            tb = BD_ACCESS.QueryView("select * from " & If(MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS", "EDS", "STORES"), MyDir)
            BD.QueryInsert("Delete From OUTL_TAC where TACTIC_ID=" & i)
            tb2 = BD.QueryView("Select * from OUTL_TAC limit 0")
            For myposition = 0 To tb.Rows.Count - 1
                dr = tb.Rows(myposition)
                ' Each outlet row is inserted with only its key and the tactic id; the UPDATE
                ' built below fills in the columns whose names match.
                BD.QueryInsert("INSERT INTO OUTL_TAC (OUTL_ID,TACTIC_ID) values('" & SqlText(dr(MyField)) & "'," & i & ")")

                'Aqui actualizamos todos los campos comunes
                MyStr = "Update OUTL_TAC set "
                For Each dc1 In tb.Columns()
                    Dim dc2 As DataColumn
                    Dim campostr As String
                    Dim Otro As Boolean
                    Otro = False
                    For Each dc2 In tb2.Columns()
                        If dc1.ColumnName = dc2.ColumnName Then

                            MyStr = MyStr & dc2.ColumnName & "='" & SqlText(dr.Item(dc1.ColumnName)) & "',"
                            Otro = True
                            Exit For
                        End If
                    Next
                Next
                If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                    ' For LAGAS and NAGAS, four renamed fields are appended after the trailing
                    ' comma. Only JPCST trims that comma, so for any other model the statement
                    ' keeps it.
                    MyStr = MyStr & "Tac_Type ='" & SqlText(dr.Item("TAC_Type")) & "',ADDRESS_PRIMARY ='" & SqlText(dr.Item("Calle_Principal")) & "',ADDRESS_SECONDARY ='" & SqlText(dr.Item("Calle_Secundaria")) & "',COMMENTS ='" & SqlText(dr.Item("Comentarios")) & "'"
                ElseIf MainModule.Model = "JPCST" Then
                    MyStr = Left(MyStr, Len(MyStr) - 1)
                End If
                MyStr = MyStr & " where OUTL_ID= '" & SqlText(dr.Item(MyField)) & "' and TACTIC_ID=" & i & ""
                BD.QueryUpdate(MyStr)
            Next
            ' VVSR_TAC rows for the new id are removed, so the tactic starts with its outlets
            ' only.
            BD.QueryInsert("Delete From VVSR_TAC where TACTIC_ID=" & i)
        End If


        MsgBox("finish")

    End Sub

    ''' <summary>
    ''' Binds Combo to a two-column table of strings, ID and Display, filled from columns 0 and 1 of
    ''' tb, optionally preceded by a placeholder row. For example, tb rows (5,"North") and
    ''' (7,"South") with FirstEmpty set and Text "All" give the items All, North and South with
    ''' values "0", "5" and "7".
    ''' </summary>
    Public Sub FillComboBox(ByVal Combo As ComboBox, ByVal tb As DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")
        Dim tbCombo As New DataTable
        Dim Dc As DataColumn
        Dim myposition As Integer

        Dim Myrow As DataRow
        Dc = New DataColumn()
        Dc.DataType = System.Type.GetType("System.String")
        Dc.ColumnName = "ID"
        tbCombo.Columns.Add(Dc)

        Dc = New DataColumn()
        Dc.DataType = System.Type.GetType("System.String")
        Dc.ColumnName = "Display"
        tbCombo.Columns.Add(Dc)

        If FirstEmpty Then
            Myrow = tbCombo.NewRow

            'Aqui insertamos los datos.  La primera opcion del Combobox siempre vacia

            Myrow.Item(0) = 0
            If Text = "" Then
                Myrow.Item(1) = ""
            Else
                Myrow.Item(1) = Text
            End If

            tbCombo.Rows.Add(Myrow)
            Myrow = Nothing
        End If
        myposition = 0
        Try

            ' If tb is Nothing or has fewer than two columns, the exception skips the binding, so
            ' the combo keeps its previous data source, and only a generic message is shown.
            While myposition < tb.Rows.Count
                Myrow = tbCombo.NewRow

                Myrow.Item(0) = tb.Rows(myposition)(0)
                Myrow.Item(1) = tb.Rows(myposition)(1)
                tbCombo.Rows.Add(Myrow)
                Myrow = Nothing
                myposition = myposition + 1
            End While
            Combo.DataSource = tbCombo
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"
        Catch Excepcion As Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the labels for a coded field, chosen by MainModule.Language and the field name. For
    ''' the same field, lengths and first entries differ between languages. When neither the
    ''' language nor the field matches, it returns the five-element default of four empty strings
    ''' followed by "Mall".
    ''' </summary>
    Public Function DLookup_Array(ByVal Nombre_Array As String) As Array
        Dim Ratings() As String
        DLookup_Array = New String(4) {"", "", "", "", "Mall"}
        Ratings = New String(5) {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
        Select Case MainModule.Language
            Case "English"
                Select Case Nombre_Array
                    Case "TYPE_LOCATION"
                        Dim TypeOperation() As String = New String(6) {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                        DLookup_Array = TypeOperation
                    ' Five rating fields share identical six-level lists; each case builds a new
                    ' array, so a caller that changes one result does not affect another call.
                    Case "DSL_ACCESS_RATE", "CNG_ACCESS_RATE", "GNV_Accesibilidad", "APPEARANCE_RATING", "ACCESSIBILITY_RATING"
                        Dim DslAccessRate() As String = New String(5) {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        DLookup_Array = DslAccessRate
                    Case "VISIBILITY_RATING"
                        Dim VisibilityRating() As String = New String(5) {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        DLookup_Array = VisibilityRating
                    Case "CST_PED_RATE"
                        Dim PedRate() As String = New String(5) {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        DLookup_Array = PedRate
                    Case "HYPERMARKET_TYPE"
                        Dim HypermarketType() As String = New String(5) {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                        DLookup_Array = HypermarketType
                    Case "SITE_LOCATION"
                        Dim TypeLocation() As String = New String(6) {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                        DLookup_Array = TypeLocation
                    Case "TYPE_OF_OPERATION"
                        Dim OperationTypes() As String = New String(6) {"None", "Arrendatario", "Compania", "Distribuidor", "Other", "Closed", "U. Const."}
                        DLookup_Array = OperationTypes
                    Case "CST_INSIDE_APPEARANCE"
                        Dim InsideAppearance() As String = New String(5) {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                        DLookup_Array = InsideAppearance
                    Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                        Dim AddressBarrier() As String = New String(2) {"None", "Total", "Partial"}
                        DLookup_Array = AddressBarrier
                    Case "NEAR_FAR_CORNER"
                        Dim NearFar() As String = New String(2) {"None", "NEAR", "FAR"}
                        DLookup_Array = NearFar
                    Case "FORECOURT_LAYOUT", "Disposicion_Islas_GNV"
                        Dim ForecourtLayout() As String = New String(5) {"None", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
                        DLookup_Array = ForecourtLayout
                    Case "PAYMENT_LOCATION"
                        Dim PaymentLocation() As String = New String(2) {"None", "Pump Island", "Sales Office"}
                        DLookup_Array = PaymentLocation
                    Case "LOTFRONT", "LOTDEPTH"
                        Dim LotSize() As String = New String(6) {"None", "20M or Less", "21-30M", "31-40M", "41-60M", "61-100M", "More than 100M"}
                        DLookup_Array = LotSize
                    Case "CST_SELLING_AREA"
                        Dim SellingArea() As String = New String(5) {"None", "Less than 40", "40-80", "81-120M", "121-160", "More than 160"}
                        DLookup_Array = SellingArea
                    Case "CST_STORE_TYPE"
                        Dim StoreType() As String = New String(3) {"None", "C. Store", "Snack Shop", "Stand-Alone"}
                        DLookup_Array = StoreType
                    Case "CST_GONDOLAS_SIZE"
                        Dim GondolaSize() As String = New String(3) {"None", "Small", "Medium", "Large"}
                        DLookup_Array = GondolaSize
                    Case "WSH_FAC_TYPE"
                        Dim WashType() As String = New String(2) {"None", "Manual", "Automatic"}
                        DLookup_Array = WashType
                End Select
            Case "Spanish"
                ' The Spanish branch replaces the English ratings list, and several fields below
                ' return it.
                Ratings = New String(5) {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                Select Case Nombre_Array
                    Case "TYPE_OF_OPERATION"
                        ' With MainModule.Version above 1, the seven labels start with "N/A".
                        ' Otherwise the six codes start with "CODO" and have no empty first slot,
                        ' so every entry sits one position earlier than in the seven-label list.
                        Dim OpTypes() As String = New String(6) {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const."}
                        Dim OpCodes() As String = New String(5) {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                        Dim OpList(3) As String
                        If MainModule.Version > 1 Then
                            ' Assigning an array variable rebinds it to the other array, so the
                            ' length returned is that of OpTypes or OpCodes, not the size declared
                            ' for OpList. The same holds for Layout and GnvLayout below, ReDim
                            ' included.
                            OpList = OpTypes
                        Else
                            OpList = OpCodes
                        End If
                        DLookup_Array = OpList
                    Case "DSL_ACCESS_RATE"
                        Dim DslRate(5) As String
                        DslRate = Ratings
                        DLookup_Array = DslRate
                    Case "CNG_ACCESS_RATE"
                        Dim CngRate(5) As String
                        CngRate = Ratings
                        DLookup_Array = CngRate
                    Case "GNV_Accesibilidad"
                        Dim GnvRate(5) As String
                        GnvRate = Ratings
                        DLookup_Array = GnvRate
                    Case "VISIBILITY_RATING"
                        Dim VisRate(5) As String
                        VisRate = Ratings
                        DLookup_Array = VisRate
                    Case "CST_PED_RATE"
                        Dim PedRate(5) As String
                        PedRate = Ratings
                        DLookup_Array = PedRate
                    Case "TYPE_LOCATION"
                        Dim TypeLocation() As String = New String(6) {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                        DLookup_Array = TypeLocation
                    Case "HYPERMARKET_TYPE"
                        Dim HypermarketType() As String = New String(5) {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                        DLookup_Array = HypermarketType
                    Case "SITE_LOCATION"
                        Dim SiteLocation() As String = New String(6) {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                        DLookup_Array = SiteLocation
                    Case "APPEARANCE_RATING"
                        Dim AppearanceRate(5) As String
                        AppearanceRate = Ratings
                        DLookup_Array = AppearanceRate
                    Case "CST_INSIDE_APPEARANCE"
                        Dim InsideRate(5) As String
                        InsideRate = Ratings
                        DLookup_Array = InsideRate
                    Case "ADDRESS1_BARRIER"
                        Dim Barrier1() As String = New String(2) {"Sin", "Total", "Parcial"}
                        DLookup_Array = Barrier1
                    Case "ADDRESS2_BARRIER"
                        Dim Barrier2() As String = New String(2) {"Sin", "Total", "Parcial"}
                        DLookup_Array = Barrier2
                    Case "NEAR_FAR_CORNER"
                        Dim NearFar() As String = New String(2) {"N/A", "Cercana", "Lejana"}
                        DLookup_Array = NearFar
                    Case "FORECOURT_LAYOUT"
                        Dim IslandLayout() As String = New String(3) {"N/A", "Otro", "Four Square", "Peaje"}
                        Dim ForecourtLayout() As String = New String(5) {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                        Dim Layout(3) As String
                        ' Version above 1 gives the four-entry island layout; earlier versions get
                        ' the six-entry forecourt layout.
                        If MainModule.Version > 1 Then
                            Layout = IslandLayout
                        Else
                            ReDim Layout(5)
                            Layout = ForecourtLayout
                        End If
                        DLookup_Array = Layout
                    Case "Disposicion_Islas_GNV"
                        Dim GnvIslandLayout() As String = New String(3) {"N/A", "Otro", "Four Square", "Peaje"}
                        Dim GnvForecourtLayout() As String = New String(5) {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                        Dim GnvLayout(3) As String
                        If MainModule.Version > 1 Then
                            GnvLayout = GnvIslandLayout
                        Else
                            ReDim GnvLayout(5)
                            GnvLayout = GnvForecourtLayout
                        End If
                        DLookup_Array = GnvLayout
                    Case "PAYMENT_LOCATION"
                        Dim PaymentLocation() As String = New String(3) {" ", "Isla", "T-C", "Caseta"}
                        DLookup_Array = PaymentLocation
                    Case "LOTFRONT"
                        Dim LotFront() As String = New String(6) {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                        DLookup_Array = LotFront
                    Case "LOTDEPTH"
                        Dim LotDepth() As String = New String(6) {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                        DLookup_Array = LotDepth
                    Case "ACCESSIBILITY_RATING"
                        DLookup_Array = Ratings
                    Case "CST_SELLING_AREA"
                        Dim SellingArea() As String = New String(5) {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                        DLookup_Array = SellingArea
                    Case "CST_STORE_TYPE"
                        Dim StoreType() As String = New String(3) {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                        DLookup_Array = StoreType
                    Case "CST_GONDOLAS_SIZE"
                        Dim GondolaSize() As String = New String(3) {"N/A", "Pequeña", "Mediana", "Grande"}
                        DLookup_Array = GondolaSize
                    Case "WSH_FAC_TYPE"
                        Dim WashType() As String = New String(2) {" ", "Manual", "Automatico"}
                        DLookup_Array = WashType
                End Select
            Case "Portuguese"
                ' The Portuguese branch builds all of its arrays on every call, before the field
                ' name is examined.
                Dim TypeLocationPt() As String = New String(6) {" ", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                Dim HypermarketPt() As String = New String(5) {" ", "Grande", "Pequeno", "Atacadista", "Especialista", "Outro"}
                Dim SiteLocationPt() As String = New String(6) {" ", "Mitad de Cuadra", "Esquina", "Interseccion-T", "Esq. con 1 Acceso", "Lejos de Calle", "Especifique"}
                Dim OperationTypesPt() As String = New String(6) {"Nenhum", "Arrendatario", "Compania", "Distribuidor", "Outro", "Fechado", "Em Const."}
                Dim RatingsPt() As String = New String(5) {"Nenhuma", "Inferior", "< Media", "Media", "> Media", "Superior"}
                Dim BarrierPt() As String = New String(2) {"Sem", "Total", "Parcial"}
                Dim NearFarPt() As String = New String(2) {" ", "NEAR", "FAR"}
                Dim LayoutPt() As String = New String(5) {" ", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
                Dim PaymentLocationPt() As String = New String(2) {" ", "Ilha de Bombas", "Loja"}
                Dim LotSizePt() As String = New String(6) {"Nenhum", "20M o Menos", "21-30M", "31-40M", "41-60M", "61-100M", "Mas de 100M"}
                Dim SellingAreaPt() As String = New String(5) {" ", "Menos de 40", "40-80", "81-120M", "121-160", "Mais que 160"}
                Dim StoreTypePt() As String = New String(3) {" ", "Loja Conv.", "Snack Shop", "Stand-Alone"}
                Dim GondolaSizePt() As String = New String(3) {" ", "Pequeno", "Medio", "Grande"}
                Dim WashTypePt() As String = New String(2) {"Nenhum", "Manual", "Automatica"}
                Select Case Nombre_Array
                    Case "TYPE_OF_OPERATION"
                        DLookup_Array = OperationTypesPt
                    Case "TYPE_LOCATION"
                        DLookup_Array = TypeLocationPt
                    Case "HYPERMARKET_TYPE"
                        DLookup_Array = HypermarketPt
                    Case "SITE_LOCATION"
                        DLookup_Array = SiteLocationPt
                    ' All eight rating fields return the same RatingsPt instance within one call.
                    Case "DSL_ACCESS_RATE", "CNG_ACCESS_RATE", "GNV_Accesibilidad", "VISIBILITY_RATING", "CST_PED_RATE", "APPEARANCE_RATING", "CST_INSIDE_APPEARANCE", "ACCESSIBILITY_RATING"
                        DLookup_Array = RatingsPt
                    Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                        DLookup_Array = BarrierPt
                    Case "NEAR_FAR_CORNER"
                        DLookup_Array = NearFarPt
                    Case "FORECOURT_LAYOUT", "Disposicion_Islas_GNV"
                        DLookup_Array = LayoutPt
                    Case "PAYMENT_LOCATION"
                        DLookup_Array = PaymentLocationPt
                    Case "LOTFRONT", "LOTDEPTH"
                        DLookup_Array = LotSizePt
                    Case "CST_SELLING_AREA"
                        DLookup_Array = SellingAreaPt
                    Case "CST_STORE_TYPE"
                        DLookup_Array = StoreTypePt
                    Case "CST_GONDOLAS_SIZE"
                        DLookup_Array = GondolaSizePt
                    Case "WSH_FAC_TYPE"
                        DLookup_Array = WashTypePt
                End Select
        End Select

    End Function
    ''' <summary>
    ''' Looks up the upper-cased text in the TEXT column of Util_Functions.tbTranslation and returns
    ''' column 0 of the first matching row. The input comes back unchanged when there is no match,
    ''' when that column is NULL, or when anything throws, for example when str is Nothing or the
    ''' table is not loaded. A caption "Save" therefore matches a stored key "SAVE".
    ''' </summary>
    Function Translated_Str(ByVal str As String) As String
        Dim tbView As DataView
        Try
            ' DefaultView.Table.DefaultView is the table's own shared DefaultView, so the
            ' RowFilter set next stays in force after this call for any other code that uses that
            ' view.
            tbView = Util_Functions.tbTranslation.DefaultView.Table.DefaultView
            ' Doubling single quotes keeps a caption such as It's inside the quoted literal of the
            ' filter expression.
            tbView.RowFilter = "[TEXT] = '" & str.ToUpper.Replace("'", "''") & "'"
            If tbView.Count > 0 Then
                Return NZ(tbView.Item(0).Row(0), str)
            Else
                Return str
            End If
        Catch Excepcion As Exception
            Return str
        End Try
    End Function
    ''' <summary>
    ''' The year, month and day are concatenated as plain integers with no zero padding, so month 3
    ''' and day 5 appear as -3-5 rather than -03-05. Integer concatenation uses no group separators,
    ''' so the output does not depend on regional settings.
    ''' </summary>
    Public Function AssembleDate(ByVal fecha As Date) As String
        Return fecha.Year & "-" & fecha.Month & "-" & fecha.Day
    End Function
    ''' <summary>
    ''' Only DBNull is replaced. IsDBNull(Nothing) is False, so NZ(Nothing, 0) returns Nothing,
    ''' while NZ(DBNull.Value, 0) returns 0.
    ''' </summary>
    Public Function NZ(ByVal S As Object, ByVal Def As Object) As Object
        If IsDBNull(S) Then
            Return Def
        Else
            Return S
        End If
    End Function

    ''' <summary>
    ''' Concatenating with an empty string turns Nothing into an empty string before escaping.
    ''' MySqlHelper.EscapeString then puts a backslash before quote and backslash characters, so
    ''' O'Hara becomes O\'Hara and stays inside a quoted literal.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim text As String = "" & value
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(text)
    End Function

    ''' <summary>
    ''' Asks the connection's schema for tables. In the MySQL restrictions, index 2 is the table
    ''' name and the schema slot is left open, so a table of that name in any database visible to
    ''' the login counts as existing. The connection comes from BD.getConnecionString, and cnnStr is
    ''' not read.
    ''' </summary>
    Function DoesTableExist(ByVal tblName As String, ByVal cnnStr As String) As Boolean
        Dim cnn As New MySql.Data.MySqlClient.MySqlConnection(BD.getConnecionString)
        Dim tblSchema As DataTable
        Dim restricts(3) As String
        cnn.Open()
        restricts(2) = tblName
        tblSchema = cnn.GetSchema("Tables", restricts)
        If tblSchema.Rows.Count = 0 Then
            DoesTableExist = False
        Else
            DoesTableExist = True
        End If
        tblSchema.Dispose()
        cnn.Close()
        cnn.Dispose()
    End Function


    ''' <summary>
    ''' Reads at most one row of the table and checks whether the result has a column named fldName.
    ''' The table name is pasted into the SQL as given, and a missing table makes Fill throw instead
    ''' of returning False. cnnStr is not read.
    ''' </summary>
    Function DoesFieldExist(ByVal tblName As String, ByVal fldName As String, ByVal cnnStr As String) As Boolean
        Dim field As Integer
        Dim sqlStr As String
        Dim mysqlDA As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim cnn As New MySql.Data.MySqlClient.MySqlConnection(BD.getConnecionString)
        Dim tblData As New DataTable


        cnn.Open()
        sqlStr = "Select * from " & tblName & " Limit 0,1;"
        mysqlDA = New MySql.Data.MySqlClient.MySqlDataAdapter(sqlStr, cnn)
        mysqlDA.Fill(tblData)
        field = tblData.Columns.IndexOf(fldName)
        If field = -1 Then
            DoesFieldExist = False
        Else
            DoesFieldExist = True
        End If
        tblData.Dispose()
        cnn.Close()
        cnn.Dispose()
    End Function

    ''' <summary>
    ''' An aggregate without GROUP BY always returns exactly one row, so the 0 fallback is reached
    ''' only when queryDataTable returns no rows at all. An empty OUTL table puts a NULL in that
    ''' single row.
    ''' </summary>
    Public Function Get_TopOUTL() As Integer
        Dim tb As New DataTable()
        tb = BD.queryDataTable("SELECT Max(OUTL.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL;")
        If tb.Rows.Count > 0 Then
            Return tb.Rows(0).Item(0)
        End If
        Return 0
    End Function
    ''' <summary>
    ''' True only when exactly one OUTL row has the id. A count of 0, or a duplicated id with a
    ''' count of 2, gives False. Errors are shown in a message box and then rethrown with their
    ''' original stack, so the caller still sees them. cnnStr is not read.
    ''' </summary>
    Public Function Does_OUTL_ID_exist(ByVal EDSNum As Integer, ByVal cnnStr As String) As Boolean
        Dim tb As New DataTable()
        Try
            tb = BD.queryDataTable("Select  count(*) from OUTL Where OUTL_ID=" & EDSNum & ";")
            If tb.Rows(0).Item(0) = 1 Then
                Does_OUTL_ID_exist = True
            Else
                Does_OUTL_ID_exist = False

            End If
        Catch Excepcion As Exception
            MsgBox("Error in Does OUTL Exist routine: " & vbCrLf & Excepcion.Message)
            Throw
        End Try

    End Function

    Function AssembleDateTime(ByVal fecha As DateTime) As String
        ' Same unpadded form, with the hour from 0 to 23, so 9:05:07 becomes "9:5:7".
        Return fecha.Year & "-" & fecha.Month & "-" & fecha.Day & " " & fecha.Hour & ":" & fecha.Minute & ":" & fecha.Second
    End Function
End Module
