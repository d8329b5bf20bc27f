' Stand-in for the GoogleDirections library (not served): only the members Funciones_Distancia calls.
' The directions web service cannot be reached here: GetRoute finds no route (Nothing),
' so the callers' own fallbacks run.
Namespace GoogleDirections
    Public Class LatLng
        Public ReadOnly Latitude As Double, Longitude As Double
        Public Sub New(latitude As Double, longitude As Double)
            Me.Latitude = latitude : Me.Longitude = longitude
        End Sub
    End Class

    Public Class Location
        Public ReadOnly Point As LatLng
        Public Sub New(point As LatLng)
            Me.Point = point
        End Sub
    End Class

    Public Class RouteLeg
        ''' <summary>Length of the leg in metres.</summary>
        Public Distance As Integer
    End Class

    Public Class Route
        Public ReadOnly Legs As New List(Of RouteLeg)
    End Class

    Public Class RouteDirections
        Private ReadOnly key As String
        Public Sub New(key As String)
            Me.key = key
        End Sub
        Public Function GetRoute(optimize As Boolean, locations As Location()) As Route
            Return Nothing
        End Function
    End Class
End Namespace
