''' <summary>
''' The legend of a theme drawn on the map: one row per class with its colour and its range, and
''' how many items fall in it when the caller counted them.
''' </summary>
Public Class frmThematic

    ''' <summary>
    ''' Class k runs from limits(k-1) (low for the first) up to limits(k) and has colors(k), a
    ''' "#RRGGBB" or the map's "AARRGGBB".
    ''' </summary>
    Public Sub ini_(ByVal title As String, ByVal low As Double, ByVal limits() As Double, ByVal colors() As String, Optional ByVal counts() As Integer = Nothing)
        Text = title
        colN.Visible = counts IsNot Nothing
        DataGridView1.Rows.Clear()
        For k As Integer = 0 To limits.Length - 1
            Dim i As Integer = DataGridView1.Rows.Add("", Format(IIf(k = 0, low, limits(Math.Max(k - 1, 0))), "###,###,##0.##") & " - " & Format(limits(k), "###,###,##0.##"), IIf(counts Is Nothing, "", counts(k)))
            Dim col As String = colors(k).Replace("#", "")
            ' The map's colours carry the opacity in front; the legend shows the colour itself.
            DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.FromArgb(255, Color.FromArgb(Convert.ToInt32(col.Substring(col.Length - 6), 16)))
        Next
    End Sub

    Private Sub frmThematic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub
End Class
