' Draws a performance-quadrant scatter chart with ZedGraph. Each outlet of the zone chosen in
' cboTM is plotted by location volume on X and calculated volume on Y, with one logo-filled curve
' per brand, plus average lines and a 45° diagonal. Load fills the combos and the unit-suffix
' array. Button1 then calls Matriz_desempeño, which sets the shared myPane and, for each brand,
' calls createCurve, which in turn calls MyZEDGLabels. createCurve and MyZEDGLabels draw on
' myPane, so Matriz_desempeño must run first. Clicking a point reads its tag as an outlet ID and
' centres the map on that outlet's stored coordinates.
Imports System.Drawing.Drawing2D
Imports ZedGraph
Imports System.Data.OleDb
Imports QuabeRo
Public Class frmQuadTM
    

    Dim startPt As PointF
    Dim startX As Double
    Dim startY As Double
    Dim isDragPoint As Boolean = False
    Dim dragCurve As CurveItem
    Dim dragIndex As Integer
    Dim startPair As PointPair
    Dim ProductSelected, AsesorSelected As Integer
    Dim dsAvgs As New DataSet
    ''' <summary>
    ''' Unit suffixes for the axis titles, indexed by the selected product's REF_PROD value; index 0
    ''' is "N/A" and index 5 is the combined product that only the gas models offer.
    ''' </summary>
    Dim Nombre_Unidad() As Object
    ''' <summary>
    ''' Holds first the average query and then the summary query in Matriz_desempeño; the second one
    ''' overwrites the first.
    ''' </summary>
    Dim Sql_Strg As String
    Dim list(0) As String
    Private myPane As GraphPane
    Dim Text0 As TextObj = New TextObj
    Dim Text2 As TextObj = New TextObj
    Dim Text3 As TextObj = New TextObj
    Dim Text4 As TextObj = New TextObj
    ''' <summary>
    ''' The reference-line values that Matriz_desempeño sums from its summary query; it resets them
    ''' to zero at the start of every run because the loop adds with +=.
    ''' </summary>
    Dim avg_vol As Double = 0.0
    Dim max_vol As Double = 0.0
    Dim max_lvol As Double = 0.0
    Dim min_vol As Double = 0.0
    Dim min_lvol As Double = 0.0

    Public Sub New()
        InitializeComponent()
        AddHandler zg1.PointValueEvent, AddressOf MyPointclickEvent
    End Sub

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        'add dataview to combobox

        FillComboBox(Labels, BCGbd.BD.QueryView("Select 0,'None' UNION Select 1,'ID' UNION Select 2,'Name' UNION Select 3,'ID & Name' UNION Select 4,'Client ID'"), False, "")
        ' Index 1 is "ID", so by default point tags and labels come from OUTL_ID, which is what
        ' the click handler needs to look up coordinates.
        Labels.SelectedIndex = 1

        ' The value member is base_code; every chart query filters OUTL.JEFE_ZONA_ID by it.
        Utilitarios.FillComboBox(cboTM, BCGbd.BD.QueryView("Select base_code, CODE_NAME from LK where LK_GRP_NAME like 'JEFE_ZONA' order by CODE_NAME "), False, "")

        'default product
        Bind_Product_Combo()

        'default Operation
        Bind_Operacion_Combo()

        ' Each entry ends in ")" so it closes the axis title text. If Model matches none of these
        ' branches, the array stays Nothing and the title lookup in Matriz_desempeño throws into
        ' its outer handler.
        If Model = "JPCST" Then
            Nombre_Unidad = New String() {"N/A", "¥)", "¥)", "¥)", "¥)", "¥)"}

        ElseIf Model = "HOCST" Then
            Nombre_Unidad = New String() {"N/A", "$)", "$)", "$)", "$)", "$)"}
        ElseIf Model = "CLSUPER" Then
            Nombre_Unidad = New String() {"N/A", "CLP)", "CLP)", "CLP)", "CLP)", "CLP)"}
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Dim UMV As String
            ' Reads only the first row of SETTINGS; an empty table makes Rows(0) throw during
            ' load.
            UMV = BCGbd.BD.QueryView("Select VOLUME_UNIT From SETTINGS;").Rows(0).Item(0)
            ' Entries 3 and 4 use fixed units while the other product slots use the configured
            ' volume unit, so the title suffix depends on which REF_PROD is selected.
            Nombre_Unidad = New String() {"N/A", UMV, UMV, "( $ )", " (M3)", UMV}
        End If

        Call Utilitarios.endLoadFormShowDialog(Me, BcgStyle1, components)
    End Sub

    Sub Bind_Operacion_Combo()
        ' Version1 selects which lookup group supplies the operation types. The localized column
        ' named by Language is used unless it is empty, when CODE_NAME is shown. The leading
        ' 0/'ALL' row is the value that later queries read as "no operation filter".
        If Version1 > 1 Then
            FillComboBox(Tipo_Operacion, BCGbd.BD.QueryView("select 0,'ALL' UNION select  BASE_CODE, if(" & Language & " like '',CODE_NAME," & Language & ") from LK where LK_GRP_NAME like 'TYPE_OF_OPERATION1' And code_name <>'<N/A>' And Base_Code<5"), False, "")
        Else
            FillComboBox(Tipo_Operacion, BCGbd.BD.QueryView("select 0,'ALL' UNION select  BASE_CODE, if(" & Language & " like '',CODE_NAME," & Language & ") from LK where LK_GRP_NAME like 'TYPE_OF_OPERATION2' And code_name <>'<N/A>' And Base_Code<5"), False, "")
        End If

    End Sub
    Sub Bind_Product_Combo()

        ' Only modeled products are listed. The gas models add a synthetic value 5, which
        ' Matriz_desempeño treats as products 1 and 2 summed per outlet.
        If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
            FillComboBox(cboProducto, BCGbd.BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1"), False, "")
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            FillComboBox(cboProducto, BCGbd.BD.QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1 union select 5, 'Gas & DSL'"), False, "")
        End If


        cboProducto.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Runs one brand's outlet query and binds it as X=Loc_Vol, Y=CALC_Vol1 and Z=FAC_SCR, with the
    ''' Tag column chosen by the Labels combo. It adds the result as a line-less scatter curve whose
    ''' symbols are filled with the brand logo. An empty result adds nothing. The colour argument
    ''' also picks the legend text and the label style.
    ''' </summary>
    Sub createCurve(ByVal br_name As String, ByVal SqlString As String, ByVal myColor As Color)
        Dim pic As System.Drawing.Bitmap

        Dim dl2 As New DataSourcePointList
        Dim dt1 As DataTable = BCGbd.BD.queryDataTable(SqlString)
        If dt1.Rows.Count = 0 Then Exit Sub

        Dim Mytags As String = ""
        ' Maps the Labels choice to a result column name. "None" leaves the tag member empty,
        ' which is why labelling is skipped for it below.
        Select Case Labels.Text
            Case "None"
                Mytags = ""
            Case "ID"
                Mytags = "OUTL_ID"
            Case "Name"
                Mytags = "OUTL_NAME"
            Case "ID & Name"
                Mytags = "OUTL_LBL"
            Case "Client ID"
                Mytags = "CLIENT_ID"
        End Select
        
        With dl2
            .DataSource = dt1
            .XDataMember = "Loc_Vol"
            .YDataMember = "CALC_Vol1"
            .ZDataMember = "FAC_SCR"
            .TagDataMember = Mytags

        End With

        Dim Car_Ven_Curve As LineItem = myPane.AddCurve(If(myColor = Color.Black, "Company - Black", " Dealer Blue"), dl2, myColor, SymbolType.Circle)


        ' The logo is looked up as Logos_Dir & brand & ".BMP". If neither it nor the default
        ' exists, DoesImageexist returns an empty path, FromFile throws, and the whole chart build
        ' stops in Matriz_desempeño's outer catch.
        Dim BRlogo As String = Logos_Dir & br_name & ".BMP"
        pic = Drawing.Image.FromFile(DoesImageexist(BRlogo), True)


        Car_Ven_Curve.Symbol.Border.IsVisible = False
        ' TileFlipXY fills each circle symbol with the bitmap, and the hidden border and line
        ' leave only logo dots.
        Car_Ven_Curve.Symbol.Fill = New Fill([pic], Drawing2D.WrapMode.TileFlipXY)
        Car_Ven_Curve.Line.IsVisible = False


        If Labels.Text <> "None" Then MyZEDGLabels(Car_Ven_Curve, br_name, myColor)


    End Sub
    ''' <summary>
    ''' Builds the whole chart. It clears the pane, plots one curve per brand for the zone, then
    ''' adds a horizontal average line, a 45° diagonal and a vertical average line. It fixes both
    ''' axes to twice the average and puts quadrant captions in the corners. Any exception is shown
    ''' in a message box.
    ''' </summary>
    Sub Matriz_desempeño(ByVal base As ZedGraph.ZedGraphControl)
        Try
            myPane = base.GraphPane

            Dim Vol_field As String

            Dim strFiltro As String
            Dim i As Integer

            max_lvol = 0.0
            max_vol = 0.0
            avg_vol = 0.0
            min_vol = 0.0
            min_lvol = 0.0

            Vol_field = "Calc_Vol"

            Me.Text = "Matrix - Base"

            ' Clearing both lists lets repeated button clicks redraw instead of stacking curves
            ' and labels.
            myPane.CurveList.Clear()
            myPane.GraphObjList.Clear()
            'Set the titles and axis labels
            myPane.Title.Text = IIf(Language = "Spanish", "Cuadrante de Desempeño", "Performance Quadrant") & " - " & cboProducto.Text & " - " & Market_Name

            ' SelectedValue is the REF_PROD number, so product 2 adds Nombre_Unidad(2) to the
            ' title.
            myPane.XAxis.Title.Text = IIf(Language = "Spanish", "Volumen Ubicación ", "Location Volume ") & Nombre_Unidad(cboProducto.SelectedValue)
            myPane.YAxis.Title.Text = IIf(Language = "Spanish", "Volumen Real ", "Actual Volume ") & Nombre_Unidad(cboProducto.SelectedValue)
            ' With no product selected, the pane keeps only its titles and is not redrawn.
            If cboProducto.SelectedIndex = -1 Then Exit Sub

            If Model = "LAGAS" Or Model = "NAGAS" Then

                If cboProducto.SelectedValue = 5 Then

                    ' For the combined product, volume is first summed per outlet over products 1
                    ' and 2, and those per-outlet sums are then averaged.
                    Sql_Strg = "select avg(sum1) as `AVG_VOL`, count(sum1) as `N_Outls` from (select sum(" & Vol_field & ") as sum1 from VVSR where (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1;"

                Else
                    Sql_Strg = "Select avg(" & Vol_field & ") as `AVG_VOL`, count(Loc_Vol) as `N_Outls` from VVSR Where Ref_Prod=" & cboProducto.SelectedValue & ";"
                End If
            Else
                Sql_Strg = "Select avg(" & Vol_field & ") as `AVG_VOL`, count(Loc_Vol) as `N_Outls` from VVSR Where Ref_Prod=" & cboProducto.SelectedValue & ";"
            End If
            dsAvgs = BCGbd.BD.queryDataSet(Sql_Strg)

            Dim dl1 As New DataSet
            strFiltro = ""
            ' strFiltro is applied only in the combined-product branch; the single-product queries
            ' build their operation filter inline.
            If Tipo_Operacion.Text <> "ALL" Then
                strFiltro = " And (VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue & ")"
            End If

            If cboProducto.SelectedValue = 5 Then


                ' Brands come from OUTL's p1_BR_NAME for outlets of this zone with
                ' type_of_operation below 5; each brand becomes one blue curve.
                Dim dt1 As DataTable = BCGbd.BD.queryDataTable("Select Distinct `p1_BR_NAME` From OUTL Where type_of_operation<5 and JEFE_ZONA_ID= " & cboTM.SelectedValue)

                For i = 0 To dt1.Rows.Count - 1
                    ' Groups by outlet, so each point carries the outlet's summed location and
                    ' calculated volume across products 1 and 2.
                    Dim SqlString As String = "Select VVSR.OUTL_ID,OUTL.CLIENT_ID, convert(concat(VVSR.OUTL_ID, ' ',VVSR.OUTL_NAME), char) as OUTL_lbl, sum(" & Vol_field & ") As Calc_Vol1, FAC_SCR ,  sum(Loc_Vol) as Loc_Vol,(select avg(sum1) from (select sum(Loc_Vol) as sum1 from VVSR where (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1) as`AVG`, VVSR.OUTL_NAME" _
                    & " " _
                    & " From VVSR " _
                    & "INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " _
                    & " " _
                    & "WHERE OUTL.JEFE_ZONA_ID=" & cboTM.SelectedValue _
                    & " and VVSR.`BR_NAME`=""" & dt1.Rows(i)(0) & """" _
                    & " And VVSR." & Vol_field & ">0 " _
                    & strFiltro _
                    & " And (VVSR.Ref_Prod=1 or VVSR.Ref_Prod=2) " _
                    & "group by OUTL_ID, `AVG`, OUTL_NAME;"
                    createCurve(dt1.Rows(i)(0), SqlString, Color.Blue)
                Next

            Else 

                Dim SqlString As String
                ' The offer-flag column name is built from the product value, so product 2 filters
                ' on p2_offr_ans=1. This first pass covers outlets with type_of_operation below 3.
                SqlString = "Select Distinct `p1_BR_NAME` From OUTL Where  type_of_operation<3 and JEFE_ZONA_ID= " & cboTM.SelectedValue & " and p" & cboProducto.SelectedValue & "_offr_ans=1"

                Dim dt1 As DataTable = BCGbd.BD.queryDataTable(SqlString)

                For i = 0 To dt1.Rows.Count - 1
                ' Rows here are not aggregated, so each matching VVSR row for the product becomes
                ' one point. With "ALL", the filter limits rows to operation types below 3.
                SqlString = "Select VVSR.OUTL_ID,OUTL.CLIENT_ID, VVSR.OUTL_NAME, convert(concat(VVSR.OUTL_ID, ' ',VVSR.OUTL_NAME), char) as OUTL_lbl, " & Vol_field & " As Calc_Vol1, Loc_Vol, VVSR.Fac_SCR, ((Select avg(Loc_Vol) from VVSR  where Ref_Prod=" & cboProducto.SelectedValue & ")) as`AVG`, VVSR.OUTL_NAME, VVSR.FL_VOL, " _
                & " VVSR.PRICE_VOL, VVSR.OPER_VOL " _
                & " From " _
                & "  VVSR " _
                & "INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " _
                & " " _
                & "WHERE OUTL.JEFE_ZONA_ID=" & cboTM.SelectedValue _
                & " and VVSR.`BR_NAME`=""" & dt1.Rows(i)(0) & """" _
                & " And  VVSR." & Vol_field & ">0 " _
                & " And VVSR.`Ref_Prod`=" & cboProducto.SelectedValue & " " _
                & If(Tipo_Operacion.Text = "ALL", " And VVSR.Type_of_Operation<3", " And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) _
                & ";"
                createCurve(dt1.Rows(i)(0), SqlString, Color.Blue)
                Next

                ' The second pass takes operation type 3 and draws it in black, which gives those
                ' curves the "Company - Black" legend and bold 8-pt labels. When a specific type
                ' is chosen, both passes apply the same VVSR filter, and only the brand lists
                ' differ.
                SqlString = "Select Distinct `p1_BR_NAME` From OUTL Where  type_of_operation=3 and JEFE_ZONA_ID= " & cboTM.SelectedValue & " and p" & cboProducto.SelectedValue & "_offr_ans=1"

                dt1 = BCGbd.BD.queryDataTable(SqlString)

                For i = 0 To dt1.Rows.Count - 1
                SqlString = "Select VVSR.OUTL_ID,OUTL.CLIENT_ID, VVSR.OUTL_NAME, convert(concat(VVSR.OUTL_ID, ' ',VVSR.OUTL_NAME), char) as OUTL_lbl, " & Vol_field & " As Calc_Vol1, Loc_Vol, VVSR.Fac_SCR, ((Select avg(Loc_Vol) from VVSR  where Ref_Prod=" & cboProducto.SelectedValue & ")) as`AVG`, VVSR.OUTL_NAME, VVSR.FL_VOL, " _
                & " VVSR.PRICE_VOL, VVSR.OPER_VOL " _
                & " From " _
                & "  VVSR " _
                & "INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " _
                & " " _
                & "WHERE OUTL.JEFE_ZONA_ID=" & cboTM.SelectedValue _
                & " and VVSR.`BR_NAME`=""" & dt1.Rows(i)(0) & """" _
                & " And  VVSR." & Vol_field & ">0 " _
                & " And VVSR.`Ref_Prod`=" & cboProducto.SelectedValue & " " _
                & If(Tipo_Operacion.Text = "ALL", " And VVSR.Type_of_Operation=3", " And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) _
                & ";"
                createCurve(dt1.Rows(i)(0), SqlString, Color.Black)
                Next

            End If

            Try
                Sql_Strg = Sql_Strg


                If cboProducto.SelectedValue = 5 Then
                    ' The average covers every outlet with positive volume, regardless of zone.
                    ' Max and min are taken over per-outlet sums limited to the selected zone and
                    ' operation filter.
                    Sql_Strg = "select (select avg(sum1) as `AVG_VOL` from (select sum(" & Vol_field & ") as sum1 from VVSR where (VVSR." & Vol_field & ">0) and (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1) as Avg_Vol, max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol,  min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol, count(Max_Vol) as N_Outlt " & _
                        " from (select sum(Calc_Vol) as Max_Vol , sum(Loc_Vol) as Max_LVol,  sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol " & _
                        "  From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID  where   OUTL.JEFE_ZONA_ID=" & cboTM.SelectedValue & " And VVSR." & Vol_field & ">0 And (Ref_Prod=1 or Ref_Prod=2) " & If(Tipo_Operacion.Text = "ALL", "", " And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & " " & _
                        " group by VVSR.OUTL_ID) as tab2"

                Else

                    ' The average again spans all outlets of the product, while the count, max and
                    ' min are limited to the selected zone and operation filter.
                    Sql_Strg = "Select ((Select AVG(" & Vol_field & ") From VVSR Where (VVSR." & Vol_field & ">0) And (VVSR.`Ref_Prod`=" & cboProducto.SelectedValue & ") " & ")) as Avg_Vol, " & _
                        " count(Loc_Vol) as N_Outlt, Max(" & Vol_field & ") as Max_Vol , Max(Loc_Vol) as Max_LVol, " & _
                        " Min(" & Vol_field & ") as Min_Vol , Min(Loc_Vol) as Min_LVol " & _
                        " From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " & _
                        " where  OUTL.JEFE_ZONA_ID=" & cboTM.SelectedValue & " And VVSR." & Vol_field & ">0 And VVSR.`Ref_Prod`=" & cboProducto.SelectedValue & If(Tipo_Operacion.Text = "ALL", "", " And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ";"
                End If

                Dim dt As New DataTable
                dt = BCGbd.BD.queryDataTable(Sql_Strg)
                Dim dr As DataRow

                ' The aggregate query yields one row. NZ turns a NULL aggregate, such as no
                ' matching outlets, into 0 before it is added.
                For i = 0 To dt.Rows.Count - 1
                    dr = dt.Rows(i)

                    avg_vol += NZ(dr(0), 0)
                    max_vol += NZ(dr("Max_Vol"), 0)
                    max_lvol += NZ(dr("Max_LVol"), 0)
                    min_vol += NZ(dr(4), 0)
                    min_lvol += NZ(dr(5), 0)

                Next

                ' Horizontal line at y = avg_vol. With max_lvol 1000 and avg_vol 400 the points
                ' are (0,400), (500,400) and (2000,400).
                Dim list1 As PointPairList 
                list1 = New PointPairList
                Dim x3 As Double = 0.0
                Dim y3 As Double = avg_vol
                list1.Add(x3, y3)
                x3 = max_lvol / 2
                y3 = avg_vol
                list1.Add(x3, y3)

                x3 = max_lvol * 2
                y3 = avg_vol
                list1.Add(x3, y3)


                Dim newCurve2 As LineItem = myPane.AddCurve(IIf(Language = "Spanish", "Prom Vol Ubic- ", "Avg Loc Vol- ") & Math.Round(avg_vol, 0).ToString("###,###,###"), list1, Color.Blue, SymbolType.Circle)


                newCurve2.Symbol.Size = 12.0F
                newCurve2.Symbol.Border.IsVisible = False
                newCurve2.Line.IsVisible = True
                newCurve2.Line.Width = 3
                ' Diagonal y = x from the origin out to twice the largest location volume. Points
                ' above it have calculated volume greater than location volume.
                Dim list12 As New PointPairList
                x3 = 0.0
                y3 = 0.0
                list12.Add(x3, y3)
                x3 = max_lvol / 2
                y3 = max_lvol / 2
                list12.Add(x3, y3)

                x3 = max_lvol * 2
                y3 = max_lvol * 2
                list12.Add(x3, y3)


                ' Chr(176) is the degree sign, so the legend reads "45°".
                newCurve2 = myPane.AddCurve("45" & Chr(176), list12, Color.Black, SymbolType.Circle)
                newCurve2.Symbol.Size = 12.0F
                newCurve2.Symbol.Border.IsVisible = False
                newCurve2.Line.IsVisible = True
                newCurve2.Line.Width = 3



            Catch ex As Exception
                ' An error here is only reported, and the vertical line and axis setup below still
                ' run with whatever the accumulators hold.
                MsgBox(Err.Description)
            End Try

            ' Vertical line at x = avg_vol from 0 up to twice max_vol; like the horizontal line,
            ' it is placed at the calculated-volume average.
            Dim list As New PointPairList
            Dim X1 As Double = avg_vol
            Dim Y1 As Double = 0.0
            list.Add(X1, Y1)
            X1 = avg_vol
            Y1 = max_vol / 2
            list.Add(X1, Y1)
            X1 = avg_vol
            Y1 = max_vol * 2
            list.Add(X1, Y1)
            Dim newCurve1 As LineItem = myPane.AddCurve(IIf(Language = "Spanish", "Prom Vol Real- ", "Avg Actual Vol- ") & Math.Round(avg_vol, 0).ToString("###,###,###"), list, Color.Blue, SymbolType.VDash)

            newCurve1.Symbol.Size = 12.0F
            newCurve1.Symbol.Border.IsVisible = False
            newCurve1.Line.IsVisible = True
            newCurve1.Line.Width = 3
            myPane.XAxis.MajorGrid.IsVisible = True
            myPane.YAxis.MajorGrid.IsVisible = True
            ' Both axes run from 0 to 2·avg_vol, so the two average lines cross at the chart
            ' centre; avg_vol 400 gives 0–800 on both axes. Outlets beyond that lie outside the
            ' initial view.
            myPane.YAxis.Scale.Min = 0
            myPane.YAxis.Scale.Max = avg_vol * 2
            myPane.XAxis.Scale.Min = 0
            myPane.XAxis.Scale.Max = avg_vol * 2

            myPane.XAxis.Scale.FontSpec.Size = 14.0F
            myPane.XAxis.Title.FontSpec.Size = 14.0F
            myPane.YAxis.Scale.FontSpec.Size = 14.0F
            myPane.YAxis.Title.FontSpec.Size = 14.0F

            myPane.Title.FontSpec.Size = 16
            myPane.Legend.IsVisible = True
            
            ' ChartFraction coordinates start at the chart's top-left, so (0.9, 0.1) is the
            ' top-right corner, 0.97 is near the bottom, and 0.01 is the left edge; each caption
            ' sits in one quadrant.
            Text0 = New TextObj(IIf(Language = "Spanish", "AD Y AP", "HP & HP"), 0.9F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text0.FontSpec.StringAlignment = Drawing.StringAlignment.Near
            Text0.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text0)

            Text2 = New TextObj(IIf(Language = "Spanish", "BD Y AP", "LP & HP"), 0.9F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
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

            With myPane.Legend
                .Position = LegendPos.Top
                .IsHStack = True
                .IsVisible = True
            End With

            myPane.Chart.Fill = New Fill(Color.White, Color.Khaki, 45.0!)
            myPane.Chart.Border.GradientFill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0!)

            myPane.Fill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0!)

            Dim barWidth As Double = 2.0
            myPane.YAxis.Scale.MaxGrace = 0.60


            ' Turning MagAuto off keeps tick values as full numbers with thousands separators
            ' instead of a scaled magnitude factor.
            myPane.YAxis.Scale.MagAuto = False
            myPane.YAxis.Scale.Format = "#,###"
            myPane.Y2Axis.Scale.MagAuto = False
            myPane.Y2Axis.Scale.Format = "#,###"

            myPane.XAxis.Scale.MagAuto = False
            myPane.XAxis.Scale.Format = "#,###"

            ' AxisChange recomputes the axis layout for the new curves before the control
            ' repaints.
            base.AxisChange()
            base.Refresh()
            base.Invalidate()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

   
    ''' <summary>
    ''' Recolours the curve and adds one TextObj per point, showing the text before the first "|" in
    ''' the point's tag. Each label sits 200 X units right and 2 Y units above its point, so (1500,
    ''' 900) is labelled at (1700, 902). A point with no tag throws at ToString, which is why
    ''' createCurve skips this for "None".
    ''' </summary>
    Private Sub MyZEDGLabels(ByRef mycurve As CurveItem, ByRef CurveName As String, ByVal newColor As Color)
        'Label curve items

        Dim OffSet As Double = 2.0
       
        mycurve.Color = newColor
        For jj As Integer = 0 To mycurve.NPts - 1

            Dim myPoint As PointPair = mycurve.Points(jj)
            Dim mystr() As String
            mystr = myPoint.Tag.ToString.Split("|")
            Dim text As New TextObj(mystr(0), myPoint.X + 200, myPoint.Y + OffSet, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)
             With text
                .ZOrder = ZOrder.A_InFront
                .FontSpec.Border.IsVisible = False
                .FontSpec.Fill.IsVisible = False
                .FontSpec.Fill = New Fill(Color.Transparent)
                .FontSpec.FontColor = newColor
                Dim myFac As Integer = mycurve.Points(jj).Z
                ' Black curves (operation type 3) get bold 8-pt labels, and all others get 6-pt
                ' labels.
                If newColor = Color.Black Then
                    .FontSpec.IsBold = True
                    .FontSpec.Size = 8
                Else
                    .FontSpec.Size = 6
                End If
            End With
           
            myPane.GraphObjList.Add(text)
        Next

        myPane.YAxis.Scale.MaxGrace = 0.60


    End Sub
    ''' <summary>
    ''' Adds one empty blue 9-pt TextObj per point, 2.5 Y units above it, to myPane's object list.
    ''' </summary>
    Private Sub MyZEDGLabels_Remove(ByRef mycurve As CurveItem)
        'Label curve items

        Dim OffSet As Double = 2.5

        For jj As Integer = 0 To mycurve.NPts - 1

            Dim myPoint As PointPair = mycurve.Points(jj)

            Dim text As New TextObj("", myPoint.X, myPoint.Y + OffSet, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)

            With text
                .ZOrder = ZOrder.A_InFront
                .FontSpec.Border.IsVisible = False
                .FontSpec.Fill.IsVisible = False
                .FontSpec.Size = 9
                .FontSpec.FontColor = Color.Blue

            End With

            myPane.GraphObjList.Add(text)
        Next

        myPane.YAxis.Scale.MaxGrace = 0.60

    End Sub
    ''' <summary>
    ''' Returns the given path if the file exists. Otherwise it returns a model-specific default
    ''' bitmap in Logos_Dir, or an empty string after a message when that default is missing too.
    ''' </summary>
    Private Function DoesImageexist(ByRef Imagen As String) As String
        If System.IO.File.Exists(Imagen) Then
            DoesImageexist = Imagen
        ElseIf Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
            If System.IO.File.Exists(Logos_Dir & "CVS.bmp") Then
                DoesImageexist = Logos_Dir & "CVS.bmp"
            Else
                MsgBox("Please place the default image in the logos folder")
                DoesImageexist = String.Empty
                Exit Function
            End If
        Else
            If System.IO.File.Exists(Logos_Dir & "Pumpicon.bmp") Then
                DoesImageexist = Logos_Dir & "Pumpicon.bmp"
            Else
                MsgBox("Please place the default image in the logos folder")
                DoesImageexist = String.Empty
                Exit Function
            End If
        End If

    End Function

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    End Sub

    Private Sub SetSize()
        
    End Sub

    Private Sub MyContextMenuBuilder(ByVal control As ZedGraphControl, ByVal menu As ContextMenuStrip, ByVal mousePt As Point, ByVal objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder

    End Sub

    Private Sub zedGraphControl2_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles zg1.MouseClick

        Try

            
            Dim curve As ZedGraph.CurveItem
            Dim index As Integer = 0

            Dim Found As Boolean
            ' FindNearestPoint searches every curve, including the reference lines, and returns
            ' False when no point lies near enough to the click.
            Found = zg1.GraphPane.FindNearestPoint(New PointF(e.X, e.Y), zg1.GraphPane.CurveList, curve, index)
            Dim selectedDriverID As Integer


            If Found Then
                'Point Found
                Dim point As PointPair = curve(index)
                ' The Tag holds the Labels column and is read here as an outlet ID, so the map
                ' follows the outlet only when that column is OUTL_ID; a client ID ends here. A non-numeric tag throws
                ' and the outer handler swallows it.
                If Labels.Text = "Client ID" Then Exit Sub
                selectedDriverID = point.Tag
            Else
                Exit Sub
                'No point Found
            End If

           
            Dim dt As New DataTable
            Dim dr As DataRow
            Dim Sql_Str As String

            ' The outlet ID is taken from the clicked point's tag; a failing query shows a message
            ' and leaves dt empty.
            Sql_Str = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & selectedDriverID.ToString & ";"

            Try
                dt = BCGbd.BD.queryDataTable(Sql_Str)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' The map is centred only when the outlet exists, passing longitude first and latitude
            ' second.
            If dt.Rows.Count > 0 Then
                dr = dt.Rows(0)

                Try
                    Center_GMAP(dr("LONX_NUM"), dr("LATY_NUM"))
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

 
            End If

        Catch ex As Exception
            

        End Try

    End Sub

    Private Sub FotoPoint()
        MsgBox("does something")
    End Sub
    ''' <summary>
    ''' For each curve, it shows the curve's label and then looks the curve up again by that label;
    ''' the CurveList label indexer returns the first match, so curves sharing a legend text all
    ''' resolve to the same curve. myPane must already point at zg1's pane.
    ''' </summary>
    Private Sub AddBetaPoint(ByVal sender As Object, ByVal args As EventArgs)

      
        For j As Integer = 0 To myPane.CurveList.Count - 1

            MsgBox(Me.zg1.GraphPane.CurveList(j).Label.Text)


            MyZEDGLabels_Remove(myPane.CurveList(Me.zg1.GraphPane.CurveList(j).Label.Text))

        Next


        zg1.Invalidate()

    End Sub

    Private Sub zg1_ZoomEvent(ByVal control As ZedGraphControl, ByVal oldState As ZoomState, ByVal newState As ZoomState) Handles zg1.ZoomEvent
        
    End Sub

  

    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click

        ' Each click rebuilds the chart from the current combo selections.
        Matriz_desempeño(zg1)
        SetSize()
    End Sub
    
End Class
