' Stand-in for System.Windows.Forms.DataVisualization.Charting (Microsoft Chart Controls). Mono's
' assembly of that name is a skeleton that throws, so TorriVo references this one instead. It has
' only the members Form1DataVisualization uses, and draws their series with GDI+: bubbles sized by
' their third value, lines, point labels, the axes with their grid and the border skin.
' HitTest finds the point under the mouse; GetToolTipText is raised as the mouse moves.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point
        Line
        Bubble
    End Enum

    Public Enum MarkerStyle
        None
        Square
        Circle
    End Enum

    Public Enum GradientStyle
        None
        LeftRight
        TopBottom
        Center
        DiagonalLeft
        DiagonalRight
        HorizontalCenter
        VerticalCenter
    End Enum

    Public Enum BorderSkinStyle
        None
        Emboss
        Raised
        Sunken
        FrameThin1
        FrameThin2
        FrameThin3
        FrameThin4
        FrameThin5
        FrameThin6
        FrameTitle1
    End Enum

    Public Enum ChartHatchStyle
        None
        DarkVertical
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
        Solid
    End Enum

    Public Enum LabelOutsidePlotAreaStyle
        Yes
        No
        [Partial]
    End Enum

    Public Enum LabelCalloutStyle
        None
        Underlined
        Box
    End Enum

    Public Enum ChartElementType
        [Nothing]
        PlottingArea
        DataPoint
    End Enum

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
        Public Property Tag As Object
        Public Property Label As String = ""
        Public Property Color As Color = Color.Empty
        Public Property IsValueShownAsLabel As Boolean
    End Class

    Public Class DataPointCollection
        Inherits List(Of DataPoint)

        ''' <summary>Adds a point at x with its y values (a bubble takes its size as the second).</summary>
        Public Function AddXY(ByVal xValue As Object, ByVal ParamArray yValue As Object()) As Integer
            Dim p As New DataPoint With {.XValue = ToDouble(xValue), .YValues = yValue.Select(Function(v) ToDouble(v)).ToArray()}
            Add(p)
            Return Count - 1
        End Function

        Private Shared Function ToDouble(ByVal v As Object) As Double
            If v Is Nothing OrElse IsDBNull(v) Then Return 0
            Return Convert.ToDouble(v)
        End Function
    End Class

    Public Class SmartLabelStyle
        Public Property Enabled As Boolean = True
        Public Property AllowOutsidePlotArea As LabelOutsidePlotAreaStyle = LabelOutsidePlotAreaStyle.Partial
        Public Property CalloutLineColor As Color = Color.Black
        Public Property CalloutLineWidth As Integer = 1
        Public Property CalloutStyle As LabelCalloutStyle = LabelCalloutStyle.Underlined
    End Class

    Public Class Series
        Private ReadOnly customProperties As New Dictionary(Of String, String)

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Property Name As String
        ''' <summary>
        ''' A new series here charts as Point, while the library's Series defaults to Column, which
        ''' this enum does not have.
        ''' </summary>
        Public Property ChartType As SeriesChartType = SeriesChartType.Point
        Public Property MarkerStyle As MarkerStyle = MarkerStyle.None
        Public Property MarkerColor As Color = Color.Empty
        Public Property Color As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        Public Property BackSecondaryColor As Color = Color.Empty
        Public ReadOnly Property Points As New DataPointCollection
        Public ReadOnly Property SmartLabelStyle As New SmartLabelStyle

        ''' <summary>Custom properties by name, such as BubbleScaleMin and BubbleScaleMax.</summary>
        Default Public Property Item(ByVal name As String) As String
            Get
                Dim v As String = Nothing
                Return If(customProperties.TryGetValue(name, v), v, "")
            End Get
            Set(value As String)
                customProperties(name) = value
            End Set
        End Property
    End Class

    Public Class SeriesCollection
        Inherits List(Of Series)

        ''' <summary>
        ''' Unlike the library's collection, which throws ArgumentException when a series with that
        ''' name already exists, this Add accepts duplicate names, and lookups then return the first
        ''' match.
        ''' </summary>
        Public Overloads Function Add(ByVal name As String) As Series
            Dim s As New Series(name)
            Add(s)
            Return s
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Series
            Get
                ' A name that matches no series gives Nothing in this stub, unlike the library,
                ' which throws ArgumentException.
                Return Find(Function(s) s.Name = name)
            End Get
        End Property
    End Class

    Public Class LabelStyle
        Public Property IsEndLabelVisible As Boolean = True
    End Class

    Public Class AxisScaleView
        ''' <summary>
        ''' Zoomable and the axis ScrollBar are stored but never read, so no scroll bar appears for
        ''' a zoomed view as it would in the library.
        ''' </summary>
        Public Property Zoomable As Boolean
        Public Property ViewMinimum As Double = Double.NaN
        Public Property ViewMaximum As Double = Double.NaN

        ''' <summary>Shows only viewStart to viewEnd; a range that does not run upward is no view.</summary>
        Public Sub Zoom(ByVal viewStart As Double, ByVal viewEnd As Double)
            If viewEnd > viewStart Then
                ViewMinimum = viewStart
                ViewMaximum = viewEnd
            End If
        End Sub
    End Class

    Public Class AxisScrollBar
        Public Property IsPositionedInside As Boolean
    End Class

    Public Class Axis
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double
        Public Property IsStartedFromZero As Boolean = True
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property ScaleView As New AxisScaleView
        Public ReadOnly Property ScrollBar As New AxisScrollBar
    End Class

    Public Class Area3DStyle
        ''' <summary>
        ''' Enable3D is stored but never read, so the chart is always drawn flat, unlike the
        ''' library, which renders the area in 3D.
        ''' </summary>
        Public Property Enable3D As Boolean
    End Class

    ''' <summary>
    ''' These settings are only stored: no mouse handling reads IsUserEnabled or
    ''' IsUserSelectionEnabled, so dragging never sets SelectionStart or SelectionEnd, as the
    ''' library does when user selection is enabled.
    ''' </summary>
    Public Class Cursor
        Public Property AutoScroll As Boolean
        Public Property IsUserEnabled As Boolean
        Public Property IsUserSelectionEnabled As Boolean
        Public Property Position As Double = Double.NaN
        Public Property Interval As Double = 1
        Public Property SelectionStart As Double = Double.NaN
        Public Property SelectionEnd As Double = Double.NaN
    End Class

    Public Class ChartArea
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Property Name As String
        Public Property BackGradientStyle As GradientStyle = GradientStyle.None
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Area3DStyle As New Area3DStyle
        Public ReadOnly Property CursorX As New Cursor
        Public ReadOnly Property CursorY As New Cursor
    End Class

    Public Class ChartAreaCollection
        Inherits List(Of ChartArea)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ChartArea
            Get
                ' A name that matches no chart area gives Nothing here, unlike the library, which
                ' throws ArgumentException.
                Return Find(Function(a) a.Name = name)
            End Get
        End Property
    End Class

    Public Class BorderSkin
        Public Property SkinStyle As BorderSkinStyle = BorderSkinStyle.None
        Public Property BackColor As Color = Color.Gray
        Public Property BackSecondaryColor As Color = Color.Empty
        Public Property BackHatchStyle As ChartHatchStyle = ChartHatchStyle.None
        Public Property BackGradientStyle As GradientStyle = GradientStyle.None
        Public Property BorderColor As Color = Color.Black
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.NotSet
        Public Property BorderWidth As Integer = 1
    End Class

    Public Class HitTestResult
        Public Property ChartElementType As ChartElementType = ChartElementType.Nothing
        Public Property [Object] As Object
        Public Property Series As Series
        Public Property PointIndex As Integer = -1
    End Class

    Public Class ToolTipEventArgs
        Inherits EventArgs

        Public Sub New(ByVal x As Integer, ByVal y As Integer, ByVal result As HitTestResult)
            Me.X = x
            Me.Y = y
            HitTestResult = result
        End Sub

        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public ReadOnly Property HitTestResult As HitTestResult
        Public Property Text As String = ""
    End Class

    Public Class Chart
        Inherits Control

        Private Shared ReadOnly Palette As Color() = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.Firebrick, Color.MediumPurple, Color.Goldenrod}
        Private ReadOnly tip As New ToolTip
        Private lastTip As String = ""

        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property BorderSkin As New BorderSkin

        Public Event GetToolTipText As EventHandler(Of ToolTipEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        ''' <summary>The drawn area of the first chart area, inside the border skin and the axis labels.</summary>
        Private Function PlotRect() As Rectangle
            Dim m As Integer = If(BorderSkin.SkinStyle = BorderSkinStyle.None, 0, 10)
            Return Rectangle.FromLTRB(m + 60, m + 15, Math.Max(m + 61, Width - m - 20), Math.Max(m + 16, Height - m - 35))
        End Function

        Private Sub Range(ByVal axis As Axis, ByVal values As IEnumerable(Of Double), ByRef lo As Double, ByRef hi As Double)
            lo = axis.Minimum
            hi = axis.Maximum
            ' The automatic lower bound always reaches down to 0 and ignores IsStartedFromZero,
            ' which the library takes into account.
            If Double.IsNaN(lo) Then lo = If(values.Any(), Math.Min(0, values.Min()), 0)
            If Double.IsNaN(hi) Then hi = If(values.Any(), values.Max(), 1)
            If Not Double.IsNaN(axis.ScaleView.ViewMinimum) Then
                lo = axis.ScaleView.ViewMinimum
                hi = axis.ScaleView.ViewMaximum
            End If
            If hi <= lo Then hi = lo + 1
        End Sub

        ''' <summary>Maps data to pixels: the scale of each axis and the largest bubble radius.</summary>
        Private Sub Measure(ByRef r As Rectangle, ByRef x0 As Double, ByRef x1 As Double, ByRef y0 As Double, ByRef y1 As Double)
            r = PlotRect()
            Dim xs = Series.SelectMany(Function(s) s.Points).Select(Function(p) p.XValue)
            Dim ys = Series.SelectMany(Function(s) s.Points).Where(Function(p) p.YValues.Length > 0).Select(Function(p) p.YValues(0))
            ' Only the first chart area is measured and drawn, while the library lays out and
            ' draws every area in ChartAreas.
            Dim area As ChartArea = If(ChartAreas.Count > 0, ChartAreas(0), New ChartArea(""))
            Range(area.AxisX, xs, x0, x1)
            Range(area.AxisY, ys, y0, y1)
        End Sub

        Private Function ToPixel(ByVal r As Rectangle, ByVal x0 As Double, ByVal x1 As Double, ByVal y0 As Double, ByVal y1 As Double, ByVal x As Double, ByVal y As Double) As PointF
            Return New PointF(CSng(r.Left + (x - x0) / (x1 - x0) * r.Width), CSng(r.Bottom - (y - y0) / (y1 - y0) * r.Height))
        End Function

        Private Function BubbleRadius(ByVal s As Series, ByVal p As DataPoint, ByVal r As Rectangle) As Single
            If s.ChartType <> SeriesChartType.Bubble OrElse p.YValues.Length < 2 Then Return If(s.MarkerStyle = MarkerStyle.None, 0, 4)
            Dim sizes = s.Points.Where(Function(q) q.YValues.Length > 1).Select(Function(q) q.YValues(1))
            Dim lo, hi As Double
            If Not Double.TryParse(s("BubbleScaleMin"), lo) Then lo = sizes.Min()
            If Not Double.TryParse(s("BubbleScaleMax"), hi) Then hi = sizes.Max()
            Dim maxR As Single = Math.Min(r.Width, r.Height) * 0.075F
            If hi <= lo Then Return maxR
            Return CSng(Math.Max(2, Math.Min(1, Math.Max(0, (p.YValues(1) - lo) / (hi - lo))) * maxR))
        End Function

        Private Function PointColor(ByVal s As Series, ByVal p As DataPoint) As Color
            If Not p.Color.IsEmpty Then Return p.Color
            If Not s.MarkerColor.IsEmpty AndAlso s.ChartType <> SeriesChartType.Line Then Return s.MarkerColor
            If Not s.Color.IsEmpty Then Return s.Color
            Return Palette(Series.IndexOf(s) Mod Palette.Length)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.Clear(BackColor)
            ' Every skin style other than None draws the same gradient frame, unlike the library,
            ' which draws a different frame for each BorderSkinStyle.
            If BorderSkin.SkinStyle <> BorderSkinStyle.None AndAlso Width > 0 AndAlso Height > 0 Then
                Dim second = If(BorderSkin.BackSecondaryColor.IsEmpty, BorderSkin.BackColor, BorderSkin.BackSecondaryColor)
                Using b As New LinearGradientBrush(ClientRectangle, BorderSkin.BackColor, second, LinearGradientMode.ForwardDiagonal)
                    g.FillRectangle(b, ClientRectangle)
                End Using
                Dim inner = Rectangle.Inflate(ClientRectangle, -8, -8)
                g.FillRectangle(Brushes.White, inner)
                Using pen As New Pen(BorderSkin.BorderColor, BorderSkin.BorderWidth)
                    g.DrawRectangle(pen, inner)
                End Using
            End If

            Dim r As Rectangle, x0, x1, y0, y1 As Double
            Measure(r, x0, x1, y0, y1)
            Dim area As ChartArea = If(ChartAreas.Count > 0, ChartAreas(0), New ChartArea(""))
            g.SetClip(r)
            Dim selA = area.CursorX.SelectionStart, selB = area.CursorX.SelectionEnd
            If Not Double.IsNaN(selA) AndAlso Not Double.IsNaN(selB) Then
                Dim pa = ToPixel(r, x0, x1, y0, y1, Math.Min(selA, selB), y0), pb = ToPixel(r, x0, x1, y0, y1, Math.Max(selA, selB), y0)
                g.FillRectangle(New SolidBrush(Color.FromArgb(60, Color.SteelBlue)), pa.X, r.Top, pb.X - pa.X, r.Height)
            End If
            Using grid As New Pen(Color.Gainsboro)
                For Each a In {area.AxisX, area.AxisY}
                    Dim lo = If(a Is area.AxisX, x0, y0), hi = If(a Is area.AxisX, x1, y1)
                    Dim stepV = If(a.Interval > 0 AndAlso (hi - lo) / a.Interval <= 50, a.Interval, (hi - lo) / 5)
                    Dim v = Math.Ceiling(lo / stepV) * stepV
                    Do While v <= hi
                        Dim p = ToPixel(r, x0, x1, y0, y1, If(a Is area.AxisX, v, x0), If(a Is area.AxisX, y0, v))
                        g.ResetClip()
                        If a Is area.AxisX Then
                            g.DrawLine(grid, p.X, r.Top, p.X, r.Bottom)
                            If a.LabelStyle.IsEndLabelVisible OrElse (v > lo AndAlso v + stepV <= hi) Then g.DrawString(v.ToString("#,##0"), Font, Brushes.Black, p.X - 15, r.Bottom + 3)
                        Else
                            g.DrawLine(grid, r.Left, p.Y, r.Right, p.Y)
                            g.DrawString(v.ToString("#,##0"), Font, Brushes.Black, r.Left - 58, p.Y - 7)
                        End If
                        v += stepV
                    Loop
                Next
            End Using
            g.DrawRectangle(Pens.Black, r)

            g.SetClip(r)
            For Each s In Series
                Dim pts = s.Points.Where(Function(p) p.YValues.Length > 0).Select(Function(p) ToPixel(r, x0, x1, y0, y1, p.XValue, p.YValues(0))).ToArray()
                If s.ChartType = SeriesChartType.Line AndAlso pts.Length > 1 Then
                    Using pen As New Pen(If(s.Color.IsEmpty, PointColor(s, s.Points(0)), s.Color), s.BorderWidth)
                        g.DrawLines(pen, pts)
                    End Using
                End If
                For i = 0 To pts.Length - 1
                    Dim p = s.Points(i)
                    Dim rad = BubbleRadius(s, p, r)
                    If rad > 0 Then
                        Dim c = PointColor(s, p)
                        Dim box As New RectangleF(pts(i).X - rad, pts(i).Y - rad, 2 * rad, 2 * rad)
                        Using b As New SolidBrush(Color.FromArgb(200, c))
                            If s.MarkerStyle = MarkerStyle.Square Then g.FillRectangle(b, box) Else g.FillEllipse(b, box)
                        End Using
                        g.DrawEllipse(Pens.DimGray, box)
                    End If
                    Dim text = If(p.Label <> "", p.Label, If(p.IsValueShownAsLabel, p.YValues(0).ToString("#,##0"), ""))
                    If text <> "" Then
                        Dim size = g.MeasureString(text, Font)
                        Dim at As New PointF(pts(i).X + rad + 4, pts(i).Y - rad - 14)
                        ' A smart label that would leave the plot area goes to the other side of its point.
                        If s.SmartLabelStyle.Enabled AndAlso at.X + size.Width > r.Right Then at.X = pts(i).X - rad - 4 - size.Width
                        If s.SmartLabelStyle.Enabled AndAlso at.Y < r.Top Then at.Y = pts(i).Y + rad
                        If s.SmartLabelStyle.Enabled AndAlso s.SmartLabelStyle.CalloutStyle = LabelCalloutStyle.Box Then
                            Using pen As New Pen(s.SmartLabelStyle.CalloutLineColor, s.SmartLabelStyle.CalloutLineWidth)
                                g.DrawLine(pen, pts(i).X + rad * 0.7F, pts(i).Y - rad * 0.7F, at.X, at.Y + size.Height)
                                g.DrawRectangle(pen, at.X, at.Y, size.Width, size.Height)
                            End Using
                        End If
                        g.DrawString(text, Font, Brushes.Black, at)
                    End If
                Next
            Next
            g.ResetClip()
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>What lies under the pixel (x, y): a data point (the bubble or marker drawn there), the plot area or nothing.</summary>
        Public Function HitTest(ByVal x As Integer, ByVal y As Integer) As HitTestResult
            Dim r As Rectangle, x0, x1, y0, y1 As Double
            Measure(r, x0, x1, y0, y1)
            Dim result As New HitTestResult
            If Not r.Contains(x, y) Then Return result
            ' Only the plot area and data points are recognised, while the library's HitTest also
            ' reports axes, gridlines, titles and other elements.
            result.ChartElementType = ChartElementType.PlottingArea
            For si = Series.Count - 1 To 0 Step -1
                Dim s = Series(si)
                For i = 0 To s.Points.Count - 1
                    Dim p = s.Points(i)
                    If p.YValues.Length = 0 Then Continue For
                    Dim c = ToPixel(r, x0, x1, y0, y1, p.XValue, p.YValues(0))
                    Dim rad = Math.Max(4, BubbleRadius(s, p, r))
                    If (c.X - x) ^ 2 + (c.Y - y) ^ 2 <= rad ^ 2 Then
                        Return New HitTestResult With {.ChartElementType = ChartElementType.DataPoint, .Object = p, .Series = s, .PointIndex = i}
                    End If
                Next
            Next
            Return result
        End Function

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim args As New ToolTipEventArgs(e.X, e.Y, HitTest(e.X, e.Y))
            RaiseEvent GetToolTipText(Me, args)
            If args.Text <> lastTip Then
                lastTip = args.Text
                tip.SetToolTip(Me, args.Text)
            End If
        End Sub
    End Class
End Namespace
