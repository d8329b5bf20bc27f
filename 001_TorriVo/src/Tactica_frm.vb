' Compares the outcome of a simulated tactic with the base case, in one grid, DataGridView1.
' Button1 picks one of two views. Populate_Shares builds a per-brand table of outlets, volume,
' shares and their differences from the base Brand rows. Simulacion and ShowTacticForm lead to
' Populate_Simulacion, which lists each outlet's volume steps and scores. Each populate clears the
' grid's columns and rebinds it, so column indexes used later depend on the query's column order.
' Once both views are built, an optional "Select" checkbox column drives script calls in
' webBrowser that animate store markers and draw a zone around the chosen stores. default_color
' and flagAnimation are form state shared across these handlers.
Imports System.Runtime.InteropServices
Public Class Tactica_frm
    ''' <summary>
    ''' Delegate passed to GetThumbnailImage when logos are shrunk to 16x16; MycallBack returns
    ''' False, so a thumbnail is never cut short.
    ''' </summary>
    Dim CallBack As New Image.GetThumbnailImageAbort(AddressOf MycallBack)
    Dim formImage As Bitmap
    ''' <summary>
    ''' Reused holder for the latest logo image; each grid row gets the bitmap assigned to it at
    ''' that moment, so reassigning the field later does not change earlier cells.
    ''' </summary>
    Dim myBmp As New Bitmap(16, 16)
    ''' <summary>
    ''' Current band color for grouping rows by store. Change_Color flips it, and it is not reset
    ''' between populates, so a refresh may start on either color.
    ''' </summary>
    Dim default_color As System.Drawing.Color = Color.WhiteSmoke 'This is the default row color
    Public Function MycallBack() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Fills both combo boxes, sets the tooltips and translates top-level captions. Me.Controls
    ''' does not reach controls nested inside panels or group boxes, so those keep their design-time
    ''' text.
    ''' </summary>
    Public Sub Tactica_frm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' For Model "LAGAS" the product list gets an extra entry, value 5 with text "GASOLINE &
        ' DIESEL". Elsewhere in the form, that value or that text selects products 1 and 2
        ' together.
        If Model = "LAGAS" Then
            Call FillComboBox(cboProduct, queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 union select 5,'GASOLINE & DIESEL'"), False, "")
        Else
            Call FillComboBox(cboProduct, queryDataTable("Select Ref_Prod, Abreviacion From PRODS Where modeled=1 "), False, "")
        End If
        ' Starts on product 1; Button1 queries for whatever product is selected when it is
        ' pressed.
        cboProduct.SelectedValue = 1

        Dim Tacticas As DataTable = queryDataTable("Select TACTIC_ID, TACTIC_DESC from TACTIC")

        Call FillComboBox(cboTactic, Tacticas, False, "")
        ' When opened from the tactic process, the title shows Archivo_Source. Simulacion later
        ' reads the same flag, then clears it.
        If Called_From_ProcessTactic = True Then
            Me.Text = "Tactic Results: " & Archivo_Source
            cboTactic.SelectedValue = 1
        End If
        '---- Tool tips ------
        ToolTip1.ShowAlways = True
        ' AutomaticDelay also sets InitialDelay, AutoPopDelay and ReshowDelay from one value, so
        ' ReshowDelay must be set after it or the 10 ms would be overwritten.
        ToolTip1.AutomaticDelay = 100
        'time takes for a tooltip move to new tooltip area
        ToolTip1.ReshowDelay = 10
        ToolTip1.SetToolTip(Me.Button1, "Refresh Report")
        ToolTip1.SetToolTip(Me.Button2, "Copy to Clipboard")
        'Auto translates all objects in the form
        For Each mycontrol As Control In Me.Controls
            ' TypeName gives the exact runtime class name, so a control derived from Label, Button
            ' or CheckBox is not matched and stays untranslated.
            If TypeName(mycontrol) = "Label" Or TypeName(mycontrol) = "Button" Or TypeName(mycontrol) = "CheckBox" Then
                ' Each control has its own Try, so a failed translation shows its message and the
                ' loop moves on to the next control.
                Try
                    mycontrol.Text = Translated_Str(mycontrol.Text)
                Catch mycontrol_ex As Exception
                    MsgBox(mycontrol_ex.Message)
                End Try
            End If
        Next
        ' Translates the whole title, including any "Tactic Results: " text set just above.
        Me.Text = Translated_Str(Me.Text)
        '---------End Translate -----------------
    End Sub
    ''' <summary>
    ''' Brand share report for one tactic. It first rebuilds the scratch table Brand_TAC and
    ''' refreshes the base Brand rows for product 5. It then fills Brand_TAC from VVSR_TAC for the
    ''' tactic and joins both tables into Results. A "Mercado" market total row is appended, and the
    ''' grid is bound and colored. The SQL steps must run in this order, because each query reads
    ''' the table the previous one wrote.
    ''' </summary>
    Private Sub Populate_Shares(ByVal mytacticid As Integer)
        Dim myrow As DataRow

        Me.Text = "Tactic Results: " & cboTactic.Text

        Dim Results As New DataTable
        ' Dropping and recreating the table each run means Brand_TAC holds only this tactic's
        ' rows; otherwise rows from the last run would join into the report.
        QueryDelete("DROP TABLE IF EXISTS Brand_TAC")
        QueryInsert("CREATE TABLE `Brand_TAC` (`BR_NAME` VARCHAR(50) NOT NULL COLLATE 'utf8_unicode_ci', `TACTIC_ID` SMALLINT(10) NOT NULL, `Ref_Prod` INT(11) NOT NULL, `Total_Vol` DOUBLE NOT NULL, `Avg_Vol` DOUBLE NOT NULL, `N_Sites` INT(11) NOT NULL, `MS` DOUBLE NOT NULL, `OS` DOUBLE NOT NULL, `Mkt_Efft` DOUBLE NOT NULL, `BA_SCR` DOUBLE NOT NULL, `BC_SCR` DECIMAL(28,3) NOT NULL, `Mkt_Tot_Vol` INT(11) NOT NULL, `Mkt_N_Sites` INT(11) NOT NULL,  INDEX `BR_NAME` (`BR_NAME`),  INDEX `Ref_Prod` (`Ref_Prod`) ) COLLATE='utf8_unicode_ci'  ENGINE = InnoDB ROW_FORMAT=DEFAULT")
        ' Base rows for the combined product 5 are deleted and then rebuilt from TACTIC_ID=0
        ' below. Without the delete, each run would add a second set of rows per brand, and the
        ' joins would double them.
        QueryDelete("Delete From Brand Where Ref_Prod=5;")
        Dim myquerry As String
        ' The derived table GAS_DSL sums CALC_AFT_CIERRE per OUTL_ID over products 1 and 2, so an
        ' outlet selling both counts once. Its BR_Name is taken from the grouped rows, which MySQL
        ' accepts when ONLY_FULL_GROUP_BY is off. Per brand: OS = 100*outlets/market outlets, MS =
        ' 100*volume/market volume, and ME = volume share/outlet share. For example, 3 of 10
        ' outlets with 450 of 1000 volume gives OS 30, MS 45 and ME 0.45/0.30 = 1.5. INSERT
        ' columns map by position, so the select list must keep the OS, MS, ME order.
        myquerry = "Insert INTO Brand (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`, `MS`,`Mkt_Efft`)   Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES, (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL, (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES, 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS, 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME  From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE  From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=0) And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by VVSR_TAC.OUTL_ID)) As GAS_DSL  Group by GAS_DSL.BR_Name"
        QueryInsert(myquerry)

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim c As Integer
        ' Product 5 gets the same per-outlet formula as the base rows, but limited to the chosen
        ' tactic, so tactic and base figures are built the same way and can be subtracted.
        If cboProduct.SelectedValue = 5 Then
            myquerry = "Insert INTO Brand_TAC (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`, `Mkt_Tot_Vol`,`Mkt_N_Sites`,`OS`, `MS`,`Mkt_Efft`)   Select GAS_DSL.BR_Name, 5, Avg(GAS_DSL.CALC_AFT_CIERRE) As Avg_Vol, Sum(GAS_DSL.CALC_AFT_CIERRE) As Total_Vol, Count(GAS_DSL.CALC_AFT_CIERRE) As N_SITES, (Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MKT_TOT_VOL, (Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS)   As MKT_N_SITES, 100*Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) As OS, 100*Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ) As MS, (Sum(GAS_DSL.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) ))/(Count(GAS_DSL.CALC_AFT_CIERRE)/(Select Count(GD_EDS.EDS) From ((Select Count(VVSR_TAC.CALC_AFT_CIERRE) As EDS From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by OUTL_ID)) As GD_EDS) ) As ME  From ((Select VVSR_TAC.OUTL_ID,VVSR_TAC.BR_Name, sum(VVSR_TAC.CALC_AFT_CIERRE) As CALC_AFT_CIERRE  From VVSR_TAC Where (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2) And (VVSR_TAC.TACTIC_ID=" & mytacticid & ") And (VVSR_TAC.CALC_AFT_CIERRE>0) Group by VVSR_TAC.OUTL_ID)) As GAS_DSL  Group by GAS_DSL.BR_Name"
        Else
            ' A single product is grouped straight from VVSR_TAC rows by brand and product.
            ' Mkt_N_Sites counts rows with positive volume, not distinct outlets. Here the column
            ' list names MS before OS, matching this select's order. Example: 200 of 800 volume at
            ' 2 of 16 sites gives MS 25, OS 12.5 and ME 0.25/0.125 = 2.
            myquerry = "Insert INTO Brand_TAC (`BR_NAME`,`Ref_Prod`,`Avg_Vol`,`Total_Vol`,`N_Sites`,`Mkt_Tot_Vol`,`Mkt_N_Sites`,`MS`,`OS`,`Mkt_Efft`) " & _
                " SELECT VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod, Avg(VVSR_TAC.CALC_AFT_CIERRE) AS Avg_Vol, Sum(VVSR_TAC.CALC_AFT_CIERRE) AS Total_VOl,  " & _
                " Count(VVSR_TAC.CALC_AFT_CIERRE) AS N_Sites, " & _
                " (select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ") AND TACTIC_ID=" & mytacticid & ") AS Mkt_Tot_Vol," & _
                " (select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ") AS Mkt_N_Sites,  " & _
                " Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")*100 AS MS,  " & _
                " Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")*100 AS OS,  " & _
                " (Sum(VVSR_TAC.CALC_AFT_CIERRE)/(select sum(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & "))/(Count(VVSR_TAC.CALC_AFT_CIERRE)/(select count(CALC_AFT_CIERRE) from VVSR_TAC where CALC_AFT_CIERRE>0 and (Ref_Prod=" & cboProduct.SelectedValue & ")AND TACTIC_ID=" & mytacticid & ")) AS ME  " & _
                " FROM(VVSR_TAC) WHERE( ((VVSR_TAC.CALC_AFT_CIERRE) > 0) And((VVSR_TAC.Ref_Prod) = " & cboProduct.SelectedValue & ") AND TACTIC_ID=" & mytacticid & ") GROUP BY VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod  " & _
                " ORDER BY VVSR_TAC.Ref_Prod;"
        End If
        QueryInsert(myquerry)
        ' Left-join half: one row per brand in the tactic results. Missing base values count as 0,
        ' so each Diff column is the tactic figure minus the base figure, and a brand new to the
        ' tactic shows its full figures as the difference.
        myquerry = "SELECT Brand_TAC.BR_Name, Brand_TAC.N_Sites AS `N EDS`, " & _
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
        ' The right-join half adds brands found only in the base. Their tactic columns stay null
        ' for display, but the diffs treat them as 0: a base brand with 4 sites that vanished
        ' shows EDS Diff 0-4 = -4. UNION drops the duplicate row that both halves produce for
        ' brands present in both.
        myquerry = myquerry & " UNION SELECT Brand.BR_Name, Brand_TAC.N_Sites AS `N EDS`, " & _
            " if(isnull(`Brand_TAC`.`n_sites`),0,`Brand_TAC`.`n_sites`)- if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`)  AS `EDS Diff`, " & _
            " if(isnull(`Brand`.`n_sites`),0,`Brand`.`n_sites`) as `N_EDS_Base`, " & _
            " if(`Brand`.Total_Vol is null, 0, `Brand`.Total_Vol) as `Base_Total_Vol`, " & _
            " round(Brand_TAC.OS,2) as `OS`, round(if(isnull(`Brand_TAC`.`OS`),0,`Brand_TAC`.`OS`)-if(isnull(`Brand`.`os`),0,`Brand`.`os`),2) AS `OS Diff`," & _
            " `Brand_TAC`.Total_VOL as `Tot Vol`, " & _
            " if(isnull(`Brand_TAC`.Total_VOL),0,`Brand_TAC`.Total_VOL) - if(`Brand`.`Total_Vol` is null,0,`Brand`.`Total_Vol`) as `Tot Vol Diff`, " & _
            " round(Brand_TAC.Avg_Vol,0) AS `Avg Vol`, " & _
            " round(if(isnull(`Brand_TAC`.`Avg_Vol`),0,`Brand_TAC`.`Avg_Vol`)-if(isnull(`Brand`.`avg_vol`),0,`Brand`.`avg_vol`),0) AS `Vol Diff`, " & _
            " round(Brand_TAC.MS,2) as `MS`, round(if(isnull(`Brand_TAC`.`MS`),0,`Brand_TAC`.`MS`)-if(isnull(`Brand`.`MS`),0,`Brand`.`MS`),2) AS `MS Diff`," & _
            " round(Brand_TAC.Mkt_Efft,2) as `ME`, round((if(isnull(`Brand_TAC`.`Mkt_Efft`),0,`Brand_TAC`.`Mkt_Efft`)-if(isnull(`Brand`.`mkt_efft`),0,`Brand`.`mkt_efft`)),2) AS `ME Diff` " & _
            " FROM Brand_TAC right JOIN Brand ON (Brand_TAC.BR_Name = Brand.BR_NAME) AND (Brand_TAC.Ref_Prod = Brand.Ref_Prod)" & _
            " WHERE (((Brand.Ref_Prod)=" & cboProduct.SelectedValue & " )) ;"
        ' Results columns by position: 0 name, 1 N EDS, 2 EDS Diff, 3 N_EDS_Base, 4
        ' Base_Total_Vol, 5 OS, 6 OS Diff, 7 Tot Vol, 8 Tot Vol Diff, 9 Avg Vol, 10 Vol Diff, 11
        ' MS, 12 MS Diff, 13 ME, 14 ME Diff. The total row below writes by these numbers, so the
        ' SELECT order must not change.
        Results = queryDataTable(myquerry)
        'Adds Total Row
        myrow = Results.NewRow()
        ' The market row holds shares of 100, share diffs of 0 and ME of 1, since the whole
        ' market's volume share equals its outlet share. Cells 3 and 4 are left empty.
        myrow(0) = "Mercado"
        myrow(1) = Results.Compute("Sum(`N EDS`)", "")
        myrow(2) = Results.Compute("Sum(`EDS Diff`)", "")
        myrow(5) = 100
        myrow(6) = 0
        ' The filter `Tot Vol`>0 leaves out rows where the tactic has no volume for the brand,
        ' such as base-only brands.
        myrow(7) = Results.Compute("Sum(`Tot Vol`)", "`Tot Vol`>0")
        myrow(8) = Results.Compute("Sum(`Tot Vol Diff`)", "")
        ' Market average volume per outlet, e.g. 1200 total over 10 outlets gives 120. The Avg Vol
        ' coloring below compares each brand against this value.
        myrow(9) = Results.Compute("Sum(`Tot Vol`)", "`Tot Vol`>0") / Results.Compute("Sum(`N EDS`)", "")
        ' Tactic market average minus base market average, the base average being the hidden
        ' Base_Total_Vol sum over the N_EDS_Base sum. For example, 1200/10 - 900/9 = 120 - 100 =
        ' 20.
        myrow(10) = Results.Compute("Sum(`Tot Vol`)", "`Tot Vol`>0") / Results.Compute("Sum(`N EDS`)", "") - Results.Compute("Sum(Base_Total_Vol)", "") / Results.Compute("Sum(N_EDS_Base)", "")
        myrow(11) = 100
        myrow(12) = 0.0
        myrow(13) = 1.0
        myrow(14) = 0.0
        Results.Rows.Add(myrow)

        With DataGridView1
            'Ensures that any existing columns are first cleared
            .Columns.Clear()
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False
            'Cyan shading every other row
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            .AutoGenerateColumns = True
            .DataSource = Results
            .MultiSelect = True
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .VirtualMode = True
            .AllowUserToOrderColumns = True
            .AllowUserToDeleteRows = False
            .AllowUserToAddRows = False
            .ScrollBars = ScrollBars.Both
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersHeight = 35
            ' The base columns are needed only for the total row's computations, so they are
            ' hidden rather than dropped from the query.
            .Columns("Base_Total_Vol").Visible = False
            .Columns("N_EDS_Base").Visible = False

            ' Starts at 1 so the brand name column keeps its text. Percentage-type columns get two
            ' decimals, and all others are whole numbers.
            For j = 1 To .ColumnCount - 1
                If .Columns(j).Name = "OS Diff" Or .Columns(j).Name = "OS" Or .Columns(j).Name = "ME" Then
                    .Columns(j).DefaultCellStyle.Format = "f2"
                    .Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ElseIf .Columns(j).Name = "MS" Or .Columns(j).Name = "MS Diff" Or .Columns(j).Name = "ME Diff" Then
                    .Columns(j).DefaultCellStyle.Format = "f2"
                    .Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Else
                    .Columns(j).DefaultCellStyle.Format = "N0"
                    .Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If
                'Rows.Count - 1 YOU DO NOT WANT TO HAVE THE LAST ROW'S CELL GET THE COLOR
                If .Columns(j).Name = "OS Diff" Or .Columns(j).Name = "Tot Vol Diff" Or .Columns(j).Name = "Vol Diff" Or .Columns(j).Name = "MS Diff" Or .Columns(j).Name = "ME Diff" Then

                    ' Stops at Rows.Count - 2 to skip the market row, which is always last because
                    ' AllowUserToAddRows is False and the row was added after the query rows.
                    For i = 0 To DataGridView1.Rows.Count - 2
                        If NZ(.Item(j, i).Value, 0) < 0 Then
                            .Item(j, i).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(j, i).Value, 0) > 0 Then
                            .Item(j, i).Style.ForeColor = Color.Blue
                        Else
                            .Item(j, i).Style.ForeColor = Color.Black
                        End If
                    Next i
                End If

                ' ME is colored against 1, not 0: above 1 means the brand's volume share beats its
                ' outlet share.
                If .Columns(j).Name = "ME" Then

                    For i = 0 To DataGridView1.Rows.Count - 2
                        If NZ(.Item(j, i).Value, 0) < 1 Then
                            .Item(j, i).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(j, i).Value, 0) > 1 Then
                            .Item(j, i).Style.ForeColor = Color.Blue
                        Else
                            .Item(j, i).Style.ForeColor = Color.Black
                        End If
                    Next i
                End If
                If .Columns(j).Name = "Avg Vol" Then

                    For i = 0 To DataGridView1.Rows.Count - 2
                        ' Compares against the market row's Avg Vol at index Rows.Count - 1. For a
                        ' market average of 120, a brand at 95 is red and one at 140 is blue.
                        If NZ(.Item(j, i).Value, 0) < NZ(.Item(j, DataGridView1.Rows.Count - 1).Value, 0) Then
                            .Item(j, i).Style.ForeColor = Color.Red
                        ElseIf NZ(.Item(j, i).Value, 0) > NZ(.Item(j, DataGridView1.Rows.Count - 1).Value, 0) Then
                            .Item(j, i).Style.ForeColor = Color.Blue
                        Else
                            .Item(j, i).Style.ForeColor = Color.Black
                        End If
                    Next i
                End If
            Next j
        End With
        'Autofit to content
        With DataGridView1
            ' The grid height allows at most 35 rows plus two spare row heights. For example, 10
            ' rows of 22 pixels with a 35-pixel header gives 12*22+35 = 299.
            k = IIf(.RowCount > 35, 35, .RowCount)
            .Height = (k + 2) * .RowTemplate.Height + .ColumnHeadersHeight
            Me.Height = .Size.Height + .Location.X + 30
        End With
        With DataGridView1
            For c = 0 To .ColumnCount - 1
                ' Only HeaderText is translated; Name stays as in the query, so lookups by name
                ' such as "OS Diff" keep working.
                .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
            Next c
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            .EndEdit()
            .Refresh()
            .Parent.Refresh()
        End With
        'Dispose Results Datatable
        Results.Dispose()

    End Sub
    ''' <summary>
    ''' Fills the outlet grid for a given tactic id, then shows that tactic in the combo.
    ''' cboTactic's SelectedIndexChanged handler is empty, so setting it afterwards does not trigger
    ''' a second load.
    ''' </summary>
    Public Sub ShowTacticForm(ByVal tacticaID As Integer)
        Call Populate_Simulacion(tacticaID)
        cboTactic.SelectedValue = tacticaID

    End Sub
    ''' <summary>
    ''' Unchecking chbSelect first runs its CheckedChanged handler. That removes the Select column
    ''' and stops map animation before the grid is rebuilt without it.
    ''' </summary>
    Public Sub Simulacion()
        If chbSelect.Checked Then
            chbSelect.Checked = False
        End If
        ' The flag is used once: the first call shows Archivo_Source, then resets the flag so
        ' later refreshes take the title from the combo.
        If Called_From_ProcessTactic = True Then
            Me.Text = "Tactic Results: " & Archivo_Source
            cboTactic.Text = Archivo_Source
            Called_From_ProcessTactic = False
        Else
            Me.Text = "Tactic Results: " & cboTactic.Text
        End If
        ' Without tactic text there is nothing to query, so the grid keeps its last contents.
        If cboTactic.Text <> "" And Not IsDBNull(cboTactic.Text) Then

            Call Populate_Simulacion(cboTactic.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' Outlet view for one tactic. It queries VVSR_TAC rows for the product, adds "RB" base-case
    ''' rows for Tac_Type 1 outlets, and sorts by absolute volume change. It then binds the grid,
    ''' inserts a logo column, and colors each volume step against the step before it. Column
    ''' indexes used below count the inserted LOGOBRAND column at index 1.
    ''' </summary>
    Public Sub Populate_Simulacion(ByVal mytacticid As Integer)
        'This sub populates the tactic grid
        Dim factor As Double = 1.0
        Dim Myrow As DataRow
        If US_DOLLAR.Checked Then
            factor = 1.0
        End If
        Dim factor2 As Integer = 1
        If Monthly_Vol.Checked Then
            factor2 = 1
        End If
        Dim final_factor As Double = (factor2 * factor)
        Dim mydatatable As New DataTable
        Dim mystring As String = ""
        '---MyString is checking the ref_prod for OUTL_TAC table----
        If cboProduct.Text = "GASOLINE & DIESEL" Then
            mystring = "VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2"
        Else
            mystring = "VVSR_TAC.Ref_Prod=" & cboProduct.SelectedValue
        End If
        ' Grid columns after the logo insert: 0 STORE, 1 LOGOBRAND, 2 Brand, 3 Name, 4 S, 5 Prod,
        ' 6 Loc Vol, 7 Fac Vol, 8 Brand Vol, 9 Price Vol, 10 Oper Vol, 11 Calc Vol, 12 Diff, 13 %,
        ' 14 to 22 the scores from DMD through OPER, and 23 ABS_Delta. The width, coloring and
        ' header code below rely on this order.
        Dim myquerry As String = "SELECT VVSR_TAC.OUTL_ID As STORE, VVSR_TAC.BR_Name as Brand, VVSR_TAC.OUTL_NAME as Name, " & _
            " TAC_DESCRIPTION.Abbrev as S, PRODS.Abreviacion AS Prod, " & _
            " VVSR_TAC.LOC_Vol*" & final_factor & " as `Loc Vol`, " & _
            " VVSR_TAC.FL_VOL*" & final_factor & " as `Fac Vol`," & _
            " VVSR_TAC.BRD_VOL*" & final_factor & " as `Brand Vol`, VVSR_TAC.PRICE_VOL as `Price Vol`," & _
            " VVSR_TAC.OPER_VOL*" & final_factor & " as `Oper Vol`, " & _
            " Round(VVSR_TAC.CALC_AFT_CIERRE,0)*" & final_factor & " as `Calc Vol`," & _
            " Round(VVSR_TAC.Diff,0)*" & final_factor & " as Diff, " & _
            " if(VVSR_TAC.Survey_Vol=0,100, Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`, " & _
            " VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`, " & _
            " VVSR_TAC.BA_SCR as `BA Scr`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`, " & _
            " VVSR_TAC.PRICE_SCR as `Price SCR`, VVSR_TAC.MERCH_SCR as `Merch SCR`, Round(VVSR_TAC.AREA_SCR,0) as `AREA SCR`, " & _
                " Round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR`, " & _
            " if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1, Round(VVSR_TAC.Diff,0)) As ABS_Delta FROM (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) INNER JOIN TAC_DESCRIPTION ON VVSR_TAC.Tac_Type = TAC_DESCRIPTION.Code " & _
            " Where (((TAC_DESCRIPTION.Abbrev<>""B"") or (Diff <>0)) and (" & mystring & ")) AND VVSR_TAC.TACTIC_ID=" & mytacticid & _
            " ORDER BY VVSR_TAC.Tac_Type DESC , abs(VVSR_TAC.Diff) DESC;"

        ' The ORDER BY above only fixes the table's row order; the grid shows the DefaultView sort
        ' set below.
        mydatatable = queryDataTable(myquerry)
        'Table with Basecase
        Dim dt As New DataTable
        ' Base-case rows are added only for a single product; product 5 has no VVSR_BaseCase rows
        ' matched here.
        If cboProduct.SelectedValue <> 5 Then
            ' Joins each Tac_Type 1 outlet of the tactic with its base-case row and the tactic's
            ' Diff, so the base row can sort beside its tactic row.
            myquerry = "SELECT OUTL_TAC.Tac_Type, VVSR_BaseCase.*, ""B"" as S , VVSR_TAC.Diff" & _
             " FROM (OUTL_TAC INNER JOIN VVSR_BaseCase ON OUTL_TAC.OUTL_ID = VVSR_BaseCase.OUTL_ID) " & _
             " INNER JOIN VVSR_TAC ON (VVSR_BaseCase.Ref_Prod = VVSR_TAC.Ref_Prod) AND (OUTL_TAC.OUTL_ID = VVSR_TAC.OUTL_ID) AND (OUTL_TAC.TACTIC_ID = VVSR_TAC.TACTIC_ID)" & _
             " Where  OUTL_TAC.Tac_Type=1 and VVSR_BaseCase.Ref_Prod=" & cboProduct.SelectedValue & " AND VVSR_TAC.TACTIC_ID=" & mytacticid & " ;"
            dt = queryDataTable(myquerry)
            If dt.Rows.Count > 0 Then
                For comp = 0 To dt.Rows.Count - 1
                    Myrow = mydatatable.NewRow()
                    With dt.Rows(comp)
                        Myrow("STORE") = .Item("OUTL_ID")
                        Myrow("Brand") = .Item("BR_Name")
                        ' "RB" replaces the "B" from the query, so these rows stand apart from
                        ' tactic rows marked B.
                        Myrow("S") = "RB"
                        Myrow("PROD") = Nombre_Productos(.Item("Ref_Prod"))
                        Myrow("Name") = .Item("OUTL_Name")
                        Myrow("Loc Vol") = .Item("Loc_Vol")
                        Myrow("Fac Vol") = .Item("FL_Vol")
                        Myrow("Brand Vol") = .Item("BRD_Vol")
                        Myrow("Price Vol") = .Item("PRICE_Vol")
                        Myrow("Oper Vol") = .Item("OPER_Vol")
                        Myrow("Calc Vol") = .Item("CALC_Vol")
                        ' A Diff below 1 is rounded and negated, and other values are only
                        ' rounded. For example, -37.6 gives 38, sharing the ABS_Delta of the same
                        ' store's tactic row.
                        Myrow("ABS_Delta") = IIf(NZ(.Item("Diff"), 0) < 1, Math.Round(NZ(.Item("Diff"), 0), 0) * -1, Math.Round(NZ(.Item("Diff"), 0), 0))
                        Myrow("DMD SCR") = .Item("DMD_Scr")
                        Myrow("TRAFFIC SCR") = .Item("Traffic_Scr")
                        Myrow("MERCH SCR") = .Item("Merch_Scr")
                        Myrow("OPER SCR") = Math.Round(.Item("Oper_Scr"), 0)
                        Myrow("AREA SCR") = Math.Round(.Item("Area_Scr"), 0)
                        Myrow("PRICE SCR") = .Item("Price_Scr")
                        Myrow("BA SCR") = .Item("BA_Scr")
                        Myrow("BC SCR") = Math.Round(.Item("BC_Scr"), 2)
                        Myrow("FAC SCR") = .Item("Fac_Scr")

                    End With

                    mydatatable.Rows.Add(Myrow)
                Next
            End If
        End If
        '----------------------------------------------
        '--------Populate Basecase----------------------
        Dim mysort As String = "ABS_Delta Desc, STORE"
        Dim myfilter As String = ""
        Dim mystr As String = "{0} {1}"
        ' With an empty filter this yields "ABS_Delta Desc, STORE ". Largest changes come first,
        ' and equal changes group by store, which keeps a store's RB and tactic rows next to each
        ' other.
        mydatatable.DefaultView.Sort = String.Format(mystr, mysort, myfilter)

        Dim j As Integer
        With DataGridView1
            'Ensures that any existing columns are first cleared
            .Columns.Clear()
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False
            'Cyan shading every other row
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            .AutoGenerateColumns = True
            ' The grid binds through DefaultView, so row i in the grid follows the sorted order,
            ' not the table order.
            .DataSource = mydatatable
            Dim LogoColumn As New DataGridViewImageColumn
            'An image is created with a specified resolution
            myBmp = Image.FromFile(Logos_Dir & "INDEPENDIENTE.bmp")
            'Then assigned to the datagrid image column
            LogoColumn.Image = myBmp
            LogoColumn.HeaderText = "BRAND"
            LogoColumn.Name = "LOGOBRAND"
            ' Inserting at index 1 moves every query column after STORE one place right; the fixed
            ' indexes below count this column.
            DataGridView1.Columns.Insert(1, LogoColumn)
            If ShowLogo.Checked Then
                DataGridView1.Columns("Brand").Visible = False
                DataGridView1.Columns("LOGOBRAND").Visible = True
                ' Logos and store banding are applied only when ShowLogo is checked; otherwise
                ' rows keep the grid's alternating cyan.
                For myi = 0 To DataGridView1.Rows.Count - 1
                    ' The logo file is the brand name plus ".bmp". Brands with no file get a
                    ' fallback image chosen by Model.
                    If System.IO.File.Exists(Logos_Dir & DataGridView1.Rows(myi).Cells("Brand").Value & ".bmp") Then
                        myBmp = Image.FromFile(Logos_Dir & DataGridView1.Rows(myi).Cells("Brand").Value & ".bmp").GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                        DataGridView1.Rows(myi).Cells("LOGOBRAND").Value = myBmp
                    Else
                        If Model = "JPCST" Or Model = "HOCST" Then
                            myBmp = Image.FromFile(Logos_Dir & "CVS.bmp").GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                        Else
                            myBmp = Image.FromFile(Logos_Dir & "INDEPENDIENTE.bmp").GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                        End If
                        DataGridView1.Rows(myi).Cells("LOGOBRAND").Value = myBmp
                    End If
                    If Not DataGridView1.Rows(myi).Cells("Brand").Value = Nothing Then
                        DataGridView1.Rows(myi).Cells("BRAND").ToolTipText = NZ(DataGridView1.Item(2, myi).Value, "N/A").ToString
                    End If
                    ' Consecutive rows of the same store keep the current band color, and a new
                    ' store flips it. Starting on WhiteSmoke, stores 10, 10, 12 give WhiteSmoke,
                    ' WhiteSmoke, Cyan.
                    If myi = 0 Then
                        .Rows(myi).DefaultCellStyle.BackColor = Me.default_color
                    ElseIf DataGridView1.Item(0, myi).Value = DataGridView1.Item(0, myi - 1).Value Then
                        .Rows(myi).DefaultCellStyle.BackColor = Me.default_color
                    Else
                        .Rows(myi).DefaultCellStyle.BackColor = Me.Change_Color()
                    End If
                Next
            Else
                DataGridView1.Columns("Brand").Visible = True
                DataGridView1.Columns("LOGOBRAND").Visible = False
            End If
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
            .Columns(1).Width = 45
            .Columns(3).Width = 125
            .Columns(4).Width = 30
            .Columns(5).Width = 60
            .Columns(6).Width = 60
            .Columns(12).Width = 60
            .Columns(10).Width = 60
            ' Each volume column from Fac Vol to Calc Vol is compared with the column to its left.
            ' A step that lowers the volume is red, a step that raises it is blue, and the tooltip
            ' gives the difference. For example, Loc 1000 and Fac 900 makes Fac red with "-100".
            For j = 7 To 11
                .Columns(j).Width = 60
                For i = 0 To .RowCount - 1
                    If NZ(.Item(j, i).Value, 0) < NZ(.Item(j - 1, i).Value, 0) Then
                        .Item(j, i).Style.ForeColor = Color.Red
                        ' j - 7 runs from 0 to 4: Fac, Brand, Price, Oper and Calc Vol.
                        ' ToolTip1.ForeColor is one setting for the whole component, so after the
                        ' loops it holds the value from the last cell handled.
                        Select Case j - 7
                            Case 0
                                ToolTip1.ForeColor = Color.Red
                                DataGridView1.Item(j, i).ToolTipText = "Fac below Avg-> : " & NZ(.Item(j, i).Value, 0) - NZ(.Item(j - 1, i).Value, 0)
                            Case 1
                                ToolTip1.ForeColor = Color.Red
                                DataGridView1.Item(j, i).ToolTipText = "Brand below Avg-> : " & NZ(.Item(j, i).Value, 0) - NZ(.Item(j - 1, i).Value, 0)
                            Case 2
                                ToolTip1.ForeColor = Color.Red
                                DataGridView1.Item(j, i).ToolTipText = "High Prices-> : " & NZ(.Item(j, i).Value, 0) - NZ(.Item(j - 1, i).Value, 0)
                            Case 3 'MM 3 points of Merchandising Practices
                                DataGridView1.Item(j, i).ToolTipText = "(Merch & Area S.) Neg Contribution-> : " & NZ(.Item(j, i).Value, 0) - NZ(.Item(j - 1, i).Value, 0)
                                ToolTip1.ForeColor = Color.Red
                            Case 4 'BC 4 points of operations
                                DataGridView1.Item(j, i).ToolTipText = "Bad operations Avg-> : " & NZ(.Item(j, i).Value, 0) - NZ(.Item(j - 1, i).Value, 0)
                                ToolTip1.ForeColor = Color.Red
                            Case Else
                                DataGridView1.Item(j, i).ToolTipText = ""
                                ToolTip1.ForeColor = Color.WhiteSmoke
                        End Select
                    ElseIf NZ(.Item(j, i).Value, 0) > NZ(.Item(j - 1, i).Value, 0) Then
                        .Item(j, i).Style.ForeColor = Color.Blue
                        Select Case j - 7
                            Case 0
                                DataGridView1.Item(j, i).ToolTipText = "Fac above Avg-> +: " & NZ(.Item(j, i).Value, 0) - NZ(.Item(j - 1, i).Value, 0)
                                ToolTip1.ForeColor = Color.Blue
                            Case 1
                                DataGridView1.Item(j, i).ToolTipText = "Brand above Avg-> +: " & NZ(.Item(j, i).Value, 0) - NZ(.Item(j - 1, i).Value, 0)
                                ToolTip1.ForeColor = Color.Blue
                            Case 2
                                DataGridView1.Item(j, i).ToolTipText = "Low Prices-> +: " & NZ(.Item(j, i).Value, 0) - NZ(.Item(j - 1, i).Value, 0)
                                ToolTip1.ForeColor = Color.Blue
                            Case 3 'MM 3 points of Merchandising Practices
                                DataGridView1.Item(j, i).ToolTipText = "(Merch & Area S.) Neg Contribution-> +: " & NZ(.Item(j, i).Value, 0) - NZ(.Item(j - 1, i).Value, 0)
                                ToolTip1.ForeColor = Color.Blue
                            Case 4 'BC 4 points of operations
                                DataGridView1.Item(j, i).ToolTipText = "Good operations-> +: " & NZ(.Item(j, i).Value, 0) - NZ(.Item(j - 1, i).Value, 0)
                                ToolTip1.ForeColor = Color.Blue
                            Case Else
                                DataGridView1.Item(j, i).ToolTipText = ""
                                ToolTip1.ForeColor = Color.WhiteSmoke
                        End Select
                    Else
                        .Item(j, i).Style.ForeColor = Color.Black
                    End If

                Next i
            Next j
            '----Column 12 not negative ----
            j = 12
            For i = 0 To .RowCount - 1
                If NZ(.Item(j, i).Value, 0) < 0 Then
                    .Item(j, i).Style.ForeColor = Color.Red
                Else
                    .Item(j, i).Style.ForeColor = Color.Black
                End If

            Next
            ' Header back colors set below are painted only when visual styles are turned off for
            ' the headers.
            .EnableHeadersVisualStyles = False
            .Columns(6).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
            .Columns(6).DefaultCellStyle.Format = "#,###"
            .Columns(7).HeaderCell.Style.BackColor = System.Drawing.Color.Yellow
            .Columns(7).DefaultCellStyle.Format = "#,###"
            .Columns(8).HeaderCell.Style.BackColor = System.Drawing.Color.LightSalmon
            .Columns(8).DefaultCellStyle.Format = "#,###"
            .Columns(9).HeaderCell.Style.BackColor = System.Drawing.Color.Orange
            .Columns(9).DefaultCellStyle.Format = "#,###"
            .Columns(9).ToolTipText = "PRICE Volume"
            .Columns(10).HeaderCell.Style.BackColor = System.Drawing.Color.LightBlue
            .Columns(10).DefaultCellStyle.Format = "#,###"
            .Columns(10).ToolTipText = "Oper Volume"
            .Columns(11).HeaderCell.Style.BackColor = System.Drawing.Color.Black
            .Columns(11).HeaderCell.Style.ForeColor = System.Drawing.Color.White
            .Columns(11).DefaultCellStyle.Format = "#,###"
            .Columns(11).ToolTipText = "Actual Volume"
            .Columns(12).DefaultCellStyle.Format = "#,###"
            .Columns(14).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
            .Columns(14).ToolTipText = "Demand or Residential Suppor"
            .Columns(15).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
            .Columns(15).ToolTipText = "TRAFFIC"
            .Columns(16).HeaderCell.Style.BackColor = System.Drawing.Color.Yellow
            .Columns(16).ToolTipText = "FACILITIES"
            .Columns(17).HeaderCell.Style.BackColor = System.Drawing.Color.LightSalmon
            .Columns(17).ToolTipText = "BRAND PRESENCE"
            .Columns(18).HeaderCell.Style.BackColor = System.Drawing.Color.LightSalmon
            .Columns(18).ToolTipText = "BRAND CONCEPT"
            .Columns(18).DefaultCellStyle.Format = "0.00"
            .Columns(19).HeaderCell.Style.BackColor = System.Drawing.Color.Orange
            .Columns(19).ToolTipText = "PRICE"
            .Columns(20).HeaderCell.Style.BackColor = System.Drawing.Color.LightBlue
            .Columns(20).ToolTipText = "MERCHANDISING PRACTICES"
            .Columns(21).HeaderCell.Style.BackColor = System.Drawing.Color.LightBlue
            .Columns(21).ToolTipText = "AREA SCORE"
            .Columns(22).HeaderCell.Style.BackColor = System.Drawing.Color.Black
            .Columns(22).HeaderCell.Style.ForeColor = System.Drawing.Color.White
            .Columns(22).ToolTipText = "OPERATIONS or INTANGIBLES"
            ' Hidden because it only drives the sort; the signed Diff stays visible.
            .Columns("ABS_Delta").Visible = False
            DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithAutoHeaderText
            For n = 0 To .ColumnCount - 1
                ' Headers are translated from the unchanged Name, so Columns("ABS_Delta") and
                ' similar lookups keep working.
                .Columns(n).HeaderText = Translated_Str(.Columns(n).Name)
            Next
            .EndEdit()
            .Refresh()
            .Parent.Refresh()
        End With
        ' Form height fits up to 35 rows: rows times row height, plus one row and 95 pixels. For
        ' example, 10 rows of 22 gives 220+22+95 = 337, and more than 35 rows caps at 36*22+95.
        Me.Height = IIf(DataGridView1.RowCount > 35, 95 + DataGridView1.RowTemplate.Height + 35 * DataGridView1.RowTemplate.Height, DataGridView1.RowCount * DataGridView1.RowTemplate.Height + DataGridView1.RowTemplate.Height + 95)
        DataGridView1.AutoSize = True
        'To copy headers text including column headers to the clipboard
        DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
    End Sub

    ''' <summary>
    ''' Switches default_color between WhiteSmoke and Cyan and returns the new color. Storing it
    ''' lets the following rows of the same store reuse it through default_color.
    ''' </summary>
    Public Function Change_Color() As Color
        If Me.default_color = Color.WhiteSmoke Then
            Me.default_color = Color.Cyan
            Change_Color = Color.Cyan
        ElseIf Me.default_color = Color.Cyan Then
            Me.default_color = Color.WhiteSmoke
            Change_Color = Color.WhiteSmoke
        Else
        End If
    End Function

    Private Sub CopyPasteButtom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' If some cell is actually selected, copy the selection
        If DataGridView1.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            Try
                ' User has to paste in Excel
                System.Windows.Forms.Clipboard.SetDataObject(DataGridView1.GetClipboardContent())

            Catch ex As System.Runtime.InteropServices.ExternalException
                MsgBox("The Clipboard could not be accessed. Please try again.")
            End Try
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTactic.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The Vols_Vars and Shares options decide which view is rebuilt; with neither checked the grid
    ''' is left as it is.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Vols_Vars.Checked Then
            Call Simulacion()
        ElseIf Shares.Checked Then
            Call Populate_Shares(cboTactic.SelectedValue)
        End If

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DataGridView1.SelectAll()
        Try
            System.Windows.Forms.Clipboard.SetDataObject(DataGridView1.GetClipboardContent())
        Catch ex As System.Runtime.InteropServices.ExternalException
            MsgBox("The Clipboard could not be accessed. Please try again.")
        End Try
    End Sub

    Private Sub GetFormImageNoTitle()
        Dim bounds, withoutTitleBar, titleBar As Integer
        Dim borders As Integer
        Dim formGraphics, formHDC As IntPtr
        Dim g As Graphics = Me.CreateGraphics()
        ' lets take a picture of ourselves
        formImage = New Bitmap(Me.Size.Width - 53, Me.Size.Height - 95, g)
        ' create a graphics object for the bitmap
        Dim bg As Graphics = Graphics.FromImage(formImage)
        ' get the Device Context for the whole form
        formGraphics = g.GetHdc()
        ' and for our bitmap
        formHDC = bg.GetHdc()
        'These size with title bar
        bounds = Me.Width - Me.ClientRectangle.Width
        withoutTitleBar = Me.Height - Me.ClientRectangle.Height
        'Assume that borders were of same thickness
        borders = bounds \ 2
        titleBar = withoutTitleBar - borders
        ' copy the form into the bitmap
        BitBlt(formHDC, -5, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height, formGraphics, 0, 50, SRCCOPY)
        ' release hold
        g.ReleaseHdc(formGraphics)
        bg.ReleaseHdc(formHDC)
    End Sub
    ' needed for copying the form to the bitmap
    ' copy rectangular block of pixels
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, _
         ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Long

    ''' <summary>
    ''' Raster operation code passed to BitBlt in CaptureControl.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020 ' byte-for-byte copy

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim misValue As Object = System.Reflection.Missing.Value

        xlApp = New Microsoft.Office.Interop.Excel.Application
        xlWorkBook = xlApp.Workbooks.Add(misValue)
        xlWorkSheet = xlWorkBook.Sheets("sheet1")

        Dim myrownow As Integer
        Dim mycolnow As Integer

        For myrownow = 0 To DataGridView1.RowCount() - 2
            For mycolnow = 0 To DataGridView1.ColumnCount() - 1
                xlWorkSheet.Cells(myrownow + 1, mycolnow + 1) = DataGridView1.Item(mycolnow, myrownow).Value.ToString()
            Next
        Next

        xlWorkSheet.SaveAs("C:\DORVANEX\DORVANEX.xlsx")
        xlWorkBook.Close()
        xlApp.Quit()

        Call releaseObject(xlApp)
        Call releaseObject(xlWorkBook)
        Call releaseObject(xlWorkSheet)
        MsgBox("You can find the file C:\DORVANEX\DORVANEX.xlsx")
    End Sub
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
    ''' Copies a picture of the grid to the clipboard. Scroll bars are hidden and the form is nudged
    ''' one pixel and repainted, so the capture shows no scroll bars. Activate brings the form
    ''' forward first, because the copy takes the pixels currently on screen.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DataGridView1.ScrollBars = ScrollBars.None
        Me.Height += 1
        Me.Refresh()
        Call Activate()
        Dim bm As Bitmap
        bm = CaptureControl(DataGridView1)
        System.Windows.Forms.Clipboard.Clear()
        System.Windows.Forms.Clipboard.SetImage(bm)
        DataGridView1.ScrollBars = ScrollBars.Vertical
        Me.Height -= 1
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Copies the control's on-screen pixels into a new bitmap with BitBlt. Each device context is
    ''' released in a Finally, in reverse order of acquisition, before its Graphics is disposed.
    ''' Parts of the control hidden by other windows come out as whatever covers them, and the
    ''' caller owns the returned bitmap.
    ''' </summary>
    Function CaptureControl(ByVal c As Control) As Bitmap
        ' Create a bitmap from the visible clientrectangle of the control
        Dim ControlBitmap As New Bitmap(c.Width - 0, c.Height)
        Dim g1 As Graphics = c.CreateGraphics()
        Try
            Using MyGraphics As Graphics = Graphics.FromImage(ControlBitmap)
                Dim dc2 As IntPtr
                Dim dc1 As IntPtr = g1.GetHdc()
                Try
                    dc2 = MyGraphics.GetHdc()
                    Try
                        BitBlt(dc2, 0, 0, c.Width, c.Height, dc1, 0, 0, SRCCOPY)
                    Finally
                        MyGraphics.ReleaseHdc(dc2)
                    End Try
                Finally
                    g1.ReleaseHdc(dc1)
                End Try
            End Using
            Return ControlBitmap
        Finally
            g1.Dispose()
        End Try
    End Function

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        PrintDGV.Print_DataGridView(DataGridView1)
    End Sub

    ''' <summary>
    ''' Checking adds an editable "Select" checkbox column that stores 1 or 0; unchecking removes it
    ''' and stops the marker animation. butDrawSelectedZone is shown only while the column exists,
    ''' which its click handler relies on when reading Cells("Select").
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSelect.CheckedChanged

        If chbSelect.Checked Then
            Dim col As New DataGridViewCheckBoxColumn

            col.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            col.ThreeState = False
            col.TrueValue = 1
            col.FalseValue = 0
            col.DataPropertyName = "Visible"
            col.HeaderText = "     "
            col.Name = "Select"
            col.ReadOnly = False
            DataGridView1.Columns.Add(col)

            ' DisplayIndex 0 shows the column first, while its real index stays last, so the
            ' index-based formatting done during populate is unaffected.
            DataGridView1.Columns("Select").DisplayIndex = 0
            DataGridView1.Columns("Select").Width = 20
            butDrawSelectedZone.Visible = True
        Else
            ' Populate_Shares and ShowTacticForm clear the columns with Select left checked, and
            ' Columns.Remove throws ArgumentException if no column is named "Select".
            If DataGridView1.Columns.Contains("Select") Then DataGridView1.Columns.Remove("Select")

            ' Needs the page in webBrowser to be loaded, because the call goes into its script.
            webBrowser.Document.InvokeScript("disableMarkerAnimation")
            butDrawSelectedZone.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs when an edit in the Select column ends, turning the store's map marker animation on or
    ''' off. It is skipped while flagAnimation is False during the header's select-all toggle.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If flagAnimation Then
            With DataGridView1
                If .Columns(e.ColumnIndex).Name = "Select" Then

                    If .Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 1 Or _
                                      .Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                        ' args(2) gives three slots; only the store id and the on/off flag are
                        ' filled.
                        Dim args(2) As Object
                        args(0) = .Rows(e.RowIndex).Cells("STORE").Value
                        args(1) = True
                        'activar
                        webBrowser.Document.InvokeScript("SetMarkerAnimation", args)
                    Else
                        'desactivar
                        Dim args(2) As Object
                        args(0) = .Rows(e.RowIndex).Cells("STORE").Value
                        args(1) = False
                        webBrowser.Document.InvokeScript("SetMarkerAnimation", args)
                    End If

                End If
            End With
        End If
    End Sub
    Private Sub ShowLogo_CheckedChanged(sender As Object, e As EventArgs) Handles ShowLogo.CheckedChanged

    End Sub

    ''' <summary>
    ''' Collects the checked stores and reads their coordinates for the chosen tactic and product.
    ''' It clears the map's zones, adds four corner points 0.0005 degrees around each store, and
    ''' asks the page to draw and zoom to the hull. Any exception is shown in a message box.
    ''' </summary>
    Private Sub butDrawSelectedZone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDrawSelectedZone.Click
        Try
            butSave.Visible = True
            Dim mifilter As String = ""
            For c = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(c).Cells("Select").Value = 1 Or _
                    DataGridView1.Rows(c).Cells("Select").Value = True Then

                    ' Builds a chain such as " OUTL_ID= 12 or  OUTL_ID= 15 or ", one term per
                    ' checked row.
                    mifilter = mifilter & " OUTL_ID= " & DataGridView1.Rows(c).Cells("Store").Value & " or "

                End If
            Next

            If mifilter.Length = 0 Then
                MsgBox("please select at least one")
                Exit Sub
            End If

            ' Removing the last three characters drops the trailing "or ", so " OUTL_ID= 12 or "
            ' becomes " OUTL_ID= 12 ".
            mifilter = mifilter.Substring(0, mifilter.Length - 3)
            ' GASOLINE & DIESEL (5) has no rows of its own: as in the grid, it takes products 1 and 2.
            Dim myquery As String = "Select LATY_NUM, LONX_NUM  " & _
                " From VVSR_TAC " & _
                " Where(TACTIC_ID = " & cboTactic.SelectedValue & ") and " & IIf(cboProduct.Text = "GASOLINE & DIESEL", "(ref_prod = 1 or ref_prod = 2)", "ref_prod = '" & cboProduct.SelectedValue & "'") & " and ( " & mifilter & ")"

            Dim dt As DataTable = QueryView(myquery)
            If dt.Rows.Count > 0 Then
                webBrowser.Document.InvokeScript("PriceZonesClear")
                webBrowser.Document.InvokeScript("clearOverlayperimeterCircle")

                Dim args(2) As Object

                For i = 0 To dt.Rows.Count - 1
                    ' The four points are the store's coordinates shifted by -/-, +/+, -/+ and +/-
                    ' 0.0005, a small square around the store.
                    args(0) = dt.Rows(i)("lATY_NUM") - 0.0005
                    args(1) = dt.Rows(i)("LONX_NUM") - 0.0005
                    args(2) = i + 0
                    webBrowser.Document.InvokeScript("PriceZonesChargePoints", args)
                    args(0) = dt.Rows(i)("lATY_NUM") + 0.0005
                    args(1) = dt.Rows(i)("LONX_NUM") + 0.0005
                    args(2) = i + 1
                    webBrowser.Document.InvokeScript("PriceZonesChargePoints", args)
                    args(0) = dt.Rows(i)("lATY_NUM") - 0.0005
                    args(1) = dt.Rows(i)("LONX_NUM") + 0.0005
                    args(2) = i + 2
                    webBrowser.Document.InvokeScript("PriceZonesChargePoints", args)
                    args(0) = dt.Rows(i)("lATY_NUM") + 0.0005
                    args(1) = dt.Rows(i)("LONX_NUM") - 0.0005
                    args(2) = i + 3
                    webBrowser.Document.InvokeScript("PriceZonesChargePoints", args)
                Next

                ' The array is rebuilt with five slots; four are filled for TA_CR_Show.
                args = New Object(4) {}
                args(0) = 3
                args(1) = cboTactic.SelectedValue
                args(2) = "TACTIC: " & cboTactic.Text
                args(3) = My.Settings.TA_Color
                webBrowser.Document.InvokeScript("TA_CR_Show", args)

                webBrowser.Document.InvokeScript("zoomToPolyPtsHull")

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stops marker animation on the map page when the form closes, so markers do not keep moving
    ''' after the grid is gone.
    ''' </summary>
    Private Sub Tactica_frm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        webBrowser.Document.InvokeScript("disableMarkerAnimation")
    End Sub

    ''' <summary>
    ''' Opens frmSavePolygonos without blocking this form and hides the button until the next zone
    ''' is drawn.
    ''' </summary>
    Private Sub butSave_Click(sender As Object, e As EventArgs) Handles butSave.Click
        Try
            Dim mifrmSavePoligono As New frmSavePolygonos
            mifrmSavePoligono.Show()
            butSave.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps butSave hidden whenever the draw button is hidden, so saving is offered only while the
    ''' Select column exists.
    ''' </summary>
    Private Sub butDrawSelectedZone_VisibleChanged(sender As Object, e As EventArgs) Handles butDrawSelectedZone.VisibleChanged
        If butDrawSelectedZone.Visible = False Then
            butSave.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Normally True. The header toggle sets it False while it moves the current cell through the
    ''' Select column, so the CellEndEdit calls raised by those moves send no per-cell script calls.
    ''' </summary>
    Private flagAnimation As Boolean = True
    ''' <summary>
    ''' Clicking the Select header checks or unchecks every row. Moving the current cell through the
    ''' rows and then to Store ends any open edit, so row 0's value is current. Row 0 decides the
    ''' direction: if it is checked, all rows are cleared and animation is stopped; otherwise all
    ''' rows are set and each store's marker is animated.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        If DataGridView1.Columns(e.ColumnIndex).Name = "Select" Then
            'Todos desactivados
            flagAnimation = False
            Dim i As Int32
            i = 0
            While i < DataGridView1.RowCount - 1 'filas que hayan sido visitadas
                DataGridView1.CurrentCell = DataGridView1.Rows(i).Cells("Select")
                i += 1
            End While

            If e.RowIndex = -1 Then 'apriete en el header
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Store")
            Else
                DataGridView1.CurrentCell = DataGridView1.Rows(e.RowIndex).Cells("Store")
            End If
            ' Example: row 0 unchecked and rows 1 to 3 checked, so every row ends up checked and
            ' animated.
            If (DataGridView1.Rows(0).Cells("Select").Value = True Or _
                DataGridView1.Rows(0).Cells("Select").Value = 1) Then
                For i = 0 To DataGridView1.RowCount - 1
                    DataGridView1.Rows(i).Cells("Select").Value = 0
                    webBrowser.Document.InvokeScript("disableMarkerAnimation")
                Next
            Else
                For i = 0 To DataGridView1.RowCount - 1
                    DataGridView1.Rows(i).Cells("Select").Value = 1

                    Dim args(2) As Object
                    args(0) = DataGridView1.Rows(i).Cells("STORE").Value
                    args(1) = True
                    'activar
                    webBrowser.Document.InvokeScript("SetMarkerAnimation", args)
                Next
            End If
            ' Restored after the bulk change, so single-cell edits drive the map again.
            flagAnimation = True
        End If
    End Sub

End Class
