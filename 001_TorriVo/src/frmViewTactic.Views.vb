' Handles column-header clicks on the tactic grid. A click on the Select header flips every row's
' selection and mirrors it to the map's marker animation through scripts run in webBrowser. Every
' header click then restyles the grid for whichever of the three views (rbVols_Vars, rbShares,
' rbNEB) is checked. Styling is chosen from cell values: the sign of a cell, or a comparison with
' a neighbouring column or a reference row, picks red, blue or black, and changes in column 0
' between rows pick row back colors. The flagAnimation field is held False while the selection is
' rewritten and set True only when that pass finishes, and two CheckedChanged handlers show or
' hide chbSelect and chbAllNEB to match the chosen view.
Imports System.Windows
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports Ionic.Zip
Imports Microsoft.Office.Interop.Excel
Imports TorriVo.General
Imports TorriVo.Utilities2

Partial Public Class frmViewTactic
    Inherits TorriVo.frmParent

    ''' <summary>
    ''' Runs on a click on any header, not just Select, so the styling pass below is reapplied after
    ''' every header click and depends only on which radio button is checked. Any exception, such as
    ''' a missing column name or an index past the last column, ends the whole pass and is shown in
    ''' a warning box.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        Try

            ' Selection is flipped as a block, decided by row 0 alone: if row 0 is checked every
            ' row is cleared, otherwise every row is checked, whatever the other rows held before.
            If DataGridView1.Columns(e.ColumnIndex).Name = "Select" Then 'All stores
                ' flagAnimation stays False while the Select values are rewritten below and goes
                ' back to True only after the whole toggle completes; an exception leaves it
                ' False.
                flagAnimation = False

                ' Stepping CurrentCell across the Select cells, stopping one short of the last
                ' row, moves the grid's focus across them, and moving focus off a cell ends any
                ' edit in progress, so a pending check box change is committed before row 0 is
                ' read.
                For i As Integer = 0 To DataGridView1.RowCount - 2
                    DataGridView1.CurrentCell = DataGridView1.Rows(i).Cells("Select")
                Next

                ' For a column header click RowIndex is -1, so this branch sets the first row's
                ' Store cell. With no rows, Rows(0) throws, the Catch reports it, and
                ' flagAnimation stays False.
                If e.RowIndex = -1 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Store")
                Else
                    DataGridView1.CurrentCell = DataGridView1.Rows(e.RowIndex).Cells("Store")
                End If

                ' Both True and 1 count as checked, because the loops below store 1 and 0 rather
                ' than Booleans. Example: rows holding 1, 0, 1 are all set to 0, while rows
                ' holding 0, 1, 1 are all set to 1.
                If DataGridView1.Rows(0).Cells("Select").Value = True Or DataGridView1.Rows(0).Cells("Select").Value = 1 Then
                    For i As Integer = 0 To DataGridView1.RowCount - 1
                        ' The script call sits inside the loop, so it is invoked once for each row
                        ' and is given no store argument.
                        DataGridView1.Rows(i).Cells("Select").Value = 0
                        'animation markers
                        webBrowser.Document.InvokeScript("disableMarkerAnimation")
                    Next
                Else
                    For i As Integer = 0 To DataGridView1.RowCount - 1
                        DataGridView1.Rows(i).Cells("Select").Value = 1
                        ' arguments(2) declares three slots and only the first two are filled, so
                        ' the third reaches the script as Nothing; the script gets the row's STORE
                        ' value and True once per row.
                        Dim arguments(2) As Object 'Define your parameters here:
                        arguments(0) = DataGridView1.Rows(i).Cells("STORE").Value
                        arguments(1) = True
                        webBrowser.Document.InvokeScript("SetMarkerAnimation", arguments)

                    Next
                End If

                flagAnimation = True
            End If

            ' Only one view branch runs, tested in the order rbVols_Vars, rbShares, rbNEB; with
            ' none checked no styling is applied.
            If rbVols_Vars.Checked Then

                With DataGridView1

                    'color lineas
                    For index As Integer = 0 To .Rows.Count - 1
                        ' Row 0 always takes default_color; a later row takes default_color when
                        ' its column 0 value equals the row above, and a fresh Change_Color()
                        ' result only where column 0 changes. Example: column 0 values A, A, B, B
                        ' give default, default, Change_Color(), default, so only the first row of
                        ' each new group is marked.
                        If index = 0 Then
                            .Rows(index).DefaultCellStyle.BackColor = default_color
                        ElseIf DataGridView1(0, index).Value = DataGridView1(0, index - 1).Value Then
                            .Rows(index).DefaultCellStyle.BackColor = default_color
                        Else
                            .Rows(index).DefaultCellStyle.BackColor = Change_Color()
                        End If
                    Next

                    'formato a las columnas
                    Dim div As Integer

                    ' Columns 8 to 11 are each compared, row by row, with the column just to their
                    ' left, NZ supplying 0 for a missing value: lower shows red, higher blue,
                    ' equal black. Column 8 is therefore measured against column 7.
                    For div = 8 To 11
                        ' Each compared column gets a fixed width of 60 before its cells are
                        ' colored.
                        .Columns(div).Width = 60

                        For row_v = 0 To .RowCount - 1 ' columnas porcentuales y checkbox
                            If NZ(.Item(div, row_v).Value, 0) < NZ(.Item(div - 1, row_v).Value, 0) Then ' RED
                                .Item(div, row_v).Style.ForeColor = Color.Red
                                ' The tooltip text is the difference from the left-hand column.
                                ' Example: column 9 holding 50 beside 70 in column 8 turns red
                                ' with the tooltip "High Prices-> : -20".
                                Select Case div 'tooltips
                                    Case 7
                                        ' ToolTip1.ForeColor is a single setting for the whole
                                        ' ToolTip, so each assignment overwrites the previous one;
                                        ' after the loops it holds the color from the last cell
                                        ' that entered one of these Select Case blocks.
                                        ToolTip1.ForeColor = Color.Red
                                        DataGridView1(div, row_v).ToolTipText = "Fac below Avg-> : " & NZ(.Item(div, row_v).Value, 0) - NZ(.Item(div - 1, row_v).Value, 0)
                                    Case 8
                                        ToolTip1.ForeColor = Color.Red
                                        DataGridView1(div, row_v).ToolTipText = "Brand below Avg-> : " & NZ(.Item(div, row_v).Value, 0) - NZ(.Item(div - 1, row_v).Value, 0)
                                    Case 9
                                        ToolTip1.ForeColor = Color.Red
                                        DataGridView1(div, row_v).ToolTipText = "High Prices-> : " & NZ(.Item(div, row_v).Value, 0) - NZ(.Item(div - 1, row_v).Value, 0)
                                    Case 10
                                        DataGridView1(div, row_v).ToolTipText = "(Merch & Area S.) Neg Contribution-> : " & NZ(.Item(div, row_v).Value, 0) - NZ(.Item(div - 1, row_v).Value, 0)
                                        ToolTip1.ForeColor = Color.Red
                                    Case 11
                                        DataGridView1(div, row_v).ToolTipText = "Bad operations Avg-> : " & NZ(.Item(div, row_v).Value, 0) - NZ(.Item(div - 1, row_v).Value, 0)
                                        ToolTip1.ForeColor = Color.Red
                                    Case Else
                                        DataGridView1(div, row_v).ToolTipText = ""
                                        ToolTip1.ForeColor = Color.WhiteSmoke

                                End Select

                            ElseIf NZ(.Item(div, row_v).Value, 0) > NZ(.Item(div - 1, row_v).Value, 0) Then 'BLUE
                                .Item(div, row_v).Style.ForeColor = Color.Blue

                                Select Case div
                                    Case 7
                                        DataGridView1(div, row_v).ToolTipText = "Fac above Avg-> +: " & NZ(.Item(div, row_v).Value, 0) - NZ(.Item(div - 1, row_v).Value, 0)
                                        ToolTip1.ForeColor = Color.Blue

                                    Case 8
                                        DataGridView1(div, row_v).ToolTipText = "Brand above Avg-> +: " & NZ(.Item(div, row_v).Value, 0) - NZ(.Item(div - 1, row_v).Value, 0)
                                        ToolTip1.ForeColor = Color.Blue

                                    Case 9
                                        DataGridView1(div, row_v).ToolTipText = "Low Prices-> +: " & NZ(.Item(div, row_v).Value, 0) - NZ(.Item(div - 1, row_v).Value, 0)
                                        ToolTip1.ForeColor = Color.Blue

                                    Case 10
                                        DataGridView1(div, row_v).ToolTipText = "(Merch & Area S.) Neg Contribution-> +: " & NZ(.Item(div, row_v).Value, 0) - NZ(.Item(div - 1, row_v).Value, 0)
                                        ToolTip1.ForeColor = Color.Blue

                                    Case 11
                                        DataGridView1(div, row_v).ToolTipText = "Good operations-> +: " & NZ(.Item(div, row_v).Value, 0) - NZ(.Item(div - 1, row_v).Value, 0)
                                        ToolTip1.ForeColor = Color.Blue

                                    Case Else
                                        DataGridView1(div, row_v).ToolTipText = ""
                                        ToolTip1.ForeColor = Color.WhiteSmoke

                                End Select
                            Else
                                ' Equal values only reset the fore color; the cell's tooltip text
                                ' is left as it was.
                                .Item(div, row_v).Style.ForeColor = Color.Black
                            End If
                        Next
                    Next

                    'Otros Headers Format
                    Dim col_idx As Integer
                    ' Column 12 is colored by its own sign instead of a neighbour: negative is
                    ' red, zero or positive is black, over every row including the last.
                    col_idx = 12
                    ' Red numbers: Variation   
                    For vari = 0 To .RowCount - 1 'columnas negativas
                        If NZ(.Item(col_idx, vari).Value, 0) < 0 Then ' RED
                            .Item(col_idx, vari).Style.ForeColor = Color.Red
                        Else
                            .Item(col_idx, vari).Style.ForeColor = Color.Black
                        End If
                    Next

                    ' The header BackColor and ForeColor settings below only show once
                    ' EnableHeadersVisualStyles is False, because otherwise the system theme draws
                    ' the headers.
                    .EnableHeadersVisualStyles = False
                    .Columns(7).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    ' The format "#,###" groups thousands and prints nothing for a zero value, so
                    ' zeros show as blank cells in these columns.
                    .Columns(7).DefaultCellStyle.Format = "#,###"

                    .Columns(8).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(8).DefaultCellStyle.Format = "#,###"

                    .Columns(9).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(9).DefaultCellStyle.Format = "#,###"

                    .Columns(10).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(10).DefaultCellStyle.Format = "#,###"
                    .Columns(10).ToolTipText = "PRICE Volume"

                    .Columns(11).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(11).DefaultCellStyle.Format = "#,###"
                    .Columns(11).ToolTipText = "Oper Volume"

                    .Columns(12).HeaderCell.Style.BackColor = Color.Black
                    .Columns(12).HeaderCell.Style.ForeColor = Color.White
                    .Columns(12).DefaultCellStyle.Format = "#,###"
                    .Columns(12).ToolTipText = "Actual Volume"

                    .Columns(13).DefaultCellStyle.Format = "#,###"

                    ' Columns 15 to 23 get header colors and tooltips; of these, only column 19
                    ' gets a number format, two decimals.
                    .Columns(15).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(15).ToolTipText = "Demand or Residential Suppor"

                    .Columns(16).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(16).ToolTipText = "TRAFFIC"

                    .Columns(17).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(17).ToolTipText = "FACILITIES"

                    .Columns(18).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(18).ToolTipText = "BRAND PRESENCE"

                    .Columns(19).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(19).ToolTipText = "BRAND CONCEPT"
                    .Columns(19).DefaultCellStyle.Format = "0.00"

                    .Columns(20).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(20).ToolTipText = "PRICE"

                    .Columns(21).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(21).ToolTipText = "MERCHANDISING PRACTICES"

                    .Columns(22).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(22).ToolTipText = "AREA SCORE"

                    .Columns(23).HeaderCell.Style.BackColor = Color.Black
                    .Columns(23).HeaderCell.Style.ForeColor = Color.White
                    .Columns(23).ToolTipText = "OPERATIONS or INTANGIBLES"


                    ' Looked up by name, so a grid without an ABS_Delta column throws here and the
                    ' Catch ends the pass before the headers are translated.
                    .Columns("ABS_Delta").Visible = False

                    'Columnas segun el Header Treaduction
                    For iii As Integer = 0 To .ColumnCount - 1
                        ' The translation is fed the column Name, which this code never changes,
                        ' so clicking headers again gives the same HeaderText instead of
                        ' translating an already translated caption.
                        .Columns(iii).HeaderText = Translated_Str(.Columns(iii).Name)
                    Next iii

                    ' EndEdit commits any cell still in edit mode before the grid and its parent
                    ' are repainted with the new styles.
                    .EndEdit()
                    .Refresh()
                    .Parent.Refresh()

                End With

            ElseIf rbShares.Checked Then

                With DataGridView1

                    'format estado
                    For col_idx As Integer = 1 To .ColumnCount - 1
                        ' Starting at 1 skips column 0, which keeps its own format. Share and
                        ' efficiency columns (OS, ME, MS and their Diff forms) get two decimals,
                        ' every other column whole numbers with group separators, and all are
                        ' centred.
                        If .Columns(col_idx).Name = "OS Diff" Or .Columns(col_idx).Name = "OS" Or .Columns(col_idx).Name = "ME" Then
                            .Columns(col_idx).DefaultCellStyle.Format = "f2"
                            .Columns(col_idx).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ElseIf .Columns(col_idx).Name = "MS" Or .Columns(col_idx).Name = "MS Diff" Or .Columns(col_idx).Name = "ME Diff" Then
                            .Columns(col_idx).DefaultCellStyle.Format = "f2"
                            .Columns(col_idx).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Else
                            .Columns(col_idx).DefaultCellStyle.Format = "N0"
                            .Columns(col_idx).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End If

                        ' Names must match exactly, spaces included. These difference columns are
                        ' colored by sign: negative red, positive blue, zero black.
                        If .Columns(col_idx).Name = "OS Diff" Or .Columns(col_idx).Name = "Tot Vol Diff" Or .Columns(col_idx).Name = "Vol Diff" Or .Columns(col_idx).Name = "MS Diff" Or .Columns(col_idx).Name = "ME Diff" Then
                            ' Rows.Count - 2 stops before the last row, which this view uses as
                            ' the reference row for Avg Vol and leaves uncolored.
                            For vari = 0 To DataGridView1.Rows.Count - 2  'columnas negativas
                                If NZ(.Item(col_idx, vari).Value, 0) < 0 Then ' RED
                                    .Item(col_idx, vari).Style.ForeColor = Color.Red
                                ElseIf NZ(.Item(col_idx, vari).Value, 0) > 0 Then 'BLUE
                                    .Item(col_idx, vari).Style.ForeColor = Color.Blue
                                Else
                                    .Item(col_idx, vari).Style.ForeColor = Color.Black
                                End If
                            Next
                        End If

                        If .Columns(col_idx).Name = "ME" Then
                            For vari = 0 To DataGridView1.Rows.Count - 2  'columnas negativas
                                ' ME is judged against 1 rather than 0: 0.85 shows red, 1.20 blue,
                                ' exactly 1 black.
                                If NZ(.Item(col_idx, vari).Value, 0) < 1 Then ' RED
                                    .Item(col_idx, vari).Style.ForeColor = Color.Red
                                ElseIf NZ(.Item(col_idx, vari).Value, 0) > 1 Then 'BLUE
                                    .Item(col_idx, vari).Style.ForeColor = Color.Blue
                                Else
                                    .Item(col_idx, vari).Style.ForeColor = Color.Black
                                End If
                            Next
                        End If

                        If .Columns(col_idx).Name = "Avg Vol" Then
                            For vari = 0 To DataGridView1.Rows.Count - 2  'columnas negativas
                                ' Each Avg Vol cell is compared with the last row's Avg Vol.
                                ' Example: with 1,000 in the last row, a row at 900 turns red and
                                ' one at 1,100 blue.
                                If NZ(.Item(col_idx, vari).Value, 0) < NZ(.Item(col_idx, DataGridView1.Rows.Count - 1).Value, 0) Then ' RED
                                    .Item(col_idx, vari).Style.ForeColor = Color.Red
                                ElseIf NZ(.Item(col_idx, vari).Value, 0) > NZ(.Item(col_idx, DataGridView1.Rows.Count - 1).Value, 0) Then 'BLUE
                                    .Item(col_idx, vari).Style.ForeColor = Color.Blue
                                Else
                                    .Item(col_idx, vari).Style.ForeColor = Color.Black
                                End If
                            Next
                        End If


                    Next


                    'color lineas
                    For vari = 0 To .Rows.Count - 1
                        ' The same grouping colors as the volumes view, applied after the column
                        ' styling; back colors are set per row while fore colors stay per cell, so
                        ' the two do not overwrite each other.
                        If vari = 0 Then
                            .Rows(vari).DefaultCellStyle.BackColor = default_color
                        ElseIf DataGridView1(0, vari).Value = DataGridView1(0, vari - 1).Value Then
                            .Rows(vari).DefaultCellStyle.BackColor = default_color
                        Else
                            .Rows(vari).DefaultCellStyle.BackColor = Change_Color()
                        End If
                    Next
                End With


            ElseIf rbNEB.Checked Then

                ' This view sets no row back colors, so rows keep whatever back colors they
                ' already had.
                With DataGridView1

                    'format estado
                    For col_idx As Integer = 1 To .ColumnCount - 1
                        ' Before, after and difference forms of OS, ME and MS get two decimals,
                        ' every other column whole numbers, all centred. The volume difference
                        ' column is named "Diff Vol" here rather than "Vol Diff", so each branch
                        ' colors only the name its own grid uses.
                        If .Columns(col_idx).Name = "OS Diff" Or .Columns(col_idx).Name = "OS Bef" Or .Columns(col_idx).Name = "OS Aft" _
                        Or .Columns(col_idx).Name = "ME Bef" Or .Columns(col_idx).Name = "ME Aft" Or .Columns(col_idx).Name = "ME Diff" _
                        Or .Columns(col_idx).Name = "MS Aft" Or .Columns(col_idx).Name = "MS Bef" Or .Columns(col_idx).Name = "MS Diff" Then
                            .Columns(col_idx).DefaultCellStyle.Format = "f2"
                            .Columns(col_idx).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Else
                            .Columns(col_idx).DefaultCellStyle.Format = "N0"
                            .Columns(col_idx).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End If

                        If .Columns(col_idx).Name = "OS Diff" Or .Columns(col_idx).Name = "Tot Vol Diff" Or .Columns(col_idx).Name = "Diff Vol" _
                        Or .Columns(col_idx).Name = "MS Diff" Or .Columns(col_idx).Name = "ME Diff" Then
                            For vari = 0 To DataGridView1.Rows.Count - 2  'columnas negativas
                                If NZ(.Item(col_idx, vari).Value, 0) < 0 Then ' RED
                                    .Item(col_idx, vari).Style.ForeColor = Color.Red
                                ElseIf NZ(.Item(col_idx, vari).Value, 0) > 0 Then 'BLUE
                                    .Item(col_idx, vari).Style.ForeColor = Color.Blue
                                Else
                                    .Item(col_idx, vari).Style.ForeColor = Color.Black
                                End If
                            Next
                        End If

                        ' The ME and Avg Vol rules match the shares view, including the last row
                        ' as the Avg Vol reference and its exclusion from coloring.
                        If .Columns(col_idx).Name = "ME" Then
                            For vari = 0 To DataGridView1.Rows.Count - 2  'columnas negativas
                                If NZ(.Item(col_idx, vari).Value, 0) < 1 Then ' RED
                                    .Item(col_idx, vari).Style.ForeColor = Color.Red
                                ElseIf NZ(.Item(col_idx, vari).Value, 0) > 1 Then 'BLUE
                                    .Item(col_idx, vari).Style.ForeColor = Color.Blue
                                Else
                                    .Item(col_idx, vari).Style.ForeColor = Color.Black
                                End If
                            Next
                        End If

                        If .Columns(col_idx).Name = "Avg Vol" Then
                            For vari = 0 To DataGridView1.Rows.Count - 2  'columnas negativas
                                If NZ(.Item(col_idx, vari).Value, 0) < NZ(.Item(col_idx, DataGridView1.Rows.Count - 1).Value, 0) Then ' RED
                                    .Item(col_idx, vari).Style.ForeColor = Color.Red
                                ElseIf NZ(.Item(col_idx, vari).Value, 0) > NZ(.Item(col_idx, DataGridView1.Rows.Count - 1).Value, 0) Then 'BLUE
                                    .Item(col_idx, vari).Style.ForeColor = Color.Blue
                                Else
                                    .Item(col_idx, vari).Style.ForeColor = Color.Black
                                End If
                            Next
                        End If
                    Next

                End With

            End If


        Catch ex As Exception
            ' The form's caption, Me.Text, titles the warning box, which carries only the
            ' exception message.
            System.Windows.Forms.MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when rbShares becomes checked and when it is cleared, so chbSelect
    ''' reappears as soon as another view is chosen.
    ''' </summary>
    Private Sub Shares_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbShares.CheckedChanged
        If rbShares.Checked Then
            chbSelect.Visible = False
        Else
            chbSelect.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' chbAllNEB is shown only in the NEB view. Both this handler and the one above write
    ''' chbSelect.Visible, so when a single switch fires both, whichever handler runs last decides
    ''' its state.
    ''' </summary>
    Private Sub rbNEB_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbNEB.CheckedChanged
        If rbNEB.Checked Then
            chbSelect.Visible = False
            chbAllNEB.Visible = True
        Else
            chbSelect.Visible = True
            chbAllNEB.Visible = False
        End If
    End Sub

End Class
