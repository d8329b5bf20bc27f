' Stand-in for Syncfusion Essential Chart for Windows Forms (Syncfusion.Windows.Forms.Chart and
' Syncfusion.Drawing), which is not served. It has only the members FormSyncfusion uses, and draws
' its column, bubble and line series with GDI+, with the axes, titles, legend and point texts.
' A click on a point raises ChartRegionClick with the series and point index.
Imports System.Drawing.Drawing2D

Namespace Syncfusion.Drawing
    Public Enum GradientStyle
        None
        Horizontal
        Vertical
    End Enum

    Public Class BrushInfo
        Public ReadOnly Property Style As GradientStyle
        Public ReadOnly Property ForeColor As Color
        Public ReadOnly Property BackColor As Color

        Public Sub New(ByVal style As GradientStyle, ByVal foreColor As Color, ByVal backColor As Color)
            Me.Style = style
            Me.ForeColor = foreColor
            Me.BackColor = backColor
        End Sub

        Public Sub New(ByVal color As Color)
            Me.New(GradientStyle.None, color, color)
        End Sub

        Friend Sub Fill(ByVal g As Graphics, ByVal r As Rectangle)
            If r.Width <= 0 OrElse r.Height <= 0 OrElse ForeColor.A = 0 Then Return
            If Style = GradientStyle.None Then
                Using b As New SolidBrush(ForeColor)
                    g.FillRectangle(b, r)
                End Using
            Else
                Using b As New LinearGradientBrush(r, ForeColor, BackColor, If(Style = GradientStyle.Horizontal, LinearGradientMode.Horizontal, LinearGradientMode.Vertical))
                    g.FillRectangle(b, r)
                End Using
            End If
        End Sub
    End Class
End Namespace

