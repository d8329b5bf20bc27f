''' <summary>
''' The legend of the main window's label theme: one line per class of the label's values, in the
''' colour its markers have on the map.
''' </summary>
Public Class frmThematic

    ''' <summary>
    ''' title: the label shown; low: the lowest value; limits: each class's upper limit; colors: each
    ''' class's colour as "#RRGGBB".
    ''' </summary>
    Public Sub ini_(ByVal title As String, ByVal low As Double, ByVal limits() As Double, ByVal colors() As String)
        Me.Text = "Label Theme: " & title
        lvLegend.Items.Clear()
        Dim from As Double = low
        For k As Integer = 0 To limits.Length - 1
            Dim item As ListViewItem = lvLegend.Items.Add(Math.Round(from, 2) & " - " & Math.Round(limits(k), 2))
            item.BackColor = ColorTranslator.FromHtml(colors(k))
            from = limits(k)
        Next
    End Sub

End Class
