''' <summary>An owner-drawn list box that shows each item's image from ImageList before its text.</summary>
Public Class ListBoxIcon
    Inherits ListBox
    Public Property ImageList As ImageList

    Public Sub New()
        DrawMode = DrawMode.OwnerDrawFixed
    End Sub

    Public Sub New(container As IContainer)
        Me.New()
        If container IsNot Nothing Then container.Add(Me)
    End Sub

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        If e.Index >= 0 Then ComboIcon.DrawIconItem(e, Items(e.Index), ImageList) Else e.DrawBackground() : e.DrawFocusRectangle()
        MyBase.OnDrawItem(e)
    End Sub
End Class

''' <summary>An item of a ListBoxIcon: its text and the index of its image.</summary>
Public Class ListBoxIconItem
    Inherits ComboBoxIconItem

    Public Sub New(text As String, imageIndex As Integer)
        MyBase.New(text, imageIndex)
    End Sub
End Class
