' Compares two tactics for the product chosen in cboProduct and shows the result in DataGridView1,
' either outlet by outlet or as brand shares. Button1_Click picks the view from the radio buttons.
' Populate_Simulacion reads VVSR_TAC rows for both tactics and subtracts tactic 1 from tactic 2
' per outlet in memory. Populate_Shares writes brand aggregates for tactic 1 into the Brand table
' and for tactic 2 into a freshly recreated Brand_TAC table, joins them in SQL and appends a
' MARKET total row. Both views regenerate the grid's columns, colour cells by sign or against a
' reference value, and set headers through Translated_Str while code keeps addressing columns by
' their SQL alias; the default_color field carries row banding state between runs, and
' Button3_Click writes the grid to an Excel workbook at a fixed path.
Imports System.Drawing.Drawing2D
Imports System.IO
Imports BCGbd

''' <summary>
''' Populate_Shares changes database contents every time it runs: it rewrites the Brand rows for the
''' selected product and drops and recreates the whole Brand_TAC table. Showing the share report
''' therefore also writes to the database.
''' </summary>
Public Class frmTacCompare
    Inherits frmParent

    ''' <summary>
    ''' Fills the selectors before any report can run. Both tactic combos are loaded from the same
    ''' query result and start at their first item. The product combo lists only products with
    ''' Modeled=1 and starts at ActiveProduct.
    ''' </summary>
    Sub Tactica_frm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim dsTable As DataTable

        ' Tactics with a non-empty Level1 show as Level1/Level2/description, and others as the
        ' bare description; for example Level1 A, Level2 B and description C display as A/B/C.
        ' TACTIC_ID>0 keeps id 0 out of both lists, and the ordering groups entries by Level1,
        ' then Level2.
        dsTable = BD.queryDataTable("Select TACTIC_ID, if(Level1 <> '', cast(concat(Level1,'/',Level2,'/',TACTIC_DESC) as char),TACTIC_DESC ) as TACTIC_DESC" &
                                " FROM TACTIC WHERE TACTIC_ID>0 order by Level1, Level2, TACTIC_DESC")
        FillComboBox(cboTactic1, dsTable, False, "")
        cboTactic1.SelectedIndex = 0
        FillComboBox(cboTactic2, dsTable, False, "")
        cboTactic2.SelectedIndex = 0
        cboTactic1.DropDownHeight = 300

        ' cboProduct.SelectedValue is later compared with 5 and concatenated straight into SQL, so
        ' its value member must be the numeric Ref_Prod.
        FillComboBox(cboProduct, BD.queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where Modeled=1"), False, "")
        cboProduct.SelectedValue = ActiveProduct
        ' The tooltip on Button1 appears after 100 ms and reappears after 10 ms when the pointer
        ' moves between controls. ShowAlways lets it appear even while the form is inactive.
        ToolTip1.ShowAlways = True
        ' Set up ToolTip parameters
        ToolTip1.AutomaticDelay = 100
        ToolTip1.ReshowDelay = 10

        ' Set up the ToolTip text for the Button.
        ToolTip1.SetToolTip(Button1, "Refresh Report")

        ' Initial grid setup. Populate_Shares repeats most of these settings because it clears and
        ' regenerates the columns on each run.
        With DataGridView1
            .RowHeadersVisible = False
            .AutoGenerateColumns = True
            .AllowUserToOrderColumns = True
            .AllowUserToDeleteRows = False
            .AllowUserToAddRows = False
            .ScrollBars = ScrollBars.Both
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Copies made from the grid, by keyboard or through GetClipboardContent, carry the
            ' column header text along with the cells.
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        End With
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    ''' <summary>
    ''' Runs the outlet comparison with whatever tactics the combos hold now, and only then writes
    ''' tacticaID into cboTactic1's text. The title and report therefore reflect the previous
    ''' selection, and the new id only takes effect on the next refresh.
    ''' </summary>
    Sub ShowTacticForm(ByVal tacticaID As Integer)
        Populate_Simulacion()
        cboTactic1.Text = tacticaID
    End Sub

    ''' <summary>
    ''' Builds the brand share comparison. Tactic1 is the base, written to Brand, and mytacticid is
    ''' the compared tactic, written to Brand_TAC; every Diff column is compared minus base, and
    ''' Button1_Click passes cboTactic1 as base and cboTactic2 as compared. Per brand the queries
    ''' store sites with positive volume, total and average volume, OS (percent of market sites), MS
    ''' (percent of market volume) and Mkt_Efft (volume share over site share). Example: 20 of 100
    ''' sites and 300 of 1000 units give OS 20, MS 30 and Mkt_Efft 0.3/0.2 = 1.5.
    ''' </summary>
    Private Sub Populate_Shares(ByVal Tactic1 As Integer, ByVal mytacticid As Integer)
        Dim SQLq As String
        Dim dsTemp1 As New DataTable


        ' Brand_TAC is dropped and recreated on every call, so it only ever holds the compared
        ' tactic's rows from the current run.
        BD.QueryDelete("DROP TABLE IF EXISTS Brand_TAC")

        'Create table to days
        BD.QueryInsert("CREATE TABLE `Brand_TAC` (`BR_NAME` VARCHAR(50) NOT NULL COLLATE 'utf8_general_ci', `TACTIC_ID` SMALLINT(10) NOT NULL, `Ref_Prod` INT(11) NOT NULL, `Total_Vol` DOUBLE NOT NULL, `Avg_Vol` DOUBLE NOT NULL, `N_Sites` INT(11) NOT NULL, `MS` DOUBLE NOT NULL, `OS` DOUBLE NOT NULL, `Mkt_Efft` DOUBLE NOT NULL, `BA_SCR` DOUBLE NOT NULL, `BC_SCR` DECIMAL(28,3) NOT NULL, `Mkt_Tot_Vol` INT(11) NOT NULL, `Mkt_N_Sites` INT(11) NOT NULL,  INDEX `BR_NAME` (`BR_NAME`),  INDEX `Ref_Prod` (`Ref_Prod`) ) COLLATE='utf8_general_ci'  ENGINE = InnoDB ROW_FORMAT=DEFAULT")

        ' Product value 5 is computed from Ref_Prod 1 and 2 together, and the inner GAS_DSL query
        ' first sums volume per outlet. An outlet selling both therefore counts as one site, and
        ' the market site count is likewise the number of distinct outlets. Any other value reads
        ' only its own Ref_Prod rows. In both branches the product's old Brand rows are deleted
        ' first, so the insert replaces them instead of adding to them.
        If cboProduct.SelectedValue = 5 Then
            BD.QueryDelete("Delete From Brand Where Ref_Prod=5;")
            ' A row counts only when CALC_AFT_CIERRE > 0, both in the brand aggregates and in
            ' every market subquery, so outlets with zero or negative volume change neither sites
            ' nor totals. The market totals are repeated as scalar subqueries inside each ratio.
            ' Editing one filter means editing all of them, or OS, MS and ME stop sharing the same
            ' denominator.
            SQLq = "Insert INTO Brand (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`,`MS`, `Mkt_Efft`) " &
                                "  Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol," &
                                " Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES," &
                                " (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1 " &
                                " Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL," &
                                " (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS" &
                                " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                                " Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES, 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS" &
                                " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                                " Group by OUTL_ID)) As GD_EDS) As OS, 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                                " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                                " ) As MS, (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                                " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS" &
                                " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                                " Group by OUTL_ID)) As GD_EDS) ) As ME " &
                                " From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE " &
                                " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2)" &
                                " And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                                " Group by VVSR_TAC.OUTL_ID)) As GAS_DSL " &
                                " Group by GAS_DSL.BR_Name"

            BD.QueryInsert(SQLq)
        Else
            BD.QueryDelete("Delete From Brand Where Ref_Prod=" & cboProduct.SelectedValue)
            ' Same aggregate as the branch above, but for a single Ref_Prod. That value comes from
            ' cboProduct.SelectedValue and is also stored as the row's Ref_Prod, which the report
            ' join and filter rely on.
            SQLq = "Insert INTO Brand (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`,`MS`,`Mkt_Efft`) " &
                   "  Select GAS_DSL.BR_Name, " & cboProduct.SelectedValue & ", Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol," &
                   " Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES," &
                   " (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ")" &
                   " And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL," &
                   " (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod =" & cboProduct.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ")" &
                   " And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES," &
                   " 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE)" &
                   " As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.SelectedValue & ") And" &
                   " (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by OUTL_ID)) As GD_EDS) As OS," &
                   " 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.SelectedValue & ")" &
                   " And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS," &
                   " (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.SelectedValue & ")" &
                   " And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select" &
                   " Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.SelectedValue & ")" &
                   " And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by OUTL_ID)) As GD_EDS) ) As ME " &
                   " From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE " &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ")" &
                   " And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by VVSR_TAC.OUTL_ID)) As GAS_DSL " &
                   " Group by GAS_DSL.BR_Name"

            BD.QueryInsert(SQLq)
        End If


        ' Brand_TAC gets the same figures for mytacticid. The product 5 branch keeps the
        ' per-outlet grouping used for Brand, so base and compared rows are built the same way.
        If cboProduct.SelectedValue = 5 Then    'Criar Planeadas
            SQLq = "Insert INTO Brand_TAC (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`, `MS`,`Mkt_Efft`) " &
                       "  Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol," &
                   " Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES," &
                   " (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2)" &
                   " And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL," &
                   " (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE)" &
                   " As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2)" &
                   " And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES," &
                   " 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE)" &
                   " As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And" &
                   " (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by OUTL_ID)) As GD_EDS) As OS," &
                   " 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2)" &
                   " And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2)" &
                   " And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And" &
                   " (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by OUTL_ID)) As GD_EDS) ) As ME " &
                   " From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE " &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2)" &
                   " And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by VVSR_TAC.OUTL_ID)) As GAS_DSL " &
                   " Group by GAS_DSL.BR_Name"
        Else
            ' For single products the compared tactic is grouped straight by BR_Name and Ref_Prod
            ' on VVSR_TAC rows, with no per-outlet sum first, and Mkt_N_Sites counts rows. The
            ' column list puts MS before OS to match the order of the SELECT. MS and OS here
            ' multiply by 100 after dividing, which gives the same percentages as the Brand
            ' inserts.
            SQLq = "Insert INTO Brand_TAC (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`,`Mkt_Tot_Vol`,`Mkt_N_Sites`,`MS`,`OS`,`Mkt_Efft`) " &
                    " SELECT VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod, Avg(VVSR_TAC.CALC_AFT_CIERRE) AS Avg_Vol, Sum(VVSR_TAC.CALC_AFT_CIERRE) AS Total_VOl,  " &
                   " Count(VVSR_TAC.CALC_AFT_CIERRE) AS N_Sites, " &
                   " (select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ") AND TACTIC_ID=" & mytacticid & ") AS Mkt_Tot_Vol," &
                   " (select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ") AS Mkt_N_Sites,  " &
                   " Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")*100 AS MS,  " &
                   " Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")*100 AS OS,  " &
                   " (Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & "))/(Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")) AS ME  " &
                   " FROM(VVSR_TAC) WHERE( ((VVSR_TAC.CALC_AFT_CIERRE) > 0) And((VVSR_TAC.Ref_Prod) = " & cboProduct.SelectedValue & ") AND TACTIC_ID=" & mytacticid & ")" &
                   " GROUP BY VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod  " &
                   " ORDER BY VVSR_TAC.Ref_Prod;"

        End If
        ' Runs the Brand_TAC insert chosen above. Brand must already hold the base figures at this
        ' point, because the next query joins the two tables.
        BD.QueryInsert(SQLq)

        ' First half of the report: every brand present in the compared tactic, left-joined to its
        ' base row. A missing base reads as 0, so that brand's Diff columns equal its own figures.
        ' Column positions here are fixed by the MARKET row code below, which writes by index from
        ' 0 (Brand) to 14 (ME Diff).
        SQLq = "SELECT Brand_TAC.BR_Name as Brand, Brand_TAC.N_Sites AS `N EDS`, " &
              " `Brand_TAC`.`n_sites`- if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`)  AS `EDS Diff`, " &
              " if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`) as `N_EDS_Base`, " &
              " if(`Brand`.Total_Vol is null,0,`Brand`.Total_Vol) as `Base_Total_Vol`, " &
              " round(Brand_TAC.OS,2) as `OS`, round(`Brand_TAC`.`OS`-if(isnull(`Brand`.`os`),0,`Brand`.`os`),2) AS `OS Diff`," &
              " `Brand_TAC`.Total_VOL as `Tot Vol`,  `Brand_TAC`.Total_VOL - if(`Brand`.`Total_Vol` is null,0,`Brand`.`Total_Vol`) as `Tot Vol Diff`, " &
              " round(Brand_TAC.Avg_Vol,0) AS `Avg Vol`, " &
              " round(`Brand_TAC`.`Avg_Vol`-if(isnull(`Brand`.`avg_vol`),0,`Brand`.`avg_vol`),0) AS `Vol Diff`, " &
              " round(Brand_TAC.MS,2) as `MS`, round(`Brand_TAC`.`MS`-if(isnull(`Brand`.`MS`),0,`Brand`.`MS`),2) AS `MS Diff`," &
              " round(Brand_TAC.Mkt_Efft,2) as `ME`, round((`Brand_TAC`.`Mkt_Efft`-if(isnull(`Brand`.`mkt_efft`),0,`Brand`.`mkt_efft`)),2) AS `ME Diff` " &
              " FROM Brand_TAC left JOIN Brand ON (Brand_TAC.BR_Name = Brand.BR_NAME) AND (Brand_TAC.Ref_Prod = Brand.Ref_Prod)" &
              " WHERE (((Brand_TAC.Ref_Prod)=" & cboProduct.SelectedValue & " )) "
        ' Second half adds brands that exist only in the base. The right join keeps Brand rows,
        ' and Brand_TAC.N_Sites is null selects those with no compared row, so their compared
        ' figures show 0 and their Diff columns are the negated base. UNION, unlike UNION ALL,
        ' also drops exact duplicate rows between the halves.
        SQLq = SQLq & "UNION SELECT Brand.BR_Name as Brand," & vbTab &
              "if(isnull(Brand_TAC.N_Sites),0,Brand_TAC.N_Sites) AS `N EDS`, " &
              "  if(isnull(`Brand_TAC`.`n_sites`),0,`Brand_TAC`.`n_sites`)- if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`)  AS `EDS Diff`," &
              "  if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`) as `N_EDS_Base`," &
              "  `Brand`.Total_Vol as `Base_Total_Vol`," &
              "   round( if(Brand_TAC.OS is null,0,Brand_TAC.OS ),2) as `OS`,  round(  if(isnull(Brand_TAC.OS),0,Brand_TAC.OS) -if(isnull(`Brand`.`os`),0,`Brand`.`os`),2) AS `OS Diff`," &
              "  if(isnull(Brand_TAC.Total_Vol),0,Brand_TAC.Total_Vol)  as 'Tot Vol', if(isnull(Brand_TAC.Total_Vol),0,Brand_TAC.Total_Vol) - Brand.Total_Vol  as 'Tot Vol Diff', " &
              " round(if(isnull(Brand_TAC.Avg_Vol),0,Brand_TAC.Avg_Vol),0) AS `Avg Vol`, " &
              " round(if(isnull(Brand_TAC.Avg_Vol),0,Brand_TAC.Avg_Vol)-if(isnull(`Brand`.`avg_vol`),0,`Brand`.`avg_vol`),0) AS `Vol Diff`, " &
              " if(isnull(Brand_TAC.MS),0,Brand_TAC.MS) as `MS`, round(if(isnull(Brand_TAC.MS),0,Brand_TAC.MS)-if(isnull(`Brand`.`MS`),0,`Brand`.`MS`),2) AS `MS Diff`, " &
              " if(isnull(Brand_TAC.Mkt_Efft),0,Brand_TAC.MS)as `ME`, round(if(isnull(Brand_TAC.mkt_efft),0,Brand_TAC.mkt_efft)-if(isnull(`Brand`.`mkt_efft`),0,`Brand`.`mkt_efft`),2) AS `ME Diff` " &
              " FROM Brand_TAC right JOIN Brand ON (Brand_TAC.BR_Name = Brand.BR_NAME) AND (Brand_TAC.Ref_Prod = Brand.Ref_Prod)" &
              " WHERE Brand.Ref_Prod=" & cboProduct.SelectedValue & "  and Brand_TAC.N_Sites is null   ;"


        dsTemp1 = BD.queryDataTable(SQLq)


        ' The MARKET total row is appended last. The colouring loops below stop at Rows.Count - 2,
        ' so this row is left uncoloured and serves as the reference for Avg Vol. Indices 3 and 4
        ' (N_EDS_Base, Base_Total_Vol) stay DBNull in this row, and those columns are hidden
        ' later.
        Dim sumRow As DataRow
        sumRow = dsTemp1.NewRow
        sumRow(0) = "MARKET"

        sumRow(1) = dsTemp1.Compute("Sum(`N EDS`)", "")
        sumRow(2) = dsTemp1.Compute("Sum(`EDS Diff`)", String.Empty)
        ' Shares of the whole market are 100 and their differences 0. ME is set to 1 at 208, since
        ' market volume share over market site share is 1.
        sumRow(5) = 100
        sumRow(6) = 0
        sumRow(7) = dsTemp1.Compute("Sum(`Tot Vol`)", "")
        sumRow(8) = dsTemp1.Compute("Sum(`Tot Vol Diff`)", "")
        ' Market average volume is total volume over total sites; for example, 12000 units over 40
        ' sites gives 300.
        sumRow(9) = dsTemp1.Compute("Sum(`Tot Vol`)", "") / dsTemp1.Compute("Sum(`N EDS`)", String.Empty)
        ' Vol Diff for MARKET is the compared average minus the base average, each taken as totals
        ' over sites. For example, 12000/40 = 300 against 11000/44 = 250 gives 50. The base side
        ' sums the hidden columns, so brands missing on either side still count.
        sumRow(10) = (dsTemp1.Compute("Sum(`Tot Vol`)", "") / dsTemp1.Compute("Sum(`N EDS`)", String.Empty)) - (dsTemp1.Compute("Sum(Base_Total_Vol)", "") / dsTemp1.Compute("Sum(N_EDS_Base)", String.Empty))
        sumRow(11) = 100
        sumRow(12) = 0.0
        sumRow(13) = 1.0
        sumRow(14) = 0.0

        dsTemp1.Rows.Add(sumRow)


        ' Columns are cleared and regenerated from dsTemp1 on every run, so the formats and
        ' colours below have to be reapplied each time.
        With DataGridView1
            .Columns.Clear()
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False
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
            .DataSource = Nothing
            .DataSource = dsTemp1

            ' The two base columns are needed for the MARKET row and stay in the table, but they
            ' are not shown.
            .Columns("Base_Total_Vol").Visible = False
            .Columns("N_EDS_Base").Visible = False

            ' The loop starts at 1, so the Brand column keeps its default style. OS, ME, MS and
            ' their differences get two decimals, and every other column gets thousands-separated
            ' whole numbers. Button1_Click afterwards replaces these formats by value type.
            For i = 1 To .ColumnCount - 1
                If .Columns(i).Name = "OS Diff" Or .Columns(i).Name = "OS" Or .Columns(i).Name = "ME" Then
                    .Columns(i).DefaultCellStyle.Format = "f2"
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ElseIf .Columns(i).Name = "MS" Or .Columns(i).Name = "MS Diff" Or .Columns(i).Name = "ME Diff" Then
                    .Columns(i).DefaultCellStyle.Format = "f2"
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Else
                    .Columns(i).DefaultCellStyle.Format = "N0"
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                ' Difference columns are red below 0, blue above 0 and black at 0. Only rows 0 to
                ' Rows.Count - 2 are coloured, which skips the MARKET row.
                If .Columns(i).Name = "OS Diff" Or .Columns(i).Name = "Tot Vol Diff" Or .Columns(i).Name = "Vol Diff" Or .Columns(i).Name = "MS Diff" Or .Columns(i).Name = "ME Diff" Then
                    For j = 0 To DataGridView1.Rows.Count - 2
                        If nz(.Item(i, j).Value, 0) < 0 Then
                            .Item(i, j).Style.ForeColor = Color.Red
                        ElseIf nz(.Item(i, j).Value, 0) > 0 Then
                            .Item(i, j).Style.ForeColor = Color.Blue
                        Else
                            .Item(i, j).Style.ForeColor = Color.Black
                        End If
                    Next
                End If

                ' ME is judged against 1, the market level: a brand at 0.8 turns red and one at
                ' 1.2 turns blue.
                If .Columns(i).Name = "ME" Then
                    For j = 0 To DataGridView1.Rows.Count - 2 'exclude sum row
                        If nz(.Item(i, j).Value, 0) < 1 Then
                            .Item(i, j).Style.ForeColor = Color.Red
                        ElseIf nz(.Item(i, j).Value, 0) > 1 Then
                            .Item(i, j).Style.ForeColor = Color.Blue
                        Else
                            .Item(i, j).Style.ForeColor = Color.Black
                        End If
                    Next

                End If
                ' Avg Vol is judged against the MARKET row's average in the last grid row. With a
                ' market average of 300, a brand at 280 turns red and one at 350 turns blue.
                If .Columns(i).Name = "Avg Vol" Then
                    For j = 0 To DataGridView1.Rows.Count - 2 'exclude sum row
                        If nz(.Item(i, j).Value, 0) < nz(.Item(i, DataGridView1.Rows.Count - 1).Value, 0) Then
                            .Item(i, j).Style.ForeColor = Color.Red
                        ElseIf nz(.Item(i, j).Value, 0) > nz(.Item(i, DataGridView1.Rows.Count - 1).Value, 0) Then
                            .Item(i, j).Style.ForeColor = Color.Blue
                        Else
                            .Item(i, j).Style.ForeColor = Color.Black
                        End If
                    Next

                End If
            Next

        End With


        ' Bands rows by the value in column 0. A row repeating the previous row's brand keeps the
        ' current colour, and any change calls Change_Color to flip it. Because default_color
        ' persists between runs, the colour given to row 0 depends on how many flips earlier runs
        ' made.
        For row As Int32 = 0 To DataGridView1.Rows.Count - 1
            If row = 0 Then
                DataGridView1.Rows(row).DefaultCellStyle.BackColor = default_color
            Else
                If DataGridView1(0, row).Value = DataGridView1(0, row - 1).Value Then
                    DataGridView1.Rows(row).DefaultCellStyle.BackColor = default_color
                Else
                    DataGridView1.Rows(row).DefaultCellStyle.BackColor = Change_Color()
                End If
            End If
        Next

        With DataGridView1
            For i = 0 To .ColumnCount - 1
                ' HeaderText shows Translated_Str of the alias, while Name keeps the alias itself,
                ' so lookups such as Columns("OS") keep working.
                .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)

            Next i
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            .EndEdit()
            .Refresh()
            .Parent.Refresh()
        End With

        dsTemp1.Dispose()
        ' Tactic1 is ByVal, so zeroing it affects only this call. The block below rebuilds the
        ' product's Brand rows from TACTIC_ID 0, an id the tactic combos never list. Once the
        ' report is shown, Brand holds those figures rather than the base tactic's.
        Tactic1 = 0

        ' Same two Brand inserts as at the start of the method, now run with Tactic1 = 0.
        If cboProduct.SelectedValue = 5 Then    'Criar Planeadas
            BD.QueryDelete("Delete From Brand Where Ref_Prod=5;")
            SQLq = "Insert INTO Brand (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`,`MS`, `Mkt_Efft`) " &
                   "  Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol," &
                   " Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES," &
                   " (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2)" &
                   " And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL," &
                   " (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE)" &
                   " As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2)" &
                   " And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES," &
                   " 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE)" &
                   " As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And" &
                   " (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by OUTL_ID)) As GD_EDS) As OS," &
                   " 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2)" &
                   " And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2)" &
                   " And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And" &
                   " (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by OUTL_ID)) As GD_EDS) ) As ME " &
                   " From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE " &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2)" &
                   " And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by VVSR_TAC.OUTL_ID)) As GAS_DSL " &
                   " Group by GAS_DSL.BR_Name"
            BD.QueryInsert(SQLq)
        Else
            BD.QueryDelete("Delete From Brand Where Ref_Prod=" & cboProduct.SelectedValue)
            SQLq = "Insert INTO Brand (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`,`MS`,`Mkt_Efft`) " &
                   "  Select GAS_DSL.BR_Name, " & cboProduct.SelectedValue & ", Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol," &
                   " Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES," &
                   " (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ")" &
                   " And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL," &
                   " (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod =" & cboProduct.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ")" &
                   " And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES," &
                   " 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE)" &
                   " As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.SelectedValue & ") And" &
                   " (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by OUTL_ID)) As GD_EDS) As OS," &
                   " 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.SelectedValue & ")" &
                   " And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS," &
                   " (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE" &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.SelectedValue & ")" &
                   " And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select" &
                   " Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.SelectedValue & ")" &
                   " And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ") And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by OUTL_ID)) As GD_EDS) ) As ME " &
                   " From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE " &
                   " From VVSR_TAC Where (VVSR_TAC.Ref_Prod = " & cboProduct.SelectedValue & ") And (VVSR_TAC.TACTIC_ID=" & Tactic1 & ")" &
                   " And (VVSR_TAC.CALC_AFT_CIERRE>0)" &
                   " Group by VVSR_TAC.OUTL_ID)) As GAS_DSL " &
                   " Group by GAS_DSL.BR_Name"
            BD.QueryInsert(SQLq)
        End If
    End Sub


    ''' <summary>
    ''' Current band colour, toggled by Change_Color and kept across every Populate_Shares run on
    ''' this form instance.
    ''' </summary>
    Dim default_color As Color = System.Drawing.Color.WhiteSmoke

    ''' <summary>
    ''' Flips default_color between WhiteSmoke and the grid's BackgroundColor and returns the new
    ''' value. If BackgroundColor is itself WhiteSmoke, the first branch is taken on every call, and
    ''' all rows get one colour.
    ''' </summary>
    Public Function Change_Color() As Color
        If default_color = System.Drawing.Color.WhiteSmoke Then
            default_color = Me.DataGridView1.BackgroundColor
            Return Me.DataGridView1.BackgroundColor
        ElseIf default_color = Me.DataGridView1.BackgroundColor Then
            default_color = Color.WhiteSmoke
            Return System.Drawing.Color.WhiteSmoke
        End If
    End Function

    ''' <summary>
    ''' Outlet comparison. Loads VVSR_TAC rows for the selected product once per tactic, then leaves
    ''' in the grid, for each outlet (EDS), tactic 2 minus tactic 1 in every numeric column. An
    ''' outlet found only in tactic 2 keeps its raw values, and one found only in tactic 1 appears
    ''' negated; both behave as if the missing side were 0.
    ''' </summary>
    Sub Populate_Simulacion()

        Me.Text = "Tactic Comparison: " & cboTactic1.Text


        Dim SQLq As String
        Dim dsTemp0 As New DataTable
        Dim dsTemp1 As New DataTable
        Dim dsTemp2 As New DataTable

        ' Shared SELECT without the tactic filter, completed twice below. `%` is Diff as a
        ' percentage of Survey_Vol, forced to 100 when Survey_Vol is 0 so nothing is divided by
        ' zero; Diff 50 on Survey_Vol 200 gives 25. ABS_Delta is the rounded Diff without its
        ' sign. Rows whose type abbreviation is B are kept only when Diff is present.
        SQLq = "SELECT VVSR_TAC.OUTL_ID As EDS, VVSR_TAC.BR_Name as BRAND, VVSR_TAC.OUTL_NAME as Name, " &
              " TAC_DESCRIPTION.Abbrev as S, PRODS.Abreviacion AS Prod, " &
              " round(VVSR_TAC.CALC_AFT_CIERRE,0) as `Tactic Volume`,  " &
              " round(VVSR_TAC.Diff,0) as `Diff`, " &
              " if(VVSR_TAC.Survey_Vol=0,100,Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, " &
              " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " &
              " VVSR_TAC.BA_SCR as `BA SCR`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`, " &
              " VVSR_TAC.MERCH_SCR as `Merch SCR`, round(VVSR_TAC.AREA_SCR,0) as `Var Entorno`, " &
              " VVSR_TAC.PRICE_SCR as `PRICE SCR`, round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR`" &
              "  , " &
              " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1,round(VVSR_TAC.Diff,0)) As `ABS_Delta`" &
              " FROM (VVSR_TAC INNER JOIN PRODS " &
              " ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) INNER JOIN TAC_DESCRIPTION ON VVSR_TAC.Tac_Type = TAC_DESCRIPTION.Code  " &
              " Where (((TAC_DESCRIPTION.Abbrev<>""B"") or (Diff is not null)) and (VVSR_TAC.Ref_Prod=" & cboProduct.SelectedValue & ")) "
        ' Debug.Print calls are compiled only into builds that define DEBUG.
        Debug.Print(SQLq)

        ' The open WHERE clause is extended with each tactic's id. Rows come back ordered by
        ' Tac_Type descending, then by the size of Diff descending.
        dsTemp1 = BD.queryDataTable(SQLq & " and TACTIC_ID=" & cboTactic1.SelectedValue & " ORDER BY VVSR_TAC.Tac_Type DESC , abs(VVSR_TAC.Diff) DESC;")
        dsTemp2 = BD.queryDataTable(SQLq & " and TACTIC_ID=" & cboTactic2.SelectedValue & " ORDER BY VVSR_TAC.Tac_Type DESC , abs(VVSR_TAC.Diff) DESC;")

        Dim dsTemp3 As New DataTable
        ' Clone copies columns and types but no rows, so column types can still be changed before
        ' import. Every column whose type name contains Int becomes Int32, for example Int16,
        ' Int64 or UInt32. ImportRow then converts tactic 2's values into those columns.
        dsTemp3 = dsTemp2.Clone() 'Clone the structure of the DataTable


        For Each column As DataColumn In dsTemp3.Columns
            If column.DataType.Name.ToString.Contains("Int") Then
                column.DataType = Type.GetType("System.Int32")
            End If
        Next

        For Each row As DataRow In dsTemp2.Rows
            dsTemp3.ImportRow(row)
        Next

        ' dsTemp2 now refers to the retyped copy, so the subtraction results below are stored in
        ' its Int32 columns.
        dsTemp2.Dispose()

        dsTemp2 = dsTemp3

        Dim dsTemp4 As DataTable = dsTemp1.Clone
        Dim iExclude As Boolean = False


        ' For each tactic 1 row, a linear scan finds the first tactic 2 row with the same EDS. The
        ' cost grows with the product of both row counts, and a duplicated EDS in tactic 2 has
        ' only its first row adjusted.
        For i As Int32 = 0 To dsTemp1.Rows.Count - 1
            iExclude = False
            For j As Int32 = 0 To dsTemp2.Rows.Count - 1
                If dsTemp1.Rows(i).Item("EDS") = dsTemp2.Rows(j).Item("EDS") Then
                    For Each col As DataColumn In dsTemp1.Columns
                        ' EDS, NAME, BRAND, S and PROD, compared upper-cased, identify the outlet
                        ' and are left alone. Every other column is overwritten with tactic 2
                        ' minus tactic 1, including `%`, the scores and the hidden ABS_Delta.
                        ' Example: a Tactic Volume of 650 against 500 becomes 150.
                        If col.ColumnName.ToUpper <> "EDS" And col.ColumnName.ToUpper <> "NAME" And col.ColumnName.ToUpper <> "BRAND" And col.ColumnName.ToUpper <> "S" And col.ColumnName.ToUpper <> "PROD" Then
                            dsTemp2.Rows(j).Item(col.ColumnName) = dsTemp2.Rows(j).Item(col.ColumnName) - dsTemp1.Rows(i).Item(col.ColumnName)
                        End If
                    Next
                    ' Marks the outlet as matched, so no negated row is added for it.
                    iExclude = True
                    Exit For
                End If
            Next
            ' Unmatched tactic 1 outlet: identifying columns are copied and numeric ones negated.
            ' A volume of 400 therefore shows as -400, the same result as comparing against 0.
            If Not iExclude Then
                Dim newrow As DataRow = dsTemp2.NewRow
                For Each col As DataColumn In dsTemp2.Columns
                    If col.ColumnName.ToUpper <> "EDS" And col.ColumnName.ToUpper <> "NAME" And col.ColumnName.ToUpper <> "BRAND" And col.ColumnName.ToUpper <> "S" And col.ColumnName.ToUpper <> "PROD" Then
                        newrow(col.ColumnName) = (-1) * dsTemp1.Rows(i).Item(col.ColumnName)
                    Else
                        newrow(col.ColumnName) = dsTemp1.Rows(i).Item(col.ColumnName)
                    End If
                Next
                dsTemp2.Rows.Add(newrow)
                newrow = Nothing
            End If
        Next

        Dim ColumnName, SortFields, SortStr As String

        ColumnName = "ABS_Delta Desc, EDS"
        SortFields = ""
        SortStr = "{0} {1}"
        dsTemp1.DefaultView.Sort = String.Format(SortStr, ColumnName, SortFields)

        ' The grid is bound to the difference table, and columns are addressed by index below.
        ' Positions follow the SELECT order: 5 is Tactic Volume, 6 Diff, 7 %, 8 to 16 the scores
        ' from DMD SCR to OPER SCR, and 17 ABS_Delta. Adding or moving a selected column shifts
        ' every width, colour and tooltip.
        With DataGridView1
            .Columns.Clear()

            .DataSource = dsTemp2
            .ColumnHeadersHeight = 35

            .Columns.Item(1).Width = 75
            .Columns.Item(2).Width = 140


            ' Columns 6 to 9 are each coloured against the column to their left in the same row:
            ' red when smaller, blue when larger, black when equal. Both sides are passed through
            ' nz with 0.
            For lcolumn As Int32 = 6 To 9
                For l As Int32 = 0 To (.RowCount - 1)
                    If nz(.Item(lcolumn, l).Value, 0) < nz(.Item(lcolumn - 1, l).Value, 0) Then
                        .Item(lcolumn, l).Style.ForeColor = Color.Red
                    ElseIf nz(.Item(lcolumn, l).Value, 0) > nz(.Item(lcolumn - 1, l).Value, 0) Then
                        .Item(lcolumn, l).Style.ForeColor = Color.Blue
                    Else
                        .Item(lcolumn, l).Style.ForeColor = Color.Black
                    End If
                Next
            Next

            ' Header BackColor only shows once visual styles for headers are turned off.
            .EnableHeadersVisualStyles = False
            For i = 0 To .ColumnCount - 1
                .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
            Next
            .Columns(5).HeaderCell.Style.BackColor = Color.Black
            .Columns(5).HeaderCell.Style.ForeColor = Color.White

            ' Score headers are colour-grouped and given Spanish tooltips. Indices 8 to 16 must
            ' stay aligned with the score aliases in the SELECT.
            .Columns(8).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            .Columns(8).ToolTipText = "Demanda o Suporte Residencial"
            .Columns(9).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            .Columns(9).ToolTipText = "Flujos"
            .Columns(10).HeaderCell.Style.BackColor = Color.Yellow
            .Columns(10).ToolTipText = "Inversión - Instalaciones"
            .Columns(11).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(11).ToolTipText = "Presencia de Marca"
            .Columns(12).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(12).ToolTipText = "Gestión de Marca"
            .Columns(13).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(13).ToolTipText = "Prácticas Comerciales Tangibles"
            .Columns(14).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(14).ToolTipText = "Entorno"
            .Columns(15).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(15).ToolTipText = "Precio"
            .Columns(16).HeaderCell.Style.BackColor = Color.Black
            .Columns(16).HeaderCell.Style.ForeColor = Color.White
            .Columns(16).ToolTipText = "Prácticas Operacionales y/o Intangibles"

            ' ABS_Delta stays in the table but is hidden. For matched outlets, after the
            ' subtraction it holds |Diff| for tactic 2 minus |Diff| for tactic 1.
            .Columns("ABS_Delta").Visible = False
            ' Above 25 rows the horizontal scroll bar is turned off, leaving only vertical
            ' scrolling.
            If .RowCount > 25 Then
                .ScrollBars = ScrollBars.Vertical
            End If
            .EndEdit()
            .Refresh()
            .Parent.Refresh()
        End With


        Dim VisibleRows, MyHeight As Integer

        VisibleRows = If(DataGridView1.RowCount > 35, 35, DataGridView1.RowCount)

        ' Height covers at most 35 rows plus the header; 10 rows of 22 px give 220 + 35 = 255. The
        ' next line adds the grid's Y offset and 80 more.
        MyHeight = VisibleRows * DataGridView1.RowTemplate.Height + DataGridView1.ColumnHeadersHeight

        Me.Height = MyHeight + DataGridView1.Location.Y + 80

        dsTemp1.Dispose()
    End Sub


    ''' <summary>
    ''' Copies only the current selection, and the ClipboardCopyMode set on the grid makes header
    ''' text part of the copy. If the clipboard cannot be opened, the resulting ExternalException is
    ''' reported in a message box instead of propagating.
    ''' </summary>
    Private Sub CopyPasteButtom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Determine whether there are selected cells on the DataGridView control.
        If (DataGridView1.GetCellCount(DataGridViewElementStates.Selected) > 0) Then

            ' Add the selection to the Clipboard.
            Try
                ' Copy the cells to the clipboard content.
                Clipboard.SetDataObject(DataGridView1.GetClipboardContent)
            Catch ex As System.Runtime.InteropServices.ExternalException
                ' An error occurs if the Clipboard cannot be accessed.
                MsgBox("The Clipboard could not be accessed. Please try again.")
            End Try
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTactic1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Refresh entry point: the radio buttons choose the view. With neither checked, the grid keeps
    ''' its current contents but is still reformatted. Any exception from the database calls or the
    ''' grid code lands in the single catch and is shown as a message.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try


            If rbVols_Vars.Checked Then
                Populate_Simulacion()
            ElseIf rbShares.Checked Then
                Populate_Shares(cboTactic1.SelectedValue, cboTactic2.SelectedValue)
            End If

            With DataGridView1
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                ' Formats by value type replace those set by the populate methods. Integer-typed
                ' columns get ###,###,### and Double or Decimal columns get ###,###,###.##. With
                ' these patterns 1234567.891 shows as 1,234,567.89, and a zero shows as an empty
                ' cell because every digit placeholder is optional.
                For i = 0 To .ColumnCount - 1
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
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Selects every cell first, so the copy holds the whole grid with headers rather than the
    ''' current selection.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataGridView1.SelectAll()
        Try
            ' Copy the cells to the clipboard content.
            Clipboard.SetDataObject(DataGridView1.GetClipboardContent)
        Catch ex As System.Runtime.InteropServices.ExternalException
            MsgBox("The Clipboard could not be accessed. Please try again.")
        End Try
    End Sub

    ''' <summary>
    ''' Last captured image, kept so that Button2_Click_1 can place it on the clipboard. Each
    ''' capture disposes the previous bitmap before replacing it.
    ''' </summary>
    Private formImage As Bitmap
    ''' <summary>
    ''' Captures part of the form's client area into formImage by copying pixels with BitBlt. The
    ''' copy goes from the form's device context into a bitmap's device context.
    ''' </summary>
    Private Sub GetFormImageNoTitle()

        Dim g As Graphics = Me.CreateGraphics
        Dim sizer As Drawing.Size = Me.Size
        ' Create a Bitmap object of the forms dimensions.  Set the object  to an arbitrary size.
        If formImage IsNot Nothing Then formImage.Dispose()
        ' The bitmap is the form's outer size less 53 pixels in width and 95 in height, and it
        ' takes its resolution from g.
        formImage = New Bitmap(sizer.Width - 53, sizer.Height - 95, g)
        ' Creates a Graphics instance from the bitmap, formImage.
        Dim tg As Graphics = Graphics.FromImage(formImage)
        ' Obtain device context (or null) from the Graphics object of your form.
        Dim dcTo As IntPtr = g.GetHdc()
        ' Obtain device context (or null) from the Graphics instance of the bitmap object.
        Dim dcFrom As IntPtr = tg.GetHdc()

        '// Calculate border's size
        Dim bw As Integer = Me.Width - Me.ClientRectangle.Width
        Dim bh As Integer = Me.Height - Me.ClientRectangle.Height
        Dim tw As Integer = bw \ 2
        Dim th As Integer = bh - tw

        ' Copies from dcTo, the form's context, into dcFrom, the bitmap's. Reading starts 50
        ' pixels down the client area and writing starts 5 pixels left of the bitmap. The top 50
        ' rows and left 5 columns of the client area are therefore cut off.
        BitBlt(dcFrom, -5, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height, dcTo, 0, 0 + 50, &HCC0020)

        ' A Graphics object cannot be used while its device context is held. Both contexts are
        ' therefore released before the Graphics objects are disposed.
        g.ReleaseHdc(dcTo)
        tg.ReleaseHdc(dcFrom)
        tg.Dispose()
        g.Dispose()

    End Sub

    ''' <summary>
    ''' Exports the grid to a new Excel workbook through COM interop, one worksheet cell per grid
    ''' cell. The loops cover every column, hidden ones included, so ABS_Delta or the base columns
    ''' are written too. A Shares report also exports its MARKET row as the last row.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ApExcel As Microsoft.Office.Interop.Excel.Application
        Dim ObjLibro As Microsoft.Office.Interop.Excel.Workbook
        Dim SheetLibro As Microsoft.Office.Interop.Excel.Worksheet
        Dim missing As Object = System.Reflection.Missing.Value


        'Uso del objeto para crear la Aplicacion And el Libro De trabajo
        ApExcel = New Microsoft.Office.Interop.Excel.ApplicationClass()
        ObjLibro = ApExcel.Workbooks.Add(missing)
        ' Excel cells are 1-based, hence i + 1 and j + 1 below. No header row is written.
        SheetLibro = DirectCast(ObjLibro.Sheets("sheet1"), Microsoft.Office.Interop.Excel.Worksheet)

        'Carga los datos fila por fila del Grid del excel.
        For i = 0 To DataGridView1.RowCount - 1

            For j = 0 To DataGridView1.ColumnCount - 1
                ' Each value is written as text from Value.ToString. Excel therefore receives
                ' numbers as strings, and the grid's display formats are not applied.
                SheetLibro.Cells(i + 1, j + 1) = DataGridView1.Item(j, i).Value.ToString()
            Next
        Next

        'Guarda documento excel
        SheetLibro.SaveAs("C:\DORVANEX\DORVANEX.xlsx")

        'cierra libro y aplicacion
        ObjLibro.Close()
        ' The workbook is closed and Excel quit before the COM references are released. Each
        ' releaseObject call drops one wrapper and forces a garbage collection.
        ApExcel.Quit()
        releaseObject(ApExcel)
        releaseObject(ObjLibro)
        releaseObject(SheetLibro)


        MsgBox("You can find the file C:\DORVANEX\DORVANEX.xlsx")
    End Sub
    ''' <summary>
    ''' Releases one COM reference with Marshal.ReleaseComObject. Any exception from the release is
    ''' swallowed, and the Finally block forces a collection either way.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Captures the form, then puts the bitmap on the clipboard. formImage stays referenced by the
    ''' field after the copy.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        GetFormImageNoTitle()
        Clipboard.SetDataObject(formImage)

    End Sub

    ''' <summary>
    ''' gdi32 BitBlt import used by GetFormImageNoTitle. The arguments are destination context and
    ''' position, copy size, source context and position, and raster operation.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, _
                                   ByVal nXDest As Int32, _
                                   ByVal nYDest As Int32, _
                                   ByVal nWidth As Int32, _
                                   ByVal nHeight As Int32, _
                                   ByVal hdcSrc As IntPtr, _
                                   ByVal nXSrc As Int32, _
                                   ByVal nYSrc As Int32, _
                                   ByVal dwRop As Int32) As Int64
End Class
