Imports BCGbd
''' <summary>
''' The legend of the traffic flows drawn by Themes > Traffic > Show: the colour of each traffic
''' class of the product and how many flows fall in it.
''' </summary>
Public Class frmThematicFlujos
    Inherits frmThematic

    Public Overloads Sub ini_(ByVal product As Integer)
        Dim productCol As String = "GASOLINE_TRAFFIC"
        If product = 2 Then
            productCol = "DIESEL_TRAFFIC"
        ElseIf product = 4 Then
            productCol = "GNV_TRAFFIC"
        End If

        ' Only flows with a drawn line count. A value on a boundary goes to the lower class, as
        ' the map colours them; the last class reaches the highest count.
        Dim Traffic As DataTable = BD.QueryView("select " & productCol & " as contTraffic from FLUJOS where TrafficID in (select Traffic_ID from FLUJOS_COORDINATES)")
        Dim limits() As Double = {1000, 2000, 3000, 4000, 5000, 5000}
        Dim counts(5) As Integer
        For k As Integer = 0 To Traffic.Rows.Count - 1
            Dim c As Integer
            Select Case NZ(Traffic.Rows(k).Item("contTraffic"), 0)
                Case Is < 1000
                    c = 0
                Case 1000 To 2000
                    c = 1
                Case 2000 To 3000
                    c = 2
                Case 3000 To 4000
                    c = 3
                Case 4000 To 5000
                    c = 4
                Case Else
                    c = 5
            End Select
            counts(c) += 1
            limits(5) = Math.Max(limits(5), NZ(Traffic.Rows(k).Item("contTraffic"), 0))
        Next
        ini_(productCol, 0, limits, New String() {"#013ADF", "#00FFFF", "#01DF01", "#FFFF00", "#FF8000", "#FF0000"})
        For k As Integer = 0 To 5
            lvLegend.Items(k).Text &= "  (" & counts(k) & ")"
        Next
        Text = "Traffic: " & productCol
    End Sub
End Class
