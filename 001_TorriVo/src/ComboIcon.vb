''' <summary>An owner-drawn combo box that shows each item's image from ImageList before its text.</summary>
Public Class ComboIcon
    Inherits ComboBox
    Public Property ImageList As ImageList

    Public Sub New()
        DrawMode = DrawMode.OwnerDrawFixed
    End Sub

    ''' <summary>Draws an item of an icon list: its image from imageList (if any), then its text.</summary>
    Friend Shared Sub DrawIconItem(e As DrawItemEventArgs, item As Object, imageList As ImageList)
        e.DrawBackground()
        Dim left = e.Bounds.Left
        Dim icon = TryCast(item, ComboBoxIconItem)
        If icon IsNot Nothing AndAlso imageList IsNot Nothing AndAlso icon.ImageIndex >= 0 AndAlso icon.ImageIndex < imageList.Images.Count Then
            e.Graphics.DrawImage(imageList.Images(icon.ImageIndex), left, e.Bounds.Top, e.Bounds.Height, e.Bounds.Height)
            left += e.Bounds.Height + 2
        End If
        TextRenderer.DrawText(e.Graphics, item.ToString(), e.Font, New Point(left, e.Bounds.Top), e.ForeColor)
        e.DrawFocusRectangle()
    End Sub

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        If e.Index >= 0 Then ComboIcon.DrawIconItem(e, Items(e.Index), ImageList) Else e.DrawBackground() : e.DrawFocusRectangle()
        MyBase.OnDrawItem(e)
    End Sub
End Class

''' <summary>An item of a ComboIcon: its text and the index of its image.</summary>
Public Class ComboBoxIconItem
    Public Property Text As String
    Public Property ImageIndex As Integer

    Public Sub New(text As String, imageIndex As Integer)
        Me.Text = text
        Me.ImageIndex = imageIndex
    End Sub

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class
