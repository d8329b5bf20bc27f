' Draws a performance-quadrant scatter chart on a ZedGraph control for the outlets of one zone
' chief (cboTM) and one product, and recentres a map when a point is clicked. Form load fills the
' label, zone, product and operation combos and picks unit suffixes per Model. Button1 runs
' Matriz_desempeño, which builds one query per brand name and passes each to createCurve;
' createCurve turns the rows into logo-symbol points and can add text labels through MyZEDGLabels.
' Matriz_desempeño then queries the average and extremes into the volume fields and draws the
' average lines, a 45° line and four quadrant captions. createCurve and the label helpers use
' myPane, which Matriz_desempeño sets, and the Gas & DSL queries need the tactic ID that _ini
' stores.
Imports System.Linq
Imports ZedGraph
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.IO
Imports BCGbd.BD
Imports QuabeRo.Utilitarios
Imports QuabeRo.Honduras_Var
Imports System.Math

Public Class frmQuadTM_Tactic1
    ''' <summary>
    ''' Tactic ID used only by the Gas &amp; DSL queries in Matriz_desempeño; it stays 0 unless _ini
    ''' is called before the chart is built.
    ''' </summary>
    Dim myTacID As Integer = 0
    Dim startPt As PointF
    Dim startX As Double
    Dim startY As Double
    Dim isDragPoint As Boolean = False
    Dim dragCurve As CurveItem
    Dim dragIndex As Integer
    Dim startPair As PointPair
    Dim ProductSelected As Integer
    Dim AsesorSelected As Integer
    Dim dsAvgs As New DataSet
    ''' <summary>
    ''' Unit suffixes for the axis titles, indexed by the product combo's SelectedValue, so index 5
    ''' is the combined Gas &amp; DSL entry in the LAGAS/NAGAS models. Set in form load.
    ''' </summary>
    Dim Nombre_Unidad() As Object
    Dim Sql_Strg As String
    Dim list(0) As String
    ''' <summary>
    ''' Pane of the control passed to Matriz_desempeño. createCurve, MyZEDGLabels and AddBetaPoint
    ''' all write to it, so they need Matriz_desempeño to have run first.
    ''' </summary>
    Dim myPane As GraphPane
    Dim Text0 As New TextObj
    Dim Text2 As New TextObj
    Dim Text3 As New TextObj
    Dim Text4 As New TextObj
    ''' <summary>
    ''' Totals read from the averages query. Matriz_desempeño resets them to 0 before it adds each
    ''' row into them, so rebuilding the chart does not keep adding to the previous results.
    ''' </summary>
    Dim avg_vol As Double = 0
    Dim max_vol As Double = 0
    Dim max_lvol As Double = 0
    Dim min_vol As Double = 0
    Dim min_lvol As Double = 0

    Public Sub New()
        InitializeComponent()
        ' Hooks the tooltip callback here instead of with Handles; ZedGraph shows its return
        ' string as the point's value text.
        AddHandler zg1.PointValueEvent, AddressOf MyPointclickEvent
    End Sub

    ''' <summary>
    ''' Tooltip text of a point: its label tag (as chosen in Labels), its location volume (X) and its
    ''' actual volume (Y).
    ''' </summary>
    Private Function MyPointclickEvent(ByVal sender As ZedGraphControl, ByVal pane As GraphPane, ByVal curve As CurveItem, ByVal iPt As Integer) As String
        Dim pt As PointPair = curve.Points(iPt)
        ' If falls back to an empty string when the point has no tag, for example when the label
        ' mode gave no tag column.
        Return If(pt.Tag, "").ToString & "  Loc: " & pt.X.ToString("#,##0") & "  Act: " & pt.Y.ToString("#,##0")
    End Function

    ''' <summary>
    ''' Must be called before the Gas &amp; DSL product is charted, because its queries filter
    ''' OUTL_TAC and VVSR_TAC by this ID.
    ''' </summary>
    Public Sub _ini(ByVal ID As Integer)
        myTacID = ID
    End Sub

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ' Label-mode values 0 to 4. createCurve matches on the display text, not on the value, so
        ' the strings here must stay in step with its Select Case.
        FillComboBox(Labels, QueryView("Select 0,'None' UNION Select 1,'ID' UNION Select 2,'Name' UNION Select 3,'ID & Name' UNION Select 4,'Client ID'"), False, "")
        ' Defaults to "ID", the mode in which each point's tag holds the outlet ID that the click
        ' handler converts with CInt.
        Labels.SelectedIndex = 1

        FillComboBox(Me.cboTM, QueryView("Select base_code, CODE_NAME from LK where LK_GRP_NAME like 'JEFE_ZONA' order by CODE_NAME "), False, "")

        Bind_Product_Combo()
        Bind_Operacion_Combo()
        ' Suffixes have six entries so that any product value from 0 to 5 can index them. Only the
        ' gas models give the price and M3 entries different text.
        If Model = "JPCST" Then
            Nombre_Unidad = {"N/A", "¥)", "¥)", "¥)", "¥)", "¥)"}
        ElseIf Model = "HOCST" Then
            Nombre_Unidad = {"N/A", "$)", "$)", "$)", "$)", "$)"}
        ElseIf Model = "CLSUPER" Then
            Nombre_Unidad = {"N/A", "CLP)", "CLP)", "CLP)", "CLP)", "CLP)"}
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            ' Reads the first column of the first SETTINGS row, so SETTINGS must hold at least one
            ' row when Model is LAGAS or NAGAS.
            Dim volume As String = QueryView("Select VOLUME_UNIT From SETTINGS;").Rows(0).Item(0)
            Nombre_Unidad = {"N/A", volume, volume, "( $ )", " (M3)", volume}
        End If
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Sub Bind_Operacion_Combo()
        ' Version1 chooses which LK group lists the operation types. Both variants keep only codes
        ' below 5 and prepend a 0/'ALL' row, and Matriz_desempeño compares the combo's text with
        ' "ALL".
        If Version1 > 1 Then
            ' Language is used here as a column name: the SQL if() shows CODE_NAME when that
            ' column is empty and the translated text otherwise.
            FillComboBox(Me.Tipo_Operacion, QueryView("select 0,'ALL' UNION select  BASE_CODE, if(" & Language & " like '',CODE_NAME," & Language & ")" & _
                                          " from LK" & _
                                          " where LK_GRP_NAME like 'TYPE_OF_OPERATION1' And code_name <>'<N/A>' And Base_Code<5"), False, "")
        Else
            FillComboBox(Me.Tipo_Operacion, QueryView("select 0,'ALL' UNION select  BASE_CODE, if(" & Language & " like '',CODE_NAME," & Language & ")" & _
                                          " from LK" & _
                                          " where LK_GRP_NAME like 'TYPE_OF_OPERATION2' And code_name <>'<N/A>' And Base_Code<5"), False, "")
        End If

    End Sub

    Sub Bind_Product_Combo()
        ' The gas models add a value-5 row for the combined products 1 and 2. Matriz_desempeño
        ' branches on SelectedValue = 5 to sum both products per outlet.
        If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
            FillComboBox(Me.cboProducto, QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1"), False, "")
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            FillComboBox(Me.cboProducto, QueryView("select REF_PROD, ABREVIACION from PRODS Where MODELED=1" & _
                                                   " union select 5, 'Gas & DSL'"), False, "")
        End If
        ' Selects the first product so that SelectedValue is already set when Matriz_desempeño
        ' builds its SQL.
        cboProducto.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Adds one scatter curve for a brand. X is Loc_Vol, Y is CALC_Vol1, Z is FAC_SCR, and the tag
    ''' comes from the column picked by the label mode. Each point is drawn with the brand's logo
    ''' bitmap, and no line joins the points.
    ''' </summary>
    Public Sub createCurve(ByVal br_name As String, ByVal SqlString As String, ByVal myColor As Color)
        Dim list As New DataSourcePointList
        Dim newTable As DataTable = queryDataTable(SqlString)

        ' An empty result adds no curve, no legend entry and no labels for this brand.
        If newTable.Rows.Count = 0 Then Exit Sub

        Dim mytag As String = ""
        ' Each mode maps to a column that every Matriz_desempeño query returns (OUTL_ID,
        ' OUTL_NAME, OUTL_lbl, CLIENT_ID). OUTL_lbl is the concatenation "ID Name".
        Select Case Me.Labels.Text
            Case "None"
                mytag = ""
            Case "ID"
                mytag = "OUTL_ID"
            Case "Name"
                mytag = "OUTL_NAME"
            Case "ID & Name"
                mytag = "OUTL_LBL"
            Case "Client ID"
                mytag = "CLIENT_ID"
        End Select

        With list
            .DataSource = newTable
            .XDataMember = "Loc_Vol"
            .YDataMember = "CALC_Vol1"
            .ZDataMember = "FAC_SCR"
            .TagDataMember = mytag
        End With

        ' Only black curves get the legend text "Company - Black"; any other colour is labelled "
        ' Dealer Blue".
        Dim myCurve As LineItem = myPane.AddCurve(If(myColor = Color.Black, "Company - Black", " Dealer Blue"), list, myColor, SymbolType.Circle)
        Dim MyPath As String = Logos_Dir & br_name & ".BMP"
        Dim MyImage As Bitmap
        ' DoesImageexist swaps in a default logo when Logos_Dir holds no "<brand>.BMP" file.
        MyImage = Image.FromFile(DoesImageexist(MyPath), True)
        myCurve.Symbol.Border.IsVisible = False
        ' The bitmap is tiled into the symbol's fill, so the logo draws inside each circle; the
        ' border is hidden so that only the logo shows.
        myCurve.Symbol.Fill = New Fill(MyImage, WrapMode.TileFlipXY)
        myCurve.Line.IsVisible = False

        ' Labels are read from each point's tag, so they are added only when a tag column was
        ' chosen.
        If Me.Labels.Text <> "None" Then MyZEDGLabels(myCurve, br_name, myColor)

    End Sub

    ''' <summary>
    ''' Rebuilds the whole chart. It clears the pane, queries the points brand by brand, then
    ''' queries the averages and extremes, draws the reference lines and captions, and rescales. Any
    ''' exception reaches the outer Try and is shown in a message box.
    ''' </summary>
    Public Sub Matriz_desempeño(ByVal base As ZedGraphControl)

        Try

            myPane = base.GraphPane
            ' Zeroed here because the averages loop below adds to these fields with +=.
            max_lvol = 0
            max_vol = 0
            avg_vol = 0
            min_vol = 0
            min_lvol = 0
            Dim avgField As String
            avgField = "Calc_Vol"


            Text = "Matrix - Base"
            ' Removes the curves and text objects of the previous run, including the point labels
            ' and captions stored in GraphObjList.
            myPane.CurveList.Clear()
            myPane.GraphObjList.Clear()
            myPane.Title.Text = IIf(Language = "Spanish", "Cuadrante de Desempeño", "Performance Quadrant") & " - " & _
                cboProducto.Text & " - " & Market_Name
            ' The unit suffix is looked up by SelectedValue, so the product value must lie within
            ' the bounds of Nombre_Unidad.
            myPane.XAxis.Title.Text = IIf(Language = "Spanish", "Volumen Ubicación ", "Location Volume ") & Nombre_Unidad(cboProducto.SelectedValue)
            myPane.YAxis.Title.Text = IIf(Language = "Spanish", "Volumen Real ", "Actual Volume ") & Nombre_Unidad(cboProducto.SelectedValue)

            If cboProducto.SelectedIndex = -1 Then Exit Sub
            If Model = "LAGAS" Or Model = "NAGAS" Then
                If cboProducto.SelectedValue = 5 Then
                    Sql_Strg = "select avg(sum1) as `AVG_VOL`, count(sum1) as `N_Outls` " & _
                               "from (select sum(" & avgField & ") as sum1 from VVSR where (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1;"
                Else
                    Sql_Strg = "Select avg(" & avgField & ") as `AVG_VOL`, count(Loc_Vol) as `N_Outls` " & _
                    "from VVSR Where Ref_Prod=" & cboProducto.SelectedValue & ";"
                End If
            Else
                Sql_Strg = "Select avg(" & avgField & ") as `AVG_VOL`, count(Loc_Vol) as `N_Outls` " & _
                    "from VVSR Where Ref_Prod=" & cboProducto.SelectedValue & ";"

            End If
            dsAvgs = queryDataSet(Sql_Strg)

            Dim myDatareader As DataTable
            Dim myCurve As LineItem
            Dim dsDetalle As New DataSet
            Dim i As Integer


            ' For the Gas & DSL case only: the operation filter is added to the SQL when a type
            ' other than "ALL" is selected.
            Dim filter As String = ""
            If Tipo_Operacion.Text <> "ALL" Then filter = " And (VVSR_TAC.Type_of_Operation=" & Tipo_Operacion.SelectedValue & ")"

            ' Gas & DSL plots one point per outlet with both products summed. For example, Loc_Vol
            ' 400 for product 1 plus 300 for product 2 gives X = 700. All these curves are blue.
            If cboProducto.SelectedValue = 5 Then 'para GAS + DSL
                myDatareader = queryDataTable("Select Distinct `p1_BR_NAME` From OUTL Where type_of_operation<5 and JEFE_ZONA_ID= " & Me.cboTM.SelectedValue)
                Dim tac As String
                Dim mySelect As String
                For i = 0 To myDatareader.Rows.Count - 1


                    ' Derived table of outlets. Outlets with no OUTL_TAC row for this tactic get
                    ' tac_id 0, and the rest come from OUTL_TAC with their TACTIC_ID. Each query
                    ' below joins VVSR_TAC to it.
                    tac = "(Select outl_id, CLIENT_ID, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, 0 as tac_id  from OUTL where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " & myTacID & " )" & _
                    " UNION " & _
                    " Select outl_id, CLIENT_ID, p1_br_name,outl_name,JEFE_ZONA_ID, type_of_operation, TACTIC_ID " & _
                    " From(OUTL_TAC) " & _
                    " Where TACTIC_ID= " & myTacID & ")"
                    ' Y here is CALC_AFT_CIERRE summed per outlet and renamed Calc_Vol1 so that it
                    ' matches createCurve's YDataMember. FAC_SCR is averaged, because grouping by
                    ' outlet merges the rows of both products.
                    mySelect = "SELECT  VVSR_TAC.OUTL_ID ,  o1.Client_ID , VVSR_TAC.OUTL_NAME, " & _
                    " convert(concat(VVSR_TAC.OUTL_ID, ' ',VVSR_TAC.OUTL_NAME), char) as OUTL_lbl, AVG(FAC_SCR) as FAC_SCR, " & _
                     " Sum(VVSR_TAC.LOC_Vol) AS `Loc_Vol`,   " & _
                     " Sum(VVSR_TAC.CALC_AFT_CIERRE) as Calc_Vol1    " & _
                     "FROM VVSR_TAC inner join " & tac & " as o1 on o1.OUTL_ID= VVSR_TAC.OUTL_ID and VVSR_TAC.TYPE_OF_OPERATION<5 " & _
                     " Inner Join LK on LK.BASE_CODE=JEFE_ZONA_ID and LK.LK_GRP_NAME='JEFE_ZONA' " & _
                     "  WHERE (VVSR_TAC.Ref_Prod=1 or Ref_Prod=2) " & _
                     " and (o1.TYPE_OF_OPERATION<5) and (JEFE_ZONA_ID=" & Me.cboTM.SelectedValue & ")" & _
                     " And (VVSR_TAC.BR_NAME=""" _
                     & myDatareader.Rows(i).Item(0) & """) " & _
                     " And (TACTIC_ID=" & myTacID & ") " & filter & _
                     " Group by VVSR_TAC.OUTL_ID ;"

                    ' One curve per brand name from OUTL, so each brand keeps its own logo symbol.
                    createCurve(myDatareader.Rows(i).Item(0), mySelect, Color.Blue)

                Next
            Else

                'para estados específicos 
                Dim sql2 As String = "Select Distinct `p1_BR_NAME` From OUTL Where  type_of_operation<3 and JEFE_ZONA_ID= " & Me.cboTM.SelectedValue & " and p" & cboProducto.SelectedValue & "_offr_ans=1"

                ' First pass of the other products: brands whose outlets have an operation type
                ' below 3 and an offer flag p<product>_offr_ans set to 1. Their points are drawn
                ' blue.
                myDatareader = queryDataTable(sql2)

                For i = 0 To myDatareader.Rows.Count - 1
                ' avgField is renamed Calc_Vol1 for createCurve's YDataMember. Rows with a zero or
                ' negative value are dropped. "ALL" means types below 3 here, and types equal to 3
                ' in the second pass.
                Dim mySelect As String = _
                               "Select VVSR.OUTL_ID ,OUTL.CLIENT_ID, VVSR.OUTL_NAME, convert(concat(VVSR.OUTL_ID, ' ',VVSR.OUTL_NAME), char) as OUTL_lbl, " & avgField & " As Calc_Vol1, Loc_Vol, VVSR.Fac_SCR, " & _
                               "((Select avg(Loc_Vol) from VVSR  where Ref_Prod=" & cboProducto.SelectedValue & ")) as`AVG`, " & _
                               "VVSR.OUTL_NAME, VVSR.FL_VOL, " & _
                               " VVSR.PRICE_VOL, VVSR.OPER_VOL " & _
                               " From   VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " & _
                               " WHERE OUTL.JEFE_ZONA_ID=" & Me.cboTM.SelectedValue & " and VVSR.`BR_NAME`=""" & myDatareader.Rows(i).Item(0) & """ And " & _
                               " VVSR." & avgField & ">0 " & _
                               " And VVSR.`Ref_Prod`=" & cboProducto.SelectedValue & " " & _
                               If(Me.Tipo_Operacion.Text = "ALL", " And VVSR.Type_of_Operation<3", " And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ";"

                createCurve(myDatareader.Rows(i).Item(0), mySelect, Color.Blue)
                Next


                ' Second pass: brands with outlets of operation type 3. It uses the same query
                ' shape and draws black curves, which gives them bold labels and the "Company -
                ' Black" legend entry.
                Dim sql3 As String = "Select Distinct `p1_BR_NAME` From OUTL Where  type_of_operation=3 and JEFE_ZONA_ID= " & Me.cboTM.SelectedValue & " and p" & cboProducto.SelectedValue & "_offr_ans=1"

                myDatareader = queryDataTable(sql3)


                For i = 0 To myDatareader.Rows.Count - 1
                Dim mySelect3 As String = _
                                "Select VVSR.OUTL_ID,OUTL.CLIENT_ID, VVSR.OUTL_NAME, convert(concat(VVSR.OUTL_ID, ' ',VVSR.OUTL_NAME), char) as OUTL_lbl, " & avgField & " As Calc_Vol1, Loc_Vol, VVSR.Fac_SCR, " & _
                    "((Select avg(Loc_Vol) from VVSR  where Ref_Prod=" & cboProducto.SelectedValue & ")) as`AVG`, " & _
                    "VVSR.OUTL_NAME, VVSR.FL_VOL, " & _
                     " VVSR.PRICE_VOL, VVSR.OPER_VOL " & _
                     " From   VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " & _
                     " WHERE OUTL.JEFE_ZONA_ID=" & Me.cboTM.SelectedValue & " and VVSR.`BR_NAME`=""" & myDatareader.Rows(i).Item(0) & """ And " & _
                     " VVSR." & avgField & ">0 " & _
                    " And VVSR.`Ref_Prod`=" & cboProducto.SelectedValue & " " & _
                            If(Me.Tipo_Operacion.Text = "ALL", " And VVSR.Type_of_Operation=3", " And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ";"

                createCurve(myDatareader.Rows(i).Item(0), mySelect3, Color.Black)
                Next
            End If
                Dim dTable4avgs As DataTable
                Dim myRow1 As DataRow


            'busca el promedio del universo
            Try
                ' Sql_Strg still holds the universe-average query from above; the lines below
                ' replace it in every case.
                Sql_Strg = Sql_Strg
                ' GAS DSLstart
                If cboProducto.SelectedValue = 5 Then
                    ' Gas & DSL extremes: the inner query sums each zone outlet over both
                    ' products, and the outer query takes max and min of those sums. Avg_Vol is
                    ' the average of per-outlet sums over all outlets, not only this zone.
                    Sql_Strg = "select (select avg(sum1) as `AVG_VOL` from (select sum(" & avgField & ") as sum1 from VVSR where (VVSR." & avgField & ">0) and (Ref_Prod=1 or Ref_Prod=2 ) group by OUTL_ID) as tab1) as Avg_Vol, max(Max_Vol) as Max_Vol , max(Max_LVol) as Max_LVol, " & _
                        " min(Min_Vol) as Min_Vol , min(Min_LVol) as Min_LVol, count(Max_Vol) as N_Outlt  from (select" & _
                        " sum(Calc_Vol) as Max_Vol , sum(Loc_Vol) as Max_LVol, " & _
                        " sum(Calc_Vol) as Min_Vol , sum(Loc_Vol) as Min_LVol  " & _
                        " From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " & _
                        " where  " & _
                        " OUTL.JEFE_ZONA_ID=" & Me.cboTM.SelectedValue & " And VVSR." & avgField & ">0 And (Ref_Prod=1 or Ref_Prod=2) " & If(Tipo_Operacion.Text = "ALL", "", " And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & " " & _
                        " group by VVSR.OUTL_ID) as tab2"

                Else

                    ' END GAS DSL

                    'comienza los promedior para estados sin modelo
                    Sql_Strg = "Select ((Select AVG(" & avgField & ") From VVSR Where (VVSR." & avgField & ">0) And (VVSR.`Ref_Prod`=" & cboProducto.SelectedValue & ") " & _
                                "))" & _
                                " as Avg_Vol, " & _
                                " count(Loc_Vol) as N_Outlt, Max(" & avgField & ") as Max_Vol , Max(Loc_Vol) as Max_LVol, " & _
                                " Min(" & avgField & ") as Min_Vol , Min(Loc_Vol) as Min_LVol " & _
                                " From VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID " & _
                                " where " & _
                                " OUTL.JEFE_ZONA_ID=" & Me.cboTM.SelectedValue & " And VVSR." & avgField & ">0 And VVSR.`Ref_Prod`=" & cboProducto.SelectedValue & If(Tipo_Operacion.Text = "ALL", "", " And VVSR.Type_of_Operation=" & Tipo_Operacion.SelectedValue) & ";"

                End If

                ' The non-gas query returns one row. Avg_Vol covers every positive row of the
                ' product, while max, min and count cover only the zone and the operation filter.
                dTable4avgs = New DataTable
                dTable4avgs = queryDataTable(Sql_Strg)
                ' The aggregate query gives a single row, so the += just copies it. NZ is applied
                ' to each value so that a NULL aggregate, as when no rows match, is replaced by 0.
                For i = 0 To dTable4avgs.Rows.Count - 1
                    myRow1 = dTable4avgs.Rows(i)
                    avg_vol += NZ(myRow1.Item(0), 0)
                    max_vol += NZ(myRow1.Item("Max_Vol"), 0)
                    max_lvol += NZ(myRow1.Item("Max_LVol"), 0)
                    min_vol += NZ(myRow1.Item(4), 0)
                    min_lvol += NZ(myRow1.Item(5), 0)

                Next



                'define puntos para graficar la curva del promedio
                Dim promedio As PointPairList = New PointPairList
                ' Horizontal line at y = avg_vol. With avg_vol 1000 and max_lvol 3000 the points
                ' are (0,1000), (1500,1000) and (6000,1000), and the line goes past the axis
                ' maximum set below.
                Dim prom_x As Double = 0
                Dim prom_y As Double = avg_vol
                promedio.Add(prom_x, prom_y)

                prom_x = max_lvol / 2
                prom_y = avg_vol
                promedio.Add(prom_x, prom_y)

                prom_x = max_lvol * 2
                prom_y = avg_vol
                promedio.Add(prom_x, prom_y)

                myCurve = myPane.AddCurve(IIf(Language = "Spanish", "Prom Vol Ubic- ", "Avg Loc Vol- ") & Math.Round(avg_vol, 0).ToString("###,###,###"), promedio, Color.Blue, SymbolType.Circle)
                myCurve.Symbol.Size = 12
                myCurve.Symbol.Border.IsVisible = False
                myCurve.Line.IsVisible = True
                myCurve.Line.Width = 3

                'agrega linea a 45grados
                Dim xyz As PointPairList = New PointPairList
                ' Diagonal where actual volume equals location volume. It uses max_lvol on both
                ' axes, so max_lvol 3000 gives (0,0), (1500,1500) and (6000,6000).
                Dim prom_x1 As Double = 0
                Dim prom_y1 As Double = 0
                xyz.Add(prom_x1, prom_y1)

                prom_x1 = max_lvol / 2
                prom_y1 = max_lvol / 2
                xyz.Add(prom_x1, prom_y1)

                prom_x1 = max_lvol * 2
                prom_y1 = max_lvol * 2
                xyz.Add(prom_x1, prom_y1)

                myCurve = myPane.AddCurve("45" & Chr(176), xyz, Color.Black, SymbolType.Circle)
                myCurve.Symbol.Size = 12
                myCurve.Symbol.Border.IsVisible = False
                myCurve.Line.IsVisible = True
                myCurve.Line.Width = 3
            Catch e As Exception
                MsgBox(Err.Description)
            End Try

            myRow1 = Nothing

            'CREA PROMEDIO DE VOLUMEN OPERACIONAL

            Dim promedio_oper As PointPairList = New PointPairList
            ' Vertical line at x = avg_vol, rising to 2 × max_vol. Both reference lines use
            ' avg_vol, which is the average of avgField.
            Dim prom_x_oper As Double = avg_vol
            Dim prom_y_oper As Double = 0
            promedio_oper.Add(prom_x_oper, prom_y_oper)

            prom_y_oper = max_vol / 2
            prom_x_oper = avg_vol
            promedio_oper.Add(prom_x_oper, prom_y_oper)

            prom_y_oper = max_vol * 2
            prom_x_oper = avg_vol
            promedio_oper.Add(prom_x_oper, prom_y_oper)

            myCurve = myPane.AddCurve(IIf(Language = "Spanish", "Prom Vol Real- ", "Avg Actual Vol- ") & Math.Round(avg_vol, 0).ToString("###,###,###"), promedio_oper, Color.Blue, SymbolType.VDash)
            myCurve.Symbol.Size = 12
            myCurve.Symbol.Border.IsVisible = False
            myCurve.Line.IsVisible = True
            myCurve.Line.Width = 3

            With myPane
                .XAxis.MajorGrid.IsVisible = True
                .YAxis.MajorGrid.IsVisible = True

                ' Both axes span 0 to 2 × avg_vol, so the two average lines meet at the centre and
                ' split the chart into quadrants. For example, avg_vol 1000 gives axes from 0 to
                ' 2000, crossed at 1000.
                .YAxis.Scale.Min = 0
                .YAxis.Scale.Max = avg_vol * 2

                .XAxis.Scale.Min = 0
                .XAxis.Scale.Max = avg_vol * 2

                .XAxis.Scale.FontSpec.Size = 14
                .XAxis.Title.FontSpec.Size = 14
                .YAxis.Scale.FontSpec.Size = 14
                .YAxis.Title.FontSpec.Size = 14
                .Title.FontSpec.Size = 16
                .Legend.IsVisible = True
            End With

            ' ChartFraction coordinates start at the chart's top-left corner. y 0.1 puts a caption
            ' near the top and y 0.97 near the bottom; x 0.9 places it on the right and x 0.01 on
            ' the left.
            Text0 = New TextObj(IIf(Language = "Spanish", "AD Y AP", "HP & HP"), 0.9F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text0.FontSpec.StringAlignment = StringAlignment.Near
            Text0.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text0)

            Text2 = New TextObj(IIf(Language = "Spanish", "BD Y AP", "LP & HP"), 0.9F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text2.FontSpec.StringAlignment = StringAlignment.Near
            Text2.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text2)

            Text3 = New TextObj(IIf(Language = "Spanish", "BD Y BP", "LP & LP"), 0.01F, 0.97F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text3.FontSpec.StringAlignment = StringAlignment.Center
            Text3.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text3)

            Text4 = New TextObj(IIf(Language = "Spanish", "AD y BP", "HP & LP"), 0.01F, 0.1F, CoordType.ChartFraction, AlignH.Left, AlignV.Bottom)
            Text4.FontSpec.StringAlignment = StringAlignment.Center
            Text4.FontSpec.IsBold = True
            myPane.GraphObjList.Add(Text4)

            ' define Legenda del gráfico
            With myPane.Legend
                .Position = LegendPos.Top
                .IsHStack = True
                .IsVisible = True
            End With

            myPane.Chart.Fill = New Fill(Color.White, Color.Khaki, 45.0F)

            myPane.Chart.Border.GradientFill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)

            ' Fill the pane background with a color gradient
            myPane.Fill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)


            'ajusta escala máxima eje Y
            Dim tmaxima As Double = 2
            ' Fixes the tick format to "#,###" and turns off the magnitude multiplier, so large
            ' volumes show in full instead of scaled by a power of ten.
            myPane.YAxis.Scale.MaxGrace = 0.6
            myPane.YAxis.Scale.MagAuto = False
            myPane.YAxis.Scale.Format = "#,###"

            myPane.Y2Axis.Scale.MagAuto = False
            myPane.Y2Axis.Scale.Format = "#,###"

            myPane.XAxis.Scale.MagAuto = False
            myPane.XAxis.Scale.Format = "#,###"

            ' AxisChange recalculates the scales after the curves change. Refresh and Invalidate
            ' then repaint the control.
            base.AxisChange()
            base.Refresh()
            base.Invalidate()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one text object per point. Its text is the part of the tag before the first "|", placed
    ''' 200 X units right of and 2 Y units above the point. Black curves get bold 8-point labels and
    ''' other curves 6-point labels.
    ''' </summary>
    Private Sub MyZEDGLabels(ByRef mycurve As CurveItem, ByRef CurveName As String, ByVal newColor As Color)
        'ENTREGA LAS ETIQUETAS PARA CADA PUNTO GRAFICADO
        Dim boost As Double
        boost = 2.0
        mycurve.Color = newColor

        For x = 0 To mycurve.NPts - 1
            Dim pt As PointPair = mycurve.Points(x)
            ' pt.Tag.ToString needs a tag on every point. createCurve calls this method only when
            ' the label mode is not "None".
            Dim labs() As String = pt.Tag.ToString.Split("|")
            ' Offsets are in axis units (AxisXYScale), so their distance on screen changes with
            ' the axis range.
            Dim txtObj As New TextObj(labs(0), pt.X + 200, pt.Y + boost, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)
            With txtObj
                .ZOrder = ZOrder.A_InFront
                .FontSpec.Border.IsVisible = False
                .FontSpec.Fill.IsVisible = False
                .FontSpec.Fill = New Fill(Color.Transparent)
                .FontSpec.FontColor = newColor
                Dim lval As Integer = mycurve.Points(x).Z
                If newColor = Color.Black Then
                    .FontSpec.IsBold = True
                    .FontSpec.Size = 8
                Else
                    .FontSpec.Size = 6
                End If
            End With
            myPane.GraphObjList.Add(txtObj)
        Next

        myPane.YAxis.Scale.MaxGrace = 0.6
    End Sub

    ''' <summary>
    ''' Adds an empty blue text object 2.5 Y units above each point of the curve, using the same
    ''' placement style as MyZEDGLabels.
    ''' </summary>
    Private Sub MyZEDGLabels_Remove(ByRef mycurve As CurveItem)
        'REMUEVE LAS ETIQUETAS PARA CADA PUNTO GRAFICADO
        Dim boost As Double
        boost = 2.5

        For x = 0 To mycurve.NPts - 1
            Dim pt As PointPair = mycurve.Points(x)
            Dim txtObj As New TextObj("", pt.X, pt.Y + boost, CoordType.AxisXYScale, AlignH.Left, AlignV.Center)
            With txtObj
                .ZOrder = ZOrder.A_InFront
                .FontSpec.Border.IsVisible = False
                .FontSpec.Fill.IsVisible = False
                .FontSpec.Size = 9
                .FontSpec.FontColor = Color.Blue

            End With
            myPane.GraphObjList.Add(txtObj)

        Next

        myPane.YAxis.Scale.MaxGrace = 0.6
    End Sub

    ''' <summary>
    ''' Returns the given path if the file exists. Otherwise it returns a default logo from
    ''' Logos_Dir: CVS.bmp for the three retail models and Pumpicon.bmp for the others.
    ''' </summary>
    Private Function DoesImageexist(ByRef Imagen As String) As String
        If File.Exists(Imagen) = True Then
            DoesImageexist = Imagen
            Exit Function
        Else
            If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
                If File.Exists(Logos_Dir & "CVS.bmp") = True Then
                    DoesImageexist = Logos_Dir & "CVS.bmp"
                Else
                    MsgBox("Please place the default image in the logos folder")
                    ' String.Empty is returned after the message when the default logo is also
                    ' missing.
                    DoesImageexist = String.Empty
                    Exit Function
                End If

            Else

                If File.Exists(Logos_Dir & "Pumpicon.bmp") = True Then
                    DoesImageexist = Logos_Dir & "Pumpicon.bmp"
                Else
                    MsgBox("Please place the default image in the logos folder")
                    DoesImageexist = String.Empty
                    Exit Function

                End If

            End If
        End If


    End Function

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
    End Sub

    Private Sub SetSize()
    End Sub

    Private Sub MyContextMenuBuilder(ByVal control As ZedGraphControl, ByVal menu As System.Windows.Forms.ContextMenuStrip, ByVal mousePt As Point, ByVal objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder
    End Sub

    ''' <summary>
    ''' Looks up the outlet of the clicked point and recentres the map on its stored longitude and
    ''' latitude. Any failure on the way is caught by the outer Try, which does nothing with it.
    ''' </summary>
    Private Sub zedGraphControl2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles zg1.MouseClick
        Try
            Dim mycurve As CurveItem
            Dim outl_id As Integer
            Dim index As Integer = 0

            ' FindNearestPoint returns True and sets mycurve and index only when a point lies
            ' close to the click; otherwise the handler exits.
            Dim nearPT As Boolean = zg1.GraphPane.FindNearestPoint(New PointF(e.X, e.Y), zg1.GraphPane.CurveList, mycurve, index)

            If nearPT = True Then
                Dim pt As PointPair = mycurve.Points(index)
                ' In "Client ID" mode the tag holds a client ID instead of an outlet ID, so no
                ' lookup is made.
                If Me.Labels.Text = "Client ID" Then Exit Sub
                ' The tag must be numeric: "ID" mode works, while a name tag makes CInt throw and
                ' ends the handler through the outer Try.
                outl_id = CInt(pt.Tag)
            Else
                Exit Sub
            End If


            Dim Query_outl As String
            Dim dt_windows_market As New DataTable
            Dim dr_windows_market As DataRow

            ' One row per outlet. The handler reads LONX_NUM and LATY_NUM, converts them to Single
            ' and passes them to Center_GMAP.
            Query_outl = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & outl_id.ToString & ";"
            Try
                dt_windows_market = queryDataTable(Query_outl)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            If dt_windows_market.Rows.Count > 0 Then
                dr_windows_market = dt_windows_market.Rows(0)
                Try
                    Center_GMAP(CSng((dr_windows_market("LONX_NUM"))), CSng((dr_windows_market("LATY_NUM"))))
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
    ''' For every curve on the pane, shows its label and passes that curve, looked up by its label
    ''' text, to MyZEDGLabels_Remove, then repaints the control.
    ''' </summary>
    Private Sub AddBetaPoint(ByVal sender As Object, ByVal args As EventArgs)

        For i = 0 To myPane.CurveList.Count - 1
            MsgBox(zg1.GraphPane.CurveList(i).Label.Text)
            ' CurveList is indexed here by label text, so it finds the first curve with that
            ' label.
            MyZEDGLabels_Remove(myPane.CurveList.Item(zg1.GraphPane.CurveList(i).Label.Text))
        Next

        zg1.Invalidate()
    End Sub

    Private Sub zg1_ZoomEvent(ByVal control As ZedGraphControl, ByVal oldState As ZoomState, ByVal newState As ZoomState) Handles zg1.ZoomEvent

    End Sub

    ''' <summary>
    ''' Rebuilds the chart with the current combo selections; each click first clears the pane and
    ''' redraws everything.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Matriz_desempeño(zg1)
        SetSize()
    End Sub

End Class
