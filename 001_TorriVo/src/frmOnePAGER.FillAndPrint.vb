' Fills the panel's combo boxes, text boxes and check boxes from a record row (dr) and marks in
' chocolate, with a tooltip, any field where it differs from the row in dr2. It also prints the
' panel as a bitmap, one page per record when a print list is set. setForm queries a record,
' points both rows at it and calls Fill_Form. The PrintPage handler calls setForm once per page,
' advancing IprintAll through dtPrintAll.
Imports System.Windows.Forms.DataVisualization.Charting
Imports BCGbd
Imports BCGbd.BD
Imports QuabeRo
Imports TorriVo.UCBasicProject
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Data
Imports Syncfusion.Windows.Forms
Imports DgvFilterPopup
Imports System.Drawing.Printing

Partial Public Class frmOnePAGER
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Any exception shows a message box and stops the loop, so controls after the failing one keep
    ''' their old values.
    ''' </summary>
    Private Sub Fill_Form()

        Try

            Dim DtV As DataView

            For Each ctl As Object In Panel1.Controls


                If TypeOf ctl Is ComboDORVANEX Then
                    comboBCGa = ctl
                    If comboBCGa.DataSource Is Nothing Then

                    Else
                        comboBCGa.DataSource.Clear()
                    End If
                    ' The filter is set on the shared default view of tabComboDORVANEX, so it is still
                    ' applied after this loop ends.
                    DtV = tabComboDORVANEX.DefaultView.Table.DefaultView
                    DtV.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"
                    If DtV.Count > 0 Then
                        FillComboBox(comboBCGa, DtV.ToTable, False)
                        If comboBCGa.Tag <> "" Then
                            ' A null column selects value 0.
                            comboBCGa.SelectedValue = CStr(Honduras_Var.IIf(IsDBNull(dr.Item(comboBCGa.Tag)), 0, dr.Item(comboBCGa.Tag)))

                        End If

                    End If
                    If NZ(dr.Item(comboBCGa.Tag), 0) <> NZ(dr2.Item(comboBCGa.Tag), 0) Then
                        If IsDBNull(dr2.Item(comboBCGa.Tag)) Then
                            ToolTip1.SetToolTip(comboBCGa, "NULL")
                        Else
                            ' Selects dr2's value only to read its display text for the tooltip;
                            ' the next step restores dr's value.
                            comboBCGa.SelectedValue = CStr(dr2.Item(comboBCGa.Tag))
                            ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        End If
                        comboBCGa.SelectedValue = CStr(Honduras_Var.IIf(IsDBNull(dr.Item(comboBCGa.Tag)), 0, dr.Item(comboBCGa.Tag)))
                        comboBCGa.ForeColor = Drawing.Color.Chocolate
                    End If

                ElseIf TypeOf ctl Is ComboBox Then
                    combo = ctl
                    combo.Items.Clear()
                    combo.Items.AddRange(DLookup_Array(combo.Tag))
                    ' Selects dr2's index first so that combo.Text holds dr2's text for the
                    ' tooltip; the selection from dr is applied last.
                    combo.SelectedIndex = NZ(dr2.Item(combo.Tag), 0)
                    If NZ(dr.Item(combo.Tag), 0) <> NZ(dr2.Item(combo.Tag), 0) Then
                        ToolTip1.SetToolTip(combo, combo.Text)

                        combo.ForeColor = Drawing.Color.Chocolate
                    End If
                    combo.SelectedIndex = NZ(dr.Item(combo.Tag), 0)

                ElseIf TypeOf ctl Is TextBox Then
                    ' A leading "#" marks a numeric column whose name is the tag without the "#".
                    If Microsoft.VisualBasic.Left(ctl.Tag, 1) = "#" Then
                        If ctl.Tag.ToString.ToUpper = "#LATY_NUM" Or ctl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            ' Coordinate columns are shown unformatted, so decimals stay.
                            ctl.Text = NZ(dr.Item(Microsoft.VisualBasic.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0)
                        Else
                            ' Other numbers are rounded and grouped, e.g. 1234567.8 shows as
                            ' "1,234,568" under an en-US culture; a null shows "0", and a
                            ' non-numeric value throws into the Catch.
                            Dim L2 As Double = Double.Parse(NZ(dr.Item(Microsoft.VisualBasic.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0))
                            ctl.Text = L2.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                        End If


                        If NZ(dr.Item(Microsoft.VisualBasic.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) <> NZ(dr2.Item(Microsoft.VisualBasic.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) Then
                            ToolTip1.SetToolTip(ctl, NZ(dr2.Item(Microsoft.VisualBasic.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0))
                            ctl.ForeColor = Drawing.Color.Chocolate
                        End If
                    Else
                        ctl.Text = NZ(dr.Item(ctl.Tag), "")
                        If NZ(dr.Item(ctl.Tag), "") <> NZ(dr2.Item(ctl.Tag), "") Then
                            ToolTip1.SetToolTip(ctl, NZ(dr2.Item(ctl.Tag), ""))
                            ctl.ForeColor = Drawing.Color.Chocolate
                        End If

                    End If

                ElseIf TypeOf ctl Is CheckBox Then
                    myCheckbox = ctl
                    ' Only the value 1 checks the box; null, 0 and any other value leave it
                    ' unchecked.
                    If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = CheckState.Checked
                    Else
                        myCheckbox.CheckState = CheckState.Unchecked
                    End If

                    If NZ(dr.Item(myCheckbox.Tag), 0) <> NZ(dr2.Item(myCheckbox.Tag), 0) Then
                        ToolTip1.SetToolTip(myCheckbox, NZ(dr2.Item(ctl.Tag), ""))
                        myCheckbox.ForeColor = Drawing.Color.Chocolate
                    End If


                End If

            Next

            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' With no print list, the panel prints as it stands on a single page.
        If Not dtPrintAll Is Nothing Then
            ' IprintAll is the index of the next record to print; each page loads that record's
            ' OUTL_ID into the form before drawing.
            If IprintAll < dtPrintAll.Rows.Count Then

                ' When formEmpty is set, setForm skips Fill_Form, so the panel is drawn without
                ' being refilled.
                If formEmpty Then
                    setForm("SELECT 0 as ID from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
                Else
                    setForm("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))

                End If
                IprintAll += 1
            End If
            ' Checked after the increment, so pages are requested until every row has been drawn,
            ' e.g. 3 rows give 3 pages.
            If IprintAll < dtPrintAll.Rows.Count Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False

            End If
        End If
        ' The panel's client area is copied into a bitmap and drawn at a 20-unit offset from the
        ' page's top-left corner.
        Dim bmp As New Bitmap(Panel1.ClientRectangle.Width, Panel1.ClientRectangle.Height)

        Panel1.DrawToBitmap(bmp, Panel1.ClientRectangle)
        e.Graphics.DrawImage(bmp, 20, 20)
        bmp.Dispose()

        Me.BackColor = Color.WhiteSmoke ' GAMBETA


    End Sub
    Sub setForm(query As String)
        ' Only the first row is used; an empty result makes Rows(0) throw, and setForm has no
        ' handler of its own.
        dt = BD.queryDataTable(query)
        ' dt2 refers to the same table as dt, so dr and dr2 both point at its first row.
        dt2 = dt
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)
        If formEmpty Then

        Else
            Fill_Form()

        End If
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click

        Try
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Printing starts only if the user confirms the print dialog.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        With PageSetupDialog1
            ' Seeds the dialog with the document's current settings, so it opens showing them.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With
        Try
            If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
                ' The new settings are kept only on OK; cancelling leaves the previous ones in
                ' place.
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
