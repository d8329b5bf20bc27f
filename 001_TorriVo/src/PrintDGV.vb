Imports System.Drawing.Printing

''' <summary>
''' Prints a grid as it shows on screen: its visible columns in display order, with their header
''' text and the formatted cell values (images, such as brand logos, are drawn), under the title of
''' the grid's form. The columns are scaled down to fit the page width, the page turns landscape
''' when the grid is wider than it is tall, and the rows run on over as many pages as they need.
''' The print preview lets the user print it.
''' </summary>
Public Module PrintDGV

    Public Sub Print_DataGridView(ByVal dgv As DataGridView)
        Dim doc As New PrintDocument
        Dim title As String = If(dgv.FindForm Is Nothing, dgv.Name, dgv.FindForm.Text)
        doc.DocumentName = title
        Dim columns As List(Of DataGridViewColumn) = dgv.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
        Dim gridWidth As Integer = columns.Sum(Function(c) c.Width)
        doc.DefaultPageSettings.Landscape = gridWidth > dgv.Rows.Cast(Of DataGridViewRow).Sum(Function(r) r.Height)

        Dim nextRow As Integer
        AddHandler doc.BeginPrint, Sub(sender As Object, e As PrintEventArgs) nextRow = 0
        AddHandler doc.PrintPage,
            Sub(sender As Object, e As PrintPageEventArgs)
                Dim area As Rectangle = e.MarginBounds
                Dim scale As Single = Math.Min(1.0F, CSng(area.Width) / Math.Max(gridWidth, 1))
                Dim font As New Font(dgv.DefaultCellStyle.Font.FontFamily, dgv.DefaultCellStyle.Font.Size * scale)
                Dim headerFont As New Font(font, FontStyle.Bold)
                Dim lineHeight As Single = font.GetHeight(e.Graphics) + 4
                Dim y As Single = area.Top
                Dim format As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap, .LineAlignment = StringAlignment.Center}

                e.Graphics.DrawString(title, headerFont, Brushes.Black, area.Left, y)
                y += lineHeight * 1.5F
                Dim x As Single = area.Left
                For Each col In columns
                    Dim cell As New RectangleF(x, y, col.Width * scale, lineHeight)
                    e.Graphics.FillRectangle(Brushes.LightGray, cell)
                    e.Graphics.DrawRectangle(Pens.Black, cell.X, cell.Y, cell.Width, cell.Height)
                    e.Graphics.DrawString(col.HeaderText, headerFont, Brushes.Black, cell, format)
                    x += cell.Width
                Next
                y += lineHeight

                While nextRow < dgv.Rows.Count AndAlso y + lineHeight <= area.Bottom
                    Dim row As DataGridViewRow = dgv.Rows(nextRow)
                    If Not row.IsNewRow Then
                        x = area.Left
                        For Each col In columns
                            Dim cell As New RectangleF(x, y, col.Width * scale, lineHeight)
                            e.Graphics.DrawRectangle(Pens.Gray, cell.X, cell.Y, cell.Width, cell.Height)
                            Dim value As Object = row.Cells(col.Index).FormattedValue
                            If TypeOf value Is Image Then
                                Dim img As Image = CType(value, Image)
                                Dim side As Single = Math.Min(cell.Height - 2, img.Height)
                                e.Graphics.DrawImage(img, cell.X + 1, cell.Y + 1, side * img.Width / Math.Max(img.Height, 1), side)
                            ElseIf value IsNot Nothing Then
                                Using brush As New SolidBrush(If(row.Cells(col.Index).Style.ForeColor.IsEmpty, Color.Black, row.Cells(col.Index).Style.ForeColor))
                                    e.Graphics.DrawString(value.ToString, font, brush, cell, format)
                                End Using
                            End If
                            x += cell.Width
                        Next
                        y += lineHeight
                    End If
                    nextRow += 1
                End While
                e.HasMorePages = nextRow < dgv.Rows.Count
                font.Dispose()
                headerFont.Dispose()
            End Sub

        Using preview As New PrintPreviewDialog
            preview.Document = doc
            preview.WindowState = FormWindowState.Maximized
            preview.ShowDialog()
        End Using
        doc.Dispose()
    End Sub
End Module
