' Stand-ins for two COM libraries that are not on this machine, with only the members called:
' mshtml (Internet Explorer's document, read by Util_Functions.Web_Exist) and DAO (the Access
' engine that BD_ACCESS.CompactBD asks to compact an .mdb file). Neither engine exists here:
' DBEngine.CompactDatabase throws, as a missing engine would, and the callers' handlers run.
Namespace mshtml
    Public Interface IHTMLElement
        Property innerHTML As String
    End Interface

    Public Interface IHTMLDocument2
        ReadOnly Property body As IHTMLElement
    End Interface
End Namespace

Namespace dao
    Public Class DBEngine
        Public Sub CompactDatabase(srcName As String, dstName As String)
            Throw New NotSupportedException("The Access database engine (DAO) is not available here.")
        End Sub
    End Class
End Namespace
