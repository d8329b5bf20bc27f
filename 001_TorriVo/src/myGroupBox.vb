''' <summary>A group box whose frame is drawn in BorderColor.</summary>
Public Class myGroupBox
    Inherits GroupBox
    Public Property BorderColor As Color = Color.Black

    Public Sub New()
    End Sub

    Public Sub New(container As IContainer)
        If container IsNot Nothing Then container.Add(Me)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim textSize = TextRenderer.MeasureText(Text, Font)
        ' Integer division halves the caption height so the frame's top edge runs through the
        ' caption's middle. For example, a caption 15 px tall puts that edge at y = 7.
        Dim top = textSize.Height \ 2
        e.Graphics.Clear(BackColor)
        Using pen As New Pen(BorderColor)
            e.Graphics.DrawRectangle(pen, 0, top, Width - 1, Height - top - 1)
        End Using
        If Text <> "" Then
            Using back As New SolidBrush(BackColor)
                ' Filling the caption's box with BackColor first hides the frame line behind the
                ' text, so the caption sits in a gap in the top edge, 6 px from the left.
                e.Graphics.FillRectangle(back, 6, 0, textSize.Width, textSize.Height)
            End Using
            TextRenderer.DrawText(e.Graphics, Text, Font, New Point(6, 0), ForeColor)
        End If
    End Sub
End Class
