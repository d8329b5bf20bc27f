Imports ZedGraph

''' <summary>
''' Trend (Analyze menu): the sales of each brand's outlets two years ago, last year and in the
''' current survey (OUTL.SALES_TWO_YEARS_AGO, SALES_LAST_YEAR and P1_VOL, summed by P1_BR_NAME),
''' one line per brand, largest current volume first.
''' </summary>
Public Class frmTrend

    Private Sub frmTrend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Trend_Graph(zg1)
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Public Sub Trend_Graph(ByVal base As ZedGraphControl)
        Dim myPane As GraphPane = base.GraphPane
        myPane.CurveList.Clear()
        myPane.GraphObjList.Clear()
        Me.Text = "Trend - " & Market_Name
        myPane.Title.Text = If(Language = "Spanish", "Tendencia de Ventas", "Sales Trend") & " - " & Market_Name
        myPane.XAxis.Title.Text = ""
        myPane.YAxis.Title.Text = If(Language = "Spanish", "Ventas", "Sales")
        ' Point 1 is two years ago, point 2 last year and point 3 the survey volume.
        myPane.XAxis.Type = AxisType.Text
        myPane.XAxis.Scale.TextLabels = If(Language = "Spanish", New String() {"Hace 2 años", "Año pasado", "Actual"}, New String() {"2 Years Ago", "Last Year", "Current"})
        myPane.YAxis.Scale.Format = "#,###"
        myPane.YAxis.Scale.MagAuto = False
        myPane.YAxis.MajorGrid.IsVisible = True

        Dim dt As DataTable = BD.QueryView("SELECT P1_BR_NAME, SUM(SALES_TWO_YEARS_AGO), SUM(SALES_LAST_YEAR), SUM(P1_VOL) FROM OUTL GROUP BY P1_BR_NAME ORDER BY SUM(P1_VOL) DESC;")
        Dim rotator As New ColorSymbolRotator
        For Each row As DataRow In dt.Rows
            Dim pts As New PointPairList
            For k As Integer = 1 To 3
                pts.Add(k, CDbl(NZ(row(k), 0)))
            Next
            Dim curve As LineItem = myPane.AddCurve(CStr(NZ(row(0), "")), pts, rotator.NextColor, SymbolType.Circle)
            curve.Line.Width = 2
            curve.Symbol.Fill = New Fill(curve.Color)
        Next
        myPane.Legend.Position = LegendPos.Right
        myPane.Chart.Fill = New Fill(Color.White, Color.Khaki, 45.0F)
        base.AxisChange()
        base.Invalidate()
    End Sub
End Class