Namespace Syncfusion.Windows.Forms.Chart
    Public Enum ChartSeriesType
        Line
        Column
        Bubble
    End Enum

    Public Enum ChartSymbolShape
        None
        Circle
        Square
    End Enum

    Public Enum ChartColorPalette
        [Default]
        Custom
    End Enum

    Public Enum ChartToolBarHeader
        None
        Print
    End Enum

    Public Enum Skins
        None
        Skin3D
    End Enum

    Public Class ChartLineInfo
        Public Property ForeColor As Color = Color.Empty
        Public Property Width As Single = 1
    End Class

    Public Class ChartFontInfo
        Public Property Facename As String = "Microsoft Sans Serif"
        Public Property Size As Single = 8.25F
    End Class

    Public Class ChartSymbolInfo
        Public Property Color As Color = Color.Empty
        Public Property Shape As ChartSymbolShape = ChartSymbolShape.Circle
    End Class

    Public Class ChartStyleInfo
        Public Property Text As String = ""
        Public Property DisplayText As Boolean
        Public ReadOnly Property Font As New ChartFontInfo
        Public ReadOnly Property Symbol As New ChartSymbolInfo
        Public ReadOnly Property Border As New ChartLineInfo
    End Class

    Public Class ChartFancyToolTipInfo
        Public Property Visible As Boolean
    End Class

    Public Class ChartPoint
        Public Property X As Double
        Public Property YValues As Double()
    End Class

    Public Class ChartPointIndexer
        Inherits List(Of ChartPoint)

        ''' <summary>Adds a point at x with its y values (a bubble takes its size as the second).</summary>
        Public Overloads Function Add(ByVal x As Double, ByVal ParamArray y As Double()) As Integer
            Add(New ChartPoint With {.X = x, .YValues = y})
            Return Count - 1
        End Function
    End Class

    ''' <summary>The style of each point by its index; a point's style exists from its first use.</summary>
    Public Class ChartStyleIndexer
        Private ReadOnly styles As New Dictionary(Of Integer, ChartStyleInfo)

        Default Public ReadOnly Property Item(ByVal index As Integer) As ChartStyleInfo
            Get
                If Not styles.ContainsKey(index) Then styles(index) = New ChartStyleInfo
                Return styles(index)
            End Get
        End Property

        Friend Function Has(ByVal index As Integer) As Boolean
            Return styles.ContainsKey(index)
        End Function
    End Class

    Public Class ChartSeries
        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
            Text = name
        End Sub

        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Type As ChartSeriesType = ChartSeriesType.Column
        Public Property Resolution As Double
        Public Property StackingGroup As String = ""
        Public Property SmartLabels As Boolean
        Public ReadOnly Property Points As New ChartPointIndexer
        Public ReadOnly Property Style As New ChartStyleInfo
        Public ReadOnly Property Styles As New ChartStyleIndexer
        ''' <summary>
        ''' Only stored: this stub shows no tooltips at all, unlike Syncfusion, which shows a fancy
        ''' tooltip over a point when Visible is set.
        ''' </summary>
        Public ReadOnly Property FancyToolTip As New ChartFancyToolTipInfo
    End Class

    Public Class ChartSeriesCollection
        Inherits List(Of ChartSeries)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ChartSeries
            Get
                Return Find(Function(s) s.Name = name)
            End Get
        End Property
    End Class

    Public Class MinMaxInfo
        Public Property Min As Double
        Public Property Max As Double
        Public Property Interval As Double
    End Class

    Public Class ChartAxis
        Public Property Crossing As Double = Double.NaN
        Public Property Margin As Boolean
        Public Property TickColor As Color = Color.Black
        Public Property TitleColor As Color = Color.Black
        Public Property Title As String = ""
        Public ReadOnly Property GridLineType As New ChartLineInfo
        Public ReadOnly Property LineType As New ChartLineInfo
        Public ReadOnly Property Range As New MinMaxInfo
    End Class

    Public Class ChartArea
        Public Property BackInterior As Syncfusion.Drawing.BrushInfo
        Public Property CursorLocation As Point
        Public Property CursorReDraw As Boolean
    End Class

    Public Class ChartBorderInterior
        Public Property ForeColor As Color
    End Class

    Public Class ChartBorderAppearance
        Public Property BaseColor As Color
        Public ReadOnly Property Interior As New ChartBorderInterior
    End Class

    Public Class ChartLegend
        Public Property Location As Point
    End Class

    Public Class ChartTitle
        Public Property Name As String = ""
        Public Property Text As String = ""
    End Class

    Public Class ChartToolBar
        Public Property ButtonForeColor As Color
        Public Property ButtonSize As Size
        Public Property Header As ChartToolBarHeader
        Public Property IconPadding As Integer
        Public Property Padding As Integer
        Public Property ShowGrip As Boolean
        Public Property Spacing As Integer
        Public Property Visible As Boolean
    End Class

    Public Class ChartToolBarItem
        Public Property Name As String = ""
    End Class

    Public Class ChartRegion
        Public Property SeriesIndex As Integer
        Public Property PointIndex As Integer
    End Class

    Public Class ChartRegionMouseEventArgs
        Inherits MouseEventArgs

        Public Sub New(ByVal region As ChartRegion, ByVal e As MouseEventArgs)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.Region = region
        End Sub

        Public ReadOnly Property Region As ChartRegion
    End Class

    Public Delegate Sub ChartRegionMouseEventHandler(ByVal sender As Object, ByVal e As ChartRegionMouseEventArgs)

    Public Class ChartControl
        Inherits Control

        Private Shared ReadOnly DefaultPalette As Color() = {Color.SteelBlue, Color.Firebrick, Color.Olive, Color.Orchid, Color.Sienna, Color.SlateGray}

        Public Property AllowGradientPalette As Boolean
        Public Property AutoHighlight As Boolean
        Public Property BackInterior As New Syncfusion.Drawing.BrushInfo(Color.White)
        Public Property ChartInterior As New Syncfusion.Drawing.BrushInfo(Color.White)
        Public Property ChartAreaShadow As Boolean
        Public Property CustomPalette As Color() = {}
        Public Property Palette As ChartColorPalette
        Public Property EnableXZooming As Boolean
        Public Property EnableYZooming As Boolean
        Public Property IsWindowLess As Boolean
        Public Property KeyZoom As Boolean
        Public Property Localize As Object
        ''' <summary>
        ''' Series3D, Style3D, Rotation, Skins, ZoomOutIncrement and the zoom factors, like
        ''' EnableXZooming, EnableYZooming, KeyZoom and ChartAreaShadow above, are only stored. No
        ''' code in this stub reads them, so it always draws a flat, unzoomed chart, unlike
        ''' Syncfusion's control, which renders in 3D and lets the user zoom when these are set.
        ''' </summary>
        Public Property Series3D As Boolean
        Public Property Style3D As Boolean
        Public Property Rotation As Single = 30
        Public Property Skins As Skins
        Public Property ZoomOutIncrement As Double
        Public Property ZoomFactorX As Double = 1
        Public Property ZoomFactorY As Double = 1
        Public ReadOnly Property BorderAppearance As New ChartBorderAppearance
        Public ReadOnly Property ChartArea As New ChartArea
        Public ReadOnly Property Legend As New ChartLegend
        Public ReadOnly Property PrimaryXAxis As New ChartAxis
        Public ReadOnly Property PrimaryYAxis As New ChartAxis
        Public ReadOnly Property Series As New ChartSeriesCollection
        Public ReadOnly Property Title As New ChartTitle
        Public ReadOnly Property Titles As New List(Of ChartTitle)
        Public ReadOnly Property ToolBar As New ChartToolBar

        Public Event ChartRegionClick As ChartRegionMouseEventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Sub Redraw(ByVal repaint As Boolean)
            Invalidate()
            If repaint Then Update()
        End Sub

        Private Function SeriesColor(ByVal s As ChartSeries) As Color
            If Not s.Style.Symbol.Color.IsEmpty Then Return s.Style.Symbol.Color
            Dim colors = If(Palette = ChartColorPalette.Custom AndAlso CustomPalette.Length > 0, CustomPalette, DefaultPalette)
            Return colors(Series.IndexOf(s) Mod colors.Length)
        End Function

        Private Function PlotRect() As Rectangle
            Dim top = If(ToolBar.Visible, 34, 0) + 30
            Return Rectangle.FromLTRB(70, top, Math.Max(71, Width - 150), Math.Max(top + 1, Height - 45))
        End Function

        ''' <summary>The axis range: the one set when it runs upward, else 0 to the largest value.</summary>
        Private Shared Sub Limits(ByVal axis As ChartAxis, ByVal values As IEnumerable(Of Double), ByRef lo As Double, ByRef hi As Double)
            If axis.Range.Max > axis.Range.Min Then
                lo = axis.Range.Min
                hi = axis.Range.Max
            Else
                lo = If(values.Any(), Math.Min(0, values.Min()), 0)
                hi = If(values.Any(), values.Max(), 1)
                If axis.Margin Then hi += (hi - lo) * 0.1
                If hi <= lo Then hi = lo + 1
            End If
        End Sub

        Private Sub Measure(ByRef r As Rectangle, ByRef x0 As Double, ByRef x1 As Double, ByRef y0 As Double, ByRef y1 As Double)
            r = PlotRect()
            Dim pts = Series.SelectMany(Function(s) s.Points).Where(Function(p) p.YValues.Length > 0)
            Limits(PrimaryXAxis, pts.Select(Function(p) p.X), x0, x1)
            Limits(PrimaryYAxis, pts.Select(Function(p) p.YValues(0)), y0, y1)
        End Sub

        Private Shared Function ToPixel(ByVal r As Rectangle, ByVal x0 As Double, ByVal x1 As Double, ByVal y0 As Double, ByVal y1 As Double, ByVal x As Double, ByVal y As Double) As PointF
            Return New PointF(CSng(r.Left + (x - x0) / (x1 - x0) * r.Width), CSng(r.Bottom - (y - y0) / (y1 - y0) * r.Height))
        End Function

        Private Function BubbleRadius(ByVal p As ChartPoint, ByVal r As Rectangle) As Single
            Dim sizes = Series.Where(Function(s) s.Type = ChartSeriesType.Bubble).SelectMany(Function(s) s.Points).Where(Function(q) q.YValues.Length > 1).Select(Function(q) Math.Abs(q.YValues(1)))
            Dim maxR = Math.Min(r.Width, r.Height) * 0.08F
            If p.YValues.Length < 2 OrElse Not sizes.Any() OrElse sizes.Max() = 0 Then Return 4
            Return CSng(Math.Max(3, Math.Sqrt(Math.Abs(p.YValues(1)) / sizes.Max()) * maxR))
        End Function

        ''' <summary>Where each column of a column series stands: its left pixel and width.</summary>
        Private Function ColumnBox(ByVal s As ChartSeries, ByVal p As ChartPoint, ByVal r As Rectangle, ByVal x0 As Double, ByVal x1 As Double, ByVal y0 As Double, ByVal y1 As Double) As RectangleF
            Dim columns = Series.Where(Function(c) c.Type = ChartSeriesType.Column).ToList()
            Dim xs = columns.SelectMany(Function(c) c.Points).Select(Function(q) q.X).Distinct().OrderBy(Function(v) v).ToList()
            Dim spacing As Double = If(xs.Count > 1, Enumerable.Range(1, xs.Count - 1).Min(Function(i) xs(i) - xs(i - 1)), (x1 - x0) / 2)
            Dim slot = CSng(spacing / (x1 - x0) * r.Width * 0.8 / columns.Count)
            Dim top = ToPixel(r, x0, x1, y0, y1, p.X, p.YValues(0)), base = ToPixel(r, x0, x1, y0, y1, p.X, Math.Max(y0, 0))
            Dim left = top.X - slot * columns.Count / 2 + slot * columns.IndexOf(s)
            Return New RectangleF(left, Math.Min(top.Y, base.Y), slot, Math.Abs(base.Y - top.Y))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            BackInterior.Fill(g, ClientRectangle)
            ' The toolbar here is only a grey strip with the header's enum name, with no buttons
            ' to click. Syncfusion's toolbar carries working buttons, print among them.
            If ToolBar.Visible Then
                g.FillRectangle(Brushes.WhiteSmoke, 0, 0, Width, 30)
                g.DrawString(ToolBar.Header.ToString(), Font, Brushes.DimGray, 6, 6)
            End If
            Dim r As Rectangle, x0, x1, y0, y1 As Double
            Measure(r, x0, x1, y0, y1)
            ChartInterior.Fill(g, r)
            If Titles.Count > 0 Then
                Dim size = g.MeasureString(Titles(0).Text, Font)
                g.DrawString(Titles(0).Text, Font, Brushes.Black, (Width - size.Width) / 2, r.Top - size.Height - 4)
            End If

            Using gridX As New Pen(If(PrimaryXAxis.GridLineType.ForeColor.IsEmpty, Color.LightGray, PrimaryXAxis.GridLineType.ForeColor)),
                  gridY As New Pen(If(PrimaryYAxis.GridLineType.ForeColor.IsEmpty, Color.LightGray, PrimaryYAxis.GridLineType.ForeColor))
                For Each a In {PrimaryXAxis, PrimaryYAxis}
                    Dim lo = If(a Is PrimaryXAxis, x0, y0), hi = If(a Is PrimaryXAxis, x1, y1)
                    Dim stepV = If(a.Range.Interval > 0 AndAlso (hi - lo) / a.Range.Interval <= 50, a.Range.Interval, (hi - lo) / 5)
                    Dim v = Math.Ceiling(lo / stepV) * stepV
                    Do While v <= hi + stepV / 1000
                        Dim p = ToPixel(r, x0, x1, y0, y1, If(a Is PrimaryXAxis, v, x0), If(a Is PrimaryXAxis, y0, v))
                        If a Is PrimaryXAxis Then
                            g.DrawLine(gridX, p.X, r.Top, p.X, r.Bottom)
                            g.DrawString(v.ToString("#,##0"), Font, Brushes.Black, p.X - 15, r.Bottom + 3)
                        Else
                            g.DrawLine(gridY, r.Left, p.Y, r.Right, p.Y)
                            g.DrawString(v.ToString("#,##0"), Font, Brushes.Black, r.Left - 68, p.Y - 7)
                        End If
                        v += stepV
                    Loop
                Next
            End Using
            g.DrawRectangle(Pens.Black, r)
            Using b As New SolidBrush(PrimaryXAxis.TitleColor)
                g.DrawString(PrimaryXAxis.Title, Font, b, r.Left + r.Width / 2 - 40, r.Bottom + 20)
            End Using
            Using b As New SolidBrush(PrimaryYAxis.TitleColor)
                g.DrawString(PrimaryYAxis.Title, Font, b, 2, r.Top - 22)
            End Using

            g.SetClip(r)
            For Each s In Series
                Dim c = SeriesColor(s)
                Dim pts = s.Points.Where(Function(p) p.YValues.Length > 0).Select(Function(p) ToPixel(r, x0, x1, y0, y1, p.X, p.YValues(0))).ToArray()
                Select Case s.Type
                    Case ChartSeriesType.Line
                        If pts.Length > 1 Then
                            Using pen As New Pen(c, Math.Max(1, s.Style.Border.Width))
                                g.DrawLines(pen, pts)
                            End Using
                        End If
                    Case ChartSeriesType.Column
                        For i = 0 To pts.Length - 1
                            Using b As New SolidBrush(c)
                                g.FillRectangle(b, ColumnBox(s, s.Points(i), r, x0, x1, y0, y1))
                            End Using
                        Next
                    Case ChartSeriesType.Bubble
                        For i = 0 To pts.Length - 1
                            Dim rad = BubbleRadius(s.Points(i), r)
                            Using b As New SolidBrush(Color.FromArgb(210, c))
                                g.FillEllipse(b, pts(i).X - rad, pts(i).Y - rad, 2 * rad, 2 * rad)
                            End Using
                            g.DrawEllipse(Pens.DimGray, pts(i).X - rad, pts(i).Y - rad, 2 * rad, 2 * rad)
                        Next
                End Select
                If s.Style.DisplayText Then
                    For i = 0 To pts.Length - 1
                        If s.Styles.Has(i) AndAlso s.Styles(i).Text <> "" Then g.DrawString(s.Styles(i).Text, Font, Brushes.Black, pts(i).X + 4, pts(i).Y - 16)
                    Next
                End If
            Next
            g.ResetClip()

            Dim ly = Math.Max(r.Top, Legend.Location.Y)
            For Each s In Series
                Using b As New SolidBrush(SeriesColor(s))
                    g.FillRectangle(b, r.Right + 12, ly + 3, 12, 10)
                End Using
                g.DrawString(If(s.Text <> "", s.Text, s.Name), Font, Brushes.Black, r.Right + 28, ly)
                ly += 18
            Next
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>The series and point drawn under the pixel (x, y), or Nothing.</summary>
        Private Function RegionAt(ByVal x As Integer, ByVal y As Integer) As ChartRegion
            Dim r As Rectangle, x0, x1, y0, y1 As Double
            Measure(r, x0, x1, y0, y1)
            For si = Series.Count - 1 To 0 Step -1
                Dim s = Series(si)
                For i = 0 To s.Points.Count - 1
                    Dim p = s.Points(i)
                    If p.YValues.Length = 0 Then Continue For
                    Dim c = ToPixel(r, x0, x1, y0, y1, p.X, p.YValues(0))
                    Dim hit As Boolean
                    Select Case s.Type
                        Case ChartSeriesType.Column : hit = ColumnBox(s, p, r, x0, x1, y0, y1).Contains(x, y)
                        Case ChartSeriesType.Bubble : hit = (c.X - x) ^ 2 + (c.Y - y) ^ 2 <= BubbleRadius(p, r) ^ 2
                        Case Else : hit = (c.X - x) ^ 2 + (c.Y - y) ^ 2 <= 16
                    End Select
                    If hit Then Return New ChartRegion With {.SeriesIndex = si, .PointIndex = i}
                Next
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim region = RegionAt(e.X, e.Y)
            If region IsNot Nothing Then RaiseEvent ChartRegionClick(Me, New ChartRegionMouseEventArgs(region, e))
        End Sub
    End Class
End Namespace
