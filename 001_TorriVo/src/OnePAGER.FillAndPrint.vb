' Fills the controls of Panel1 from values read from dr and dr2, and lets the panel be printed,
' previewed or copied as an image. Fill_Form takes each control's Tag as a column name and shows
' the value from dr. Where dr2 holds a different value, it colours the control Chocolate and puts
' dr2's value in the control's tooltip. The print handler and the clipboard copy both render
' Panel1 through DrawToBitmap. The page setup dialog changes the PrintDocument1 settings that
' printing uses.
Partial Public Class OnePAGER
    Inherits System.Windows.Forms.Form

    Private Sub Fill_Form()
        Try
            ' An exception in any branch ends the loop, so controls after the failing one keep
            ' their old contents and only the message box reports it.
            For Each ctl As Object In Panel1.Controls

                ' ElseIf picks the first test that matches, so a control matching more than one
                ' type is handled only by the earliest branch.
                If TypeOf (ctl) Is ComboDORVANEX Then
                    Me.comboBCGa = ctl
                    If Me.comboBCGa.DataSource Is Nothing Then
                    Else
                        Me.comboBCGa.DataSource.Clear()
                    End If

                    ' DefaultView.Table.DefaultView leads back to the table's own default view, so
                    ' the RowFilter set here stays on tabComboDORVANEX after the loop and each
                    ' ComboDORVANEX overwrites the previous one's filter.
                    Dim dvComboDORVANEX As DataView = Me.tabComboDORVANEX.DefaultView.Table.DefaultView
                    dvComboDORVANEX.RowFilter = "[LK_GRP_NAME] = '" & Me.comboBCGa.LookUp & "'"

                    If dvComboDORVANEX.Count > 0 Then
                        ' ToTable copies only the rows the filter kept, those whose LK_GRP_NAME
                        ' equals this combo's LookUp.
                        Utilitarios.FillComboBox(Me.comboBCGa, dvComboDORVANEX.ToTable, False, "")
                        If Me.comboBCGa.Tag <> "" Then
                            Me.comboBCGa.SelectedValue = IIf(IsDBNull(dr(Me.comboBCGa.Tag)), 0, dr(Me.comboBCGa.Tag))
                        End If
                    End If

                    ' When the values differ, the combo is briefly set to dr2's value so its
                    ' display text can be taken for the tooltip, then set back to dr's value; a
                    ' null in dr2 shows NULL instead.
                    If Utilitarios.NZ(dr(Me.comboBCGa.Tag), 0) <> Utilitarios.NZ(dr2(Me.comboBCGa.Tag), 0) Then
                        If IsDBNull(dr2(Me.comboBCGa.Tag)) Then
                            Me.ToolTip1.SetToolTip(Me.comboBCGa, "NULL")
                        Else
                            Me.comboBCGa.SelectedValue = dr2(Me.comboBCGa.Tag)
                            Me.ToolTip1.SetToolTip(Me.comboBCGa, Me.comboBCGa.Text)
                        End If

                        If Not IsDBNull(dr2(Me.comboBCGa.Tag)) Then Me.ToolTip1.SetToolTip(Me.comboBCGa, Me.comboBCGa.Text)

                        Me.comboBCGa.SelectedValue = IIf(IsDBNull(dr(Me.comboBCGa.Tag)), 0, dr(Me.comboBCGa.Tag))
                        Me.comboBCGa.ForeColor = Color.Chocolate
                    End If


                ElseIf TypeOf (ctl) Is ComboBox Then

                    Me.combo = ctl
                    Me.combo.Items.Clear()
                    Me.combo.Items.AddRange(Utilitarios.DLookup_Array(Me.combo.Tag))

                    ' The stored values are list positions. SelectedIndex is first set from dr2 so
                    ' Text yields that item for the tooltip, then reset from dr below. For dr 2
                    ' and dr2 0, the combo shows item 2, the tooltip shows item 0 and the text
                    ' turns Chocolate.
                    Me.combo.SelectedIndex = Utilitarios.NZ(dr2(Me.combo.Tag), 0)
                    If Utilitarios.NZ(dr(Me.combo.Tag), 0) <> Utilitarios.NZ(dr2(Me.combo.Tag), 0) Then

                        Me.ToolTip1.SetToolTip(Me.combo, Me.combo.Text)

                        Me.combo.ForeColor = Color.Chocolate
                    End If

                    Me.combo.SelectedIndex = Utilitarios.NZ(dr(Me.combo.Tag), 0)


                ElseIf TypeOf (ctl) Is TextBox Then
                    ' A Tag starting with # names a numeric column after the mark, so #QTY reads
                    ' column QTY and a null becomes 0; other Tags are read as text, with null
                    ' shown as an empty string.
                    If Microsoft.VisualBasic.Left(ctl.Tag, 1) = "#" Then ' numero 
                        ctl.Text = Utilitarios.NZ(dr(Microsoft.VisualBasic.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0)

                        If Utilitarios.NZ(dr(Microsoft.VisualBasic.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) <> Utilitarios.NZ(dr2(Microsoft.VisualBasic.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) Then
                            Me.ToolTip1.SetToolTip(ctl, Utilitarios.NZ(dr2(Microsoft.VisualBasic.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0))
                            ctl.ForeColor = Color.Chocolate
                        End If

                    Else 'texto
                        ctl.Text = Utilitarios.NZ(dr(ctl.Tag), "")
                        If CStr(Utilitarios.NZ(dr(ctl.Tag), "")) <> CStr(Utilitarios.NZ(dr2(ctl.Tag), "")) Then
                            Me.ToolTip1.SetToolTip(ctl, Utilitarios.NZ(dr2(ctl.Tag), ""))
                            ctl.ForeColor = Color.Chocolate
                        End If
                    End If

                ElseIf TypeOf (ctl) Is CheckBox Then
                    Me.myCheckbox = ctl
                    ' Only a value of 1 checks the box; null, 0 and any other number leave it
                    ' unchecked.
                    If Utilitarios.NZ(dr(Me.myCheckbox.Tag), 0) = 1 Then
                        Me.myCheckbox.CheckState = CheckState.Checked
                    Else
                        Me.myCheckbox.CheckState = CheckState.Unchecked
                    End If
                    If Utilitarios.NZ(dr(Me.myCheckbox.Tag), 0) <> Utilitarios.NZ(dr2(Me.myCheckbox.Tag), 0) Then
                        ' The tooltip shows dr2's raw value, not a checked state.
                        Me.ToolTip1.SetToolTip(Me.myCheckbox, Utilitarios.NZ(dr2(ctl.Tag), ""))
                        Me.myCheckbox.ForeColor = Color.Chocolate
                    End If

                End If
            Next
            ' The title uses dr's OUTL_ID and Outl_Name columns.
            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' The form is white only while the panel is drawn, so a panel taking its background from
        ' the form prints on white; WhiteSmoke is restored afterwards.
        Me.BackColor = Color.White

        Dim bmp As New Bitmap(Me.Panel1.ClientRectangle.Width, Me.Panel1.ClientRectangle.Height)
        Me.Panel1.DrawToBitmap(bmp, Me.Panel1.ClientRectangle)
        ' The whole panel goes on one page at offset 20,20 with no scaling, and HasMorePages stays
        ' false.
        e.Graphics.DrawImage(bmp, 20, 20)
        bmp.Dispose()
        Me.BackColor = Color.WhiteSmoke

    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            Me.PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        If Me.PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Printing starts only when the user confirms the dialog; the page content comes from
            ' PrintDocument1_PrintPage.
            Me.PrintDocument1.Print()
        End If

    End Sub
    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        With Me.PageSetupDialog1
            ' The dialog opens on the current defaults, which are written back only on OK.
            .PageSettings = Me.PrintDocument1.DefaultPageSettings
        End With

        Try
            If Me.PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.PrintDocument1.DefaultPageSettings = Me.PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub OnePAGER_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        IS_THIS_A_TACTIC = False

    End Sub

    Private Sub CopyClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyClipboardToolStripMenuItem.Click
        With Me.Panel1.Size
            Dim my_width As Integer = .Width
            Dim my_height As Integer = .Height
            Dim bm As Bitmap = New Bitmap(my_width, my_height)
            Dim start_x As Integer = 0
            Dim start_y As Integer = 100
            With Me.Panel1
                .DrawToBitmap(bm, .ClientRectangle)
            End With
            ' Passing True keeps the image on the clipboard after the application exits, which
            ' also lets the bitmap be disposed right after.
            Clipboard.SetDataObject(bm, True)
            bm.Dispose()
        End With
    End Sub
End Class
