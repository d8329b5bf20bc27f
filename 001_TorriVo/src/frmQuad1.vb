' Draws a quadrant scatter chart on the ZedGraph control zg1 that compares each outlet's location
' volume (X) with its actual volume (Y), with one curve per checked brand that uses the brand's
' logo as its point symbol. Form load fills the label, operation-type, product and brand
' selectors. Button1 turns the checked brands into an OR'ed SQL condition in BrandString and calls
' Matriz_desempeño. That method picks a base, area or tactic data source from the flags set by
' set_is_an_Area or set_is_a_Tactic, adds brand curves through createCurve, and draws average and
' 45-degree reference lines with quadrant captions. Clicking a point whose tag parses as an
' integer looks up that outlet's coordinates and passes them to Center_GMAP. The mode setters
' should run before Load, because Bind_Brand_Combo reads IS_THIS_AN_AREA when the form loads.
Imports ZedGraph
Imports BCGbd
Imports QuabeRo
Public Class frmQuad1
    Inherits frmParent

    Dim startPt As PointF
    Dim startX As Double
    Dim startY As Double
    Private isDragPoint As Boolean = False
    Dim dragCurve As CurveItem
    Dim dragIndex As Integer
    Dim startPair As PointPair
    Private ProductSelected As Integer
    Private AsesorSelected As Integer
    ''' <summary>
    ''' Holds the result of the average query built in Matriz_desempeño; its first cell becomes the
    ''' average used for both reference lines.
    ''' </summary>
    Private dsAvgs As New DataSet
    ''' <summary>
    ''' Axis-title unit suffixes indexed directly by the product code in cboProducto.SelectedValue:
    ''' slot 0 is never a product, slots 1 to 4 are the modeled products, and slot 5 is the combined
    ''' product offered for LAGAS and NAGAS.
    ''' </summary>
    Private Nombre_Unidad() As Object
    ''' <summary>
    ''' Last SQL text built by Matriz_desempeño, reused first for the average query and then for the
    ''' max/min summary query.
    ''' </summary>
    Private Sql_Strg As String
    ''' <summary>
    ''' Brand names kept in the same order as the CheckedListBox1 items, so a checked index in
    ''' Button1_Click maps straight to its brand name.
    ''' </summary>
    Private list(0) As String
    ''' <summary>
    ''' Pane of the control passed to Matriz_desempeño; createCurve and the label helpers add to
    ''' whatever pane was set there, so they depend on at least one render having run.
    ''' </summary>
    Private myPane As GraphPane
    Private Text0 As New TextObj
    Private Text2 As New TextObj
    Private Text3 As New TextObj
    Private Text4 As New TextObj
    ''' <summary>
    ''' The five volume statistics below are reset to zero at the start of every Matriz_desempeño
    ''' call and then filled from the summary query.
    ''' </summary>
    Private avg_vol As Double = 0
    Private max_vol As Double = 0
    Private max_lvol As Double = 0
    Private min_vol As Double = 0
    Private min_lvol As Double = 0
    Private tactic_id1 As Integer
    ''' <summary>
    ''' Area mode; every branch tests this flag before IS_THIS_A_TACTIC1, so if both flags are set
    ''' the area branch is the one used.
    ''' </summary>
    Private IS_THIS_AN_AREA As Boolean = False
    Private myareaID As Integer
    Private IS_THIS_A_TACTIC1 As Boolean = False
    ''' <summary>
    ''' OR'ed brand condition built by Button1_Click, for example ` VVSR.BR_NAME="A" Or
    ''' VVSR.BR_NAME="B"`, whose table prefix matches the current mode.
    ''' </summary>
    Private BrandString As String
    ''' <summary>
    ''' Set by Button1_Click to an empty string when exactly one brand is checked and to "MERCADO"
    ''' otherwise, including when no brand is checked.
    ''' </summary>
    Private marketOrBrand As String

    Public Sub New()
        InitializeComponent()
        AddHandler zg1.PointValueEvent, AddressOf MyPointclickEvent
    End Sub

    ''' <summary>
    ''' Switches the form to area mode for the given area id. Area queries filter on Tactic_ID=0
    ''' rather than on tactic_id1, and tactic_id1 is cleared here.
    ''' </summary>
    Public Sub set_is_an_Area(ByVal areaID_ As Integer)
        IS_THIS_AN_AREA = True
        myareaID = areaID_
        tactic_id1 = 0
    End Sub
    ''' <summary>
    ''' Switches to tactic mode. The Object argument is converted to Integer on assignment, so a
    ''' value that cannot convert raises an InvalidCastException here.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Object)
        tactic_id1 = tactic_id
        IS_THIS_A_TACTIC1 = True
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The label modes come from a UNION of constants, so values 0 to 4 pair with the captions
        ' that createCurve matches by text; index 1 makes "ID" the default tag.
        FillComboBox(Labels, BD.QueryView("Select 0,'None' UNION Select 1,'ID' UNION Select 2,'Name' UNION Select 3,'ID & Name' UNION Select 4,'CLIENT ID'"), False, "")
        Labels.SelectedIndex = 1
        RadioButton1.Checked = False
        CheckedListBox1.Visible = False
        ' Products are bound before brands because the brand list is filtered by the selected
        ' product; setting the product index also raises the product change handlers, which
        ' rebuild the brand list.
        Bind_Product_Combo()
        Bind_Operacion_Combo()
        Bind_Brand_Combo()

        ' Only these Model values assign the unit array; the first four models use a fixed
        ' currency suffix for every product code.
        If Model = "JPCST" Then
            Nombre_Unidad = {"N/A", "¥)", "¥)", "¥)", "¥)", "¥)"}
        ElseIf Model = "HOCST" Then
            Nombre_Unidad = {"N/A", "$)", "$)", "$)", "$)", "$)"}
        ElseIf Model = "CLSUPER" Then
            Nombre_Unidad = {"N/A", "CLP)", "CLP)", "CLP)", "CLP)", "CLP)"}
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Dim myVarUnit As String
            ' For the gas models, products 1, 2 and 5 use the volume unit read from SETTINGS,
            ' while codes 3 and 4 keep fixed suffixes.
            myVarUnit = NZ(BD.QueryView("Select VOLUME_UNIT From SETTINGS;").Rows(0)(0), "")
            Nombre_Unidad = {"N/A", myVarUnit, myVarUnit, "( $ )", " (M3)", myVarUnit}
        End If
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub
    ''' <summary>
    ''' Fills the operation-type filter with a leading 0/'ALL' entry; Version1 picks which lookup
    ''' group is read, and each caption comes from the column named by Language unless that column
    ''' is empty, in which case CODE_NAME is used.
    ''' </summary>
    Public Sub Bind_Operacion_Combo()
        If Version1 > 1 Then
            FillComboBox(Tipo_Operacion, BD.QueryView("select 0,'ALL' UNION select  BASE_CODE, if(" + Language + " like '',CODE_NAME," + Language + ") from LK where LK_GRP_NAME like 'TYPE_OF_OPERATION1' And code_name <>'<N/A>' And Base_Code<5"), False, "")
        Else
            FillComboBox(Tipo_Operacion, BD.QueryView("select 0,'ALL' UNION select  BASE_CODE, if(" + Language + " like '',CODE_NAME," + Language + ") from LK where LK_GRP_NAME like 'TYPE_OF_OPERATION2' And code_name <>'<N/A>' And Base_Code<5"), False, "")
        End If
    End Sub


    ''' <summary>
    ''' Lists the modeled products; for LAGAS and NAGAS a synthetic entry with value 5 is added,
    ''' which Matriz_desempeño treats as products 1 and 2 summed per outlet.
    ''' </summary>
    Public Sub Bind_Product_Combo()
        If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
            FillComboBox(cboProducto, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1"), False, "")
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            FillComboBox(cboProducto, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1" + " union select 5, 'Gas & DSL'"), False, "")
        End If
        cboProducto.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' This handler and Producto_SelectedIndexChanged both handle cboProducto.SelectedValueChanged,
    ''' so the brand list is rebuilt twice per change; the result is the same because
    ''' Bind_Brand_Combo clears the items first.
    ''' </summary>
    Private Sub Producto_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProducto.SelectedValueChanged
        Bind_Brand_Combo()
    End Sub

    ''' <summary>
    ''' Runs the per-brand outlet query and binds its columns straight to a curve: Loc_Vol becomes
    ''' X, CALC_Vol1 becomes Y, and the column chosen by the label mode becomes each point's tag.
    ''' The DataTable matches column names case-insensitively, so the query aliases Calc_Vol1 and
    ''' OUTL_lbl still resolve.
    ''' </summary>
    Public Sub createCurve(ByVal br_name As String, ByVal SqlString As String)
        Dim dList As New DataSourcePointList
        Dim dt As DataTable = BD.queryDataTable(SqlString)
        ' A brand with no qualifying outlets only produces a message and adds no curve; the other
        ' brands continue to be drawn.
        If dt.Rows.Count = 0 Then
            MsgBox("No Stores were chosen given your inputs...")
        Else
            Dim tipo As String = ""
            ' Maps the label caption to a tag column. With "None" the tag member is empty, so
            ' points carry no tag and no point labels are created.
            Select Case Labels.Text
                Case "None"
                    tipo = ""
                Case "ID"
                    tipo = "OUTL_ID"
                Case "CLIENT ID"
                    tipo = "CLIENT_ID"
                Case "Name"
                    tipo = "OUTL_NAME"
                Case "ID & Name"
                    tipo = "OUTL_LBL"
            End Select
            With dList
                .DataSource = dt
                .XDataMember = "Loc_Vol"
                .YDataMember = "CALC_Vol1"
                .TagDataMember = tipo
            End With

            Dim Lcurve As LineItem = myPane.AddCurve(br_name, dList, Color.Black, SymbolType.Square)
            Dim img As Bitmap
            ' The logo file is copied into a new Bitmap inside the Using block, so the file handle
            ' is released when fileImg is disposed. If DoesImageexist returns an empty path,
            ' Image.FromFile throws, and Matriz_desempeño's outer Catch shows the message.
            Using fileImg As Image = Image.FromFile(DoesImageexist(MainModule.Logos_Dir & br_name & ".BMP"), True)
                img = New Bitmap(fileImg)
            End Using
            ' Here we set the size of the symbols, although we do not use this for image symbol type.
            Lcurve.Symbol.Size = 14
            ' Hide the symbol border
            Lcurve.Symbol.Border.IsVisible = False
            ' Here we create a filled brush with our image
            Lcurve.Symbol.Fill = New Fill(img, System.Drawing.Drawing2D.WrapMode.Clamp)
            ' Of course you want to turn the line off, or at
            ' least set it to a different color than the symbol if you leave it on.
            Lcurve.Line.IsVisible = False
            ' Point labels read each point's Tag, so they are only added when a tag column was
            ' bound.
            If Labels.Text <> "None" Then
                MyZEDGLabels(Lcurve, br_name)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Builds the whole chart for the current product, brands, operation type and mode. It computes
    ''' an average location volume, adds one curve per brand, then computes per-outlet extremes to
    ''' size the reference lines, sets fixed axis ranges, and finally redraws the control. Any
    ''' exception ends the render with a message box.
    ''' </summary>
    Public Sub Matriz_desempeño(ByVal base As ZedGraphControl)
        Try
            myPane = base.GraphPane
            ' The accumulators are cleared because the summary loop adds to them with +=; without
            ' the reset, a second render would add onto the previous totals.
            max_lvol = 0
            max_vol = 0
            avg_vol = 0
            min_vol = 0
            min_lvol = 0
            ' BrandString is empty when no brand was checked, and every brand filter below needs
            ' at least one clause.
            If BrandString.Length = 0 Then
                MsgBox("You must select at least one brand in order to generate this graph")
                Exit Sub
            End If

            Dim vol_field_Name As String
            ' Chooses the volume column for the mode: CALC_VOL for an area, CALC_AFT_CIERRE for a
            ' tactic, and Calc_Vol for the base. The window title names the area or tactic looked
            ' up by its id.
            If IS_THIS_AN_AREA Then
                vol_field_Name = "CALC_VOL"
                Me.Text = "Matrix - Area : " & BD.QueryView("select Area_name from AREAS where Area_id=" & myareaID).Rows(0)(0)
            ElseIf IS_THIS_A_TACTIC1 Then
                vol_field_Name = "CALC_AFT_CIERRE"
                Me.Text = "Matrix - Tactic : " & BD.QueryView("select TACTIC_DESC from TACTIC where TACTIC_ID=" & tactic_id1).Rows(0)(0)
            Else
                vol_field_Name = "Calc_Vol"
                Me.Text = "Matrix - Base"
            End If
            ' Removes the previous curves and every text object, including point labels and
            ' quadrant captions, so each render starts from an empty pane.
            myPane.CurveList.Clear()
            myPane.GraphObjList.Clear()
            If IS_THIS_AN_AREA Then
                myPane.Title.Text = Honduras_Var.IIf(Language = "Spanish", "Matriz de Desempeño", "Performance Matrix") & " - " & cboProducto.Text & " - " & BD.QueryView("select Area_name from AREAS where Area_id=" & myareaID).Rows(0)(0)
            ElseIf IS_THIS_A_TACTIC1 Then
                myPane.Title.Text = Honduras_Var.IIf(Language = "Spanish", "Matriz de Desempeño", "Performance Matrix") & " - " & cboProducto.Text & " - " & BD.QueryView("select TACTIC_DESC from TACTIC where TACTIC_ID=" & tactic_id1).Rows(0)(0)
            Else
                myPane.Title.Text = Honduras_Var.IIf(Language = "Spanish", "Matriz de Desempeño", "Performance Matrix") & " - " & cboProducto.Text & " - " & MainModule.Market_Name
            End If
            ' The unit comes from the product code; for example, code 5 under LAGAS appends the
            ' SETTINGS volume unit to both axis titles.
            myPane.XAxis.Title.Text() = Honduras_Var.IIf(Language = "Spanish", "Volumen Ubicación ", "Location Volume ") & Nombre_Unidad(cboProducto.SelectedValue)
            myPane.YAxis.Title.Text = Honduras_Var.IIf(Language = "Spanish", "Volumen Real ", "Actual Volume ") & Nombre_Unidad(cboProducto.SelectedValue)


            If cboProducto.SelectedIndex = -1 Then Exit Sub

            ' For the combined product, the average is the sum of two averages, one over product 1
            ' rows and one over product 2 rows, counting only positive volumes. For example, an
            ' average of 100 for product 1 and 60 for product 2 gives 160.
            If (Model = "LAGAS" Or Model = "NAGAS") AndAlso cboProducto.SelectedValue = 5 Then
                If IS_THIS_AN_AREA Then
                    ' The combined-product area average joins VVSR to AREAS_OUTL, whereas the
                    ' single-product area average below reads VVSR_TAC rows with Tactic_ID=0.
                    Sql_Strg = " (select sum(average)  from ( select avg( " & vol_field_Name & ")  as average from VVSR " &
                              " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & " " &
                               " where REF_PROD=1 and " & vol_field_Name & " >0 " &
                               " UNION ALL select avg( " & vol_field_Name & ") as average from VVSR " &
                               " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & " " &
                               " where REF_PROD=2 and " & vol_field_Name & " >0) as tab2 ) ;"
                ElseIf IS_THIS_A_TACTIC1 Then
                    Sql_Strg = " (select sum(average)  from ( select avg( " & vol_field_Name & ")  as average from VVSR_TAC " &
                               " where  Tactic_ID=" & tactic_id1 & " and REF_PROD=1 and " & vol_field_Name & " >0 " &
                               " UNION ALL select avg( " & vol_field_Name & ") as average from VVSR_TAC " &
                               " where  Tactic_ID=" & tactic_id1 & " and REF_PROD=2 and " & vol_field_Name & " >0) as tab2 ) ;"
                Else
                    Sql_Strg = " (select sum(average)  from ( select avg( " & vol_field_Name & ")  as average from VVSR where REF_PROD=1 and " & vol_field_Name & " >0 " &
                               " UNION ALL select avg( " & vol_field_Name & ") as average from VVSR where REF_PROD=2 and " & vol_field_Name & " >0) as tab2 ) ;"
                End If
            Else
                ' For a single product, the average is a plain avg of the mode's volume column
                ' over rows of that product with positive volume, restricted to the area's outlets
                ' or to the tactic id.
                If IS_THIS_AN_AREA Then
                    Sql_Strg = "Select avg(" + vol_field_Name + ") as `AVG_VOL` from VVSR_TAC " &
                              " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID &
                               " Where  " + vol_field_Name + ">0 and Tactic_ID=0 and Ref_Prod=" + cboProducto.SelectedValue.ToString() + ";"
                ElseIf IS_THIS_A_TACTIC1 Then
                    Sql_Strg = "Select avg(" + vol_field_Name + ") as `AVG_VOL` from VVSR_TAC Where " + vol_field_Name + ">0 and Tactic_ID=" & tactic_id1 & " and Ref_Prod=" + cboProducto.SelectedValue.ToString() + ";"
                Else
                    Sql_Strg = "Select avg(" + vol_field_Name + ") as `AVG_VOL` from VVSR Where " + vol_field_Name + ">0 and Ref_Prod=" + cboProducto.SelectedValue.ToString() + ";"
                End If
            End If
            dsAvgs = BD.queryDataSet(Sql_Strg)
            ' The first cell of the first returned table is the average; it is copied into avg_vol
            ' later and centers both axes.
            Dim avgLocVol As Single = CSng(NZ(dsAvgs.Tables(0).Rows(0)(0), 0))

            Dim ds As New DataSet
            Dim strTipoOperacion As String = ""
            ' This operation-type clause is used only by the combined-product curve queries; the
            ' single-product and summary queries inline the same condition.
            If Tipo_Operacion.Text <> "ALL" Then
                strTipoOperacion = " And (" & If(IS_THIS_AN_AREA Or IS_THIS_A_TACTIC1, "VVSR_TAC", "VVSR") & ".Type_of_Operation=" & Tipo_Operacion.SelectedValue & ")"
            End If

            Dim k As Integer
            Dim dt As DataTable
            Dim dr As DataRow
            ' Combined product: brands are taken from Brand rows for product 1 or 2. DISTINCT
            ' keeps a brand that has rows for both products from being drawn twice.
            If cboProducto.SelectedValue = 5 Then
                Dim TargetString As String

                ' The table prefixes are stripped so the brand condition works against the Brand
                ' table; for example, ` VVSR.BR_NAME="A" Or VVSR.BR_NAME="B"` becomes `
                ' BR_NAME="A" Or BR_NAME="B"`.
                dt = BD.queryDataTable("Select Distinct `BR_NAME` From Brand Where (" & BrandString.Replace("VVSR_TAC.", "").Replace("VVSR.", "") & ")  And `N_Sites`>0 and ((`Ref_Prod`=1) or (`Ref_Prod`=2)) ")
                For k = 0 To dt.Rows.Count - 1
                    'Create the curves with an x,y pair and a tag
                    If IS_THIS_AN_AREA Then
                        ' Groups by outlet so that each outlet gives a single point whose X and Y
                        ' are the sums of its product 1 and product 2 rows; AVG is the mean of
                        ' those per-outlet Loc_Vol sums within the area.
                        TargetString = "Select VVSR_TAC.OUTL_ID, OUTL.CLIENT_ID, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " &
                                        "sum(" + vol_field_Name + ") As Calc_Vol1,  sum(Loc_Vol) as Loc_Vol," &
                                        "(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR_TAC " &
                                        " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID &
                                        " where  Tactic_ID=0 and (Ref_Prod=1 or Ref_Prod=2) group by VVSR_TAC.OUTL_ID) as tab1) as`AVG`, VVSR_TAC.OUTL_NAME " &
                                        " From VVSR_TAC " &
                                        " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID &
                                        " LEFT JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " &
                                        " WHERE  Tactic_ID=0 and ((VVSR_TAC.`BR_NAME`=""" & SqlText(dt.Rows(k)(0)) & """) And (VVSR_TAC." & vol_field_Name & ">0) " & strTipoOperacion & " And (VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2)) group by VVSR_TAC.OUTL_ID, `AVG`, VVSR_TAC.OUTL_NAME;"
                    ElseIf IS_THIS_A_TACTIC1 Then
                        TargetString = "Select VVSR_TAC.OUTL_ID, OUTL.CLIENT_ID, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " &
                                         "sum(" + vol_field_Name + ") As Calc_Vol1,  sum(Loc_Vol) as Loc_Vol," &
                                         "(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR_TAC" &
                                         " where  Tactic_ID=" & tactic_id1 & " and (Ref_Prod=1 or Ref_Prod=2) group by VVSR_TAC.OUTL_ID) as tab1) as`AVG`, VVSR_TAC.OUTL_NAME " &
                                         " From VVSR_TAC " &
                                         " LEFT JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " &
                                         " WHERE  Tactic_ID=" & tactic_id1 & " and ((VVSR_TAC.`BR_NAME`=""" & SqlText(dt.Rows(k)(0)) & """) And (VVSR_TAC." & vol_field_Name & ">0) " & strTipoOperacion & " And (VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2)) group by VVSR_TAC.OUTL_ID, `AVG`, VVSR_TAC.OUTL_NAME;"
                    Else
                        TargetString = "Select VVSR.OUTL_ID,OUTL.CLIENT_ID, convert(concat(VVSR.OUTL_ID, ' ',VVSR.OUTL_NAME), char) as OUTL_lbl, " &
                                       "sum(" + vol_field_Name + ") As Calc_Vol1,  sum(Loc_Vol) as Loc_Vol," &
                                       "(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR " &
                                       "where (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1) as`AVG`, VVSR.OUTL_NAME " &
                                       " From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " &
                                       " WHERE ((VVSR.`BR_NAME`=""" & SqlText(dt.Rows(k)(0)) & """) And (VVSR." & vol_field_Name & ">0) " & strTipoOperacion & " And (VVSR.Ref_Prod=1 or VVSR.Ref_Prod=2)) group by OUTL_ID, `AVG`, OUTL_NAME;"
                    End If

                    ' The curve is named after the brand, and the same name selects the logo file
                    ' in createCurve.
                    createCurve(dt.Rows(k)(0), TargetString)
                Next
            Else
                Dim mystring As String
                ' Single product: only brands with sites for the chosen Ref_Prod that match the
                ' checked brand condition get a curve.
                mystring = "Select `BR_NAME` From Brand Where (" + _
                    BrandString.Replace("VVSR_TAC.", "").Replace("VVSR.", "") + _
                    ") And `N_Sites`>0 and `Ref_Prod`=" + cboProducto.SelectedValue.ToString() + ""


                dt = BD.queryDataTable(mystring)
                For k = 0 To dt.Rows.Count - 1
                    'Create the curves with an x,y pair and a tag

                    If IS_THIS_AN_AREA Then
                        Dim TargetString As String
                        ' Each matching row becomes one point, with no grouping. The trailing If
                        ' closes the WHERE parentheses either way: with "ALL" it adds just ")",
                        ' and otherwise it adds ") And ...Type_of_Operation=code", so "((A) And
                        ' (B) And (C) " always ends balanced.
                        TargetString = "Select VVSR_TAC.OUTL_ID,OUTL.CLIENT_ID, VVSR_TAC.OUTL_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " & vol_field_Name & " As Calc_Vol1, Loc_Vol," &
                            "((Select avg(Loc_Vol) from VVSR_TAC " &
                            " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID &
                            " where  Tactic_ID=0 and Ref_Prod=" + cboProducto.SelectedValue.ToString() & ")) as`AVG`, VVSR_TAC.OUTL_NAME, VVSR_TAC.FL_VOL, " &
                            " VVSR_TAC.PRICE_VOL, VVSR_TAC.OPER_VOL, VVSR_TAC.Fac_SCR " &
                            " From VVSR_TAC " &
                            " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & " " &
                            " LEFT JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " &
                            " WHERE  Tactic_ID=0 and  ((VVSR_TAC.`BR_NAME`=""" & SqlText(dt.Rows(k)(0)) & """) And  (VVSR_TAC." + vol_field_Name + ">0) And (VVSR_TAC.`Ref_Prod`=" + cboProducto.SelectedValue.ToString() + ") " & If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ";"
                        createCurve(dt.Rows(k)(0), TargetString)
                    ElseIf IS_THIS_A_TACTIC1 Then
                        Dim TargetString As String
                        TargetString = "Select VVSR_TAC.OUTL_ID,OUTL.CLIENT_ID, VVSR_TAC.OUTL_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " & vol_field_Name & " As Calc_Vol1, Loc_Vol," &
                            "((Select avg(Loc_Vol) from VVSR_TAC " &
                            " where  Tactic_ID=" & tactic_id1 & " and Ref_Prod=" + cboProducto.SelectedValue.ToString() & ")) as`AVG`, VVSR_TAC.OUTL_NAME, VVSR_TAC.FL_VOL, " &
                            " VVSR_TAC.PRICE_VOL, VVSR_TAC.OPER_VOL, VVSR_TAC.Fac_SCR " &
                            " From VVSR_TAC " &
                            " LEFT JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID  " &
                            " WHERE  Tactic_ID=" & tactic_id1 & " and  ((VVSR_TAC.`BR_NAME`=""" & SqlText(dt.Rows(k)(0)) & """) And  (VVSR_TAC." + vol_field_Name + ">0) And (VVSR_TAC.`Ref_Prod`=" + cboProducto.SelectedValue.ToString() & ") " & If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ";"
                        createCurve(dt.Rows(k)(0), TargetString)
                    Else
                        Dim TargetString As String
                        TargetString = "Select VVSR.OUTL_ID, OUTL.CLIENT_ID, VVSR.OUTL_NAME, convert(concat(VVSR.OUTL_ID, ' ',VVSR.OUTL_NAME), char) as OUTL_lbl, " & vol_field_Name & " As Calc_Vol1, Loc_Vol," &
                            "((Select avg(Loc_Vol) from VVSR " &
                            " where Ref_Prod=" + cboProducto.SelectedValue.ToString() & ")) as`AVG`, VVSR.OUTL_NAME, VVSR.FL_VOL, " &
                            " VVSR.PRICE_VOL, VVSR.OPER_VOL, VVSR.Fac_SCR " &
                            " From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " &
                            " WHERE ((VVSR.`BR_NAME`=""" & SqlText(dt.Rows(k)(0)) & """) And  (VVSR." + vol_field_Name + ">0) And (VVSR.`Ref_Prod`=" + cboProducto.SelectedValue.ToString() & ") " & If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ";"
                        createCurve(dt.Rows(k)(0), TargetString)
                    End If
                Next
            End If

            Try
                Sql_Strg = Sql_Strg

                ' The summary queries compute the extremes used to size the reference lines. The
                ' combined product first sums each outlet's two products in tab2 and then takes
                ' max/min over outlets; a single product takes max/min over rows directly.
                If cboProducto.SelectedValue = 5 Then
                    If IS_THIS_AN_AREA Then
                        Sql_Strg = "select  max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol, " & _
                        " min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol, count(Max_Vol) as N_Outlt " & _
                        " from (select sum(" + vol_field_Name + ") as Max_Vol , sum(Loc_Vol) as Max_LVol, " & _
                        " sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol   From VVSR_TAC " & _
                        " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & _
                        " where  Tactic_ID=0 and  ((" & BrandString & _
                        ") And (VVSR_TAC." + vol_field_Name + ">0) And " & _
                        "(Ref_Prod=1 or Ref_Prod=2) " & If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & " " & _
                        " group by VVSR_TAC.OUTL_ID) as tab2"
                    ElseIf IS_THIS_A_TACTIC1 Then
                        Sql_Strg = "select max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol, " & _
                        " min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol, count(Max_Vol) as N_Outlt " & _
                        " from (select sum(" + vol_field_Name + ") as Max_Vol , sum(Loc_Vol) as Max_LVol, " & _
                        " sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol   From VVSR_TAC " & _
                        " where  Tactic_ID=" & tactic_id1 & " and  ((" & BrandString & _
                        ") And (VVSR_TAC." + vol_field_Name + ">0) And " & _
                        "(Ref_Prod=1 or Ref_Prod=2) " & If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & " " & _
                        " group by VVSR_TAC.OUTL_ID) as tab2"
                    Else
                        Sql_Strg = "select max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol, " & _
                        " min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol, count(Max_Vol) as N_Outlt " & _
                        " from (select sum(" + vol_field_Name + ") as Max_Vol , sum(Loc_Vol) as Max_LVol, " & _
                        " sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol   From VVSR " & _
                        "INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " & _
                        " where ((" & BrandString & _
                        ") And (VVSR." + vol_field_Name + ">0) And " & _
                        "(Ref_Prod=1 or Ref_Prod=2) " & If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & " " & _
                        " group by VVSR.OUTL_ID) as tab2"
                    End If
                Else
                    If IS_THIS_AN_AREA Then
                        Sql_Strg = "Select count(Loc_Vol) as N_Outlt, " & _
                        "Max(" + vol_field_Name + ") as Max_Vol , " & _
                        "Max(Loc_Vol) as Max_LVol,  Min(" + vol_field_Name + ") as Min_Vol , " & _
                        "Min(Loc_Vol) as Min_LVol  From VVSR_TAC " & _
                        " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & _
                        "  where  Tactic_ID=0 and  ((" & BrandString & _
                        ") And (VVSR_TAC." + vol_field_Name + ">0) And " & _
                        "(VVSR_TAC.`Ref_Prod`=" & cboProducto.SelectedValue.ToString() & If(Tipo_Operacion.Text = "ALL", ")", ") " & _
                        "And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ");"
                    ElseIf IS_THIS_A_TACTIC1 Then
                        Sql_Strg = "Select  count(Loc_Vol) as N_Outlt, " & _
                        "Max(" + vol_field_Name + ") as Max_Vol , " & _
                        "Max(Loc_Vol) as Max_LVol,  Min(" + vol_field_Name + ") as Min_Vol , " & _
                        "Min(Loc_Vol) as Min_LVol  From VVSR_TAC  " & _
                        " where  Tactic_ID=" & tactic_id1 & " and  ((" & BrandString & _
                        ") And (VVSR_TAC." + vol_field_Name + ">0) And " & _
                        "(VVSR_TAC.`Ref_Prod`=" & cboProducto.SelectedValue.ToString() & If(Tipo_Operacion.Text = "ALL", ")", ") " & _
                        "And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ");"
                    Else
                        Sql_Strg = "Select ((Select AVG(" + vol_field_Name + ") From VVSR Where (VVSR." + vol_field_Name + ">0) And (VVSR.`Ref_Prod`=" + cboProducto.SelectedValue.ToString() & ") " & ")) as Avg_Vol, " & _
                        " count(Loc_Vol) as N_Outlt, Max(" + vol_field_Name + ") as Max_Vol , Max(Loc_Vol) as Max_LVol, " & _
                        " Min(" + vol_field_Name + ") as Min_Vol , Min(Loc_Vol) as Min_LVol " & _
                        " From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " & _
                        " where ((" + BrandString + ") And (VVSR." + vol_field_Name + ">0) And (VVSR.`Ref_Prod`=" + cboProducto.SelectedValue.ToString() & If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ");"
                    End If
                End If
                ' Each summary query aggregates at its outer level without GROUP BY, so it returns
                ' one row, and the += updates act as plain assignments after the reset at the top.
                Dim dtt As New DataTable
                dtt = BD.queryDataTable(Sql_Strg)
                For k = 0 To dtt.Rows.Count - 1
                    dr = dtt.Rows(k)
                    avg_vol = avgLocVol
                    ' Max_Vol and Max_LVol are read by column name; min_vol and min_lvol are read
                    ' by position, so which column they receive follows the column order of the
                    ' query chosen above.
                    max_vol += NZ(dr("Max_Vol"), 0)
                    max_lvol += NZ(dr("Max_LVol"), 0)
                    min_vol += NZ(dr(3), 0)
                    min_lvol += NZ(dr(4), 0)
                Next k

                ' Horizontal average line at y = avg_vol, running from x = 0 to twice the largest
                ' location volume, with a middle point at half of it. For example, max_lvol 4000
                ' gives points at x 0, 2000 and 8000.
                Dim myPointPairList2 As New PointPairList
                Dim x1, y1 As Double
                x1 = 0
                y1 = avg_vol
                myPointPairList2.Add(x1, y1)
                x1 = max_lvol / 2
                y1 = avg_vol
                myPointPairList2.Add(x1, y1)
                x1 = max_lvol * 2
                y1 = avg_vol
                myPointPairList2.Add(x1, y1)


                ' The legend shows the rounded average with group separators, for example 1234.6
                ' as "1,235". The custom "###" format prints nothing for a zero average.
                Dim mycurve2 As LineItem = myPane.AddCurve(Honduras_Var.IIf(Language = "Spanish", "Prom Vol Ubic- ", "Avg Loc Vol- ") & Math.Round(avg_vol, 0).ToString("###,###,###"), myPointPairList2, Color.Blue, SymbolType.Circle)
                mycurve2.Symbol.Size = 12
                mycurve2.Symbol.Border.IsVisible = False
                mycurve2.Line.IsVisible = True
                mycurve2.Line.Width = 3

                ' Define a set of points to place in the graph
                Dim myPointPairList As New PointPairList
                Dim x2, y2 As Double
                x2 = 0
                y2 = 0
                myPointPairList.Add(x2, y2)
                x2 = max_lvol / 2
                y2 = max_lvol / 2
                myPointPairList.Add(x2, y2)
                x2 = max_lvol * 2
                y2 = max_lvol * 2
                myPointPairList.Add(x2, y2)

                Dim mycurve3 As LineItem = myPane.AddCurve("45" + Chr(176), myPointPairList, Color.Black, SymbolType.Circle)
                mycurve3.Symbol.Size = 12
                mycurve3.Symbol.Border.IsVisible = False
                mycurve3.Line.IsVisible = True
                mycurve3.Line.Width = 3

            Catch
                MsgBox(Err.Description)
            End Try
            dr = Nothing

            'Add curves for averages
            Dim myPointPairList4 As New PointPairList
            Dim x4, y4 As Double
            x4 = avg_vol
            y4 = 0
            myPointPairList4.Add(x4, y4)
            x4 = avg_vol
            y4 = max_vol / 2
            myPointPairList4.Add(x4, y4)
            x4 = avg_vol
            y4 = max_vol * 2
            myPointPairList4.Add(x4, y4)

            Dim mycurve4 As LineItem = myPane.AddCurve(Honduras_Var.IIf(Language = "Spanish", "Prom Vol Real- ", "Avg Actual Vol- ") & Math.Round(avg_vol, 0).ToString("###,###,###"), myPointPairList4, Color.Blue, SymbolType.VDash)
            mycurve4.Symbol.Size = 12
            mycurve4.Symbol.Border.IsVisible = False
            mycurve4.Line.IsVisible = True
            mycurve4.Line.Width = 3
            myPane.XAxis.MajorGrid.IsVisible = True
            myPane.YAxis.MajorGrid.IsVisible = True
            ' Both axes are fixed to 0 to 2×avg_vol so that the crossing of the averages sits at
            ' the chart's center; for example, avg_vol 500 gives 0 to 1000 on each axis.
            myPane.YAxis.Scale.Min = 0
            myPane.YAxis.Scale.Max = avg_vol * 2
            myPane.XAxis.Scale.Min = 0
            myPane.XAxis.Scale.Max = avg_vol * 2

            myPane.XAxis.Scale.FontSpec.Size = 14
            myPane.XAxis.Title.FontSpec.Size = 14

            myPane.YAxis.Scale.FontSpec.Size = 14
            myPane.YAxis.Title.FontSpec.Size = 14


            myPane.Title.FontSpec.Size = 16

            'Legends
            myPane.Legend.IsVisible = True

            ' Quadrant labels
            Text0 = New TextObj(Honduras_Var.IIf(Language = "Spanish", "AD Y AP", "HP & HP"), 0.9F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text0.FontSpec.StringAlignment = System.Drawing.StringAlignment.Near
            Text0.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text0)

            Text2 = New TextObj(Honduras_Var.IIf(Language = "Spanish", "BD Y AP", "LP & HP"), 0.9F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text2.FontSpec.StringAlignment = System.Drawing.StringAlignment.Near
            Text2.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text2)

            Text3 = New TextObj(Honduras_Var.IIf(Language = "Spanish", "BD Y BP", "LP & LP"), 0.01F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text3.FontSpec.StringAlignment = System.Drawing.StringAlignment.Center
            Text3.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text3)

            Text4 = New TextObj(Honduras_Var.IIf(Language = "Spanish", "AD y BP", "HP & LP"), 0.01F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text4.FontSpec.StringAlignment = System.Drawing.StringAlignment.Center
            Text4.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text4)
            myPane.Legend.Position = LegendPos.Top
            myPane.Legend.IsHStack = True

            myPane.Legend.IsVisible = True
            'Color gradient for graph
            myPane.Chart.Fill = New Fill(Color.White, Color.Khaki, 45.0F)
            myPane.Chart.Border.GradientFill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)
            myPane.Fill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)

            Dim sc As Double = 2
            myPane.YAxis.Scale.MaxGrace = 0.6
            ' With MagAuto off, ZedGraph does not move a power of ten into the axis title, so
            ' "#,###" shows full values with thousands separators.
            myPane.YAxis.Scale.MagAuto = False
            myPane.YAxis.Scale.Format = "#,###"
            myPane.Y2Axis.Scale.MagAuto = False
            myPane.Y2Axis.Scale.Format = "#,###"
            myPane.XAxis.Scale.MagAuto = False
            myPane.XAxis.Scale.Format = "#,###"

            ' AxisChange recalculates the axis layout after the curves and scales have changed;
            ' Refresh and Invalidate then repaint the control.
            base.AxisChange()

            base.Refresh()
            base.Invalidate()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds one text object per point, showing the point's tag at (x, y + 2) in axis units; for
    ''' example, a point at (1500, 800) gets its label at (1500, 802). The text is drawn behind the
    ''' curves, and a Nothing tag prints as an empty string through CStr.
    ''' </summary>
    Private Sub MyZEDGLabels(ByRef mycurve As CurveItem, ByRef CurveName As String)
        Dim sc As Double = 2 ' Vertical offset of the labels
        Dim p As Integer
        For p = 0 To mycurve.NPts - 1
            Dim pt As PointPair = mycurve.Points(p)
            ' Create a text label from the point's tag
            Dim text As New TextObj(CStr(pt.Tag), pt.X, pt.Y + sc, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)

            With text
                .ZOrder = ZOrder.E_BehindCurves
                .FontSpec.Border.IsVisible = False
                .FontSpec.Fill.IsVisible = False
                .FontSpec.Size = 9.0
                .FontSpec.FontColor = Color.Blue
            End With

            myPane.GraphObjList.Add(text)
        Next
        myPane.YAxis.Scale.MaxGrace = 0.6
    End Sub

    ''' <summary>
    ''' Adds an empty-text object, drawn behind everything, at each point of the curve; the label
    ''' objects already in GraphObjList stay where they are.
    ''' </summary>
    Private Sub MyZEDGLabels_Remove(ByRef mycurve As CurveItem)
        Dim sc As Double = 2 ' Vertical offset of the labels
        Dim p As Integer
        For p = 0 To mycurve.NPts - 1
            Dim pt As PointPair = mycurve.Points(p)
            ' Create an empty text label at the point
            Dim text As New TextObj("", pt.X, pt.Y + sc, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)

            With text
                .ZOrder = ZOrder.H_BehindAll
                .FontSpec.Border.IsVisible = False
                .FontSpec.Fill.IsVisible = False
                .FontSpec.Size = 9.0
                .FontSpec.FontColor = Color.Blue
            End With

            myPane.GraphObjList.Add(text)
        Next
        myPane.YAxis.Scale.MaxGrace = 0.6
    End Sub
    ''' <summary>
    ''' Returns the requested logo path if the file exists, otherwise a default logo in Logos_Dir
    ''' chosen by Model. If the default is also missing, it shows a message and returns an empty
    ''' string.
    ''' </summary>
    Private Function DoesImageexist(ByRef Imagen As String) As String
        If IO.File.Exists(Imagen) Then
            Return Imagen
        Else
            If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
                If IO.File.Exists(Logos_Dir & "CVS.bmp") Then
                    Return Logos_Dir & "CVS.bmp"
                Else
                    MsgBox("Please place the default image in the logos folder")
                    Return String.Empty
                End If

            Else
                If IO.File.Exists(Logos_Dir & "Pumpicon.bmp") Then
                    Return Logos_Dir & "Pumpicon.bmp"
                Else
                    MsgBox("Please place the default image in the logos folder")
                    Return String.Empty
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Prepares a value for a double-quoted SQL string literal by doubling backslashes and double
    ''' quotes; for example, `A"B\C` becomes `A""B\\C`. Nothing and DBNull both become an empty
    ''' string through Convert.ToString.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("\", "\\").Replace("""", """""")
    End Function

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    End Sub
    Private Sub SetSize()
    End Sub
    Private Sub MyContextMenuBuilder(ByVal control As ZedGraphControl, ByVal menu As ContextMenuStrip, ByVal mousePt As Point, ByVal objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder
    End Sub
    Private Sub zedGraphControl2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles zg1.MouseClick
        Dim curve As CurveItem
        Dim iPt As Integer = 0
        Dim ptfound As Boolean
        Dim LOC_ID As Integer
        With zg1.GraphPane
            ' FindNearestPoint returns False when no point is close enough to the click, and in
            ' that case the handler exits.
            ptfound = .FindNearestPoint(New PointF(e.X, e.Y), .CurveList, curve, iPt)
        End With

        Dim dt As DataTable
        Dim dr As DataRow
        Dim SQLstr As String
        If ptfound = True Then
            Dim pair As PointPair = curve(iPt)
            ' Only tags that parse as integers are looked up; "Name", "ID & Name" and "CLIENT ID" tags end
            ' here. Points with no tag, including the reference lines, keep LOC_ID at 0 and query
            ' OUTL_ID 0.
            If Labels.Text = "CLIENT ID" Then Exit Sub
            If pair.Tag IsNot Nothing AndAlso Not Integer.TryParse(CStr(pair.Tag), LOC_ID) Then Exit Sub
        Else
            Exit Sub
        End If


        ' The table is created before the query, so if the query throws, the message is shown and
        ' the row check below finds zero rows and does nothing.
        dt = New DataTable
        ' Looks up the outlet's stored longitude and latitude. An id with no OUTL row leaves the
        ' map unchanged.
        SQLstr = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & LOC_ID.ToString() & ";"
        Try
            dt = BD.queryDataTable(SQLstr)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            Try
                ' Longitude is passed first and latitude second, and a conversion or map error is
                ' only reported in a message box.
                Center_GMAP(dr("LONX_NUM"), dr("LATY_NUM"))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub
#Region "Adding Calculating Points XCROSS"


    Private Sub FotoPoint()
        MsgBox("does something")
    End Sub

    ''' <summary>
    ''' Shows each curve's label in turn and then hands the curve, found again by its label in the
    ''' pane's CurveList, to MyZEDGLabels_Remove; afterwards the control is repainted.
    ''' </summary>
    Private Sub AddBetaPoint(ByVal sender As Object, ByVal args As EventArgs)
        For j As Integer = 0 To myPane.CurveList.Count - 1
            MsgBox(zg1.GraphPane.CurveList(j).Label.Text)
            MyZEDGLabels_Remove(myPane.CurveList(zg1.GraphPane.CurveList(j).Label.Text))
        Next j
        zg1.Invalidate()
    End Sub
#End Region
    Private Sub zg1_ZoomEvent(ByVal control As ZedGraphControl, ByVal oldState As ZoomState, ByVal newState As ZoomState) Handles zg1.ZoomEvent
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Unchecking the radio button also hides the brand list through
        ' RadioButton1_CheckedChanged; the checked items are kept for the next render.
        RadioButton1.Checked = False
        CheckedListBox1.Visible = False
        BrandString = ""
        Dim item As Integer
        Dim ctr1 As Integer = 0
        ' CheckedIndices positions line up with the list array because Bind_Brand_Combo fills both
        ' in the same order. The table prefix follows the mode so the clause matches the FROM
        ' table used in Matriz_desempeño.
        For Each item In CheckedListBox1.CheckedIndices
            ctr1 += 1
            If IS_THIS_AN_AREA Then
                BrandString = BrandString & " VVSR_TAC.BR_NAME=""" & SqlText(list(item)) & """ Or"
            ElseIf IS_THIS_A_TACTIC1 Then
                BrandString = BrandString & " VVSR_TAC.BR_NAME=""" & SqlText(list(item)) & """ Or"
            Else
                BrandString = BrandString & " VVSR.BR_NAME=""" & SqlText(list(item)) & """ Or"
            End If
        Next

        If ctr1 = 1 Then
            marketOrBrand = ""
        Else
            marketOrBrand = "MERCADO"
        End If

        If BrandString.Length > 0 Then
            ' Every clause ends in " Or", so the last two characters are trimmed; for example, `
            ' VVSR.BR_NAME="A" Or` becomes ` VVSR.BR_NAME="A" `, and the trailing space is
            ' harmless in SQL.
            BrandString = BrandString.Substring(0, BrandString.Length - 2)
        End If

        Matriz_desempeño(zg1)
        SetSize()
    End Sub
    Private Sub Producto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProducto.SelectedValueChanged
        Bind_Brand_Combo()
    End Sub


    Public Sub Bind_Brand_Combo()
        Dim myDataTable As New DataTable
        ' Returns early while the combo's SelectedValue is still the bound row object rather than
        ' its value, which can happen during binding before the value member applies.
        If TypeOf cboProducto.SelectedValue Is DataRowView Then Return
        Dim dt As DataTable
        If IS_THIS_AN_AREA Then
            ' Product 5 uses the brands of product 1. In area mode, only brands that appear at the
            ' area's outlets in VVSR are listed, ordered by N_SITES descending so the largest
            ' networks come first.
            dt = BD.QueryView("Select distinct Br_name from Brand where Ref_Prod=" & Honduras_Var.IIf(cboProducto.SelectedValue = 5, 1, cboProducto.SelectedValue) & " and Br_name in (select distinct Br_name from VVSR inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & " ) Order By N_SITES Desc;")
        Else
            dt = BD.QueryView("Select distinct Br_name from Brand where Ref_Prod=" & Honduras_Var.IIf(cboProducto.SelectedValue = 5, 1, cboProducto.SelectedValue) & " Order By N_SITES Desc;")
        End If

        Dim myCustomBrand As String = ""

        ' For products 1 to 4, the brand whose name equals that product's PRODS.CLIENT_NAME is
        ' pre-checked; for product 5 no client brand is looked up.
        If cboProducto.SelectedValue = 1 Then
            myCustomBrand = NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=1;").Rows(0).Item(0), "")
        ElseIf cboProducto.SelectedValue = 2 Then
            myCustomBrand = NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=2;").Rows(0).Item(0), "")
        ElseIf cboProducto.SelectedValue = 3 Then
            myCustomBrand = NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=3;").Rows(0).Item(0), "")
        ElseIf cboProducto.SelectedValue = 4 Then
            myCustomBrand = NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=4;").Rows(0).Item(0), "")
        End If

        ' ReDim without Preserve discards the old names and, because VB array bounds are upper
        ' bounds, creates Rows.Count + 1 slots, one more than the items added below.
        ReDim list(dt.Rows.Count)
        CheckedListBox1.Items.Clear()
        For ctr As Integer = 0 To dt.Rows.Count - 1
            CheckedListBox1.Items.Add(dt.Rows(ctr)("Br_name"))
            list(ctr) = dt.Rows(ctr)("Br_name")
            If myCustomBrand = NZ(dt.Rows(ctr)("Br_name"), "") Then
                CheckedListBox1.SetItemChecked(ctr, True)
            End If
        Next
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_All.Click
        ' Checks every brand; the selection takes effect only on the next Button1 render.
        For x As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(x, True)
        Next
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Unselect.Click
        For x As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(x, False)
        Next
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' The radio button shows the brand list with its Select_All and Unselect buttons, and
        ' hides all three when it is unchecked.
        If RadioButton1.Checked Then
            CheckedListBox1.Visible = True
            Me.Select_All.Visible = True
            Me.Unselect.Visible = True
        Else
            CheckedListBox1.Visible = False
            Me.Select_All.Visible = False
            Me.Unselect.Visible = False
        End If
    End Sub
End Class
