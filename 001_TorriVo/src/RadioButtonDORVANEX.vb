''' <summary>A radio button of a record form: BCGfield names the OUTL column it answers.</summary>
Public Class RadioButtonDORVANEX
    Inherits RadioButton
    Public Property BCGfield As String = ""
End Class
