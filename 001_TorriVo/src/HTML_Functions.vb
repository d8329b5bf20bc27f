Imports BCGbd
''' <summary>
''' Drawing on the map page of things kept in the database: areas (zones) and the market
''' boundary.
''' </summary>
Public Module HTML_Functions

    ''' <summary>
    ''' Draws one polygon per Area_ID of tb (columns Area_ID, Lat, Lon, Area_Name, Color; rows in
    ''' SeqNum order within each area) as LoadZones draws one: INI_ZONES, one ZONES call per vertex
    ''' with index, lon and lat, then END_ZONES with the area's id, name and colour.
    ''' </summary>
    Public Sub DrawZones(ByVal tb As DataTable)
        Dim i As Integer = 0
        For k As Integer = 0 To tb.Rows.Count - 1
            If k = 0 OrElse tb.Rows(k)("Area_ID") <> tb.Rows(k - 1)("Area_ID") Then
                If k > 0 Then EndZone(tb.Rows(k - 1))
                Utilities2.webBrowser.Document.InvokeScript("INI_ZONES")
                i = 0
            End If
            Utilities2.webBrowser.Document.InvokeScript("ZONES", New Object() {i, tb.Rows(k)("Lon"), tb.Rows(k)("Lat")})
            i += 1
        Next
        If tb.Rows.Count > 0 Then EndZone(tb.Rows(tb.Rows.Count - 1))
    End Sub

    Private Sub EndZone(ByVal r As DataRow)
        Utilities2.webBrowser.Document.InvokeScript("END_ZONES", New Object() {r("Area_ID"), NZ(r("Area_Name"), r("Area_ID")).ToString, NZ(r("Color"), My.Settings.TA_Color)})
    End Sub

    ''' <summary>
    ''' Draws the market boundary kept in BOUNDARIES, its points in ID order.
    ''' </summary>
    Public Sub Load_Boundary()
        Dim tb As DataTable = BD.QueryView("select lat, lon from BOUNDARIES order by ID")
        Utilities2.webBrowser.Document.InvokeScript("INI_BOUNDARY")
        For i As Integer = 0 To tb.Rows.Count - 1
            Utilities2.webBrowser.Document.InvokeScript("BOUNDARY", New Object() {i, tb.Rows(i)("lon"), tb.Rows(i)("lat")})
        Next
        Utilities2.webBrowser.Document.InvokeScript("END_BOUNDARY")
    End Sub
End Module
