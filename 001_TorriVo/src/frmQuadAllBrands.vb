' Splits a market's outlets into four quadrants by brand for a chosen product and shows one grid
' per quadrant. An outlet-brand row is placed by comparing its CALC_VOL and its LOC_VOL against
' the average CALC_VOL of rows with positive volume. Changing the product reloads the brand
' checklist and calls doIt, which queries all four quadrants into tb1..tb4 and binds them. A
' checkbox change calls doIt and then refresh, which filters copies of those tables by the checked
' brands. refresh depends on doIt having filled tb1..tb4 first, and the four buttons open an
' outlet-level list of one quadrant in frmQuadList.
Imports BCGbd

Public Class frmQuadAllBrands
    ''' <summary>
    ''' These hold the unfiltered results of the last doIt run, so refresh can refilter by brand
    ''' without querying again. tb1 holds CALC above and LOC below, tb2 both above, tb3 both below,
    ''' and tb4 CALC below and LOC above.
    ''' </summary>
    Private tb1 As DataTable
    Private tb2 As DataTable
    Private tb3 As DataTable
    Private tb4 As DataTable

    Private origWidth As Integer = 838
    Private origHeight As Integer = 737

    ''' <summary>
    ''' Fills the product combo with no blank entry, titles the window with Market_Name, and lists
    ''' the brands whose REF_PROD is 1 in the checklist, all before endLoadFormShowDialog is called.
    ''' </summary>
    Private Sub frmQuadAllBrands_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        ' FillComboBoxProd appends a fixed entry with ID 5 after the queried products. While
        ' DataSource is bound before ValueMember is set, SelectedValue is the DataRowView itself,
        ' and the cbo handler skips that case.
        FillComboBoxProd(cboProducts, BD.QueryView("SELECT DISTINCT PRODS.Ref_PROD, PRODS.PROD_NAME FROM PRODS;"), False)
        Me.Text = "BCG: " & Market_Name & " / Quad Analysis By Brand"

        CheckedListBox1.Items.Clear()
        ' BR_NAME is selected twice, but only the column named BR_NAME is read into the list.
        Dim dt As DataTable = BD.QueryView("SELECT DISTINCT Brand.BR_NAME, Brand.BR_NAME FROM Brand where  Brand.REF_PROD = 1 order by Brand.BR_NAME;")
        For i As Integer = 0 To dt.Rows.Count - 1
            CheckedListBox1.Items.Add(dt.Rows(i)("BR_NAME"))
        Next

        endLoadFormShowDialog(Me, BcgStyle1, components)
    End Sub


    ''' <summary>
    ''' Builds one SQL statement per quadrant for the selected product, runs them in order into
    ''' tb1..tb4 and their grids, and shows the averages in TextBox1/TextBox2. It then translates
    ''' headers and sets number formats on all four grids. With nothing selected, only the header
    ''' and format pass runs. Any exception is reported by a message box.
    ''' </summary>
    Sub doIt()
        Try
            If (cboProducts.SelectedIndex <> -1) Then
                tb1 = New DataTable
                tb2 = New DataTable
                tb3 = New DataTable
                tb4 = New DataTable

                ' The product number is the zero-based list position plus one. For the appended
                ' combined entry to give 5 here, it must sit at position 4.
                Dim iProd As Integer = cboProducts.SelectedIndex + 1
                Dim sColumns As String

                sColumns = ""

                ' sColumns adds optional score averages to the per-product queries only, and it
                ' starts with "," so the first chosen column follows `% Vol`. Length > 1 means
                ' something follows that comma. For example, Gerenciamiento and Precio checked
                ' give ",Round(AVG(Oper_SCR),0) as OPS, Round(AVG(PRICE_SCR),0) as PRICE".
                If iProd <> 5 Then
                    sColumns = ","

                    If chbGerenciamiento.Checked Then
                        sColumns &= "Round(AVG(Oper_SCR),0) as OPS"
                    End If

                    If chbInVersion.Checked Then
                        If sColumns.Length > 1 Then sColumns &= ","
                        sColumns &= " Round(AVG(Fac_SCR),0) as FAC"
                    End If

                    If chbPracticaComercial.Checked Then
                        If sColumns.Length > 1 Then sColumns &= ","
                        sColumns &= " Round(AVG( MERCH_SCR),0) as `MERCH`"
                    End If

                    If chbPrecio.Checked Then
                        If sColumns.Length > 1 Then sColumns &= ","
                        sColumns &= " Round(AVG(PRICE_SCR),0) as PRICE"
                    End If

                    ' When no box is checked, the lone comma is dropped, because leaving it would
                    ' put ", FROM" into the statement.
                    If sColumns.Length = 1 Then sColumns = ""

                End If

                Dim sSQL1 As String
                Dim sSQL2 As String
                Dim sSQL3 As String
                Dim sSQL4 As String
                Dim sSql As String = ""
                Dim mbrand As String = ""

                ' For the combined entry, the threshold is the sum of the average CALC_VOL of
                ' product 1 and of product 2, each taken over rows with CALC_VOL > 0. For example,
                ' averages of 300 and 200 give 500. sSql is compared with CALC_VOL and mbrand with
                ' LOC_VOL, and both hold the same subquery.
                If iProd = 5 Then

                    sSql = " (select sum(average)  from (select avg( CALC_VOL)  as average from VVSR  where REF_PROD=1 and CALC_VOL >0 UNION ALL select avg( CALC_VOL) as average from VVSR  where REF_PROD=2 and CALC_VOL >0) as tab2) "
                    mbrand = " (select sum(average)  from (select avg( CALC_VOL)  as average from VVSR  where REF_PROD=1 and CALC_VOL >0 UNION ALL select avg( CALC_VOL) as average from VVSR  where REF_PROD=2 and CALC_VOL >0) as tab2) "

                    ' This is a correlated count of the outlet-brand pairs of tab2.BRAND that pass
                    ' the quadrant's two tests, with volumes summed over both products. It is
                    ' rebuilt before each quadrant with the comparison signs of that quadrant.
                    Dim mn_sites_BR_prod = "(SELECT Count(*) FROM (select OUTL_ID,BR_NAME, sum(VVSR.CALC_VOL) as CALC_VOL,sum(VVSR.LOC_VOL) as LOC_VOL from VVSR  where  (VVSR.REF_PROD=1 or VVSR.REF_PROD=2) and VVSR.CALC_VOL>0 group by OUTL_ID,BR_NAME )  AS tab1  where tab1.BR_NAME= tab2.BRAND and tab1.CALC_VOL>" & sSql & " AND tab1.LOC_VOL<" & mbrand & ")"
                    ' Starts with "/" so that putting it after the count forms a ratio against all
                    ' distinct outlet-brand pairs of the brand with positive volume. For example,
                    ' 12 of 48 gives a `% Outlets` of 25.0.
                    Dim mn_sites_BR_prod_tot = "/(SELECT Count(*) FROM (select distinct OUTL_ID,BR_NAME from VVSR  where (Ref_Prod=1 or Ref_Prod=2) and CALC_VOL >0 )  AS tab1  where tab1.BR_NAME= tab2.BRAND) "

                    ' The brand's total CALC_VOL over both products with positive volume, used as
                    ' the `% Vol` denominator. For example, 1,500 out of 6,000 gives 25.0.
                    Dim msubquery As String =
                            "(select sum(CALC_VOL1)  from (select BR_NAME, sum(CALC_VOL)  as CALC_VOL1  from VVSR  where (Ref_Prod=1 or Ref_Prod=2 )  and CALC_VOL >0 group by BR_NAME)  AS tab1  where tab1.BR_NAME= tab2.BRAND group by tab1.BR_NAME ) "

                    mn_sites_BR_prod = "(SELECT Count(*) FROM (select OUTL_ID,BR_NAME, sum(VVSR.CALC_VOL) as CALC_VOL,sum(VVSR.LOC_VOL) as LOC_VOL from VVSR  where  (VVSR.REF_PROD=1 or VVSR.REF_PROD=2) and VVSR.CALC_VOL>0 group by OUTL_ID,BR_NAME )  AS tab1  where tab1.BR_NAME= tab2.BRAND and tab1.CALC_VOL>" & sSql & " AND tab1.LOC_VOL<" & mbrand & ")"
                    ' The inner query sums volumes per outlet and brand, and the outer query
                    ' groups by BRAND using the same strict tests as the count. A pair exactly at
                    ' the threshold falls into no quadrant. This branch has no ORDER BY.
                    sSQL1 = " select OUTL_ID,BR_NAME as BRAND , sum(VVSR.CALC_VOL) as CALC_VOL,sum(VVSR.LOC_VOL) as LOC_VOL from VVSR  where  (VVSR.REF_PROD=1 or VVSR.REF_PROD=2) and VVSR.CALC_VOL>0 group by OUTL_ID,BR_NAME "
                    ' First quadrant: CALC_VOL above the threshold and LOC_VOL below it.
                    sSQL1 = "Select BRAND, " & mn_sites_BR_prod & " as `# outlets`, Round(100*" & mn_sites_BR_prod & mn_sites_BR_prod_tot & ",1)  as `% Outlets`,  sum(CALC_VOL) as `Total Volume`,Round(100*sum(CALC_VOL)/" & msubquery & ",1) as `% Vol` from (" & sSQL1 & ") as tab2 Where (tab2.CALC_VOL>" & sSql & ") AND (tab2.LOC_VOL<" & mbrand & ") group by BRAND "


                    ' Second quadrant: both volumes above the threshold.
                    mn_sites_BR_prod = "(SELECT Count(*) FROM (select OUTL_ID,BR_NAME, sum(VVSR.CALC_VOL) as CALC_VOL,sum(VVSR.LOC_VOL) as LOC_VOL from VVSR  where  (VVSR.REF_PROD=1 or VVSR.REF_PROD=2) and VVSR.CALC_VOL>0 group by OUTL_ID,BR_NAME )  AS tab1  where tab1.BR_NAME= tab2.BRAND and tab1.CALC_VOL>" & sSql & " AND tab1.LOC_VOL>" & mbrand & ")"
                    sSQL2 = " select OUTL_ID,BR_NAME as BRAND , sum(VVSR.CALC_VOL) as CALC_VOL,sum(VVSR.LOC_VOL) as LOC_VOL from VVSR  where  (VVSR.REF_PROD=1 or VVSR.REF_PROD=2) and VVSR.CALC_VOL>0 group by OUTL_ID,BR_NAME "
                    sSQL2 = "Select BRAND, " & mn_sites_BR_prod & " as `# outlets`, Round(100*" & mn_sites_BR_prod & mn_sites_BR_prod_tot & ",1)  as `% Outlets`,  sum(CALC_VOL) as `Total Volume`,Round(100*sum(CALC_VOL)/" & msubquery & ",1) as `% Vol` from (" & sSQL2 & ") as tab2 Where (tab2.CALC_VOL>" & sSql & ") AND (tab2.LOC_VOL>" & mbrand & ") group by BRAND "


                    ' Third quadrant: both volumes below the threshold.
                    mn_sites_BR_prod = "(SELECT Count(*) FROM (select OUTL_ID,BR_NAME, sum(VVSR.CALC_VOL) as CALC_VOL,sum(VVSR.LOC_VOL) as LOC_VOL from VVSR  where  (VVSR.REF_PROD=1 or VVSR.REF_PROD=2) and VVSR.CALC_VOL>0 group by OUTL_ID,BR_NAME )  AS tab1  where tab1.BR_NAME= tab2.BRAND and tab1.CALC_VOL<" & sSql & " AND tab1.LOC_VOL<" & mbrand & ")"
                    sSQL3 = " select OUTL_ID,BR_NAME as BRAND , sum(VVSR.CALC_VOL) as CALC_VOL,sum(VVSR.LOC_VOL) as LOC_VOL from VVSR  where  (VVSR.REF_PROD=1 or VVSR.REF_PROD=2) and VVSR.CALC_VOL>0 group by OUTL_ID,BR_NAME "
                    sSQL3 = "Select BRAND, " & mn_sites_BR_prod & " as `# outlets`, Round(100*" & mn_sites_BR_prod & mn_sites_BR_prod_tot & ",1)  as `% Outlets`,  sum(CALC_VOL) as `Total Volume`, Round(100*sum(CALC_VOL)/" & msubquery & ",1) as `% Vol` from (" & sSQL3 & ") as tab2 Where (tab2.CALC_VOL<" & sSql & ") AND (tab2.LOC_VOL<" & mbrand & ") group by BRAND "


                    ' Fourth quadrant: CALC_VOL below the threshold and LOC_VOL above it.
                    mn_sites_BR_prod = "(SELECT Count(*) FROM (select OUTL_ID,BR_NAME, sum(VVSR.CALC_VOL) as CALC_VOL,sum(VVSR.LOC_VOL) as LOC_VOL from VVSR  where  (VVSR.REF_PROD=1 or VVSR.REF_PROD=2) and VVSR.CALC_VOL>0 group by OUTL_ID,BR_NAME )  AS tab1  where tab1.BR_NAME= tab2.BRAND and tab1.CALC_VOL<" & sSql & " AND tab1.LOC_VOL>" & mbrand & ")"
                    sSQL4 = " select OUTL_ID,BR_NAME as BRAND , sum(VVSR.CALC_VOL) as CALC_VOL,sum(VVSR.LOC_VOL) as LOC_VOL from VVSR  where  (VVSR.REF_PROD=1 or VVSR.REF_PROD=2) and VVSR.CALC_VOL>0 group by OUTL_ID,BR_NAME "
                    sSQL4 = "Select BRAND, " & mn_sites_BR_prod & " as `# outlets`, Round(100*" & mn_sites_BR_prod & mn_sites_BR_prod_tot & ",1)  as `% Outlets`,  sum(CALC_VOL) as `Total Volume`, Round(100*sum(CALC_VOL)/" & msubquery & ",1) as `% Vol` from (" & sSQL4 & ") as tab2 Where (tab2.CALC_VOL<" & sSql & ") AND (tab2.LOC_VOL>" & mbrand & ") group by BRAND "

                Else
                    ' Per-product branch, first quadrant. Both CALC_VOL and LOC_VOL are compared
                    ' with the product's average CALC_VOL over rows with CALC_VOL > 0, using
                    ' strict signs. Brand.N_SITES and Brand.Total_Vol give the percentage
                    ' denominators, and N_SITES > 0 keeps the outlet ratio from dividing by zero.
                    ' They are also grouped on so they can appear beside the aggregates. Brands
                    ' are ordered by outlet count, highest first.
                    sSQL1 = "SELECT  VVSR.BR_NAME AS `BRAND`," _
                         & " Count(VVSR.BR_NAME) AS `# Outlets`, " _
                         & " Round(100*Count(VVSR.BR_NAME)/Brand.N_SITES,1) AS `% Outlets`, " _
                         & " sum(VVSR.CALC_VOL) As `Total Volume`," _
                         & " Round(100*sum(VVSR.CALC_VOL)/Brand.Total_Vol,1) AS `% Vol` " _
                         & sColumns _
                         & " FROM Brand INNER JOIN VVSR ON (VVSR.REF_PROD = Brand.REF_PROD) AND (Brand.BR_NAME = VVSR.BR_NAME)" _
                         & " WHERE (VVSR.CALC_VOL>(select avg(CALC_VOL) from VVSR  where REF_PROD= " & iProd & " and CALC_VOL >0))" _
                         & " AND (VVSR.LOC_VOL<(select avg(CALC_VOL)  from VVSR  where REF_PROD=" & iProd & " and CALC_VOL >0))" _
                         & " AND  (VVSR.REF_PROD=" & iProd & " ) and Brand.N_SITES>0  and VVSR.CALC_VOL>0" _
                         & " GROUP BY VVSR.BR_NAME, Brand.N_SITES, Brand.Total_Vol" _
                         & " ORDER BY Count(VVSR.BR_NAME) Desc;"

                    ' Second quadrant: both volumes above the product's average.
                    sSQL2 = "SELECT  VVSR.BR_NAME AS BRAND," _
                         & " Count(VVSR.BR_NAME) AS `# Outlets`, " _
                         & " Round(100*Count(VVSR.BR_NAME)/Brand.N_SITES,1) AS `% Outlets`, " _
                         & " sum(VVSR.CALC_VOL) As `Total Volume`," _
                         & " Round(100*sum(VVSR.CALC_VOL)/Brand.Total_Vol,1) AS `% Vol` " _
                         & sColumns _
                         & " FROM Brand INNER JOIN VVSR ON (VVSR.REF_PROD = Brand.REF_PROD) AND (Brand.BR_NAME = VVSR.BR_NAME)" _
                         & " WHERE (VVSR.CALC_VOL>(select avg(CALC_VOL) from VVSR  where REF_PROD= " & iProd & " and CALC_VOL >0))" _
                         & " AND (VVSR.LOC_VOL>(select avg(CALC_VOL)  from VVSR  where REF_PROD=" & iProd & " and CALC_VOL >0))" _
                         & " AND  (VVSR.REF_PROD=" & iProd & " ) and Brand.N_SITES>0  and VVSR.CALC_VOL>0" _
                         & " GROUP BY VVSR.BR_NAME, Brand.N_SITES, Brand.Total_Vol" _
                         & " ORDER BY Count(VVSR.BR_NAME) Desc;"

                    ' Third quadrant: both volumes below the product's average.
                    sSQL3 = "SELECT  VVSR.BR_NAME AS BRAND," _
                         & " Count(VVSR.BR_NAME) AS `# Outlets`, " _
                         & " Round(100*Count(VVSR.BR_NAME)/Brand.N_SITES,1) AS `% Outlets`, " _
                         & " sum(VVSR.CALC_VOL) As `Total Volume`," _
                         & " Round(100*sum(VVSR.CALC_VOL)/Brand.Total_Vol,1) AS `% Vol` " _
                         & sColumns _
                         & " FROM Brand INNER JOIN VVSR ON (VVSR.REF_PROD = Brand.REF_PROD) AND (Brand.BR_NAME = VVSR.BR_NAME)" _
                         & " WHERE (VVSR.CALC_VOL<(select avg(CALC_VOL) from VVSR  where REF_PROD= " & iProd & " and CALC_VOL >0))" _
                         & " AND (VVSR.LOC_VOL<(select avg(CALC_VOL)  from VVSR  where REF_PROD=" & iProd & " and CALC_VOL >0))" _
                         & " AND  (VVSR.REF_PROD=" & iProd & " ) and Brand.N_SITES>0  and VVSR.CALC_VOL>0" _
                         & " GROUP BY VVSR.BR_NAME, Brand.N_SITES, Brand.Total_Vol" _
                         & " ORDER BY Count(VVSR.BR_NAME) Desc;"


                    ' Fourth quadrant: CALC_VOL below the average and LOC_VOL above it.
                    sSQL4 = "SELECT VVSR.BR_NAME AS BRAND," _
                         & " Count(VVSR.BR_NAME) AS `# Outlets`, " _
                         & " Round(100*Count(VVSR.BR_NAME)/Brand.N_SITES,1) AS `% Outlets`, " _
                         & " sum(VVSR.CALC_VOL) As `Total Volume`," _
                         & " Round(100*sum(VVSR.CALC_VOL)/Brand.Total_Vol,1) AS `% Vol` " _
                         & sColumns _
                         & " FROM Brand INNER JOIN VVSR ON (VVSR.REF_PROD = Brand.REF_PROD) AND (Brand.BR_NAME = VVSR.BR_NAME)" _
                         & " WHERE (VVSR.CALC_VOL<(select avg(CALC_VOL) from VVSR  where REF_PROD= " & iProd & " and CALC_VOL >0))" _
                         & " AND (VVSR.LOC_VOL>(select avg(CALC_VOL)  from VVSR  where REF_PROD=" & iProd & " and CALC_VOL >0))" _
                         & " AND  (VVSR.REF_PROD=" & iProd & " ) and Brand.N_SITES>0  and VVSR.CALC_VOL>0" _
                         & " GROUP BY VVSR.BR_NAME, Brand.N_SITES, Brand.Total_Vol" _
                         & " ORDER BY Count(VVSR.BR_NAME) Desc;"
                End If

                ' Each result is bound as soon as it returns. If a later query throws, the earlier
                ' grids already show new data while the later ones keep their old data.
                tb1 = BD.QueryView(sSQL1)
                DataGridView1.DataSource = tb1

                tb2 = BD.QueryView(sSQL2)
                DataGridView2.DataSource = tb2

                tb3 = BD.QueryView(sSQL3)
                DataGridView3.DataSource = tb3

                tb4 = BD.QueryView(sSQL4)
                DataGridView4.DataSource = tb4

                ' For the combined entry, both boxes run the same threshold subquery as a
                ' standalone statement. Otherwise TextBox1 gets the average CALC_VOL and TextBox2
                ' the average LOC_Vol of the product, each over rows where that volume is
                ' positive.
                Dim sQry1 As String = ""
                Dim sQry2 As String = ""
                If (iProd = 5) Then
                    sQry1 = sSql
                    sQry2 = mbrand
                Else
                    sQry1 = "SELECT Round(avg(VVSR.CALC_VOL),1) FROM VVSR WHERE CALC_VOL>0 And Ref_Prod=" & iProd & "; "
                    sQry2 = "SELECT Round(avg(VVSR.LOC_Vol),1) FROM VVSR WHERE LOC_Vol>0 And Ref_Prod=" & iProd & "; "
                End If

                Dim dtTemp As DataTable = BD.QueryView(sQry1)
                If (dtTemp.Rows.Count > 0) Then
                    ' NZ turns the DBNull that AVG gives when no row matches into 0. The value is
                    ' rounded to a whole number and turned into text, and NumberStyles.None then
                    ' accepts digits only. For example, 1234.4 becomes "1234" and shows as "1,234"
                    ' in an en-US culture.
                    Dim AVG As Double = Double.Parse(Math.Round(NZ(dtTemp.Rows(0)(0), 0), 0), Globalization.NumberStyles.None)
                    TextBox1.Text = AVG.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                End If

                dtTemp = BD.QueryView(sQry2)
                If (dtTemp.Rows.Count > 0) Then
                    Dim AVG As Double = Double.Parse(Math.Round(NZ(dtTemp.Rows(0)(0), 0), 0), Globalization.NumberStyles.None)
                    TextBox2.Text = AVG.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                End If

            End If

            ' Headers come from Translated_Str keyed by column name. Integer types get digit
            ' grouping, and Double/Decimal get up to two decimals. A zero renders as an empty cell
            ' under these "#" patterns. Columns with no ValueType keep their defaults.
            With DataGridView1
                For c As Integer = 0 To .ColumnCount - 1
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next
                For i As Integer = 0 To .ColumnCount - 1
                    If Not .Columns(i).ValueType Is Nothing Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

            ' Same header and format pass for the second quadrant grid.
            With DataGridView2
                For c As Integer = 0 To .ColumnCount - 1
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next
                For i As Integer = 0 To .ColumnCount - 1
                    If Not .Columns(i).ValueType Is Nothing Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

            ' Same header and format pass for the third quadrant grid.
            With DataGridView3
                For c As Integer = 0 To .ColumnCount - 1
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next
                For i As Integer = 0 To .ColumnCount - 1
                    If Not .Columns(i).ValueType Is Nothing Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

            ' Same header and format pass for the fourth quadrant grid.
            With DataGridView4
                For c As Integer = 0 To .ColumnCount - 1
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next
                For i As Integer = 0 To .ColumnCount - 1
                    If Not .Columns(i).ValueType Is Nothing Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

        Catch ex As Exception
            ' The message appears after any partial updates already made to the grids.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns Def only when S is DBNull. Nothing and every other value pass through unchanged.
    ''' </summary>
    Function NZ(ByVal S As Object, ByVal Def As Object) As Object
        If IsDBNull(S) Then
            Return Def
        Else
            Return S
        End If
    End Function

    ''' <summary>
    ''' Despite its name, this handles the four score checkboxes. doIt runs again to add or remove
    ''' score columns, which only the per-product queries use, and refresh then reapplies the brand
    ''' filter to the new tables.
    ''' </summary>
    Private Sub cboProducts_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles chbPrecio.CheckedChanged, chbGerenciamiento.CheckedChanged, chbPracticaComercial.CheckedChanged, chbInVersion.CheckedChanged
        doIt()
        refresh()
    End Sub

    ''' <summary>
    ''' Builds a DataView row filter from the checked brands, shows filtered copies of tb1..tb4, and
    ''' reformats the grids. It also unchecks RadioButton1, which hides the checklist. Errors are
    ''' dropped silently, including the case where tb1 is still Nothing because doIt has not run.
    ''' </summary>
    Private Sub refresh()

        Try

            RadioButton1.Checked = False
            CheckedListBox1.Visible = False
            Dim sr As String = ""
            Dim cont As Integer = 0
            For Each i As Integer In CheckedListBox1.CheckedIndices
                ' Checking "A" and "O'B" gives " Brand='A' Or Brand='O''B' Or". Single quotes are
                ' doubled for DataView expression syntax. The Substring below cuts the last two
                ' characters, "Or". With no checks the filter stays empty and every row shows.
                sr &= " Brand='" & CheckedListBox1.Items(i).ToString.Replace("'", "''") & "' Or"
                cont += 1
            Next
            If sr.Length > 0 Then
                sr = sr.Substring(0, sr.Length - 2)
            End If

            ' A nonzero count converts to True. An empty table leaves its grid on its current
            ' source.
            If tb1.Rows.Count Then
                ' ToTable copies the filtered rows into a new table, so tb1 stays unfiltered for
                ' the next refresh with a different selection.
                Dim dv = New DataView(tb1, sr, "", DataViewRowState.CurrentRows)
                DataGridView1.DataSource = dv.ToTable
            End If
            If tb2.Rows.Count Then
                Dim dv = New DataView(tb2, sr, "", DataViewRowState.CurrentRows)
                DataGridView2.DataSource = dv.ToTable
            End If
            If tb3.Rows.Count Then
                Dim dv = New DataView(tb3, sr, "", DataViewRowState.CurrentRows)
                DataGridView3.DataSource = dv.ToTable
            End If
            If tb4.Rows.Count Then
                Dim dv = New DataView(tb4, sr, "", DataViewRowState.CurrentRows)
                DataGridView4.DataSource = dv.ToTable
            End If

            ' Binding a new table regenerates the grid columns, so headers have to be translated
            ' again.
            With DataGridView1
                For c As Integer = 0 To .ColumnCount - 1
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next
            End With
            With DataGridView2
                For c As Integer = 0 To .ColumnCount - 1
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next
            End With
            With DataGridView3
                For c As Integer = 0 To .ColumnCount - 1
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next
            End With
            With DataGridView4
                For c As Integer = 0 To .ColumnCount - 1
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next
            End With


            ' Number formats are set again for the regenerated columns, in the same way as doIt.
            With DataGridView1
                For c As Integer = 0 To .ColumnCount - 1
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next
                For i As Integer = 0 To .ColumnCount - 1
                    If Not .Columns(i).ValueType Is Nothing Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

            With DataGridView2
                For c As Integer = 0 To .ColumnCount - 1
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next
                For i As Integer = 0 To .ColumnCount - 1
                    If Not .Columns(i).ValueType Is Nothing Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

            With DataGridView3
                For c As Integer = 0 To .ColumnCount - 1
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next
                For i As Integer = 0 To .ColumnCount - 1
                    If Not .Columns(i).ValueType Is Nothing Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

            With DataGridView4
                For c As Integer = 0 To .ColumnCount - 1
                    .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
                Next
                For i As Integer = 0 To .ColumnCount - 1
                    If Not .Columns(i).ValueType Is Nothing Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Copies the first two columns of tb into a new ID (Int32) / Display table. When FirstEmpty is
    ''' set, a row with ID 0 and Text, or an empty string, comes first. A fixed row with ID 5 is
    ''' always appended before binding. Values that cannot convert to Int32 throw, and only a
    ''' generic message box is shown.
    ''' </summary>
    Public Sub FillComboBoxProd(Combo As ComboBox, ByVal tb As DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")
        Dim tbRE As New DataTable
        Dim c As New DataColumn

        c.DataType = System.Type.GetType("System.Int32")
        c.ColumnName = "ID"
        tbRE.Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.String")
        c.ColumnName = "Display"
        tbRE.Columns.Add(c)

        Dim iRt As DataRow

        If FirstEmpty Then
            iRt = tbRE.NewRow
            iRt(0) = 0
            If Text = "" Then
                iRt(1) = ""
            Else
                iRt(1) = Text
            End If
            tbRE.Rows.Add(iRt)
            iRt = Nothing
        End If

        Dim i As Integer = 0

        Try
            Do While i < tb.Rows.Count
                iRt = tbRE.NewRow
                iRt(0) = tb.Rows(i)(0)
                iRt(1) = tb.Rows(i)(1)
                tbRE.Rows.Add(iRt)
                iRt = Nothing
                i += 1
            Loop

            iRt = tbRE.NewRow
                ' The DataRow converts the string "5" to the Int32 column type. SelectedValue 5 is
                ' what the buttons and cbo test for.
                iRt(0) = "5"
                iRt(1) = "Gasolina y Diesel"
                tbRE.Rows.Add(iRt)
                iRt = Nothing


            Combo.DataSource = tbRE
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"
        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub


    ''' <summary>
    ''' Same as FillComboBoxProd, but ID is a String column, so an ID of 0 is stored as "0", and no
    ''' extra row is appended.
    ''' </summary>
    Public Sub FillComboBox2(Combo As ComboBox, ByVal tb As DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")
        Dim tbRE As New DataTable
        Dim c As New DataColumn

        c.DataType = System.Type.GetType("System.String")
        c.ColumnName = "ID"
        tbRE.Columns.Add(c)

        c = New DataColumn
        c.DataType = System.Type.GetType("System.String")
        c.ColumnName = "Display"
        tbRE.Columns.Add(c)

        Dim iRt As DataRow

        If FirstEmpty Then
            iRt = tbRE.NewRow
            iRt(0) = 0
            If Text = "" Then
                iRt(1) = ""
            Else
                iRt(1) = Text
            End If
            tbRE.Rows.Add(iRt)
            iRt = Nothing
        End If

        Dim i As Integer = 0

        Try
            Do While i < tb.Rows.Count
                iRt = tbRE.NewRow
                iRt(0) = tb.Rows(i)(0)
                iRt(1) = tb.Rows(i)(1)
                tbRE.Rows.Add(iRt)
                iRt = Nothing
                i += 1
            Loop
            Combo.DataSource = tbRE
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"
        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a list of individual VVSR rows, not per-brand totals, for the CALC-above / LOC-below
    ''' quadrant. The tests match the first per-product query, but without the Brand join or its
    ''' N_SITES condition. The product comes from SelectedValue, the ID, rather than from the list
    ''' position.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click


        ' The combined entry has no outlet-level query, so nothing opens for it.
        If cboProducts.SelectedValue = 5 Then
            Exit Sub
        End If


        Dim iProd As Integer = cboProducts.SelectedValue
        Dim sSql As String = "SELECT " _
                             & " OUTL_ID," _
                             & " BR_Name, " _
                             & " VVSR.OUTL_NAME AS Name, " _
                             & " (VVSR.CALC_VOL) As `Volume`," _
                             & " (VVSR.LOC_VOL) As `Loc Volume`" _
                             & " FROM(VVSR) " _
                             & " WHERE (VVSR.CALC_VOL>(select avg(CALC_VOL) from VVSR  where REF_PROD= " & iProd & " and CALC_VOL >0)) " _
                             & " AND (VVSR.LOC_VOL<(select avg(CALC_VOL)  from VVSR  where REF_PROD=" & iProd & " and CALC_VOL >0)) " _
                             & " AND  (VVSR.REF_PROD=" & iProd & ") " _
                             & " and VVSR.CALC_VOL>0" _
                             & " order by BR_Name, OUTL_ID, OUTL_NAME "

        ' The list form gets the SQL and a title and opens without blocking, so several lists can
        ' be open at once.
        Dim f As frmQuadList = New frmQuadList
        f.ini(sSql, "Low Potencial / High Performance")
        f.Show()
    End Sub


    ''' <summary>
    ''' Outlet list for the quadrant where both volumes are above the product's average CALC_VOL.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        If cboProducts.SelectedValue = 5 Then
            Exit Sub
        End If

        Dim iProd As Integer = cboProducts.SelectedValue
        Dim sSql As String = "SELECT " _
                             & " OUTL_ID," _
                             & " BR_Name, " _
                             & " VVSR.OUTL_NAME AS Name, " _
                             & " (VVSR.CALC_VOL) As `Volume`," _
                             & " (VVSR.LOC_VOL) As `Loc Volume`" _
                             & " FROM(VVSR) " _
                             & " WHERE (VVSR.CALC_VOL>(select avg(CALC_VOL) from VVSR  where REF_PROD= " & iProd & " and CALC_VOL >0)) " _
                             & " AND (VVSR.LOC_VOL>(select avg(CALC_VOL)  from VVSR  where REF_PROD=" & iProd & " and CALC_VOL >0)) " _
                             & " AND  (VVSR.REF_PROD=" & iProd & ") " _
                             & " and VVSR.CALC_VOL>0" _
                             & " order by BR_Name, OUTL_ID, OUTL_NAME "

        Dim f As frmQuadList = New frmQuadList
        f.ini(sSql, "High Potencial / High Performance")
        f.Show()
    End Sub

    ''' <summary>
    ''' Outlet list for the quadrant where both volumes are below the product's average CALC_VOL.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        If cboProducts.SelectedValue = 5 Then
            Exit Sub
        End If

        Dim iProd As Integer = cboProducts.SelectedValue
        Dim sSql As String = "SELECT " _
                             & " OUTL_ID," _
                             & " BR_Name, " _
                             & " VVSR.OUTL_NAME AS Name, " _
                             & " (VVSR.CALC_VOL) As `Volume`," _
                             & " (VVSR.LOC_VOL) As `Loc Volume`" _
                             & " FROM(VVSR) " _
                             & " WHERE (VVSR.CALC_VOL<(select avg(CALC_VOL) from VVSR  where REF_PROD= " & iProd & " and CALC_VOL >0)) " _
                             & " AND (VVSR.LOC_VOL<(select avg(CALC_VOL)  from VVSR  where REF_PROD=" & iProd & " and CALC_VOL >0)) " _
                             & " AND  (VVSR.REF_PROD=" & iProd & ") " _
                             & " and VVSR.CALC_VOL>0" _
                             & " order by BR_Name, OUTL_ID, OUTL_NAME "

        Dim f As frmQuadList = New frmQuadList
        f.ini(sSql, "Low Potencial / Low Performance")
        f.Show()
    End Sub

    ''' <summary>
    ''' Outlet list for the quadrant with CALC_VOL below and LOC_VOL above the product's average
    ''' CALC_VOL.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        If cboProducts.SelectedValue = 5 Then
            Exit Sub
        End If

        Dim iProd As Integer = cboProducts.SelectedValue
        Dim sSql As String = "SELECT " _
                             & " OUTL_ID," _
                             & " BR_Name, " _
                             & " VVSR.OUTL_NAME AS Name, " _
                             & " (VVSR.CALC_VOL) As `Volume`," _
                             & " (VVSR.LOC_VOL) As `Loc Volume`" _
                             & " FROM(VVSR) " _
                             & " WHERE (VVSR.CALC_VOL<(select avg(CALC_VOL) from VVSR  where REF_PROD= " & iProd & " and CALC_VOL >0)) " _
                             & " AND (VVSR.LOC_VOL>(select avg(CALC_VOL)  from VVSR  where REF_PROD=" & iProd & " and CALC_VOL >0)) " _
                             & " AND  (VVSR.REF_PROD=" & iProd & ") " _
                             & " and VVSR.CALC_VOL>0" _
                             & " order by BR_Name, OUTL_ID,  OUTL_NAME "

        Dim f As frmQuadList = New frmQuadList
        f.ini(sSql, "High Potencial / Low Performance")
        f.Show()
    End Sub

    ''' <summary>
    ''' Handles ResizeBegin. At the start of a resize drag, both size limits are pinned to the
    ''' current size, so the form keeps its size from then on.
    ''' </summary>
    Private Sub Form1_Resize(sender As System.Object, e As System.EventArgs) Handles Me.ResizeBegin
        Me.MinimumSize = Me.Size
        Me.MaximumSize = Me.Size
    End Sub

    ''' <summary>
    ''' Shows the brand checklist and its Select_All/Unselect buttons only while RadioButton1 is
    ''' checked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If (RadioButton1.Checked) Then
            CheckedListBox1.Visible = True
            Select_All.Visible = True
            Unselect.Visible = True
        Else
            CheckedListBox1.Visible = False
            Select_All.Visible = False
            Unselect.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Checks every brand. The grids only change once refresh runs, through Button5 or a score
    ''' checkbox.
    ''' </summary>
    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Select_All.Click
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, True)
        Next
    End Sub

    ''' <summary>
    ''' Clears every check. After a refresh, an empty selection shows all rows.
    ''' </summary>
    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs) Handles Unselect.Click
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, False)
        Next
    End Sub


    ''' <summary>
    ''' Applies the current brand selection to the last doIt results without querying again.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        refresh()
    End Sub

    ''' <summary>
    ''' On a product change, reloads the brand checklist and reruns doIt. Clearing the items drops
    ''' the previous checks, so the new grids appear unfiltered.
    ''' </summary>
    Private Sub cbo(sender As System.Object, e As System.EventArgs) Handles cboProducts.SelectedIndexChanged
        Try

            ' Seen while the combo is being bound and before ValueMember is set. Skipping it
            ' avoids comparing a DataRowView with 5.
            If TypeOf (cboProducts.SelectedValue) Is DataRowView Then
                Exit Sub
            End If

            If cboProducts.SelectedValue = 5 Then
                CheckedListBox1.Items.Clear()
                ' The combined entry lists each brand of product 1 or 2 once, since DISTINCT
                ' removes names shared by both.
                Dim dt As DataTable = BD.QueryView("SELECT DISTINCT Brand.BR_NAME, Brand.BR_NAME FROM Brand where  (REF_PROD=1 or REF_PROD=2) order by Brand.BR_NAME;")
                For i As Integer = 0 To dt.Rows.Count - 1
                    CheckedListBox1.Items.Add(dt.Rows(i)("BR_NAME"))
                Next
            Else
                CheckedListBox1.Items.Clear()
                Dim dt As DataTable = BD.QueryView("SELECT DISTINCT Brand.BR_NAME, Brand.BR_NAME FROM Brand where  Brand.REF_PROD = " & cboProducts.SelectedValue & " order by Brand.BR_NAME;")
                For i As Integer = 0 To dt.Rows.Count - 1
                    CheckedListBox1.Items.Add(dt.Rows(i)("BR_NAME"))
                Next
            End If

            doIt()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
