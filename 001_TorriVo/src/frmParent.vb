''' <summary>Base form of the program's windows.</summary>
Public Class frmParent
    Inherits Form
End Class
