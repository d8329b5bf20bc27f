' Draws a Syncfusion bubble "quadrant" chart of outlets for the chosen product and brand, with
' location volume on X, sales volume on Y and bubble size taken from one of four score columns.
' Load fills the product, label and variable combos and the brand list, and a product change
' rebinds the brands. Button1 runs Create_Bubbles, which queries two row sets (operation types
' below 3 and type 3) into DT_COMPANY and DT_DEALER, plots them as series 0 and 1, and adds two
' average lines. A click on a bubble maps its series index and point index back to a row of the
' matching DataTable, so the table row order and the plotted point order must stay the same.
Imports BCGbd

Public Class FormSyncfusion
    Dim SelectionStart As Double = Double.NaN
    ''' <summary>
    ''' Both bubble series are created once and reused: each build clears and refills their points,
    ''' and the click handler toggles their FancyToolTip.
    ''' </summary>
    Dim COMPANY As New Syncfusion.Windows.Forms.Chart.ChartSeries("Company")
    Dim Dealer As New Syncfusion.Windows.Forms.Chart.ChartSeries("Dealer")
    ''' <summary>
    ''' Row i of each table backs point i of its series; ChartRegionClick relies on this when it
    ''' reads OUTL_ID by PointIndex.
    ''' </summary>
    Dim DT_COMPANY As New DataTable
    Dim DT_DEALER As New DataTable
    ''' <summary>
    ''' Parallel arrays indexed by CboVariable.SelectedIndex, so their order must match the items
    ''' added in Load: index 2 selects the Price_SCR column and the "Price" title text.
    ''' </summary>
    Dim bubble_var() = New Object() {"FAC_SCR", "MERCH_SCR", "Price_SCR", "OPER_SCR"}
    Dim Bubble_Var_Name() = New Object() {"Facility", "Merchandising", "Price", "Operation"}
    Dim producto As Integer

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The union adds a fixed row with REF_PROD 5 after the modeled products, and choosing it
        ' switches Create_Bubbles to the aggregated VVSR_TAC queries.
        Utilitarios.FillComboBox(Me.cboProducts, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1 Union Select 5, 'Gas 7 DSl' from PRODS"), False, "")
        cboProducts.SelectedIndex = 0
        ' Index 1 makes the default bubble label the OUTL_ID alone (Case 1 in Create_Bubbles).
        cboLabels.SelectedIndex = 1

        ' The product number is the combo's bound REF_PROD, so the trailing union row gives 5.
        producto = CInt(cboProducts.SelectedValue)

        ' The item order must stay aligned with bubble_var and Bubble_Var_Name.
        CboVariable.Items.Add("Facility")
        CboVariable.Items.Add("Merchandising")
        CboVariable.Items.Add("Price")
        CboVariable.Items.Add("Operation")

        CboVariable.SelectedIndex = 0

        ' Called here as well as from the product change handler, so the brand list is filled once
        ' the product combo holds a plain value.
        Bind_Brand_Combo()
        Me.Text = "DORVANEX: " & (MainModule.Market_Name) & " / Quad Analysis - Multiple Variables"
    End Sub

    ''' <summary>
    ''' Doubles backslashes, single quotes and double quotes so the brand text can sit inside a
    ''' literal of either quote style; for example O'Hara becomes O''Hara and a\b becomes a\\b.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return value.Replace("\", "\\").Replace("'", "''").Replace("""", """""")
    End Function

    Sub Create_Bubbles()
        Dim str_company As String
        Dim str_dealer As String
        Dim LOC_VOL_AVG As Integer
        Dim SALES_VOL_AVG As Integer
        Dim LOC_VOL_MAX As Integer
        Dim SALES_VOL_MAX As Integer
        Dim str_label As String

        ' Re-read on every build, so the chart follows the combo as it is now, not as it was at
        ' load.
        producto = CInt(cboProducts.SelectedValue)
        SALES_VOL_MAX = 0
        LOC_VOL_MAX = 0

        ' For product 5, outlets are aggregated over Ref_Prod 1 and 2 in VVSR_TAC with Tactic_ID
        ' 0, and CALC_AFT_CIERRE is summed as the sales volume.
        If producto = 5 Then
            Dim TAC As Integer = 0
            Dim Var As String = "CALC_AFT_CIERRE"
            str_company = ("Select VVSR_TAC.OUTL_ID,  sum(" + Var + ") As Calc_Vol,")
            str_company += " Sum(FAC_SCR) as FAC_SCR,"
            str_company += " Sum(MERCH_SCR) as MERCH_SCR,"
            str_company += " Sum(Price_SCR) as Price_SCR,"
            str_company += " Sum(OPER_SCR) As OPER_SCR,"
            str_company += "  Sum(CALC_VOL/OPER_VOL) As Oper_Efft,"
            str_company += " sum(Loc_Vol) as Loc_Vol,"
            ' The subquery averages the per-outlet Loc_Vol sums, so every row gets the same AVG
            ' value, which is why AVG can appear in the GROUP BY.
            str_company += "(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR_TAC where  Tactic_ID=" & TAC & " and (Ref_Prod=1 or Ref_Prod=2) group by VVSR_TAC.OUTL_ID) as tab1) as`AVG`,"
            str_company += " VVSR_TAC.OUTL_NAME "
            str_company += " From VVSR_TAC "
            ' Here the brand sits in a double-quoted literal, so SqlText must also double the
            ' double quotes. TYPE_OF_OPERATION below 3 selects the company outlets.
            str_company += " WHERE  Tactic_ID=" & TAC & " and ((VVSR_TAC.`BR_NAME`=" + """" + SqlText(cboBrand.Text) + """" + ") And (VVSR_TAC." + Var + ">0) And (TYPE_OF_OPERATION<3) And (VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2))"
            ' Calc_Vol and Loc_Vol are aliased in mixed case, yet row.Item("CALC_VOL") and
            ' row.Item("LOC_VOL") still find them because DataRow column lookup falls back to a
            ' case-insensitive match.
            str_company += " group by OUTL_ID, `AVG`, OUTL_NAME;"

            str_dealer = ("Select VVSR_TAC.OUTL_ID,  sum(" + Var + ") As Calc_Vol,")
            str_dealer += " Sum(FAC_SCR) as FAC_SCR,"
            str_dealer += " Sum(MERCH_SCR) as MERCH_SCR,"
            str_dealer += " Sum(Price_SCR) as Price_SCR,"
            str_dealer += " Sum(OPER_SCR) as OPER_SCR,"
            str_dealer += "  Sum(CALC_VOL/OPER_VOL) As Oper_Efft,"
            str_dealer += " sum(Loc_Vol) as Loc_Vol,"
            str_dealer += "(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR_TAC where  Tactic_ID=" & TAC & " and (Ref_Prod=1 or Ref_Prod=2) group by VVSR_TAC.OUTL_ID) as tab1) as`AVG`,"
            str_dealer += " VVSR_TAC.OUTL_NAME "
            str_dealer += " From VVSR_TAC "
            ' Same query as the company one except TYPE_OF_OPERATION=3, which picks the dealer
            ' outlets.
            str_dealer += " WHERE  Tactic_ID=" & TAC & " and ((VVSR_TAC.`BR_NAME`=" + """" + SqlText(cboBrand.Text) + """" + ") And (VVSR_TAC." + Var + ">0) And (TYPE_OF_OPERATION=3) And (VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2))"
            str_dealer += " group by OUTL_ID, `AVG`, OUTL_NAME;"

            ' Returns, over per-outlet sums, the largest sales volume (column 0), the largest
            ' location volume (column 1) and the mean sales volume (column 2).
            str_label = " Select Max(CALC_AVG), Max(LOC_AVG), Avg(CALC_AVG)"
            str_label += " From ((Select sum(" + Var + ") As CALC_AVG, Sum(LOC_VOL) As Loc_AVG "
            str_label += " From(VVSR_TAC) "
            str_label += " Where(" + Var + " > 0 And TACTIC_ID = 0 And (Ref_prod = 1 Or Ref_Prod = 2)) "
            str_label += " Group by VVSR_TAC.OUTL_ID)) as Tab2"

            ' Despite the names, SALES_VOL_MAX holds the largest location volume and later caps
            ' the X axis, while LOC_VOL_MAX holds the largest sales volume and caps Y. The else
            ' branch keeps the same pairing.
            SALES_VOL_MAX = BD.QueryView(str_label).Rows(0).Item(1)
            LOC_VOL_MAX = BD.QueryView(str_label).Rows(0).Item(0)
            ' Assigning to Integer rounds the average, so 20000.6 becomes 20001.
            LOC_VOL_AVG = BD.QueryView(str_label).Rows(0).Item(2)
        Else
            ' Plain per-outlet rows for one product. The listed OUTL_IDs are matched against a
            ' fixed brand literal instead of their BR_NAME, so they appear under that brand
            ' whatever their own column holds.
            str_company = ("Select OUTL_ID, OUTL_NAME, TYPE_OF_OPERATION, LOC_VOL, CALC_VOL, FAC_SCR, MERCH_SCR, Price_SCR, OPER_SCR, CALC_VOL/OPER_VOL As Oper_Efft FROM VVSR " _
                                 + " Where CALC_VOL>0 And (if(OUTL_ID in (105 ,109 ,224 ,323 ,406,413,512,533 ),'CARREFOUR'," + "BR_NAME)='" + SqlText(cboBrand.Text) + "') and (Ref_Prod=" + producto.ToString + ") And (TYPE_OF_OPERATION<3);")

            str_dealer = ("Select OUTL_ID, OUTL_NAME, TYPE_OF_OPERATION, LOC_VOL, CALC_VOL, FAC_SCR, MERCH_SCR, Price_SCR, OPER_SCR, CALC_VOL/OPER_VOL As Oper_Efft FROM VVSR " _
                            + " Where CALC_VOL>0 And if(OUTL_ID in (105 ,109 ,224 ,323 ,406,413,512,533 ),'CARREFOUR'," + "BR_NAME)='" + SqlText(cboBrand.Text) + "' and Ref_Prod=" + producto.ToString + " And TYPE_OF_OPERATION=3;")


            ' Averaged over every outlet of the product, across all brands and operation types, so
            ' the quadrant lines mark a market-wide level rather than the selected brand's.
            LOC_VOL_AVG = BD.QueryView("Select Avg(CALC_VOL) From VVSR Where CALC_VOL>0 And Ref_prod=" & producto).Rows(0).Item(0)
            SALES_VOL_MAX = BD.QueryView("Select  MAX(LOC_VOL) From VVSR Where  Ref_prod=" & producto).Rows(0).Item(0)
            LOC_VOL_MAX = BD.QueryView("Select  MAX(CALC_VOL) From VVSR Where  Ref_prod=" & producto).Rows(0).Item(0)
        End If

        ' Both tables are replaced on each build, and from then on clicks index into these new
        ' tables.
        DT_COMPANY = BD.queryDataTable(str_company)
        DT_DEALER = BD.queryDataTable(str_dealer)

        ' Clearing first keeps repeated builds from piling up series and points. Adding COMPANY
        ' first makes it series 0 and Dealer series 1, as ChartRegionClick expects.
        ChartControl1.Series.Clear()
        COMPANY.Points.Clear()
        Dealer.Points.Clear()
        With ChartControl1

            .Series.Add(COMPANY) ' Creates one company series
            With .Series("Company")
                .Type = Syncfusion.Windows.Forms.Chart.ChartSeriesType.Bubble

                Dim cont As Integer = 0
                For Each row As DataRow In DT_COMPANY.Rows
                    ' Each point is X = LOC_VOL, Y = CALC_VOL and size = the chosen score column.
                    .Points.Add(row.Item("LOC_VOL"), row.Item("CALC_VOL"), row.Item(bubble_var(CboVariable.SelectedIndex)))

                    ' Styles(cont) addresses the point just added. Label modes are 0 none, 1 id, 2
                    ' "id/ name", 3 name, and any other index falls back to "id/ name".
                    Select Case cboLabels.SelectedIndex
                        Case 0
                            .Styles(cont).Text = ""
                        Case 1
                            .Styles(cont).Text = String.Format("{0}", row.Item("OUTL_ID"))
                        Case 2
                            .Styles(cont).Text = String.Format("{0}", row.Item("OUTL_ID") & "/ " & row.Item("OUTL_NAME"))
                        Case 3
                            .Styles(cont).Text = String.Format("{0}", row.Item("OUTL_NAME"))
                        Case Else
                            .Styles(cont).Text = String.Format("{0}", row.Item("OUTL_ID") & "/ " & row.Item("OUTL_NAME"))
                    End Select

                    cont += 1
                Next

                .SmartLabels = True
                .Style.DisplayText = True 'To display the series text. 
                .Style.Symbol.Color = Color.AliceBlue
                .Style.Font.Size = 16

            End With

            .Series.Add(Dealer)
            With .Series("Dealer")
                .Type = Syncfusion.Windows.Forms.Chart.ChartSeriesType.Bubble

                Dim cont As Integer = 0
                For Each row As DataRow In DT_DEALER.Rows
                    ' Same layout as the company series, so point i is row i of DT_DEALER.
                    .Points.Add(row.Item("LOC_VOL"), row.Item("CALC_VOL"), row.Item(bubble_var(CboVariable.SelectedIndex)))

                    Select Case cboLabels.SelectedIndex
                        Case 0
                            .Styles(cont).Text = ""
                        Case 1
                            .Styles(cont).Text = String.Format("{0}", row.Item("OUTL_ID"))
                        Case 2
                            .Styles(cont).Text = String.Format("{0}", row.Item("OUTL_ID") & "/ " & row.Item("OUTL_NAME"))
                        Case 3
                            .Styles(cont).Text = String.Format("{0}", row.Item("OUTL_NAME"))
                        Case Else
                            .Styles(cont).Text = String.Format("{0}", row.Item("OUTL_ID") & "/ " & row.Item("OUTL_NAME"))
                    End Select

                    cont += 1
                Next

                .SmartLabels = True
                .Style.DisplayText = True 'To display the series text. 
                .Style.Symbol.Color = Color.Red
                .Style.Font.Size = 16

            End With

            ' Vertical line at x = LOC_VOL_AVG. With an average of 20000 and LOC_VOL_MAX 90000 its
            ' points are (20000,0), (20000,20000) and (20000,90000), the middle one being where it
            ' meets the horizontal line.
            Dim Loc_Vol_serie = New Syncfusion.Windows.Forms.Chart.ChartSeries("LOC_VOL_AVG")
            .Series.Add(Loc_Vol_serie)
            With .Series("LOC_VOL_AVG")
                .Type = Syncfusion.Windows.Forms.Chart.ChartSeriesType.Line
                .Points.Add(LOC_VOL_AVG, 0)
                .Points.Add(LOC_VOL_AVG, LOC_VOL_AVG)
                .Points.Add(LOC_VOL_AVG, LOC_VOL_MAX)
                .Style.Symbol.Shape = Syncfusion.Windows.Forms.Chart.ChartSymbolShape.None
                .Style.Symbol.Color = Color.DarkGreen
                .Style.Border.Width = 4
            End With
            ' Horizontal line at y = LOC_VOL_AVG running from x 0 to the X-axis maximum. Both
            ' lines use the same average, so the quadrants split at the same value on both axes.
            Dim salesvol_serie = New Syncfusion.Windows.Forms.Chart.ChartSeries("SALES_VOL_AVG")
            .Series.Add(salesvol_serie)
            With .Series("SALES_VOL_AVG")
                .Type = Syncfusion.Windows.Forms.Chart.ChartSeriesType.Line
                .Points.Add(0, LOC_VOL_AVG)
                .Points.Add(LOC_VOL_AVG, LOC_VOL_AVG)
                .Points.Add(SALES_VOL_MAX, LOC_VOL_AVG)
                .Style.Symbol.Shape = Syncfusion.Windows.Forms.Chart.ChartSymbolShape.None
                .Style.Symbol.Color = Color.Black
                .Style.Border.Width = 4
            End With

            ' Assumes the control already owns a title at index 0.
            .Titles(0).Text = "Smart Quadrant" + " - (Loc Vol  vs. Real Vol) & Bubble:" & Bubble_Var_Name(CboVariable.SelectedIndex)
            ChartControl1.PrimaryXAxis.Title = "Location Vol"
            ChartControl1.PrimaryYAxis.Title = "Sales Volume"

            ' Ticks every 10000, so a maximum of 90000 gives ten gridlines from 0 to 90000.
            .PrimaryYAxis.Range.Min = 0
            .PrimaryYAxis.Range.Max = LOC_VOL_MAX
            .PrimaryYAxis.Range.Interval = 10000

            .PrimaryXAxis.Range.Min = 0
            .PrimaryXAxis.Range.Max = SALES_VOL_MAX
            .PrimaryXAxis.Range.Interval = 10000

            'Showing tool bar.
            .ToolBar.ButtonForeColor = System.Drawing.Color.Gray
            .ToolBar.ButtonSize = New System.Drawing.Size(28, 28)
            .ToolBar.Header = Syncfusion.Windows.Forms.Chart.ChartToolBarHeader.Print
            .ToolBar.IconPadding = 5
            .ToolBar.Padding = 5
            .ToolBar.ShowGrip = False
            .ToolBar.Spacing = 2
            .ToolBar.Visible = True

            .ZoomOutIncrement = 1.5
            .ZoomFactorX = 0.5
            .ZoomFactorY = 0.5

            ' Forces a repaint so the rebuilt series and ranges show at once.
            .Redraw(True)
        End With

    End Sub
    ''' <summary>
    ''' Fires on every SelectedValueChanged, including while the combo is being bound, which
    ''' Bind_Brand_Combo screens out.
    ''' </summary>
    Private Sub Producto_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProducts.SelectedValueChanged
        Bind_Brand_Combo()
    End Sub
    Public Sub Bind_Brand_Combo()
        ' While the combo is still binding, SelectedValue can be the whole DataRowView rather than
        ' REF_PROD, and comparing it to a number below would fail.
        If TypeOf (Me.cboProducts.SelectedValue) Is DataRowView Then
            Exit Sub
        End If
        Dim brand As String = ""
        ' For products 1 to 4 the client brand from PRODS is looked up so it can be preselected.
        ' For any other product, 5 included, nothing is looked up.
        If cboProducts.SelectedValue = 1 Then
            brand = Utilitarios.NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=1;").Rows(0).Item(0), "")
        ElseIf cboProducts.SelectedValue = 2 Then
            brand = Utilitarios.NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=2;").Rows(0).Item(0), "")
        ElseIf cboProducts.SelectedValue = 3 Then
            brand = Utilitarios.NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=3;").Rows(0).Item(0), "")
        ElseIf cboProducts.SelectedValue = 4 Then
            brand = Utilitarios.NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=4;").Rows(0).Item(0), "")
        End If


        ' Brands are listed by N_SITES in descending order, so the brand with most sites comes
        ' first.
        Dim dtb As DataTable = BD.QueryView("Select distinct Br_name from Brand where Ref_Prod=" & cboProducts.SelectedValue & " Order By N_SITES Desc;")

        cboBrand.Items.Clear()
        For i As Integer = 0 To dtb.Rows.Count - 1
            cboBrand.Items.Add(dtb.Rows(i).Item("Br_name"))

            ' Preselects the client brand when it is in the list, which sets cboBrand.Text, the
            ' value Create_Bubbles filters on.
            If brand = Utilitarios.NZ(dtb.Rows(i).Item("Br_name"), "") Then
                cboBrand.SelectedIndex = i
            End If
        Next
    End Sub

    Private Sub checkBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ChartControl1.ToolBar.Visible = (CheckBox1.Checked)
    End Sub
    Private Sub ChartControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChartControl1.MouseDown

    End Sub
    ''' <summary>
    ''' Series 0 and 1 are the company and dealer bubbles. The two average lines are series 2 and 3
    ''' and fall through without action. cboAction 0 shows the tooltip, 1 opens the one-pager and 2
    ''' opens the photos for the clicked outlet.
    ''' </summary>
    Private Sub ChartControl1_ChartRegionClick(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.Chart.ChartRegionMouseEventArgs) Handles ChartControl1.ChartRegionClick
        If e.Region.SeriesIndex = 1 Then
            Select Case cboAction.SelectedIndex
                Case 0
                    Dealer.FancyToolTip.Visible = True
                Case 1
                    Dealer.FancyToolTip.Visible = False
                    Dim onepager As New frmOnePAGER
                    onepager.iniID(DT_DEALER.Rows(e.Region.PointIndex).Item("OUTL_ID"))
                    onepager.Show()
                Case 2
                    Dealer.FancyToolTip.Visible = False
                    Dim photos As New frmPhotos
                    photos.iniID(DT_DEALER.Rows(e.Region.PointIndex).Item("OUTL_ID"))
                    photos.Show()
            End Select
        End If

        If e.Region.SeriesIndex = 0 Then
            Select Case cboAction.SelectedIndex
                Case 0
                    COMPANY.FancyToolTip.Visible = True
                Case 1
                    COMPANY.FancyToolTip.Visible = False
                    Dim onepager As New frmOnePAGER
                    onepager.iniID(DT_COMPANY.Rows(e.Region.PointIndex).Item("OUTL_ID"))
                    onepager.Show()
                Case 2
                    COMPANY.FancyToolTip.Visible = False
                    Dim photos As New frmPhotos
                    photos.iniID(DT_COMPANY.Rows(e.Region.PointIndex).Item("OUTL_ID"))
                    photos.Show()
            End Select
        End If
        ' Repaint so the tooltip visibility change takes effect.
        ChartControl1.Redraw(True)
    End Sub
    Private Sub ToolBar_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        'Rotating chart along each 5 degrees on each item clicked.
        Dim item As Syncfusion.Windows.Forms.Chart.ChartToolBarItem = TryCast(sender, Syncfusion.Windows.Forms.Chart.ChartToolBarItem)
        If item.Name = "Rotation" Then
            ChartControl1.Series3D = True
            ' Each click switches to 3D and adds 5 degrees, and exactly 90 wraps back to 30, so
            ' starting from 30 it takes twelve clicks to reach 90.
            If ChartControl1.Rotation = 90.0F Then ChartControl1.Rotation = 30.0F Else ChartControl1.Rotation += 5.0F
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The chart is rebuilt only here, so combo changes show up only after this button is
        ' pressed.
        Create_Bubbles()
    End Sub
End Class
