''' <summary>
''' A combo box of a record form: LookUp names the lookup group (LK_GRP_NAME) whose values fill it.
''' </summary>
Public Class ComboDORVANEX
    Inherits ComboBox
    Public Property LookUp As String = ""
End Class

''' <summary>ComboDORVANEX under its older name.</summary>
Public Class ComboBCG
    Inherits ComboDORVANEX
End Class
