' Plots one brand's outlets for a selected product as a bubble chart, with LOC_VOL on X, CALC_VOL
' on Y and FAC_SCR as bubble size. Two red lines at the product's average CALC_VOL split the plot
' into quadrants. Form1_Load does the building once: it binds the product combo and reads its
' selected ID, queries the rows and aggregates for that ID, then sets up the chart. The click,
' mouse and tooltip handlers act on the finished chart. Chart_Click and ProcessSelect share
' SelectionStart as the anchor of an X range selection made with the arrow keys.
Imports System.Windows.Forms.DataVisualization.Charting


Public Class Form1DataVisualization
    ''' <summary>
    ''' Shadows hides any inherited member called chart, and WithEvents is what lets the Handles
    ''' chart.* clauses below attach.
    ''' </summary>
    Shadows WithEvents chart As New Chart
    ''' <summary>
    ''' NaN marks that no selection anchor has been set yet, and ProcessSelect tests for it with
    ''' Double.IsNaN.
    ''' </summary>
    Private SelectionStart As Double = Double.NaN
    ''' <summary>
    ''' Chart1_MouseDown sets this to the point under the mouse, or to Nothing when the press hits
    ''' no point.
    ''' </summary>
    Private selectedDataPoint As DataPoint

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxProd(cboProducts, BCGbd.BD.QueryView("SELECT DISTINCT PRODS.Ref_PROD, PRODS.PROD_NAME FROM PRODS;"), False)
        ' The product id comes from the combo's bound ID column, so row order does not matter.
        Dim prod_id As Integer = CInt(cboProducts.SelectedValue)

        Me.Text = "DORVANEX: " & Market_Name & " / Quad Analysis By Brand - Multiple Variables"

        Dim dtb As New DataTable
        ' Only rows of the PUMA brand with positive CALC_VOL are plotted, while the aggregate
        ' queries below cover every brand of the product.
        dtb = BCGbd.BD.queryDataTable("Select OUTL_ID, OUTL_NAME, LOC_VOL, CALC_VOL, FAC_SCR, CALC_VOL/OPER_VOL As Oper_Efft FROM VVSR  Where CALC_VOL>0 And BR_NAME='PUMA' and Ref_Prod=" & prod_id)

        ' The average is converted to Integer, so a fractional average is rounded: 24999.6 becomes
        ' 25000.
        Dim avg_val As Integer = BCGbd.BD.QueryView("Select Avg(CALC_VOL) From VVSR Where CALC_VOL>0 And Ref_prod=" & prod_id).Rows(0).Item(0)
        ' This is the largest value on either axis, used as the far end of both average lines so
        ' they span the whole plot.
        Dim max_val As Integer = BCGbd.BD.QueryView("Select greatest(MAX(CALC_VOL),Max(Loc_VOL)) From VVSR Where  Ref_prod=" & prod_id).Rows(0).Item(0)
        Dim max_locval As Integer = BCGbd.BD.QueryView("Select Max(Loc_VOL)  From VVSR Where  Ref_prod=" & prod_id).Rows(0).Item(0)
        Dim max_calval As Integer = BCGbd.BD.QueryView("Select  MAX(CALC_VOL) From VVSR Where  Ref_prod=" & prod_id).Rows(0).Item(0)

        Me.Controls.Add(chart)

        With Me.chart
            .Dock = DockStyle.Fill
            .Left = 0
            .Top = 30
        End With

        'Add a ChartArea
        Dim chartArea As New ChartArea("AREA")
        With chartArea
            .AxisX.LabelStyle.IsEndLabelVisible = False
            .AxisX.Minimum = 0
            ' Each axis stops at its own column maximum, so a line end placed at max_val can lie
            ' past the visible range when the other column's maximum is larger.
            .AxisX.Maximum = max_locval
            .AxisX.Interval = 10000
            .AxisX.IsStartedFromZero = False
            .AxisY.Minimum = 0
            .AxisY.Maximum = max_calval
            .AxisY.Interval = 10000
            .AxisY.IsStartedFromZero = False
        End With
        chart.ChartAreas.Add(chartArea)

        'Create a series.
        Dim projectSeries As New Series("SERIES")
        projectSeries.ChartType = SeriesChartType.Bubble
        chart.Series.Add(projectSeries)

        chart.Series("SERIES").MarkerStyle = MarkerStyle.Circle

        Dim i As Integer = 0
        For Each row As DataRow In dtb.Rows
            ' The first two values place the point, and the third is the bubble size.
            projectSeries.Points.AddXY(row("LOC_VOL"), row("CALC_VOL"), row("FAC_SCR"))
            'add the extra info to point, in case ya need it later
            projectSeries.Points(i).Tag = row("OUTL_ID")

            i += 1
        Next

        chart.Series.Add("Vert_line")
        With chart.Series("Vert_line")
            .ChartType = SeriesChartType.Line
            .MarkerStyle = DataVisualization.Charting.MarkerStyle.None
            ' This is a vertical line at X equal to the average CALC_VOL, and its middle point
            ' (avg, avg) is where it meets the horizontal line. An average of 25000 and a max_val
            ' of 80000 give (25000,0), (25000,25000) and (25000,80000).
            .Points.AddXY(avg_val, 0)
            .Points.AddXY(avg_val, avg_val)
            .Points.AddXY(avg_val, max_val)
            .Color = Color.Red
            .BorderWidth = 4

        End With

        chart.Series.Add("Horiz_line")
        With chart.Series("Horiz_line")
            .ChartType = SeriesChartType.Line
            .MarkerStyle = DataVisualization.Charting.MarkerStyle.None

            .Points.AddXY(0, avg_val)
            .Points.AddXY(avg_val, avg_val)
            .Points.AddXY(max_val, avg_val)
            .Color = Color.Red
            .BorderWidth = 4

        End With

        ' Labels are matched to rows by position, which holds only because Series(0) is
        ' projectSeries and its points were added in dtb row order.
        i = 0
        For Each dp As DataPoint In chart.Series(0).Points
            dp.Label = dtb.Rows(i)("OUTL_ID").ToString + " / " + dtb.Rows(i)("OUTL_NAME")
            i += 1
        Next

        For Each dp As DataPoint In projectSeries.Points
            ' Tag holds the OUTL_ID set above. A Tag of 120 turns the point aqua, 80 turns it red,
            ' and any value from 90 to 110 keeps the series colour.
            If dp.Tag > 110 Then
                dp.Color = Color.Aqua
            ElseIf dp.Tag < 90 Then
                dp.Color = Color.Red
            End If
        Next

        chart.Series(0).BackSecondaryColor = Color.Aquamarine
        chart.Series(0).MarkerColor = Color.Blue
        chart.ChartAreas(0).BackGradientStyle = GradientStyle.Center

        ' Add Border Skin style
        chart.BorderSkin.SkinStyle = BorderSkinStyle.FrameThin6
        chart.BorderSkin.BackColor = Color.Red
        chart.BorderSkin.BackSecondaryColor = Color.Blue
        chart.BorderSkin.BackHatchStyle = ChartHatchStyle.DarkVertical
        chart.BorderSkin.BackGradientStyle = GradientStyle.DiagonalRight
        chart.BorderSkin.BorderColor = Color.Yellow
        chart.BorderSkin.BorderDashStyle = ChartDashStyle.Solid
        chart.BorderSkin.BorderWidth = 2

        ' Smart labels move overlapping labels apart and join each to its point with a red boxed
        ' callout, and Partial lets a label stick partly out of the plot area.
        chart.Series(0).SmartLabelStyle.Enabled = True
        chart.Series(0).SmartLabelStyle.AllowOutsidePlotArea = LabelOutsidePlotAreaStyle.Partial
        chart.Series(0).SmartLabelStyle.CalloutLineColor = Color.Red
        chart.Series(0).SmartLabelStyle.CalloutLineWidth = 2
        chart.Series(0).SmartLabelStyle.CalloutStyle = LabelCalloutStyle.Box

        ' These custom properties set the bubble-size values mapped to the smallest and largest
        ' bubble, so FAC_SCR is scaled against 0 to 100 rather than against the range found in the
        ' data.
        chart.Series(0)("BubbleScaleMin") = "0"
        chart.Series(0)("BubbleScaleMax") = "100"


        chart.ChartAreas(0).Area3DStyle.Enable3D = False
        chart.ChartAreas("AREA").AxisX.ScaleView.Zoomable = True
        chart.ChartAreas("AREA").AxisY.ScaleView.Zoomable = True
        chart.ChartAreas("AREA").CursorX.AutoScroll = True
        chart.ChartAreas("AREA").CursorY.AutoScroll = True

        ' The view starts zoomed to the full X range, so the scroll bar is present and the user
        ' can drag to select a narrower X range.
        chart.ChartAreas("AREA").AxisX.ScaleView.Zoom(0, max_locval)
        chart.ChartAreas("AREA").CursorX.IsUserEnabled = True
        chart.ChartAreas("AREA").CursorX.IsUserSelectionEnabled = True
        chart.ChartAreas("AREA").AxisX.ScrollBar.IsPositionedInside = True

    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' Returning False for the arrow keys stops them being used to move focus, so they reach
        ' the focused chart as key events.
        If keyData = Keys.Left Or keyData = Keys.Right Then
            Return False
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub Chart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chart.Click
        chart.Focus()

        ' The click records the cursor's X position as the selection anchor that ProcessSelect
        ' later extends.
        SelectionStart = chart.ChartAreas(0).CursorX.Position
    End Sub

    ''' <summary>
    ''' Each Right or Left press moves the X cursor by one CursorX.Interval and stretches the
    ''' selection from the anchor to the new position. With an anchor of 20000 and an interval of
    ''' 1000, one Right press selects 20000 to 21000. Any other key leaves the cursor in place but
    ''' still rewrites the selection ends.
    ''' </summary>
    Private Sub ProcessSelect(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Right Then
            If Double.IsNaN(SelectionStart) Then SelectionStart = chart.ChartAreas(0).CursorX.Position
            chart.ChartAreas(0).CursorX.Position += chart.ChartAreas(0).CursorX.Interval

        ElseIf e.KeyCode = Keys.Left Then
            If Double.IsNaN(SelectionStart) Then SelectionStart = chart.ChartAreas(0).CursorX.Position
            chart.ChartAreas(0).CursorX.Position -= chart.ChartAreas(0).CursorX.Interval
        End If
        chart.ChartAreas(0).CursorX.SelectionStart = SelectionStart
        chart.ChartAreas(0).CursorX.SelectionEnd = chart.ChartAreas(0).CursorX.Position
    End Sub

    Private Sub Chart1_GetToolTipText(sender As Object, e As ToolTipEventArgs) Handles chart.GetToolTipText
        ' Only hits on data points get custom text, and other chart elements keep their default
        ' tooltip.
        Select Case e.HitTestResult.ChartElementType
            Case ChartElementType.DataPoint
                e.Text = "Loc: " & e.X.ToString & " / Actual: " & e.Y.ToString


        End Select
    End Sub

    Private Sub chart_Customize(sender As Object, e As EventArgs)

    End Sub

    Private Sub Chart1_MouseDown(sender As Object, e As MouseEventArgs) Handles chart.MouseDown
        ' Call the HitTest method to determine what was clicked.
        Dim chartHit As HitTestResult = chart.HitTest(e.X, e.Y)
        ' This is cleared first so that a press on empty space leaves no point still selected from
        ' an earlier press.
        selectedDataPoint = Nothing

        ' If user clicked a DataPoint set a flag to allow dragging 
        If chartHit.ChartElementType = ChartElementType.DataPoint Then
            selectedDataPoint = CType(chartHit.Object, DataPoint)
            ' From here on the selected point always shows its value as a label, and the mouse
            ' cursor takes the vertical-resize shape.
            selectedDataPoint.IsValueShownAsLabel = True
            chart.Cursor = Cursors.SizeNS
        End If
    End Sub

    ''' <summary>
    ''' Builds the combo's source as a two-column table, with ID as Int32 and Display as String,
    ''' from the first two columns of tb. It can add a leading row with ID 0 showing Text, and it
    ''' always adds a trailing row with ID 5.
    ''' </summary>
    Public Sub FillComboBoxProd(ByVal Combo As ComboBox, ByVal tb As DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")
        Dim dt As New DataTable
        Dim dc As DataColumn
        Dim dr As DataRow

        dc = New DataColumn()
        dc.DataType = Type.GetType("System.Int32")
        dc.ColumnName = "ID"
        dt.Columns.Add(dc)

        dc = New DataColumn()
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "Display"
        dt.Columns.Add(dc)
        If FirstEmpty = True Then
            dr = dt.NewRow
            dr(0) = 0
            If Text = "" Then
                dr(1) = ""
            Else
                dr(1) = Text
            End If
            dt.Rows.Add(dr)
        End If

        Dim i As Integer = 0
        Try
            Do While (i < tb.Rows.Count)
                dr = dt.NewRow
                ' Values are taken by position, so tb's first column must convert to Int32 and its
                ' second column holds the display text.
                dr(0) = tb.Rows(i)(0)
                dr(1) = tb.Rows(i)(1)
                dt.Rows.Add(dr)
                i += 1
            Loop

            dr = dt.NewRow
            ' The string "5" is converted to the column's Int32 type when it is stored.
            dr(0) = "5"
            dr(1) = "Gasolina y Diesel"
            dt.Rows.Add(dr)

            Combo.DataSource = dt
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"
        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub
End Class
