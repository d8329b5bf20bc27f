' Formats the tactic results grid and handles two small form actions. One CellFormatting handler
' swaps the text Brand column for a LOGOBRAND column and fills it with 16x16 thumbnails read from
' bitmap files. A second handler on the same event colours columns 8 to 12 red or blue against the
' column to their left and adds a tooltip with the difference. Both handlers run for every
' formatted cell, so visibility and styles are set again and again. A one-shot timer loads a
' tactic by id and sizes the form to its rows, and a button applies a chosen font to the grid.
Imports QuabeRo

Partial Public Class frmViewTactic
    Inherits frmParent

    ''' <summary>
    ''' Runs for every cell the grid formats, so the visibility swaps below repeat often but reach
    ''' the same state each time; any exception is caught and the cell is left as the grid would
    ''' draw it.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        Try
            If ShowLogo.Checked = True Then
                ' Both columns must exist before indexes are read, since a missing name yields
                ' Nothing and the Index calls below would fail.
                If DataGridView1.Columns.Item("LOGOBRAND") Is Nothing Then Exit Sub
                If DataGridView1.Columns.Item("Brand") Is Nothing Then Exit Sub
                If e.ColumnIndex = DataGridView1.Columns.Item("Brand").Index Then
                    DataGridView1.Columns.Item("Brand").Visible = False
                    DataGridView1.Columns.Item("LOGOBRAND").Visible = True
                End If
                If e.ColumnIndex = DataGridView1.Columns.Item("LOGOBRAND").Index Then
                    ' Column-count guard: with rbVols_Vars checked and 23 or fewer columns, or
                    ' rbShares checked and 15 or fewer, the logo cell is left untouched.
                    If (rbVols_Vars.Checked And (DataGridView1.ColumnCount <= 23)) Or (rbShares.Checked And (DataGridView1.ColumnCount <= 15)) Then Exit Sub
                    DataGridView1.Columns.Item("Brand").Visible = False
                    DataGridView1.Columns.Item("LOGOBRAND").Visible = True
                    ' Marks e.Value as final, so the grid shows the image set below instead of
                    ' converting the cell value itself.
                    e.FormattingApplied = True

                    ' A "MARKET" row gets only a tooltip and no image.
                    If DataGridView1.Rows(e.RowIndex).Cells("Brand").Value = "MARKET" Then
                        DataGridView1.Rows(e.RowIndex).Cells("LOGOBRAND").ToolTipText = "MARKET"
                    Else
                        ' The file name is the row's Brand text plus ".BMP" inside Logos_Dir, so
                        ' brand ABC looks for Logos_Dir & "ABC.BMP".
                        If IO.File.Exists(Logos_Dir & DataGridView1.Rows(e.RowIndex).Cells("Brand").Value & ".BMP") Then
                            ' The Using block disposes the full-size bitmap once the thumbnail is
                            ' taken, which frees the file handle; only the 16x16 thumbnail is kept
                            ' in myBmp.
                            Using srcImg As Image = Bitmap.FromFile(Logos_Dir & DataGridView1.Rows(e.RowIndex).Cells("Brand").Value & ".BMP")
                                myBmp = srcImg.GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                            End Using
                            e.Value = myBmp
                        Else ' WHEN NO HAVE LOGO
                            ' Brands with no logo file get a fallback: CVS.BMP when Model is one
                            ' of these three values, otherwise INDEPENDIENTE.BMP.
                            If Model = "JPCST" Or Model = "HOCST" Or Model = "CLSUPER" Then
                                Using srcImg As Image = Bitmap.FromFile(Logos_Dir & "CVS.BMP")
                                    myBmp = srcImg.GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                                End Using
                            Else
                                Using srcImg As Image = Bitmap.FromFile(Logos_Dir & "INDEPENDIENTE.BMP")
                                    myBmp = srcImg.GetThumbnailImage(16, 16, CallBack, IntPtr.Zero)
                                End Using
                            End If
                            e.Value = myBmp
                        End If
                    End If

                End If
            Else
                ' With logos off, the same column-count guard applies before the text Brand column
                ' is shown again and the logo column hidden.
                If (rbVols_Vars.Checked And (DataGridView1.ColumnCount <= 23)) Or (rbShares.Checked And (DataGridView1.ColumnCount <= 15)) Then Exit Sub
                DataGridView1.Columns.Item("Brand").Visible = True
                DataGridView1.Columns.Item("LOGOBRAND").Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Second handler on the same event; it only colours cells while rbVols_Vars is checked, and
    ''' leaves other modes unchanged.
    ''' </summary>
    Sub dataGridView1_CellFormatting1(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        If rbVols_Vars.Checked Then

            ' Columns 8 to 12 are each compared with the column just to their left (index minus
            ' one).
            Select Case e.ColumnIndex
                Case 8
                    ' Example: column 8 holds 120 and column 7 holds 150, so the cell turns red
                    ' and the tooltip reads "Fac Below Avg-> : -30"; equal values take the blue
                    ' branch, and a zero difference formats as an empty string under "###,###".
                    If NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) < NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0) Then
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Red
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "Fac Below Avg-> : " & Format(NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    Else
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Blue
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "Fac Above Avg-> : " & Format(NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    End If
                Case 9
                    ' Same comparison for column 9 against column 8, with brand-contribution
                    ' wording.
                    If NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) < NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0) Then
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Red
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "Neg. Brand Contr. -> : " & Format(NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    Else
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Blue
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "Positive Brand Contr. -> : " & Format(NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    End If
                Case 10
                    ' For column 10 a value below column 9 is red but labelled "Prices Above Avg",
                    ' and a higher value is blue with "Prices Below Avg".
                    If NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) < NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0) Then
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Red
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "Prices Above Avg->: " & Format(NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    Else
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Blue
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "Prices Below Avg->: " & Format(NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    End If
                Case 11
                    ' Column 11 against column 10; both branches use the same label, and the blue
                    ' one adds a "+".
                    If NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) < NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0) Then
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Red
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "(Merch & Area S.)=Neg Contribution-> : " & Format(NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    Else
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Blue
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "(Merch & Area S.)=Neg Contribution-> +: " & Format(NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    End If
                Case 12
                    ' Column 12 against column 11, labelled as operations below or above average.
                    If NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) < NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0) Then
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Red
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "Oper. below Avg-> : " & Format(NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    Else
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Blue
                        DataGridView1.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "Oper. above Avg-> +: " & Format(NZ(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value, 0) - NZ(DataGridView1.Item(e.ColumnIndex - 1, e.RowIndex).Value, 0), "###,###")
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' One-shot tick: the timer is switched off at the end whether or not a tactic id was set.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Me.loadTacticID > 0 Then
            Populate_Simulacion(Me.loadTacticID, 1)
            ' The combo's selected value is set as the id's string form.
            cboTactic.SelectedValue = CStr(Me.loadTacticID)
            ' Form height follows the row count, capped at 35 rows: 10 rows of 22 px with a 40 px
            ' header give 220 + 40 + 98 = 358, while 40 rows give 85 + 40 + 35 × 22 = 895.
            Me.Height = Honduras_Var.IIf(DataGridView1.RowCount > 35, 85 + DataGridView1.ColumnHeadersHeight + (35 * (DataGridView1.RowTemplate.Height)), (DataGridView1.RowCount * DataGridView1.RowTemplate.Height + DataGridView1.ColumnHeadersHeight + 98))
            With Me.DataGridView1
                ' Commits any pending cell edit before the grid and its parent are redrawn.
                .EndEdit()
                .Refresh()
                .Parent.Refresh()
            End With
        End If
        Timer1.Enabled = False
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Starts the dialog from the grid's current cell font.
        FontDialog1.Font = DataGridView1.DefaultCellStyle.Font
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DataGridView1.DefaultCellStyle.Font = FontDialog1.Font
            DataGridView1.ColumnHeadersDefaultCellStyle.Font = FontDialog1.Font
            ' Column headers take a bold version of the chosen font, while body cells keep the
            ' plain font.
            DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font(FontDialog1.Font, FontStyle.Bold)
        End If
    End Sub

End Class
