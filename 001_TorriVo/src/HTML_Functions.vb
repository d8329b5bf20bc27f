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

End Module
