' Draws an outlet performance matrix on the ZedGraph control zg1, reading volumes from MySQL. For
' each checked brand it plots one point per outlet, with Loc_Vol on X and a calculated volume on
' Y, drawn as that brand's logo. It then adds an average line on each axis, a 45° line and four
' corner captions. The scope is chosen by calling set_is_an_Area or set_is_a_Tactic before the
' form is used: VVSR_TAC joined to one area's outlets, VVSR_TAC for one tactic, or VVSR for the
' base. Load fills the combos, Button1 turns the checked brands into BrandString and then calls
' Matriz_desempeño, and clicking a point centres a map on that outlet.
Imports MySql.Data.MySqlClient
Imports ZedGraph
Imports System.IO

Partial Public Class frmQuad
    Inherits TorriVo.frmParent

    Private startPt As PointF
    Private startX, startY As Double
    Private isDragPoint As Boolean = False
    Private dragCurve As CurveItem
    Private dragIndex As Integer
    Private startPair As PointPair
    Private ProductSelected, AsesorSelected As Integer
    Private themysqlCommand As New MySql.Data.MySqlClient.MySqlCommand
    Private dsAvgs As New DataSet
    ''' <summary>
    ''' Axis-title suffixes indexed by cboProducto.SelectedValue; slot 0 is "N/A" and slot 5 serves
    ''' the combined product value 5 offered in LAGAS/NAGAS.
    ''' </summary>
    Private Nombre_Unidad As Object()
    Private themysqlDataAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter(themysqlCommand)
    Private theDataSet As New DataSet
    ''' <summary>
    ''' Holds the average query first and the statistics query afterwards; both are rebuilt on every
    ''' draw.
    ''' </summary>
    Private Sql_Strg As String
    ''' <summary>
    ''' Brand names kept in step with CheckedListBox1 items by index, so Button1 can map a checked
    ''' index back to its brand name.
    ''' </summary>
    Private list As String() = New String(0) {}
    ''' <summary>
    ''' Taken from the control passed to Matriz_desempeño, so createCurve and the label helpers work
    ''' only after a draw has begun.
    ''' </summary>
    Private myPane As GraphPane
    Private Text0 As New ZedGraph.TextObj
    Private Text2 As New ZedGraph.TextObj
    Private Text3 As New TextObj
    Private Text4 As New TextObj
    ''' <summary>
    ''' Reference values reset to zero at the start of each draw and then filled from the statistics
    ''' query; they place the average lines and the axis ranges.
    ''' </summary>
    Private avg_vol As Double = 0
    Private max_vol As Double = 0
    Private max_lvol As Double = 0
    Private min_vol As Double = 0
    Private min_lvol As Double = 0

    ''' <summary>
    ''' In area mode this is forced to 0, so area queries that embed it filter on Tactic_ID=0, like
    ''' the area queries that write 0 directly.
    ''' </summary>
    Private tactic_id1 As Integer
    ''' <summary>
    ''' When both flags are set, area mode wins, because every branch tests IS_THIS_AN_AREA first.
    ''' </summary>
    Private IS_THIS_AN_AREA As Boolean = False
    Private myareaID As Integer
    Private IS_THIS_A_TACTIC1 As Boolean = False
    ''' <summary>
    ''' SQL predicate of OR-joined brand equalities, with the table prefix for the current scope,
    ''' built in Button1_Click.
    ''' </summary>
    Private BrandString As String
    ''' <summary>
    ''' Empty when exactly one brand was checked, "MERCADO" otherwise.
    ''' </summary>
    Private marketOrBrand As String

    Public Sub New()
        InitializeComponent()
        AddHandler zg1.PointValueEvent, AddressOf MyPointclickEvent
    End Sub

    ''' <summary>
    ''' Switches the form to area scope; call before the first draw so queries, titles and the brand
    ''' list use the area join.
    ''' </summary>
    Public Sub set_is_an_Area(ByVal areaID_ As Integer)
        IS_THIS_AN_AREA = True
        myareaID = areaID_
        Me.tactic_id1 = 0
    End Sub
    ''' <summary>
    ''' The Object argument is converted to Integer on assignment; area mode still takes precedence
    ''' if it was also set.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Object)
        Me.tactic_id1 = tactic_id
        IS_THIS_A_TACTIC1 = True
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Four fixed label modes, returned by a UNION of literal selects, decide which outlet
        ' column becomes each point's tag in createCurve.
        Utilitarios.FillComboBox(Labels, BD.QueryView("Select 0,'None' UNION " & _
                                                      "Select 1,'ID' UNION " & _
                                                      "Select 2,'Name' UNION " & _
                                                      "Select 3,'ID & Name'"), False, "")
        ' Index 1 is "ID", so by default point tags hold OUTL_ID, which the mouse-click handler
        ' needs to parse an outlet id.
        Labels.SelectedIndex = 1
        RadioButton1.Checked = False
        CheckedListBox1.Visible = False
        ' Products are bound before brands because Bind_Brand_Combo reads
        ' cboProducto.SelectedValue.
        Bind_Product_Combo()
        Bind_Operacion_Combo()
        Bind_Brand_Combo()
        ' Only the four model branches below assign Nombre_Unidad; axis titles index into it at
        ' draw time.
        If Model = "JPCST" Then
            Nombre_Unidad = New String() {"N/A", "¥)", "¥)", "¥)", "¥)", "¥)"}
        ElseIf Model = "HOCST" Then
            Nombre_Unidad = New String() {"N/A", "$)", "$)", "$)", "$)", "$)"}
        ElseIf Model = "CLSUPER" Then
            Nombre_Unidad = New String() {"N/A", "CLP)", "CLP)", "CLP)", "CLP)", "CLP)"}
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Dim strUnidad As String = BD.QueryView("Select VOLUME_UNIT From SETTINGS;").Rows(0).Item(0)
            ' For gas models, slots 1, 2 and 5 use the unit read from SETTINGS, while slots 3 and
            ' 4 carry fixed labels.
            Nombre_Unidad = New String() {"N/A", strUnidad, strUnidad, "( $ )", " (M3)", strUnidad}
        End If
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    ''' <summary>
    ''' A leading 'ALL' row with value 0 is unioned in; Matriz_desempeño compares
    ''' Tipo_Operacion.Text to "ALL" to drop the operation filter. The column named by Language
    ''' supplies the caption, falling back to CODE_NAME when it is empty.
    ''' </summary>
    Public Sub Bind_Operacion_Combo()
        ' Version above 1 reads lookup group TYPE_OF_OPERATION1, otherwise TYPE_OF_OPERATION2;
        ' both keep only Base_Code below 5.
        If Version > 1 Then
            FillComboBox(Tipo_Operacion, BD.QueryView("select 0,'ALL' UNION select " & _
                                                      " BASE_CODE, if(" & Language & " like '',CODE_NAME," & Language & ") from LK " & _
                                                      "where LK_GRP_NAME like 'TYPE_OF_OPERATION1' " & _
                                                      "And code_name <>'<N/A>' " & _
                                                      "And Base_Code<5"), False, "")
        Else
            FillComboBox(Tipo_Operacion, BD.QueryView("select 0,'ALL' UNION select " & _
                                                      " BASE_CODE, if(" & Language & " like '',CODE_NAME," & Language & ") from LK " & _
                                                      "where LK_GRP_NAME like 'TYPE_OF_OPERATION2' " & _
                                                      "And code_name <>'<N/A>' " & _
                                                      "And Base_Code<5"), False, "")
        End If
    End Sub
    Public Sub Bind_Product_Combo()
        If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
            FillComboBox(cboProducto, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1"), False, "")

        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            ' The extra row with value 5 stands for products 1 and 2 together; the matrix queries
            ' treat value 5 as Ref_Prod=1 or Ref_Prod=2.
            FillComboBox(cboProducto, BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1" & _
                                                   " union select 5, 'Gas & DSL'"), False, "")
        End If
        ' Selecting the first item raises SelectedValueChanged, which rebuilds the brand list.
        cboProducto.SelectedIndex = 0
    End Sub
    Private Sub Producto_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProducto.SelectedValueChanged
        Bind_Brand_Combo()
    End Sub

    ''' <summary>
    ''' Adds one scatter curve named br_name from the rows of SqlString. Loc_Vol gives X, CALC_Vol1
    ''' gives Y, and the column chosen by the Labels combo becomes each point's tag. If no rows come
    ''' back, it shows a message and adds nothing.
    ''' </summary>
    Public Sub createCurve(ByVal br_name As String, ByVal SqlString As String)
        Dim xylist As New DataSourcePointList
        Dim Data1 As System.Data.DataTable
        Data1 = BD.queryDataTable(SqlString)
        If Data1.Rows.Count = 0 Then
            MsgBox("No Stores were chosen given your inputs...")
            Exit Sub
        End If
        Dim myColumn As String = ""
        ' Maps the label mode to the query column used as the tag; "None" leaves it blank, and no
        ' text labels are drawn then.
        Select Case Labels.Text
            Case "None"
                myColumn = ""
            Case "ID"
                myColumn = "OUTL_ID"
            Case "Name"
                myColumn = "OUTL_NAME"
            Case "ID & Name"
                myColumn = "OUTL_LBL"
        End Select

        With xylist
            .DataSource = Data1
            .XDataMember = "Loc_Vol"
            .YDataMember = "CALC_Vol1"
            .TagDataMember = myColumn
        End With
        Dim myCurve As LineItem

        ' The black colour only affects the legend swatch, because the symbol fill is replaced by
        ' the logo image below.
        myCurve = myPane.AddCurve(br_name, xylist, Color.Black, SymbolType.Square)

        Dim pic As Bitmap
        ' The logo file is copied into a new Bitmap inside Using, so the file handle that
        ' Image.FromFile holds is released when img is disposed. A missing logo falls back to the
        ' model's default through DoesImageexist.
        Using img As Image = Image.FromFile(DoesImageexist(Logos_Dir & br_name & ".BMP"), True)
            pic = New Bitmap(img)
        End Using
        myCurve.Symbol.Size = 14
        myCurve.Symbol.Border.IsVisible = False
        ' Clamp paints the logo once inside each 14-point square symbol instead of tiling it.
        myCurve.Symbol.Fill = New ZedGraph.Fill(pic, Drawing2D.WrapMode.Clamp)
        ' With the connecting line hidden, the outlets appear as separate points.
        myCurve.Line.IsVisible = False

        If Labels.Text <> "None" Then
            MyZEDGLabels(myCurve, br_name)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole chart on base: title and axes, one logo curve per selected brand, then
    ''' statistics that place the reference lines and scale. The outer Try reports any failure with
    ''' a message box and leaves whatever was already added on the pane.
    ''' </summary>
    Sub Matriz_desempeño(ByVal base As ZedGraphControl)
        Try
            Dim dr As DataRow
            myPane = base.GraphPane
            ' The statistics loop adds into these fields, so they must start at zero on each
            ' redraw.
            max_lvol = 0
            max_vol = 0
            avg_vol = 0
            min_vol = 0
            min_lvol = 0

            ' Button1_Click leaves BrandString empty when no brand is checked.
            If BrandString.Length = 0 Then
                MsgBox("You must select at least one brand to generate this graph")
                Exit Sub
            End If
            Dim CalcVol As String
            ' Name of the calculated-volume column put into every query; the spellings differ only
            ' in letter case.
            If IS_THIS_AN_AREA Then
                CalcVol = "CALC_VOL"
                ' Sets the form caption; area and tactic scopes look up their display name by id.
                Text = "Matrix - Area : " & BD.QueryView("select Area_name from AREAS where Area_id=" & myareaID).Rows(0)(0)
            ElseIf IS_THIS_A_TACTIC1 Then
                CalcVol = "CALC_VOL"
                Text = "Matrix - Tactic : " & BD.QueryView("select TACTIC_DESC from TACTIC where TACTIC_ID=" & tactic_id1).Rows(0)(0)
            Else
                CalcVol = "Calc_Vol"
                Text = "Matrix - Base"
            End If


            ' Clears the curves and text objects from the previous draw so repeated clicks do not
            ' stack them.
            myPane.CurveList.Clear()
            myPane.GraphObjList.Clear()

            If IS_THIS_AN_AREA Then
                myPane.Title.Text = IIf(Language = "Spanish", "Matriz de Desempeño", "Performance Matrix") & " - " & cboProducto.Text & " - " & BD.QueryView("select Area_name from AREAS where Area_id=" & myareaID).Rows(0)(0)
            ElseIf IS_THIS_A_TACTIC1 Then
                myPane.Title.Text = IIf(Language = "Spanish", "Matriz de Desempeño", "Performance Matrix") & " - " & cboProducto.Text & " - " & BD.QueryView("select TACTIC_DESC from TACTIC where TACTIC_ID=" & tactic_id1).Rows(0)(0)
            Else
                myPane.Title.Text = IIf(Language = "Spanish", "Matriz de Desempeño", "Performance Matrix") & " - " & cboProducto.Text & " - " & Market_Name
            End If

            ' For example, product 5 on a gas model appends the unit from SETTINGS that Load
            ' stored in slot 5.
            myPane.XAxis.Title.Text = IIf(Language = "Spanish", "Volumen Ubicación ", "Location Volume ") & Nombre_Unidad(cboProducto.SelectedValue)
            myPane.YAxis.Title.Text = IIf(Language = "Spanish", "Volumen Real ", "Actual Volume ") & Nombre_Unidad(cboProducto.SelectedValue)

            If cboProducto.SelectedIndex = -1 Then
                Exit Sub
            End If

            Dim tablestringAvgs As System.Data.DataTable
            ' Condition in the select depends on Model

            Dim AreaGasNG_prodRefFuel As Integer = If((Model = "LAGAS" Or Model = "NAGAS") AndAlso (cboProducto.SelectedValue = 5), 1, 0)

            If AreaGasNG_prodRefFuel Then

                If IS_THIS_AN_AREA Then
                    ' Combined product: sums CalcVol per outlet across Ref_Prod 1 and 2, then
                    ' averages those per-outlet sums and counts outlets.
                    Sql_Strg = "select avg(sum1) as `AVG_VOL`, count(sum1) as `N_Outls` " & _
                    "from (select sum(" & CalcVol & ") as sum1 from VVSR_TAC " & _
                    " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & _
                        " where  Tactic_ID=0 and (Ref_Prod=1 or Ref_Prod=2) group by VVSR_TAC.OUTL_ID) as tab1;"
                ElseIf IS_THIS_A_TACTIC1 Then
                    Sql_Strg = "select avg(sum1) as `AVG_VOL`, count(sum1) as `N_Outls` " & _
                    "from (select sum(" & CalcVol & ") as sum1 from VVSR_TAC where  Tactic_ID=" & tactic_id1 & _
                        " and (Ref_Prod=1 or Ref_Prod=2) group by OUTL_ID) as tab1;"
                Else
                    Sql_Strg = "select avg(sum1) as `AVG_VOL`, count(sum1) as `N_Outls` " & _
                                "from (select sum(" & CalcVol & ") as sum1 from VVSR where (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1;"
                End If
            Else
                ' Single product: averages CalcVol over all rows of that product in scope, without
                ' grouping by outlet.
                If IS_THIS_AN_AREA Then
                    Sql_Strg = "Select avg(" & CalcVol & ") as `AVG_VOL`, count(Loc_Vol) as `N_Outls` from VVSR_TAC " & _
                                " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & _
                                   " Where Tactic_ID=0 and Ref_Prod=" & cboProducto.SelectedValue & ";"
                ElseIf IS_THIS_A_TACTIC1 Then
                    Sql_Strg = "Select avg(" & CalcVol & ") as `AVG_VOL`, count(Loc_Vol) as `N_Outls` from VVSR_TAC Where Tactic_ID=" & tactic_id1 & _
                                 " and Ref_Prod=" & cboProducto.SelectedValue & ";"
                Else
                    Sql_Strg = "Select avg(" & CalcVol & ") as `AVG_VOL`, count(Loc_Vol) as `N_Outls` from VVSR Where Ref_Prod=" & _
                                cboProducto.SelectedValue & ";"
                End If
            End If

            dsAvgs = BD.queryDataSet(Sql_Strg)
            Dim theDataSets = New DataSet

            Dim OpWhereCondit As String = ""
            If Tipo_Operacion.Text <> "ALL" Then
                ' For example, operation value 3 in base scope appends " And
                ' (VVSR.Type_of_Operation=3)".
                OpWhereCondit = " And (" & If(IS_THIS_AN_AREA Or IS_THIS_A_TACTIC1, "VVSR_TAC", "VVSR") & ".Type_of_Operation=" & Tipo_Operacion.SelectedValue & ")"
            End If

            Dim Qry, Qry1 As String
            Dim Data1 As System.Data.DataTable

            ' Value 5 groups each outlet's rows for products 1 and 2 into one point per outlet.
            If cboProducto.SelectedValue = 5 Then
                ' Table prefixes are stripped so the brand predicates apply to Brand.BR_NAME; `
                ' VVSR.BR_NAME="A" Or VVSR.BR_NAME="B"` becomes ` BR_NAME="A" Or BR_NAME="B"`.
                ' DISTINCT keeps a brand listed under both products from being plotted twice.
                Data1 = BD.queryDataTable("Select Distinct `BR_NAME` From Brand Where (" + BrandString.Replace("VVSR_TAC.", "").Replace("VVSR.", "") + ")  And `N_Sites`>0 and ((`Ref_Prod`=1) or (`Ref_Prod`=2)) ")
                Dim k As Integer
                For k = 0 To Data1.Rows.Count - 1
                    If IS_THIS_AN_AREA Then
                        ' Per outlet, Calc_Vol1 and Loc_Vol are sums over both products. The AVG
                        ' subquery is the same for every row, so adding it to the GROUP BY does
                        ' not split groups. The brand name is escaped by SqlText and placed in
                        ' double quotes.
                        Qry = "Select VVSR_TAC.OUTL_ID, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " & _
                        "sum(" & CalcVol & ") As Calc_Vol1, " & _
                            " sum(Loc_Vol) as Loc_Vol,(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR_TAC " & _
                            " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & _
                        " where  Tactic_ID=0 and (Ref_Prod=1 or Ref_Prod=2) group by VVSR_TAC.OUTL_ID) as tab1) as`AVG`," & _
                                        " VVSR_TAC.OUTL_NAME " & _
                                        " From VVSR_TAC " & _
                                        " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & _
                                        " WHERE " & _
                                        " Tactic_ID=0 and ((VVSR_TAC.`BR_NAME`=""" & SqlText(Data1.Rows(k).Item(0)) & """) And (VVSR_TAC." & CalcVol & ">0) " & _
                                        OpWhereCondit & " And (VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2)) group by VVSR_TAC.OUTL_ID, `AVG`, OUTL_NAME;"
                    ElseIf IS_THIS_A_TACTIC1 Then
                        Qry = "Select VVSR_TAC.OUTL_ID, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " & _
                        "sum(" & CalcVol & ") As Calc_Vol1, " & _
                            " sum(Loc_Vol) as Loc_Vol,(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR_TAC " & _
                            "where  Tactic_ID=" & tactic_id1 & _
                        " and (Ref_Prod=1 or Ref_Prod=2) group by VVSR_TAC.OUTL_ID) as tab1) as`AVG`," & _
                                        " VVSR_TAC.OUTL_NAME " & _
                                        " From VVSR_TAC " & _
                                        " WHERE " & _
                                        " Tactic_ID=" & tactic_id1 & _
                                        " and ((VVSR_TAC.`BR_NAME`=""" & SqlText(Data1.Rows(k).Item(0)) & """) And (VVSR_TAC." & CalcVol & ">0) " & _
                                        OpWhereCondit & " And (VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2)) group by OUTL_ID, `AVG`, OUTL_NAME;"
                    Else
                        ' Base scope joins OUTL, so only outlets found in OUTL are plotted.
                        Qry = "Select VVSR.OUTL_ID, convert(concat(VVSR.OUTL_ID, ' ',VVSR.OUTL_NAME), char) as OUTL_lbl, " & _
                       "sum(" & CalcVol & ") As Calc_Vol1, " & _
                           " sum(Loc_Vol) as Loc_Vol,(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR where (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1) as`AVG`," & _
                                       " VVSR.OUTL_NAME " & _
                                       " From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " & _
                                       " WHERE " & _
                                       "((VVSR.`BR_NAME`=""" & SqlText(Data1.Rows(k).Item(0)) & """) And (VVSR." & CalcVol & ">0) " & _
                                       OpWhereCondit & " And (VVSR.Ref_Prod=1 or VVSR.Ref_Prod=2)) group by OUTL_ID, `AVG`, OUTL_NAME;"
                    End If
                    ' Each brand becomes its own curve, named after the brand, which also picks
                    ' its logo file.
                    createCurve(Data1.Rows(k).Item(0), Qry)
                Next


            Else

                ' Single product: only brands from BrandString that have sites for that product.
                Qry1 = "Select `BR_NAME` From Brand Where (" + BrandString.Replace("VVSR_TAC.", "").Replace("VVSR.", "") & ") And `N_Sites`>0 and `Ref_Prod`=" & cboProducto.SelectedValue & ""
                Data1 = BD.queryDataTable(Qry1)


                For i = 0 To Data1.Rows.Count - 1

                    If IS_THIS_AN_AREA Then

                        ' The per-brand query is assembled from pieces; each row is one outlet,
                        ' with no grouping.
                        Dim ACalVol As String = "Select VVSR_TAC.OUTL_ID, VVSR_TAC.OUTL_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " & _
                                            CalcVol & " As Calc_Vol1, Loc_Vol,"
                        Dim AAParArea As String = "((Select avg(Loc_Vol) from VVSR_TAC " & _
                                                   " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & _
                                                   " where  Tactic_ID=0 and Ref_Prod=" & cboProducto.SelectedValue & ")) as`AVG`, VVSR_TAC.OUTL_NAME, VVSR_TAC.FL_VOL, "
                        Dim AARes As String = " VVSR_TAC.PRICE_VOL, VVSR_TAC.OPER_VOL, VVSR_TAC.Fac_SCR "
                        Dim AAFrom As String = " From VVSR_TAC " & _
                                                " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & ""
                        Dim AAWhere As String = " WHERE " & _
                                             " Tactic_ID=0 and " & _
                                             " ((VVSR_TAC.`BR_NAME`=""" & SqlText(Data1.Rows(i).Item(0)) & """) And " & _
                                             " (VVSR_TAC." & CalcVol & ">0) And (VVSR_TAC.`Ref_Prod`=" & cboProducto.SelectedValue & ") "

                        ' Closes the parenthesis opened in AAWhere: "ALL" adds ")", otherwise for
                        ' example ") And VVSR_TAC.Type_of_Operation=2".
                        Dim AACondit As String = If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue)
                        Dim myAqry As String = ACalVol & AAParArea & AARes & AAFrom & AAWhere & AACondit & ";"
                        createCurve(Data1.Rows(i).Item(0), myAqry)
                    Else
                        If IS_THIS_A_TACTIC1 Then
                            Dim AACalVol As String = "Select VVSR_TAC.OUTL_ID, VVSR_TAC.OUTL_NAME, convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, " & _
                                                CalcVol & " As Calc_Vol1, Loc_Vol,"
                            Dim AAParArea As String = "((Select avg(Loc_Vol) from VVSR_TAC " & _
                                                      " where  Tactic_ID=" & tactic_id1 & _
                                                       " and Ref_Prod=" & cboProducto.SelectedValue & ")) as`AVG`, VVSR_TAC.OUTL_NAME, VVSR_TAC.FL_VOL, "
                            Dim AARes As String = " VVSR_TAC.PRICE_VOL, VVSR_TAC.OPER_VOL, VVSR_TAC.Fac_SCR "
                            Dim AAFrom As String = " From VVSR_TAC " & _
                                                    " "
                            Dim AAWhere As String = " WHERE " & _
                                                 " Tactic_ID=" & tactic_id1 & " and " & _
                                                 " ((VVSR_TAC.`BR_NAME`=""" & SqlText(Data1.Rows(i).Item(0)) & """) And " & _
                                                 " (VVSR_TAC." & CalcVol & ">0) And (VVSR_TAC.`Ref_Prod`=" & cboProducto.SelectedValue & ") "

                            Dim AACondit As String = If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue)
                            Dim myAqry As String = AACalVol & AAParArea & AARes & AAFrom & AAWhere & AACondit & ";"
                            createCurve(Data1.Rows(i).Item(0), myAqry)
                        Else
                            Dim ACalVol As String = "Select VVSR.OUTL_ID, VVSR.OUTL_NAME, convert(concat(VVSR.OUTL_ID, ' ',VVSR.OUTL_NAME), char) as OUTL_lbl, " & _
                                                CalcVol & " As Calc_Vol1, Loc_Vol,"
                            Dim AParArea As String = "((Select avg(Loc_Vol) from VVSR  where Ref_Prod=" & cboProducto.SelectedValue & ")) as`AVG`, VVSR.OUTL_NAME, VVSR.FL_VOL, "
                            Dim ARes As String = " VVSR.PRICE_VOL, VVSR.OPER_VOL, VVSR.Fac_SCR "
                            Dim AFrom As String = " From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID "
                            Dim AWhere As String = " WHERE " & _
                                                 "((VVSR.`BR_NAME`=""" & SqlText(Data1.Rows(i).Item(0)) & """) And " & _
                                                 " (VVSR." & CalcVol & ">0) And (VVSR.`Ref_Prod`=" & cboProducto.SelectedValue & ") "

                            Dim ACondit As String = If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue)
                            Dim myqry As String = ACalVol & AParArea & ARes & AFrom & AWhere & ACondit & ";"
                            createCurve(Data1.Rows(i).Item(0), myqry)
                        End If
                    End If
                Next


            End If

            ' Statistics run in their own Try, so a failure here shows a message and drawing
            ' continues with the vertical average line, using whatever values the fields hold.
            Try

                Sql_Strg = Sql_Strg
                ' Combined product: the inner table sums volumes per outlet for the checked
                ' brands, then takes max and min of those sums. Avg_Vol averages per-outlet sums
                ' for all brands in scope.
                If cboProducto.SelectedValue = 5 Then
                    If IS_THIS_AN_AREA Then
                        Sql_Strg = "select (select avg(sum1) as `AVG_VOL` from (select sum(" & CalcVol & ") as sum1 from VVSR_TAC " & _
                            " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & _
                            " where  Tactic_ID=" & tactic_id1 & _
                            " and  (VVSR_TAC." & CalcVol & ">0) and (Ref_Prod=1 or Ref_Prod=2 ) group by VVSR_TAC.OUTL_ID) as tab1) as Avg_Vol," & _
                                " max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol,  min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol," & _
                                " count(Max_Vol) as N_Outlt " & _
                            " from (select sum(Calc_Vol) as Max_Vol , sum(Loc_Vol) as Max_LVol,  sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol  " & _
                            " From VVSR_TAC " & _
                            " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & _
                        "" & _
                            " where  Tactic_ID=0 and  ((" & BrandString & ") And (VVSR_TAC." & CalcVol & ">0) And (Ref_Prod=1 or Ref_Prod=2) " & If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & " " & " group by VVSR_TAC.OUTL_ID) as tab2"
                    ElseIf IS_THIS_A_TACTIC1 Then
                        Sql_Strg = "select (select avg(sum1) as `AVG_VOL` from (select sum(" & CalcVol & ") as sum1 from VVSR_TAC where  Tactic_ID=" & tactic_id1 & _
            " and  (VVSR_TAC." & CalcVol & ">0) and (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1) as Avg_Vol," & _
                " max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol,  min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol," & _
                " count(Max_Vol) as N_Outlt " & _
                    " from (select sum(Calc_Vol) as Max_Vol , sum(Loc_Vol) as Max_LVol,  sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol  " & _
                    " From VVSR_TAC " & _
                                " where  Tactic_ID=" & tactic_id1 & " and  ((" & BrandString & ") And (VVSR_TAC." & CalcVol & ">0) And (Ref_Prod=1 or Ref_Prod=2) " & If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & " " & " group by VVSR_TAC.OUTL_ID) as tab2"
                    Else
                        Sql_Strg = "select (select avg(sum1) as `AVG_VOL` from (select sum(" & CalcVol & ") as sum1 from VVSR where (VVSR." & CalcVol & ">0) and (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1) as Avg_Vol," & _
                                  " max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol,  min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol," & _
                                  " count(Max_Vol) as N_Outlt " & _
                                      " from (select sum(Calc_Vol) as Max_Vol , sum(Loc_Vol) as Max_LVol,  sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol  " & _
                                      " From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " & _
                                      " where ((" & BrandString & ") And (VVSR." & CalcVol & ">0) And (Ref_Prod=1 or Ref_Prod=2) " & _
                                         If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & " " & " group by VVSR.OUTL_ID) as tab2"

                    End If
                Else
                    ' Single product: Max and Min cover only the checked brands and operation,
                    ' while the Avg_Vol subquery filters on product and positive CalcVol only, so
                    ' the average reflects every brand in scope.
                    If IS_THIS_AN_AREA Then


                        Sql_Strg = "Select ((Select AVG(" & CalcVol & ") From VVSR_TAC " & _
                                                    " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & _
                                                    " Where  Tactic_ID=" & tactic_id1 & " and (VVSR_TAC." & CalcVol & ">0) " & _
                                                    " And (VVSR_TAC.`Ref_Prod`=" & cboProducto.SelectedValue & ") " & ")) as Avg_Vol, " & _
                                                  " count(Loc_Vol) as N_Outlt, Max(" & CalcVol & ") as Max_Vol , Max(Loc_Vol) as Max_LVol, " & _
                                                        " Min(" & CalcVol & ") as Min_Vol , Min(Loc_Vol) as Min_LVol " & _
                                                        " From VVSR_TAC " & _
                                                    " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & " " & _
                                                        " where  Tactic_ID=0 and  ((" & BrandString & ") And (VVSR_TAC." & CalcVol & ">0) And (VVSR_TAC.`Ref_Prod`=" & cboProducto.SelectedValue & _
                                                            If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ");"
                    ElseIf IS_THIS_A_TACTIC1 Then
                        Sql_Strg = "Select ((Select AVG(" & CalcVol & ") From VVSR_TAC Where  Tactic_ID=" & tactic_id1 & _
                                                       " and (VVSR_TAC." & CalcVol & ">0) And (VVSR_TAC.`Ref_Prod`=" & cboProducto.SelectedValue & ") " & ")) as Avg_Vol, " & _
                                                       " count(Loc_Vol) as N_Outlt, Max(" & CalcVol & ") as Max_Vol , Max(Loc_Vol) as Max_LVol, " & _
                                                           " Min(" & CalcVol & ") as Min_Vol , Min(Loc_Vol) as Min_LVol " & _
                                                           " From VVSR_TAC  " & _
                                                       " where  Tactic_ID=" & tactic_id1 & " and  ((" & BrandString & ") And (VVSR_TAC." & CalcVol & ">0) And (VVSR_TAC.`Ref_Prod`=" & cboProducto.SelectedValue & _
                                                        If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ");"

                    Else
                        Sql_Strg = "Select ((Select AVG(" & CalcVol & ") From VVSR Where (VVSR." & CalcVol & ">0) And (VVSR.`Ref_Prod`=" & cboProducto.SelectedValue & ") " & ")) as Avg_Vol, " & _
                                                       " count(Loc_Vol) as N_Outlt, Max(" & CalcVol & ") as Max_Vol , Max(Loc_Vol) as Max_LVol, " & _
                                                           " Min(" & CalcVol & ") as Min_Vol , Min(Loc_Vol) as Min_LVol " & _
                                                           " From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " & _
                                                           " where ((" & BrandString & ") And (VVSR." & CalcVol & ">0) And (VVSR.`Ref_Prod`=" & cboProducto.SelectedValue & _
                                                        If(Tipo_Operacion.Text = "ALL", ")", ") And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ");"

                    End If

                End If

                Dim theDataTable As DataTable = New DataTable
                theDataTable = BD.queryDataTable(Sql_Strg)

                ' The query returns one aggregate row, so these additions just copy values into
                ' the zeroed fields. Column 0 is Avg_Vol in both query shapes, and the maxima are
                ' read by name.
                For i As Integer = 0 To theDataTable.Rows.Count - 1
                    dr = theDataTable.Rows(i)
                    avg_vol = avg_vol + NZ(dr(0), 0)
                    max_vol = max_vol + NZ(dr("Max_Vol"), 0)
                    max_lvol = max_lvol + NZ(dr("Max_LVol"), 0)
                    min_vol = min_vol + NZ(dr(4), 0)
                    min_lvol = min_lvol + NZ(dr(5), 0)
                Next

                ' Horizontal line at Y = avg_vol from X=0 to 2×max_lvol. For example, avg 1000 and
                ' max_lvol 3000 give (0,1000), (1500,1000), (6000,1000).
                Dim pplistpv As New PointPairList()
                Dim dX1 As Double
                Dim dY1 As Double
                dX1 = 0.0
                dY1 = avg_vol
                pplistpv.Add(dX1, dY1)
                dX1 = max_lvol / 2
                dY1 = avg_vol
                pplistpv.Add(dX1, dY1)
                dX1 = max_lvol * 2
                dY1 = avg_vol
                pplistpv.Add(dX1, dY1)


                ' The "###,###,###" pattern has no 0 placeholder, so a zero average prints no
                ' digits in the legend.
                Dim myPVCurve As LineItem = myPane.AddCurve(IIf(Language = "Spanish", "Prom Vol Ubic- ", "Avg Loc Vol- ") & Math.Round(avg_vol, 0).ToString("###,###,###"), pplistpv, Color.Blue, SymbolType.Circle)
                myPVCurve.Symbol.Size = 12
                myPVCurve.Symbol.Border.IsVisible = False

                myPVCurve.Line.IsVisible = True
                myPVCurve.Line.Width = 3


                ' Reference line Y = X through the same X span. For example, max_lvol 3000 gives
                ' (0,0), (1500,1500), (6000,6000).
                Dim ppl45 As New PointPairList()
                Dim dX2 As Double
                Dim dY2 As Double

                dX2 = 0.0
                dY2 = 0
                ppl45.Add(dX2, dY2)
                dX2 = max_lvol / 2
                dY2 = max_lvol / 2
                ppl45.Add(dX2, dY2)
                dX2 = max_lvol * 2
                dY2 = max_lvol * 2
                ppl45.Add(dX2, dY2)


                ' Chr(176) is the degree sign, giving the legend text "45°".
                Dim My45Curve1 As LineItem = myPane.AddCurve("45" + Chr(176), ppl45, Color.Black, SymbolType.Circle)
                My45Curve1.Symbol.Size = 12
                My45Curve1.Symbol.Border.IsVisible = False

                My45Curve1.Line.IsVisible = True
                My45Curve1.Line.Width = 3

            Catch ex As Exception

                MsgBox(Err.Description)
            End Try

            dr = Nothing
            ' Vertical line at X = avg_vol from Y=0 to 2×max_vol. It sits outside the inner Try,
            ' so it is drawn even when the statistics query failed.
            Dim pplist1 As New PointPairList()
            Dim iX1 As Double
            Dim iY1 As Double

            iX1 = avg_vol
            iY1 = 0
            pplist1.Add(iX1, iY1)
            iX1 = avg_vol
            iY1 = max_vol / 2
            pplist1.Add(iX1, iY1)
            iX1 = avg_vol
            iY1 = max_vol * 2
            pplist1.Add(iX1, iY1)

            Dim myPCurve As LineItem = myPane.AddCurve(IIf(Language = "Spanish", "Prom Vol Real- ", "Avg Actual Vol- ") & Math.Round(avg_vol, 0).ToString("###,###,###"), pplist1, Color.Blue, SymbolType.VDash)
            myPCurve.Symbol.Size = 12
            myPCurve.Symbol.Border.IsVisible = False

            myPCurve.Line.IsVisible = True
            myPCurve.Line.Width = 3

            myPane.XAxis.MajorGrid.IsVisible = True
            myPane.YAxis.MajorGrid.IsVisible = True

            ' Both axes run from 0 to 2×avg_vol, so the two average lines cross at the centre.
            ' With avg 1000 the view is 0–2000 on each axis and the lines meet at (1000,1000).
            myPane.YAxis.Scale.Min = 0
            myPane.YAxis.Scale.Max = avg_vol * 2
            myPane.XAxis.Scale.Min = 0
            myPane.XAxis.Scale.Max = avg_vol * 2
            myPane.XAxis.Scale.FontSpec.Size = 14
            myPane.XAxis.Title.FontSpec.Size = 14
            myPane.YAxis.Scale.FontSpec.Size = 14
            myPane.YAxis.Title.FontSpec.Size = 14
            myPane.Title.FontSpec.Size = 16

            myPane.Legend.IsVisible = True
            ' Corner captions use ChartFraction coordinates, where (0,0) is the chart's top-left.
            ' Text0 goes at the top right, Text2 at the bottom right, Text3 at the bottom left and
            ' Text4 at the top left.
            Text0 = New ZedGraph.TextObj(IIf(Language = "Spanish", "AD Y AP", "HP & HP"), 0.9F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text0.FontSpec.StringAlignment = Drawing.StringAlignment.Near
            Text0.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text0)
            Text2 = New ZedGraph.TextObj(IIf(Language = "Spanish", "BD Y AP", "LP & HP"), 0.9F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text2.FontSpec.StringAlignment = Drawing.StringAlignment.Near
            Text2.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text2)

            Text3 = New TextObj(IIf(Language = "Spanish", "BD Y BP", "LP & LP"), 0.01F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text3.FontSpec.StringAlignment = Drawing.StringAlignment.Center
            Text3.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text3)

            Text4 = New TextObj(IIf(Language = "Spanish", "AD y BP", "HP & LP"), 0.01F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text4.FontSpec.StringAlignment = Drawing.StringAlignment.Center
            Text4.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text4)

            myPane.Legend.Position = LegendPos.Top
            myPane.Legend.IsHStack = True
            myPane.Legend.IsVisible = True

            myPane.Chart.Fill = New Fill(Color.White, Color.Khaki, 45.0F)
            myPane.Chart.Border.GradientFill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)
            myPane.Fill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)

            Dim myAlpha As Double
            myAlpha = 2
            ' Turning off MagAuto keeps tick values unscaled, so they show in full with thousands
            ' separators instead of a power-of-ten factor.
            myPane.YAxis.Scale.MaxGrace = 0.6
            myPane.YAxis.Scale.MagAuto = False
            myPane.YAxis.Scale.Format = "#,###"

            myPane.Y2Axis.Scale.MagAuto = False
            myPane.Y2Axis.Scale.Format = "#,###"


            myPane.XAxis.Scale.MagAuto = False
            myPane.XAxis.Scale.Format = "#,###"

            ' AxisChange recalculates scales after all curves and objects exist; Refresh and
            ' Invalidate then repaint the control.
            base.AxisChange()
            base.Refresh()
            base.Invalidate()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one TextObj per point of mycurve, placed in axis coordinates so it moves with zoom. The
    ''' text is the point's Tag, taken from the column chosen in createCurve. myAlpha lifts each
    ''' label 2 Y units above its point.
    ''' </summary>
    Private Sub MyZEDGLabels(ByRef mycurve As CurveItem, ByRef CurveName As String)

        Dim myAlpha As Double
        myAlpha = 2

        For i As Integer = 0 To mycurve.NPts - 1
            Dim pt As PointPair = mycurve.Points(i)

            ' Create a text label from the Y data value
            Dim text As TextObj
            ' pt.Tag holds OUTL_ID, OUTL_NAME or OUTL_LBL depending on the Labels combo.
            text = New TextObj(pt.Tag, pt.X, pt.Y + myAlpha, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)
            ' Drawing behind the curves keeps the labels under the logos and lines.
            text.ZOrder = ZOrder.E_BehindCurves
            ' Hide the border and the fill
            text.FontSpec.Border.IsVisible = False
            text.FontSpec.Fill.IsVisible = False
            ' Make the text point size 9
            text.FontSpec.Size = 9
            text.FontSpec.FontColor = Color.Blue

            ' Add the text label to the pane
            myPane.GraphObjList.Add(text)
        Next

        myPane.YAxis.Scale.MaxGrace = 0.6
    End Sub
    ''' <summary>
    ''' Appends a blank TextObj for each point at the label position, drawn behind everything; it
    ''' only appends to GraphObjList and takes nothing out.
    ''' </summary>
    Private Sub MyZEDGLabels_Remove(ByRef mycurve As CurveItem)
        Dim myAlpha As Double
        myAlpha = 2

        For i As Integer = 0 To mycurve.NPts - 1
            Dim pt As PointPair = mycurve.Points(i)

            ' Create an empty text label at the Y data value
            Dim text As TextObj
            text = New TextObj("", pt.X, pt.Y + myAlpha, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)
            text.ZOrder = ZOrder.H_BehindAll

            ' Hide the border and the fill
            text.FontSpec.Border.IsVisible = False
            text.FontSpec.Fill.IsVisible = False
            ' Make the text point size 9
            text.FontSpec.Size = 9
            text.FontSpec.FontColor = Color.Blue

            ' Add the text label to the pane
            myPane.GraphObjList.Add(text)
        Next

        myPane.YAxis.Scale.MaxGrace = 0.6
    End Sub

    ''' <summary>
    ''' Returns the path when the file exists. Otherwise it returns the model's default logo in
    ''' Logos_Dir, or shows a message and returns String.Empty when that is missing too.
    ''' </summary>
    Private Function DoesImageexist(ByRef Imagen As String) As String

        If System.IO.File.Exists(Imagen) Then
            Return Imagen
        ElseIf Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
            If System.IO.File.Exists(Logos_Dir & "CVS.bmp") Then
                Return Logos_Dir & "CVS.bmp"
            Else
                MsgBox("Please place the default image in the logos folder")
                Return String.Empty
            End If
        Else
            If System.IO.File.Exists(Logos_Dir & "Pumpicon.bmp") Then
                Return Logos_Dir & "Pumpicon.bmp"
            Else
                MsgBox("Please place the default image in the logos folder")
                Return String.Empty
            End If

        End If
    End Function

    ''' <summary>
    ''' Escapes quotes and backslashes so a brand name stays inside the double-quoted SQL literal;
    ''' Convert.ToString turns Nothing and DBNull into "".
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return MySqlHelper.EscapeString(Convert.ToString(value))
    End Function

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub SetSize()
    End Sub
    Private Sub MyContextMenuBuilder(ByVal control As ZedGraphControl, ByVal menu As ContextMenuStrip, ByVal mousePt As Point, ByVal objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder
    End Sub

    ''' <summary>
    ''' Finds the nearest point on any curve. The reference lines carry no tag, so a click near them
    ''' exits at the TryParse. With the "ID" label mode the tag is OUTL_ID, which is then used to
    ''' read the outlet's coordinates and centre the map.
    ''' </summary>
    Private Sub zedGraphControl2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles zg1.MouseClick
        Dim curve As CurveItem
        Dim index As Integer = 0
        Dim ItemId As Integer

        If zg1.GraphPane.FindNearestPoint(New PointF(e.X, e.Y), zg1.GraphPane.CurveList, curve, index) Then
            If Not Integer.TryParse(Convert.ToString(curve(index).Tag), ItemId) Then Exit Sub
        Else
            Exit Sub
        End If

        Dim DT As New DataTable
        ' ItemId came through Integer.TryParse, so only digits reach this query text.
        Dim myqry As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & ItemId.ToString & ";"
        Try
            DT = BD.queryDataTable(myqry)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' If the query threw, DT is still the empty table created above, so nothing is centred.
        If DT.Rows.Count > 0 Then
            Dim r As DataRow = DT.Rows(0)
            Try
                ' Longitude is passed first, then latitude.
                Center_GMAP(r("LONX_NUM"), r("LATY_NUM"))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub FotoPoint()
        MsgBox("does something")
    End Sub

    ''' <summary>
    ''' Shows each curve's label, then looks that curve up again by its label text and gives it to
    ''' MyZEDGLabels_Remove before repainting.
    ''' </summary>
    Private Sub AddBetaPoint(ByVal sender As Object, ByVal args As EventArgs)
        For i As Integer = 0 To myPane.CurveList.Count - 1
            MsgBox(zg1.GraphPane.CurveList(i).Label.Text)
            MyZEDGLabels_Remove(myPane.CurveList.Item(zg1.GraphPane.CurveList(i).Label.Text))

        Next
        zg1.Invalidate()
    End Sub

    Private Sub zg1_ZoomEvent(ByVal control As ZedGraphControl, ByVal oldState As ZoomState, ByVal newState As ZoomState) Handles zg1.ZoomEvent
    End Sub

    ''' <summary>
    ''' Builds BrandString from the checked items and redraws. Each brand adds `
    ''' &lt;prefix&gt;.BR_NAME="name" Or`, and the last two characters are then cut. For example, A
    ''' and B in base scope give ` VVSR.BR_NAME="A" Or VVSR.BR_NAME="B" ` with a trailing space.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Unchecking the radio also hides the list and the select/unselect buttons through
        ' RadioButton1_CheckedChanged.
        RadioButton1.Checked = False
        CheckedListBox1.Visible = False
        BrandString = ""
        Dim i As Integer
        i = 0
        For Each IndexChecked As Integer In CheckedListBox1.CheckedIndices
            i = i + 1
            If IS_THIS_AN_AREA Then
                ' Area and tactic scopes both query VVSR_TAC, so they share the prefix; base scope
                ' uses VVSR.
                BrandString = (BrandString & " VVSR_TAC.BR_NAME=""" & SqlText(list(IndexChecked)) & """ Or")
            ElseIf IS_THIS_A_TACTIC1 Then
                BrandString = (BrandString & " VVSR_TAC.BR_NAME=""" & SqlText(list(IndexChecked)) & """ Or")
            Else
                BrandString = (BrandString & " VVSR.BR_NAME=""" & SqlText(list(IndexChecked)) & """ Or")
            End If
        Next
        If i = 1 Then
            marketOrBrand = ""
        Else
            marketOrBrand = "MERCADO"
        End If
        If BrandString.Length > 0 Then
            BrandString = BrandString.Substring(0, BrandString.Length - 2)
        End If

        Matriz_desempeño(zg1)
        SetSize()
    End Sub
    ''' <summary>
    ''' Also bound to cboProducto.SelectedValueChanged, so one product change runs Bind_Brand_Combo
    ''' once from each of the two handlers.
    ''' </summary>
    Private Sub Producto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProducto.SelectedValueChanged
        Bind_Brand_Combo()
    End Sub

    ''' <summary>
    ''' Refills the brand checklist for the selected product and rebuilds list in the same order.
    ''' Product 5 lists the brands of product 1. Area scope keeps only brands that appear in VVSR
    ''' for that area's outlets. The brand that matches the product's CLIENT_NAME starts checked.
    ''' </summary>
    Sub Bind_Brand_Combo()
        Dim dt As New System.Data.DataTable
        Dim Scroller As Integer
        Dim dt1 As System.Data.DataTable

        ' Skips while SelectedValue is still a DataRowView, as it can be while the combo's data
        ' source is being attached.
        If TypeOf cboProducto.SelectedValue Is DataRowView Then
        Else
            If IS_THIS_AN_AREA Then
                dt1 = BD.QueryView("Select distinct Br_name from Brand where Ref_Prod=" & IIf(cboProducto.SelectedValue = 5, 1, cboProducto.SelectedValue) & " and Br_name in (select distinct Br_name from VVSR inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myareaID & " ) Order By N_SITES Desc;")
            Else
                dt1 = BD.QueryView("Select distinct Br_name from Brand where Ref_Prod=" & IIf(cboProducto.SelectedValue = 5, 1, cboProducto.SelectedValue) & " Order By N_SITES Desc;")
            End If
            Dim _CLIENT_NAME As String = ""

            If cboProducto.SelectedValue = 1 Then
                _CLIENT_NAME = NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=1;").Rows(0).Item(0), "")
            ElseIf cboProducto.SelectedValue = 2 Then
                _CLIENT_NAME = NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=2;").Rows(0).Item(0), "")
            ElseIf cboProducto.SelectedValue = 3 Then
                _CLIENT_NAME = NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=3;").Rows(0).Item(0), "")
            ElseIf cboProducto.SelectedValue = 4 Then
                _CLIENT_NAME = NZ(BD.QueryView("Select CLIENT_NAME FROM PRODS WHERE REF_PROD=4;").Rows(0).Item(0), "")
            End If
            ' Upper bound Rows.Count gives one more slot than there are items; with 3 brands,
            ' list(3) stays Nothing.
            ReDim list(dt1.Rows.Count)
            CheckedListBox1.Items.Clear()

            For Scroller = 0 To dt1.Rows.Count - 1
                CheckedListBox1.Items.Add(dt1.Rows(Scroller)("Br_name"))
                list(Scroller) = dt1.Rows(Scroller)("Br_name")
                ' Only products 1 to 4 look up a client name; for other values _CLIENT_NAME stays
                ' "" and only a blank brand name would match.
                If _CLIENT_NAME = NZ(dt1.Rows(Scroller)("Br_name"), "") Then
                    CheckedListBox1.SetItemChecked(Scroller, True)
                End If
            Next
        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_All.Click
        For Scroller = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(Scroller, True)
        Next
    End Sub


    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Unselect.Click
        For Scroller = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(Scroller, False)
        Next
    End Sub


    ''' <summary>
    ''' The brand list and its select/unselect buttons are shown only while this radio is checked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            CheckedListBox1.Visible = True
            Select_All.Visible = True
            Unselect.Visible = True
        Else
            CheckedListBox1.Visible = False
            Select_All.Visible = False
            Unselect.Visible = False
        End If
    End Sub


End Class
