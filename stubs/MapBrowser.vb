' Stand-in for the map page: the program showed a Google Maps page in Internet Explorer's engine
' (WebBrowser) and drove it with Document.InvokeScript. Mono's WebBrowser has no engine here, so
' this control takes its place. It draws nothing but a blank map area and records every script
' call (name and arguments) that the program makes, in Document.Calls, so that a test can read
' what the program asked the map to do. The page's call-backs are the form's own methods
' (ObjectForScripting); the stand-in never calls them by itself.
Imports System.ComponentModel

Public Class MapDocument
    ''' <summary>Every InvokeScript call, in order: the function name and its arguments.</summary>
    Public ReadOnly Calls As New List(Of KeyValuePair(Of String, Object()))

    Public Function InvokeScript(scriptName As String, Optional args As Object() = Nothing) As Object
        ' The arguments are copied: callers fill one array again for the next call.
        Calls.Add(New KeyValuePair(Of String, Object())(scriptName, If(args Is Nothing, New Object() {}, CType(args.Clone(), Object()))))
        Return Nothing
    End Function
End Class

Public Class MapBrowser
    Inherits Panel

    Public ReadOnly Property Document As New MapDocument
    Public Property ObjectForScripting As Object
    Public Property ScriptErrorsSuppressed As Boolean
    Public Property ScrollBarsEnabled As Boolean
    Public Property AllowNavigation As Boolean = True
    Public Property Url As Uri

    Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler
    Public Event NewWindow As CancelEventHandler

    Public Sub New()
        BackColor = Color.Gainsboro
    End Sub

    ''' <summary>Takes the page address; the page is "loaded" at once and DocumentCompleted is raised.</summary>
    Public Sub Navigate(urlString As String)
        Url = New Uri(urlString, UriKind.RelativeOrAbsolute)
        RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(Url))
    End Sub
End Class
