' Stand-in for GMap.NET (not served): only the members Funciones_Distancia calls.
' Road routes come from web services that cannot answer here: GetRoute finds no route (Nothing),
' so the callers' own fallbacks (straight-line distance, ORIG_CR) run.
Namespace GMap.NET
    Public Structure PointLatLng
        Public Lat As Double
        Public Lng As Double
        Public Sub New(lat As Double, lng As Double)
            Me.Lat = lat : Me.Lng = lng
        End Sub
    End Structure

    Public Class MapRoute
        Public ReadOnly Points As New List(Of PointLatLng)
        Public Sub New(points As IEnumerable(Of PointLatLng), name As String)
            Me.Points.AddRange(points)
        End Sub
        ''' <summary>Length of the polyline in km (great circle between the points).</summary>
        Public ReadOnly Property Distance As Double
            Get
                Dim d As Double = 0
                For i = 1 To Points.Count - 1
                    Dim a = Points(i - 1), b = Points(i)
                    Dim r = Math.PI / 180
                    Dim c = Math.Sin(a.Lat * r) * Math.Sin(b.Lat * r) + Math.Cos(a.Lat * r) * Math.Cos(b.Lat * r) * Math.Cos((b.Lng - a.Lng) * r)
                    d += 6371 * Math.Acos(Math.Min(1, Math.Max(-1, c)))
                Next
                Return d
            End Get
        End Property
    End Class
End Namespace

Namespace GMap.NET.MapProviders
    Public MustInherit Class RoutingProvider
        Public Function GetRoute(start As PointLatLng, [end] As PointLatLng, avoidHighways As Boolean, walkingMode As Boolean, zoom As Integer) As MapRoute
            Return Nothing
        End Function
    End Class
    Public Class OpenStreetMapProvider
        Inherits RoutingProvider
        Public Shared ReadOnly Instance As New OpenStreetMapProvider
    End Class
    Public Class GoogleMapProvider
        Inherits RoutingProvider
        Public Shared ReadOnly Instance As New GoogleMapProvider
    End Class
End Namespace

Namespace GMap.NET.WindowsForms
    Public Class GMapRoute
        Inherits MapRoute
        Public Sub New(points As IEnumerable(Of PointLatLng), name As String)
            MyBase.New(points, name)
        End Sub
    End Class
End Namespace
