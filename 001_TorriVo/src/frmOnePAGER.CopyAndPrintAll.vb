' Copies an image of Panel1 to the clipboard and starts printing every OUTL record. Print All sets
' IprintAll, formEmpty and dtPrintAll before calling Print, and closing the form clears
' IS_THIS_A_TACTIC.
Imports System.Data.OleDb
Imports BCGbd

Partial Public Class frmOnePAGER
    Inherits System.Windows.Forms.Form

    Private Sub OnePAGER_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        IS_THIS_A_TACTIC = False
    End Sub

    Private Sub CopyClipboardToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopyClipboardToolStripMenuItem.Click

        Dim size As Size = Panel1.Size
        Dim Szwidth As Integer = size.Width
        Dim Szheight As Integer = size.Height

        Dim Bitmap1 As Bitmap = New Bitmap(Szwidth, Szheight)
        Dim x As Integer = 0
        Dim y As Integer = 100
        ' Renders the panel into a bitmap the size of Panel1.
        Panel1.DrawToBitmap(Bitmap1, Panel1.ClientRectangle)
        ' Passing True keeps the image on the clipboard after the program exits.
        Clipboard.SetDataObject(Bitmap1, True)
        Bitmap1.Dispose()

    End Sub

    'Impresion de One pagers
    Private Sub PrintAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAllToolStripMenuItem.Click

        formEmpty = False    'set disabled

        IprintAll = 0

        ' The ids are loaded in ascending order before the dialog opens, so they are loaded even
        ' if the user cancels.
        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL order by outl_id")

        Dim DialogoReturned = PrintDialog1.ShowDialog()

        ' Printing starts only on OK; on cancel, the counter and table stay set.
        If DialogoReturned = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub

End Class
