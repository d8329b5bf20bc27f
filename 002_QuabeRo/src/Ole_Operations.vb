' Moves query results into a worksheet and rebuilds two per-brand summary tables broken down by
' outlet operation type. Copy_Datatable_TOExcel packs a DataTable, header first, into a
' two-dimensional array and writes it to the sheet in a single range assignment.
' Create_ByTypeOP_Data creates TYPE_OP_DATA and N_OUTLETS_TYPE_OP if they are absent and empties
' them. Then, for each product reference 1 to 4 whose PRODS.Modeled is 1, it runs grouped queries
' over VVSR_TAC joined to OUTL and inserts one row per brand and measure. Every query and insert
' goes through BCGbd.BD as SQL text.
Imports MySql.Data.MySqlClient
Module Ole_Operations
    Private ds As New DataSet
    Private cmd As New MySqlCommand
    Public Alphas(7) As Double
    Public ASF(2) As Double
    Private Sql_Strg As String
    ''' <summary>
    ''' The sheet is written through late binding on Object, so Range and Value2 are resolved at run
    ''' time against whatever object the caller passes.
    ''' </summary>
    Sub Copy_Datatable_TOExcel(ByVal dt As DataTable, obXlsheet As Object)
        Dim myLCol As Integer
        Dim myLRow As Integer
        ' VB array bounds are inclusive, so the first dimension has Rows.Count + 1 slots: row 0
        ' holds the column names and rows 1 onward hold the data.
        Dim arData(dt.Rows.Count, dt.Columns.Count - 1) As Object

        Dim i, j As Integer

        For i = 0 To dt.Columns.Count - 1

            arData(0, i) = dt.Columns(i).ColumnName

        Next

        For i = 0 To dt.Columns.Count - 1

            For j = 0 To dt.Rows.Count - 1

                arData(j + 1, i) = dt.Rows(j).ItemArray(i)

            Next

        Next

        Dim myRange As String = "A2"
        Dim strColumn As String = String.Empty


        Dim strHold As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Dim intOffSet As Integer = strHold.Length

        ' Up to 26 columns give one letter and more give two. For 30 columns, (29 \ 26) - 1 = 0
        ' gives A and 29 Mod 26 = 3 gives D, so AD. Past 702 columns the first Substring index
        ' passes Z and throws.
        If (dt.Columns.Count > intOffSet) Then
            strColumn &= strHold.Substring((((dt.Columns.Count - 1) \ intOffSet)) - 1, 1)
        End If

        strColumn &= strHold.Substring(((dt.Columns.Count - 1) Mod intOffSet), 1)

        ' The block starts at A2, so the header lands on sheet row 2 and the data on rows 3 to
        ' Rows.Count + 2. For example, 3 rows and 4 columns give A2:D5.
        myRange = String.Format("A2:{0}{1}", strColumn, (dt.Rows.Count + 2))
        obXlsheet.Range(myRange).Value2 = arData

        ' The parameter is passed ByVal, so this clears only the local reference; the caller's
        ' sheet object is untouched.
        obXlsheet = Nothing
    End Sub



    ''' <summary>
    ''' Declares its own Sql_Strg, which hides the module field of the same name, so the
    ''' module-level value is never changed here.
    ''' </summary>
    Sub Create_ByTypeOP_Data()
        Dim m As Integer
        Dim Sql_Strg As String = ""
        Dim myArray(20) As String
        Dim myDescription_Array(20) As String
        Dim i, c, j, k As Integer
        Dim code_str As String = "Type_Of_Operation"
        Dim t As Long
        Dim a As Long
        Dim outletCount As Integer

        ' TYPE_OP_DATA stores shares and averages in the COCO/CODO/DODO/OTHER columns, while
        ' N_OUTLETS_TYPE_OP stores raw counts under columns `1` to `4`, one per operation type.
        BCGbd.BD.QueryInsert("CREATE TABLE IF NOT EXISTS TYPE_OP_DATA (BRAND Char(40), DATA Char(40),  PRODUCT Integer,  COCO DOUBLE DEFAULT '0', CODO DOUBLE DEFAULT '0', DODO DOUBLE DEFAULT '0', OTHER DOUBLE DEFAULT '0', `BRAND TOTAL` DOUBLE DEFAULT '0')")
        BCGbd.BD.QueryInsert("CREATE TABLE IF NOT EXISTS N_OUTLETS_TYPE_OP (BRAND Char(40), DATA Char(40),  PRODUCT Integer,  `1` DOUBLE DEFAULT '0', `2` DOUBLE DEFAULT '0', `3` DOUBLE DEFAULT '0', `4` DOUBLE DEFAULT '0', `BRAND TOTAL` DOUBLE DEFAULT '0')")

        ' Entries 3 to 11 label the metric rows written by the loop below; the first three labels
        ' also appear as literals in the share and effectiveness inserts.
        myDescription_Array(0) = "Outlet Share"
        myDescription_Array(1) = "Market Share"
        myDescription_Array(2) = "Market Effectiveness"
        myDescription_Array(3) = "Total Market Volume"
        myDescription_Array(4) = "V1_vol"
        myDescription_Array(5) = "V2_Vol"
        myDescription_Array(6) = "Location Effectiveness"
        myDescription_Array(7) = "Fac_SCR"
        myDescription_Array(8) = "Brand Contribution"
        myDescription_Array(9) = "merch_scr"
        myDescription_Array(10) = "price_scr"
        myDescription_Array(11) = "Operational Effectiveness"

        Cursor.Current = Cursors.WaitCursor

        ' The rows are deleted rather than the tables dropped, so each run rebuilds the contents
        ' from scratch while the table definitions from a previous run are kept.
        BCGbd.BD.QueryUpdate("DELETE FROM TYPE_OP_DATA;")
        BCGbd.BD.QueryUpdate("DELETE FROM N_OUTLETS_TYPE_OP;")


        c = 4
        ' Each entry is an SQL expression spliced into the averaging query. Entries 3 and 4 are
        ' the same expression, so their two rows get identical values.
        myArray(3) = "VVSR_TAC.CALC_VOL"
        myArray(4) = "VVSR_TAC.CALC_VOL"
        myArray(5) = "VVSR_TAC.LOC_VOL"
        myArray(6) = "VVSR_TAC.CALC_VOL/VVSR_TAC.LOC_VOL"
        myArray(7) = "VVSR_TAC.Fac_SCR"
        ' Both operands are converted to signed before subtracting, so the difference is computed
        ' in signed arithmetic and can come out negative.
        myArray(8) = "(convert(VVSR_TAC.BRD_VOL , signed) - convert(VVSR_TAC.FL_VOL, signed))"
        myArray(9) = "VVSR_TAC.Merch_scr"
        myArray(10) = "VVSR_TAC.Price_scr"
        myArray(11) = "VVSR_TAC.CALC_VOL/VVSR_TAC.BRD_VOL"

        For k = 1 To c
            ' This reads Rows(0) directly, so PRODS must hold a row for each REF_PROD from 1 to 4.
            If BCGbd.BD.QueryView("Select Modeled FROM PRODS Where REF_PROD=" & k & ";").Rows(0).Item(0) = 1 Then

                myArray(0) = "100*Count(VVSR.CALC_VOL)/((select count(CALC_VOL) from VVSR where CALC_VOL>0 and Ref_Prod= " & k & "))"
                myArray(1) = "100*Sum(VVSR.CALC_VOL)/((select sum(CALC_VOL) from VVSR where CALC_VOL>1 and Ref_Prod= " & k & "))"
                myArray(2) = "Avg(VVSR.CALC_VOL)/((select Avg(CALC_VOL) from VVSR where CALC_VOL>1 and Ref_Prod= " & k & "))"
                myArray(0) = "If(CALC_VOL>0,1,0)"

                Dim dt As New DataTable
                ' Rows of other operation types produce NULL in a1 to a4, and SUM ignores NULL, so
                ' each column counts one type. a5 is 1 per row, which gives the brand total. For
                ' example, rows of types 1, 1 and 4 give '1' = 2, '4' = 1 and a5 = 3.
                Sql_Strg = "select  BR_NAME, Ref_Prod ,  " &
                                                    "Sum(a1) as '1', " &
                                                    "SUM(a2) as '2', " &
                                                    "SUM(a3) as '3', " &
                                                    "SUM(a4) as '4', " &
                                                    "Sum(a5) As `a5`" &
                                                    "from (SELECT VVSR_TAC.BR_NAME, " &
                                                    "VVSR_TAC.Ref_Prod, if(CALC_VOL>0,1,0) AS `The Value`, " &
                                                    "IF(OUTL.Type_Of_Operation IN (1),if(CALC_VOL>0,1,0),Null) AS 'a1', " &
                                                    " IF(OUTL.TYPE_OF_OPERATION IN (2),if(CALC_VOL>0,1,0),Null) AS 'a2', " &
                                                    " IF(OUTL.Type_Of_Operation IN (3),if(CALC_VOL>0,1,0),Null) AS 'a3', " &
                                                    " IF(OUTL.TYPE_OF_OPERATION IN (4),if(CALC_VOL>0,1,0),Null) AS 'a4', " &
                                                    " 1 AS 'a5' " &
                                                    " FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " &
                                                    " Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & k & " And VVSR_TAC.TACTIC_ID = 0) ) as tab2 " &
                                                    " GROUP BY BR_NAME, Ref_Prod " &
                                                    " ORDER BY BR_NAME, Ref_Prod;"

                dt = BCGbd.BD.queryDataTable(Sql_Strg)


                If dt.Rows.Count > 0 Then
                    For m = 0 To dt.Rows.Count - 1
                        Dim dr As DataRow = dt.Rows.Item(m)
                        ' Escaping lets brand names containing quotes sit inside the quoted
                        ' literal of the INSERT text.
                        Dim brandName As String = MySqlHelper.EscapeString(dr.Item(0).ToString())

                        Sql_Strg = " INSERT INTO N_OUTLETS_TYPE_OP (Brand, Data, Product, `1`,`2`,`3`,`4`,`Brand Total`) VALUES ('" & brandName & "', 'Number of Outlets', " & k & " , " & NZ(dr.Item(2), 0) & ", " & NZ(dr.Item(3), 0) & ", " & NZ(dr.Item(4), 0) & ", " & NZ(dr.Item(5), 0) & ", " & NZ(dr.Item("a5"), 0) & ") "

                        BCGbd.BD.QueryUpdate(Sql_Strg)

                        ' This is the total outlet count for product k across all brands, so each
                        ' brand's share is 100 * count / outletCount; for example, 2 of 40 outlets
                        ' gives 5.
                        outletCount = BCGbd.BD.QueryView("Select Count(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & k & " And TACTIC_ID=0").Rows(0).Item(0)

                        If outletCount > 0 Then
                            ' The column list begins CODO, COCO, so the type 1 count is stored
                            ' under CODO and the type 2 count under COCO.
                            Sql_Strg = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`)  " &
                                                         "VALUES ('" & brandName & "', 'Outlet Share', " & k & " , " & 100 * NZ(dr.Item(2), 0) / outletCount & ", " & 100 * NZ(dr.Item(3), 0) / outletCount & ", " & 100 * NZ(dr.Item(4), 0) / outletCount & ", " & 100 * NZ(dr.Item(5), 0) / outletCount & ", " & 100 * NZ((dr.Item("a5")) / outletCount, 0) & ") ;"

                            BCGbd.BD.QueryUpdate(Sql_Strg)
                        End If
                    Next
                End If

                ' This query has the same shape as the count query, but it sums CALC_VOL per
                ' operation type instead of counting rows.
                Sql_Strg = "select  BR_NAME, Ref_Prod ,  " &
                                               "Sum(a1) as '1', " &
                                               "SUM(a2) as '2', " &
                                               "SUM(a3) as '3', " &
                                               "SUM(a4) as '4', " &
                                               "Sum(a5) As 'Brand total'" &
                                               "from (SELECT VVSR_TAC.BR_NAME, " &
                                               "VVSR_TAC.Ref_Prod, if(CALC_VOL>0,CALC_VOL,0) AS `The Value`, " &
                                               "IF(OUTL.Type_Of_Operation IN (1),if(CALC_VOL>0,CALC_VOL,0),Null) AS 'a1', " &
                                               " IF(OUTL.TYPE_OF_OPERATION IN (2),if(CALC_VOL>0,CALC_VOL,0),Null) AS 'a2', " &
                                               " IF(OUTL.Type_Of_Operation IN (3),if(CALC_VOL>0,CALC_VOL,0),Null) AS 'a3', " &
                                               " IF(OUTL.TYPE_OF_OPERATION IN (4),if(CALC_VOL>0,CALC_VOL,0),Null) AS 'a4', " &
                                               " CALC_VOL AS 'a5' " &
                                               " FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " &
                                               " Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & k & " And VVSR_TAC.TACTIC_ID = 0) ) as tab2 " &
                                               " GROUP BY BR_NAME, Ref_Prod " &
                                               " ORDER BY BR_NAME, Ref_Prod;"


                dt = BCGbd.BD.queryDataTable(Sql_Strg)

                ' a is the total volume of product k over all brands, and it is a Long, so a
                ' fractional sum is rounded on assignment. For example, a type volume of 250 out
                ' of 1000 gives a market share of 25.
                a = NZ(BCGbd.BD.QueryView("Select sum(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & k & " And TACTIC_ID=0").Rows(0).Item(0), 0)
                For m = 0 To dt.Rows.Count - 1
                    Dim dr As DataRow = dt.Rows.Item(m)
                    ' Guarding on a > 0 avoids dividing by zero; when the total is zero, no market
                    ' share rows are written.
                    If a > 0 Then
                        Dim brandName As String = MySqlHelper.EscapeString(dr.Item(0).ToString())
                        Sql_Strg = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`)  " &
                                                         "VALUES ('" & brandName & "', 'Market Share', " & k & " , " & 100 * NZ(dr.Item("1"), 0) / a & ", " & 100 * NZ(dr.Item("2"), 0) / a & ", " & 100 * NZ(dr.Item("3"), 0) / a & ", " & 100 * NZ(dr.Item("4"), 0) / a & ", " & 100 * NZ((dr.Item("Brand total")) / a, 0) & ") ;"

                        BCGbd.BD.QueryUpdate(Sql_Strg)
                    End If
                Next

                For i = 3 To 11

                    dt.Rows.Clear()
                    dt.Columns.Clear()
                    ' MySQL Round with no digit count rounds each average to a whole number, so
                    ' ratio metrics such as CALC_VOL/LOC_VOL are stored as integers; for example,
                    ' an average of 0.4 becomes 0.
                    Sql_Strg = "Select  BR_NAME, Ref_Prod ,  " &
                                                        "Round(AVG(a1)) as '1', " &
                                                        "Round(AVG(a2)) as '2', " &
                                                        "Round(AVG(a3)) as '3', " &
                                                        "Round(AVG(a4)) as '4', " &
                                                        "Round(AVG(Brand_Total)) As 'Brand Total'" &
                                                        " from (" &
                                                        "  SELECT VVSR_TAC.BR_NAME, VVSR_TAC.Ref_Prod, " & myArray(i) & " AS `The Value`, " &
                                                         "     IF(OUTL.Type_Of_Operation IN (1)," & myArray(i) & ",Null) AS 'a1', " &
                                                         "     IF(OUTL.TYPE_OF_OPERATION IN (2)," & myArray(i) & ",Null) AS 'a2', " &
                                                         "     IF(OUTL.Type_Of_Operation IN (3)," & myArray(i) & ",Null) AS 'a3', " &
                                                         "     IF(OUTL.TYPE_OF_OPERATION IN (4)," & myArray(i) & ",Null) AS 'a4', " &
                                                         "  " & myArray(i) & " AS 'Brand_Total'" &
                                                         "     FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " &
                                                         "                 Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & k & " And VVSR_TAC.TACTIC_ID = 0) ) as tab2 " &
                                                         "  GROUP BY BR_NAME, Ref_Prod " &
                                                         "  ORDER BY BR_NAME, Ref_Prod;"

                    dt = BCGbd.BD.queryDataTable(Sql_Strg)



                    If dt.Rows.Count > 0 Then



                        For m = 0 To dt.Rows.Count - 1
                            Dim dr As DataRow = dt.Rows.Item(m)
                            Dim brandName As String = MySqlHelper.EscapeString(dr.Item(0).ToString())

                            Sql_Strg = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`)  " &
                                                     "VALUES ('" & brandName & "', '" & myDescription_Array(i) & "', " & k & " , " & NZ(dr.Item(2), 0) & ", " & NZ(dr.Item(3), 0) & ", " & NZ(dr.Item(4), 0) & ", " & NZ(dr.Item(5), 0) & ", " & NZ(dr.Item("Brand Total"), 0) & ") ;"

                            BCGbd.BD.QueryUpdate(Sql_Strg)


                            ' Only for i = 3, the CALC_VOL average, each type's average is divided
                            ' by the product-wide average held in the Long t and rounded to 2
                            ' places. For example, 150 over 120 gives 1.25.
                            If i = 3 Then

                                t = BCGbd.BD.QueryView("Select Avg(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & k & " And TACTIC_ID=0").Rows(0).Item(0)

                                Sql_Strg = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`)  " &
                                                         "VALUES ('" & brandName & "', 'Market Effectiveness', " & k & " , " & Math.Round(NZ(dr.Item(2), 0) / t, 2) & ", " & Math.Round(NZ(dr.Item(3), 0) / t, 2) & ", " & Math.Round(NZ(dr.Item(4), 0) / t, 2) & ", " & Math.Round(NZ(dr.Item(5), 0) / t, 2) & ", " & Math.Round(NZ((dr.Item("Brand Total")) / t, 0), 2) & ") ;"

                                BCGbd.BD.QueryUpdate(Sql_Strg)

                            End If

                        Next

                    End If

                Next
            End If
        Next
        ' The message and the cursor reset run only once all four product references have been
        ' processed.
        MsgBox("All Tables have been populated successfully. Thanks for your patience")
        Cursor.Current = Cursors.Default

    End Sub

End Module
