''' <summary>
''' The main window's side panel of map functions (button Map_Fnt, DORVANEX > Map Functions): it
''' sits at the window's right edge, under its tool bar, and runs the window's own map commands.
''' </summary>
Public Class Frm_Map_Functions

    ''' <summary>The main window's left, top and width, and whether it is maximized.</summary>
    Public Sub ini_(ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal mx As Boolean)
        Dim border As Integer = 8
        If mx Then border = 0
        Me.Left = left + width - Me.Width - border - 30
        Me.Top = top + 80 - border
    End Sub

    Private Function mainWindow() As DORVANEXBrowser
        For Each f As Form In Application.OpenForms
            If TypeOf f Is DORVANEXBrowser Then Return f
        Next
        Return Nothing
    End Function

    Private Sub butFullView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFullView.Click
        If mainWindow() IsNot Nothing Then mainWindow.FullMarketViewToolStripMenuItem.PerformClick()
    End Sub

    Private Sub butPrevView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPrevView.Click
        If mainWindow() IsNot Nothing Then mainWindow.PrevViewToolStripMenuItem.PerformClick()
    End Sub

    Private Sub butClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClipboard.Click
        If mainWindow() IsNot Nothing Then mainWindow.SaveAsClipboardToolStripMenuItem.PerformClick()
    End Sub

    Private Sub butSaveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSaveImage.Click
        If mainWindow() IsNot Nothing Then mainWindow.SaveAsImageToolStripMenuItem.PerformClick()
    End Sub

End Class
