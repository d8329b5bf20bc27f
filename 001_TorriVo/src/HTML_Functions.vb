''' <summary>
''' Drawing of the market's own layers on the map page (Utilities2.webBrowser).
''' </summary>
Public Module HTML_Functions

    ''' <summary>
    ''' Draws the market boundary from BOUNDARIES, point by point in ID order; the page then shows
    ''' or hides it with Boundary_on_off.
    ''' </summary>
    Public Sub Load_Boundary()
        Dim DT As DataTable = BCGbd.BD.QueryView("select lat, lon from BOUNDARIES order by ID")
        Dim args(2) As Object
        Utilities2.webBrowser.Document.InvokeScript("INI_BOUNDARY")
        For i As Integer = 0 To DT.Rows.Count - 1
            args(0) = i
            args(1) = DT.Rows(i).Item("lon")
            args(2) = DT.Rows(i).Item("lat")
            Utilities2.webBrowser.Document.InvokeScript("BOUNDARY", args)
        Next
        Utilities2.webBrowser.Document.InvokeScript("END_BOUNDARY")
    End Sub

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

End Module
