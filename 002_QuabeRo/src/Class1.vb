''' <summary>
''' Substitutes a default for database null values; other values pass through unchanged.
''' </summary>
Public Module Class1
    Public Function NZ(S, Def)
        If IsDBNull(S) Then
            Return Def
        Else
            Return S
        End If
    End Function
End Module
Public Class clsVersiones

End Class
