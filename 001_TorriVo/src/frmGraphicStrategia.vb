Imports ZedGraph
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports System
Imports System.Math
Imports System.Data
Imports System.Data.SqlClient
Imports BCGbd
Imports QuabeRo
Imports System.Collections

Public Class frmGraphicStrategia

    Dim startPt As PointF
    Dim startX, startY As Double
    Dim isDragPoint As Boolean = False
    Dim dragCurve As CurveItem
    Dim dragIndex As Integer
    Dim startPair As PointPair
    Dim BrandSelected As String
    Dim ProductSelected As Integer
    Dim AsesorSelected As Integer
    Dim Nombre_prod As String()
    Dim Nombre_Unidad() As Object
    Dim Sql_Strg As String
    Dim myPane As GraphPane
    Dim Text0 As New ZedGraph.TextObj
    Dim Text2 As New ZedGraph.TextObj
    Dim Text3 As New ZedGraph.TextObj
    Dim Text4 As New ZedGraph.TextObj
    Dim avg_vol As Double = 0
    Dim max_vol As Double = 0, max_lvol As Double = 0
    Dim min_vol As Double = 0, min_lvol As Double = 0
    Dim whereTactic As String = "Tactic_id=-1"
    Dim varDisplay As String = ""

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()


        ' Add any initialization after the InitializeComponent() call.
        AddHandler zg1.PointValueEvent, AddressOf MyPointValueEvent
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Model = "JPCST" Then
            Nombre_Unidad = New String() {"N/A", "¥)", "¥)", "¥)", "¥)", "¥)"}
        ElseIf Model = "CLSUPER" Then
            Nombre_Unidad = New String() {"N/A", "CLP)", "CLP)", "CLP)", "CLP)", "CLP)"}
        ElseIf Model = "HOCST" Then
            Nombre_Unidad = New String() {"N/A", "$)", "$)", "$)", "$)", "$)"}
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Nombre_Unidad = New String() {"N/A", "$)", "$)", "$)", "$)", "$)"}
        End If

        Bar_Graphs(Me.zg1)
        SetSize()
        Utilitarios.endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub
    ''' <summary>
    ''' Tooltip text of a bar: its series (Gas. or DSL), the tactic-outlet label under it and its
    ''' volume.
    ''' </summary>
    Private Function MyPointValueEvent(ByVal sender As ZedGraphControl, ByVal pane As GraphPane, ByVal curve As CurveItem, ByVal iPt As Integer) As String
        Return curve.Label.Text & " " & pane.XAxis.Scale.TextLabels(iPt) & ": " & curve.Points(iPt).Y.ToString("#,##0")
    End Function

    ''' <summary>
    ''' Number format with the given count of digits after the decimal point, for the bar labels.
    ''' </summary>
    Private Function PuntoDecimal(ByVal decimales As Integer) As String
        Return "N" & decimales.ToString
    End Function

    Public Sub setWhere(ByVal where As String, ByVal vas As String)
        Me.whereTactic = where
        Me.varDisplay = vas
    End Sub
    Public Sub Bar_Graphs(ByVal base As ZedGraph.ZedGraphControl)
        Dim Fuente As String
        Dim myPane As MasterPane = base.MasterPane

        myPane.PaneList.Clear()
        myPane.Title.IsVisible = True

        ' Se crean los objetos GraphPane
        Dim myPane2 As New GraphPane()

        myPane2.CurveList.Clear()
        myPane2.GraphObjList.Clear()

        Dim dt1 As New DataTable
        ' Cargar los datos para el grafico
        Try
            Sql_Strg = "select tab1.*, convert(concat(tab1.TACTIC_ID , '-' , tab1.OUTL_NAME), char) as lbl, DSL, GAS+DSL as liq from (select v.OUTL_ID,TACTIC_ID, v.OUTL_NAME, v.BR_Name, Round(v." & varDisplay & ") as Gas from VVSR_TAC as v where Tac_Type=2  and (v.Ref_Prod=1) and (" & whereTactic & ")) as tab1 inner join (select v.OUTL_ID,TACTIC_ID, v.OUTL_NAME, v.BR_Name, Round(v." & varDisplay & " )as DSL from VVSR_TAC as v where Tac_Type=2  and (v.Ref_Prod=2) and (" & whereTactic & ")) as tab2 on tab1.OUTL_ID=tab2.OUTL_ID and tab1.TACTIC_ID=tab2.TACTIC_ID  order by liq Desc"
            dt1 = BD.queryDataTable(Sql_Strg)
        Catch ex As Exception
            MsgBox("Error in query: " & ex.Message)
            Exit Sub
        End Try

        Dim rw As DataRow

        ' Establece el titulo del Multigrafico
        If varDisplay = "CALC_VOL" Then
            myPane.Title.Text = "Network Plan" & " - " & Market_Name & " 2010 - Potential New Builds - Calc Vol"
        Else
            myPane.Title.Text = "Network Plan" & " - " & Market_Name & " 2010 - Potential New Builds - Loc Vol"
        End If

        Dim xa1(dt1.Rows.Count - 1), xa2(dt1.Rows.Count - 1), ya1(dt1.Rows.Count - 1), ya2(dt1.Rows.Count - 1), xa3(dt1.Rows.Count - 1) As Double
        Dim Labels(dt1.Rows.Count - 1) As String
        Dim xs(dt1.Rows.Count - 1) As Double
        Dim list1 As New PointPairList()

        If dt1.Rows.Count <> 0 Then
            ' Data Gas
            For i = 0 To dt1.Rows.Count - 1 'Cargo los valores de la consulta hacia los grupos de valores correspondientes para cada grafico
                rw = dt1.Rows(i)
                xa1(i) = rw.Item("OUTL_ID")
                ya1(i) = Math.Round(rw.Item("Gas"))
                ya2(i) = rw.Item("DSL")
                Labels(i) = rw.Item("lbl")
            Next
        End If


        Fuente = dt1.Columns(1).ColumnName

        ' Se establece el label del eje vertial (eje y)
        myPane2.YAxis.Title.IsVisible = False
        myPane2.YAxis.Type = AxisType.Linear
        ' Se establece como las barras debe juntarse
        myPane2.BarSettings.Type = BarType.Stack
        ' Definir colores con arreglos
        Dim colores() As System.Drawing.Color = _
                    {System.Drawing.Color.LightGreen, System.Drawing.Color.White, _
                     System.Drawing.Color.LightGreen}
        ' Crear el objeto Fill (gradiente) usando el arreglo de colores
        Dim MyFill As New Fill(colores)
        ' Asignar el tipo de gradiente de relleno
        MyFill.Type = FillType.GradientByColorValue

        ' Cambiar el color de relleno del gradiente
        MyFill.SecondaryValueGradientColor = Color.White

        ' Los valores para el gradiente por default van de (0 hasta 1)
        ' Puede cambiarlos usando (RangeMin y RangeMax)
        MyFill.RangeMin = 1
        MyFill.RangeMax = 2
        ' Crear las líneas o “objetos barra” dando valores a las propiedades
        ' Se crea la línea primera, Gas
        Dim myBar As BarItem = myPane2.AddBar("Gas.", xa3, ya1, Color.LightSteelBlue)
        Dim myBar2 As BarItem = myPane2.AddBar("DSL", xa3, ya2, Color.LightGreen)
        myPane2.Legend.FontSpec.Size = 10
        myPane2.Legend.Position = LegendPos.Top
        myPane2.Legend.IsHStack = True
        myPane2.Legend.IsVisible = True

        ' Se establece el vector de la etiquetas del eje X
        myPane2.XAxis.Scale.TextLabels = Labels
        myPane2.XAxis.Scale.FontSpec.IsBold = True
        myPane2.XAxis.Scale.FontSpec.Size = 10
        myPane2.XAxis.Scale.FontSpec.Angle = 90
        myPane2.XAxis.Type = AxisType.Text

        myPane2.XAxis.Title.IsVisible = True

        myPane2.XAxis.Scale.IsVisible = True
        myPane2.XAxis.IsVisible = True

        myPane2.Y2Axis.IsVisible = True
        myPane2.YAxis.IsVisible = True
        myPane2.YAxis.Scale.IsVisible = True

        ' Se configuran las propiedades del gradiente del (Chart Fill )
        myPane2.Chart.Fill = New Fill(Color.White, Color.Khaki, 45)

        ' Se configuran las propiedades del gradiente del borde del Chart
        myPane2.Chart.Border.GradientFill = New Fill(Color.White, Color.SteelBlue, Color.White, 45)

        ' Se configuran las propiedades del gradiente del (GraphPane Fill )
        myPane2.Fill = New Fill(Color.White, Color.SteelBlue, Color.White, 45)

        myPane2.Legend.Position = LegendPos.Top
        myPane2.Legend.IsHStack = True

        ' Se crean los Datalabel
        BarItem.CreateBarLabels(myPane2, True, PuntoDecimal(2))

        ' Mapea/Añade el objeto GraphPane(es) que se ha creado(s) con un “Objeto Multigrafico/” o “MasterPane” para agrupar todo
        ' en una sola gráfica.
        myPane.Add(myPane2)
        Me.myPane = myPane2

        ' Fuerza a re-dibujar el grafico completo
        base.AxisChange()
        base.Invalidate()

        Using g As Graphics = Me.CreateGraphics()
            myPane.SetLayout(g, PaneLayout.SquareRowPreferred)

        End Using

    End Sub
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        SetSize()
    End Sub
    Private Sub SetSize()
        ' Se cambia el tamaño/Posición del objeto MasterPanel cuando se hace un cambio en el tamaño/Posición de la ventana
        ' Location of the control
        zg1.Location = New Point(10, 35)
        ' Leave a small margin around the outside of the control
        zg1.Size = New Size(Me.ClientRectangle.Width - 20, Me.ClientRectangle.Height - 50)
    End Sub

    Private Sub MyContextMenuBuilder(ByVal control As ZedGraphControl, ByVal menu As ContextMenuStrip, ByVal mousePt As Point, ByVal objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder
        Dim item As ToolStripMenuItem = New ToolStripMenuItem()
        item.Name = "Remove Label"
        item.Tag = "Remove Label"
        item.Text = "Remove Label"
        AddHandler item.Click, AddressOf AddBetaPoint
        menu.Items.Add(item)
    End Sub
    Private Sub AddBetaPoint(ByVal sender As Object, ByVal args As EventArgs)
        myPane.GraphObjList.Remove(Text0)
        myPane.GraphObjList.Remove(Text2)
        myPane.GraphObjList.Remove(Text3)
        myPane.GraphObjList.Remove(Text4)

    End Sub

    Private Sub zg1_ZoomEvent(ByVal pane As ZedGraphControl, ByVal oldState As ZoomState, ByVal newState As ZoomState) Handles zg1.ZoomEvent

    End Sub
End Class
