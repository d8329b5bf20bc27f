' Builds the results grid that compares brand share figures under the chosen tactic with a
' baseline computed from rows where TACTIC_ID is 0. Populate_Shares drops and re-creates the
' Brand_TAC work table and rebuilds the Ref_Prod 5 baseline rows in Brand. It then fills Brand_TAC
' for the selected tactic and product, and joins the two tables into one DataTable. A MARKET
' totals row is appended to that table, which is bound to DataGridView1. Finally, cells are
' colored by sign or against a threshold, and a logo column, row colors and translated headers are
' added.
Imports System
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Data.DataTableExtensions
Imports BCGbd

Partial Public Class frmViewTactic
    Inherits frmParent


    ''' <summary>
    ''' Reads cboTactic for the title and cboProduct.SelectedValue for the product filter. Brand
    ''' must already hold baseline rows for products other than 5, because only the Ref_Prod 5 rows
    ''' are rebuilt here.
    ''' </summary>
    Private Sub Populate_Shares(ByVal mytacticid As Integer)
        Me.Text = "Tactic Results: " + cboTactic.Text

        Dim qry As String
        Dim dt As New DataTable

        'create table for selected tactic
        BD.QueryDelete("DROP TABLE IF EXISTS Brand_TAC")
        BD.QueryInsert("CREATE TABLE `Brand_TAC` (`BR_NAME` VARCHAR(50) NOT NULL COLLATE 'utf8_general_ci', `TACTIC_ID` SMALLINT(10) NOT NULL DEFAULT '0', `Ref_Prod` INT(11) NOT NULL DEFAULT '0', `Total_Vol` DOUBLE NOT NULL DEFAULT '0', `Avg_Vol` DOUBLE NOT NULL DEFAULT '0', `N_Sites` INT(11) NOT NULL DEFAULT '0', `MS` DOUBLE NOT NULL DEFAULT '0', `OS` DOUBLE NOT NULL DEFAULT '0', `Mkt_Efft` DOUBLE NOT NULL DEFAULT '0', `BA_SCR` DOUBLE NOT NULL DEFAULT '0', `BC_SCR` DECIMAL(28,3) NOT NULL DEFAULT '0', `Mkt_Tot_Vol` INT(11) NOT NULL DEFAULT '0', `Mkt_N_Sites` INT(11) NOT NULL DEFAULT '0',  INDEX `BR_NAME` (`BR_NAME`),  INDEX `Ref_Prod` (`Ref_Prod`) ) COLLATE='utf8_general_ci'  ENGINE = InnoDB ROW_FORMAT=DEFAULT")

        ' Only the Ref_Prod 5 baseline is rebuilt on each call. The insert below recomputes it
        ' from the TACTIC_ID=0 rows, and deleting first keeps those brands from appearing twice.
        BD.QueryDelete("Delete From Brand Where Ref_Prod=5;")

        ' The inner select sums volume per OUTL_ID over Ref_Prod 1 and 2 and keeps only positive
        ' volumes, so each outlet counts once. The outer select groups those outlet totals by
        ' brand. MS = 100·brand volume/market volume and OS = 100·brand outlets/market outlets.
        ' The last column, Mkt_Efft, is their ratio: with 300 of 1200 volume and 10 of 40 outlets,
        ' MS=25, OS=25 and Mkt_Efft=(300/1200)/(10/40)=1.0.
        qry = "Insert INTO Brand (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`, `MS`,`Mkt_Efft`)   " & _
                  "Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES, " & _
                  "(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL, " & _
                  "(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES, " & _
                  "100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS, " & _
     "100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, " & _
     "(Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME  " & _
                  "From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE  From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by VVSR_TAC.OUTL_ID)) As GAS_DSL " & _
                  " Group by GAS_DSL.BR_Name"
        BD.QueryInsert(qry)

        ' Product 5 takes the same outlet-level path as the baseline, but filtered on the chosen
        ' tactic. Every other product is grouped straight from VVSR_TAC rows, so its site counts
        ' are row counts rather than per-outlet counts.
        If (cboProduct.SelectedValue = 5) Then
            ' This uses the same formulas as the baseline insert above, with TACTIC_ID=0 replaced
            ' by the selected tactic id. This keeps the tactic and baseline figures comparable
            ' brand by brand.
            qry = "Insert INTO Brand_TAC (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`, `MS`,`Mkt_Efft`)   " & _
                  "Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES, " & _
                  "(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" + CStr(mytacticid) + ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL, " & _
                  "(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" + CStr(mytacticid) + ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES, " & _
                  "100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" + CStr(mytacticid) + ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS, " & _
                  "100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" + CStr(mytacticid) + ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, " & _
                  "(Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" + CStr(mytacticid) + ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" + CStr(mytacticid) + ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME  " & _
                  "From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE  From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" + CStr(mytacticid) + ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by VVSR_TAC.OUTL_ID)) As GAS_DSL " & _
                  " Group by GAS_DSL.BR_Name"
        Else
            ' The column list names MS before OS here, matching the select order below, so
            ' positional insertion still lands each value in the right column. Market totals are
            ' subqueries over the same product, tactic and positive-volume filter as the outer
            ' WHERE.
            qry = "Insert INTO Brand_TAC (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`,`Mkt_Tot_Vol`,`Mkt_N_Sites`,`MS`,`OS`,`Mkt_Efft`) " & _
                 " SELECT VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod, Avg(VVSR_TAC.CALC_AFT_CIERRE) AS Avg_Vol, Sum(VVSR_TAC.CALC_AFT_CIERRE) AS Total_VOl,  " & _
                 " Count(VVSR_TAC.CALC_AFT_CIERRE) AS N_Sites, " & _
                 " (select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ") AND TACTIC_ID=" & mytacticid & ") AS Mkt_Tot_Vol," & _
                 " (select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ") AS Mkt_N_Sites,  " & _
                 " Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")*100 AS MS,  " & _
                 " Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")*100 AS OS,  " & _
                 " (Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & "))/(Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")) AS ME  " & _
                 " FROM(VVSR_TAC) WHERE( ((VVSR_TAC.CALC_AFT_CIERRE) > 0) And((VVSR_TAC.Ref_Prod) = " & _
                 cboProduct.SelectedValue & ") AND TACTIC_ID=" & mytacticid & ") GROUP BY VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod  " & _
                 " ORDER BY VVSR_TAC.Ref_Prod;"

        End If

        ' The query run here is whichever of the two inserts the product check chose.
        BD.QueryInsert(qry)

        '13/04/2020 - update DataGridView1 with Brand_TAC data
        qry = "SELECT Brand_TAC.BR_Name as Brand, Brand_TAC.N_Sites AS `N EDS`, " & _
              " `Brand_TAC`.`n_sites`- if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`)  AS `EDS Diff`, " & _
              " if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`) as `N_EDS_Base`, " & _
              " if(`Brand`.Total_Vol is null,0,`Brand`.Total_Vol) as `Base_Total_Vol`, " & _
              " round(Brand_TAC.OS,2) as `OS`, round(`Brand_TAC`.`OS`-if(isnull(`Brand`.`os`),0,`Brand`.`os`),2) AS `OS Diff`," & _
              " `Brand_TAC`.Total_VOL as `Tot Vol`, " & _
              " `Brand_TAC`.Total_VOL - if(`Brand`.`Total_Vol` is null,0,`Brand`.`Total_Vol`) as `Tot Vol Diff`, " & _
              " round(Brand_TAC.Avg_Vol,0) AS `Avg Vol`, " & _
              " round(`Brand_TAC`.`Avg_Vol`-if(isnull(`Brand`.`avg_vol`),0,`Brand`.`avg_vol`),0) AS `Vol Diff`, " & _
              " round(Brand_TAC.MS,2) as `MS`, round(`Brand_TAC`.`MS`-if(isnull(`Brand`.`MS`),0,`Brand`.`MS`),2) AS `MS Diff`," & _
             " round(Brand_TAC.Mkt_Efft,2) as `ME`, round((`Brand_TAC`.`Mkt_Efft`-if(isnull(`Brand`.`mkt_efft`),0,`Brand`.`mkt_efft`)),2) AS `ME Diff` " & _
              " FROM Brand_TAC left JOIN Brand ON (Brand_TAC.BR_Name = Brand.BR_NAME) AND (Brand_TAC.Ref_Prod = Brand.Ref_Prod)" & _
              " WHERE (((Brand_TAC.Ref_Prod)=" & cboProduct.SelectedValue & " )) "

        '13/04/2020 - add to records from brand that do not appears in brand_TAC
        qry = qry & "UNION SELECT Brand.BR_Name as Brand," & _
            "	if(isnull(Brand_TAC.N_Sites),0,Brand_TAC.N_Sites) AS `N EDS`, " & _
            "  if(isnull(`Brand_TAC`.`n_sites`),0,`Brand_TAC`.`n_sites`)- if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`)  AS `EDS Diff`," & _
            "  if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`) as `N_EDS_Base`," & _
            "  `Brand`.Total_Vol as `Base_Total_Vol`,  " & _
            " round( if(Brand_TAC.OS is null,0,Brand_TAC.OS ),2) as `OS`, " & _
            " round(  if(isnull(Brand_TAC.OS),0,Brand_TAC.OS) -if(isnull(`Brand`.`os`),0,`Brand`.`os`),2) AS `OS Diff`, " & _
            " if(isnull(Brand_TAC.Total_Vol),0,Brand_TAC.Total_Vol)  as 'Tot Vol', " & _
            "if(isnull(Brand_TAC.Total_Vol),0,Brand_TAC.Total_Vol) - Brand.Total_Vol  as 'Tot Vol Diff', " & _
            " round(if(isnull(Brand_TAC.Avg_Vol),0,Brand_TAC.Avg_Vol),0) AS `Avg Vol`," & _
            "  round(if(isnull(Brand_TAC.Avg_Vol),0,Brand_TAC.Avg_Vol)-if(isnull(`Brand`.`avg_vol`),0,`Brand`.`avg_vol`),0) AS `Vol Diff`, " & _
            " if(isnull(Brand_TAC.MS),0,Brand_TAC.MS) as `MS`, round(if(isnull(Brand_TAC.MS),0,Brand_TAC.MS)-if(isnull(`Brand`.`MS`),0,`Brand`.`MS`),2) AS `MS Diff`," & _
            "  if(isnull(Brand_TAC.Mkt_Efft),0,Brand_TAC.MS)as `ME`, round(if(isnull(Brand_TAC.mkt_efft),0,Brand_TAC.mkt_efft)-if(isnull(`Brand`.`mkt_efft`),0,`Brand`.`mkt_efft`),2) AS `ME Diff` " & _
            " FROM Brand_TAC right JOIN Brand ON (Brand_TAC.BR_Name = Brand.BR_NAME) AND (Brand_TAC.Ref_Prod = Brand.Ref_Prod)" & _
            " WHERE Brand.Ref_Prod=" & cboProduct.SelectedValue & "  and Brand_TAC.N_Sites is null   ;"

        ' The column order of this result fixes the indexes used below: 0 Brand, 1 N EDS, 2 EDS
        ' Diff, 3 N_EDS_Base, 4 Base_Total_Vol, 5 OS, 6 OS Diff, 7 Tot Vol, 8 Tot Vol Diff, 9 Avg
        ' Vol, 10 Vol Diff, 11 MS, 12 MS Diff, 13 ME, 14 ME Diff. Reordering the select would
        ' misplace the totals.
        dt = BD.queryDataTable(qry)

        ' add last row with totals for Brand and diff
        Dim dr As DataRow = dt.NewRow
        ' The totals row goes in last, so the coloring loops below can skip it by stopping at
        ' Rows.Count - 2. Columns 3 and 4 are left unset here.
        dr(0) = "MARKET"

        dr(1) = dt.Compute("Sum(`N EDS`)", "")
        dr(2) = dt.Compute("Sum(`EDS Diff`)", String.Empty)

        ' Over the whole market, outlet share and volume share are 100 by definition and their
        ' diffs are 0.
        dr(5) = 100 ' OS
        dr(6) = 0 'OS Diff
        dr(7) = dt.Compute("Sum(`Tot Vol`)", "")
        dr(8) = dt.Compute("Sum(`Tot Vol Diff`)", "")
        ' The market average is total volume over total outlets rather than an average of brand
        ' averages, for example 1200/40 = 30.
        dr(9) = dt.Compute("Sum(`Tot Vol`)", "") / dt.Compute("Sum(`N EDS`)", String.Empty)
        ' The tactic market average minus the base market average comes from the hidden base
        ' columns. With 1200/40 = 30 now and 1000/40 = 25 in the base, Vol Diff is 5.
        dr(10) = (dt.Compute("Sum(`Tot Vol`)", "") / dt.Compute("Sum(`N EDS`)", String.Empty)) - (dt.Compute("Sum(Base_Total_Vol)", "") / dt.Compute("Sum(N_EDS_Base)", String.Empty))
        dr(11) = 100
        dr(12) = 0.0
        ' Market effectiveness is volume share over outlet share for the whole market, which is
        ' 100/100 = 1, with no change.
        dr(13) = 1.0
        dr(14) = 0.0
        dt.Rows.Add(dr)

        With DataGridView1

            ' Clearing the columns also removes the LOGOBRAND column added on an earlier call, so
            ' repeated calls do not stack image columns.
            .DataSource = Nothing
            .Columns.Clear()

            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False ' hide first column
            .AutoGenerateColumns = True
            .MultiSelect = True
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .AllowUserToOrderColumns = True
            .AllowUserToDeleteRows = False
            .AllowUserToAddRows = False
            .ScrollBars = ScrollBars.Both
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersHeight = 35
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            .AutoResizeRows()
            .DataSource = Nothing
            ' With AutoGenerateColumns on, the grid builds one column per DataTable column, which
            ' the name lookups below rely on.
            .DataSource = dt
            ' The two base columns only feed the MARKET row's Vol Diff, so they stay in the table
            ' but are not shown.
            .Columns("Base_Total_Vol").Visible = False
            .Columns("N_EDS_Base").Visible = False

        End With

        Dim I As Integer
        'format columns
        For I = 1 To DataGridView1.ColumnCount - 1
            If DataGridView1.Columns(I).Name = "OS Diff" Or DataGridView1.Columns(I).Name = "OS" Or _
                DataGridView1.Columns(I).Name = "ME" Then

                ' Shares and effectiveness show two decimals, while counts and volumes fall to the
                ' N0 branch with thousands separators and no decimals.
                DataGridView1.Columns(I).DefaultCellStyle.Format = "f2"
                DataGridView1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ElseIf DataGridView1.Columns(I).Name = "MS" Or DataGridView1.Columns(I).Name = "MS Diff" Or _
                DataGridView1.Columns(I).Name = "ME Diff" Then
                DataGridView1.Columns(I).DefaultCellStyle.Format = "f2"
                DataGridView1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Else
                DataGridView1.Columns(I).DefaultCellStyle.Format = "N0"
                DataGridView1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
            ' For difference columns, a negative value shows red, a positive one blue and zero
            ' black. Both Rows.Count - 2 and the Rows.Count - 1 used below point at the MARKET row
            ' only because AllowUserToAddRows is False, so no blank new-row line follows it.
            If DataGridView1.Columns(I).Name = "OS Diff" Or DataGridView1.Columns(I).Name = "Tot Vol Diff" Or _
             DataGridView1.Columns(I).Name = "Vol Diff" Or DataGridView1.Columns(I).Name = "MS Diff" Or _
            DataGridView1.Columns(I).Name = "ME Diff" Then
                Dim k As Integer
                For k = 0 To DataGridView1.Rows.Count - 2 'don't apply this to total's row
                    If NZ(DataGridView1.Item(I, k).Value, 0) < 0 Then
                        DataGridView1.Item(I, k).Style.ForeColor = Color.Red
                    ElseIf NZ(DataGridView1.Item(I, k).Value, 0) > 0 Then
                        DataGridView1.Item(I, k).Style.ForeColor = Color.Blue
                    Else : DataGridView1.Item(I, k).Style.ForeColor = Color.Black
                    End If
                Next k

            End If
            'ME
            If DataGridView1.Columns(I).Name = "ME" Then
                Dim k As Integer
                For k = 0 To DataGridView1.Rows.Count - 2 'don't apply this to total's row
                    If NZ(DataGridView1.Item(I, k).Value, 0) < 1 Then
                        DataGridView1.Item(I, k).Style.ForeColor = Color.Red
                    ElseIf NZ(DataGridView1.Item(I, k).Value, 0) > 1 Then
                        DataGridView1.Item(I, k).Style.ForeColor = Color.Blue
                    Else : DataGridView1.Item(I, k).Style.ForeColor = Color.Black
                    End If
                Next k

            End If

            'check the average volume
            If DataGridView1.Columns(I).Name = "Avg Vol" Then
                Dim k As Integer
                For k = 0 To DataGridView1.Rows.Count - 2 'don't apply this to total's row
                    If NZ(DataGridView1.Item(I, k).Value, 0) < NZ(DataGridView1.Item(I, DataGridView1.Rows.Count - 1).Value, 0) Then
                        DataGridView1.Item(I, k).Style.ForeColor = Color.Red
                    ElseIf NZ(DataGridView1.Item(I, k).Value, 0) > NZ(DataGridView1.Item(I, DataGridView1.Rows.Count - 1).Value, 0) Then
                        DataGridView1.Item(I, k).Style.ForeColor = Color.Blue
                    Else : DataGridView1.Item(I, k).Style.ForeColor = Color.Black
                    End If
                Next k

            End If

        Next I


        ' An unbound image column shows the same bitmap in every row.
        Dim img As DataGridViewImageColumn

        img = New DataGridViewImageColumn

        myBmp = CType(Bitmap.FromFile(Logos_Dir & "INDEPENDIENTE.BMP"), Bitmap)
        img.Image = CType(myBmp, Image)

        img.HeaderText = "BRAND"
        img.Name = "LOGOBRAND"


        DataGridView1.Columns.Add(img)

        ' DisplayIndex 1 moves the logo right after the brand name without changing its position
        ' in the Columns collection, so the index-based loops above are unaffected.
        DataGridView1.Columns("LOGOBRAND").DisplayIndex = 1

        Dim R As Integer
        ' Row 0 and any row repeating the previous row's brand keep default_color. A row whose
        ' brand differs from the one above takes whatever Change_Color returns.
        For R = 0 To DataGridView1.Rows.Count - 1
            If R = 0 Then
                DataGridView1.Rows.Item(R).DefaultCellStyle.BackColor = default_color
            ElseIf DataGridView1.Item(0, R).Value = DataGridView1.Item(0, R - 1).Value Then
                DataGridView1.Rows.Item(R).DefaultCellStyle.BackColor = default_color
            Else
                DataGridView1.Rows.Item(R).DefaultCellStyle.BackColor = Change_Color()
            End If
        Next

        With DataGridView1

            Dim J As Integer
            ' Headers are rebuilt from column names, so this replaces the "BRAND" header text set
            ' on the logo column as well.
            For J = 0 To .ColumnCount - 1
                .Columns(J).HeaderText = Translated_Str(.Columns(J).Name)
            Next J
            ' Copied cells always carry their header text.
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            .EndEdit()
            .Refresh()
            .Parent.Refresh()
            .ClearSelection()
            ' Clearing the current cell after ClearSelection leaves the grid with no highlighted
            ' cell when it is first shown.
            .CurrentCell = Nothing
        End With
        dt.Dispose()

    End Sub


End Class
