' Links the form's grid to its edit controls and moves the form between OUTL records. Clicking or
' double-clicking a first-column cell reads the value in column 1 of that row. It then searches
' every tab page, and one level into GroupBoxes, for a control whose Tag matches that value,
' selects that tab and focuses the control. Previous and Next query the adjacent OUTL_ID relative
' to nSubjectOUTL, point the shared dt and dr at that row, and call Fill_Form and then
' Set_Error_Mesages.
Partial Public Class frmOnePAGERgasLatEdit
    Inherits System.Windows.Forms.Form

    'DblClick On Grid
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim selTAG As String = ""

        ' Only column 0 of a data row starts the search, since RowIndex -1 is the header row. The
        ' loops never stop at a match, so when several controls share a tag, the last one found,
        ' on the highest tab, ends up with the focus.
        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            For j As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(j).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each ctrl In cntl.Controls
                            ' A leading "#" is dropped before comparing: Tag "#ABC" becomes
                            ' Right("#ABC", 3) = "ABC", which matches the same grid value as a
                            ' plain "ABC".
                            If Microsoft.VisualBasic.Left(ctrl.Tag, 1) = "#" Then
                                selTAG = Microsoft.VisualBasic.Right(ctrl.Tag, Len(ctrl.Tag) - 1).ToString
                            ElseIf ctrl.Tag <> vbNullString Then
                                selTAG = ctrl.Tag
                            Else
                                selTAG = vbNullString
                            End If
                            If selTAG = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = j
                                ctrl.Focus()
                            End If
                        Next
                    Else
                        ' Controls placed directly on a tab page get the same tag handling as
                        ' those inside a GroupBox.
                        If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                            selTAG = Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                        ElseIf cntl.Tag <> vbNullString Then
                            selTAG = cntl.Tag
                        Else
                            selTAG = vbNullString
                        End If
                        If selTAG = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = j
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If

    End Sub
    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick

        ' Same search as the single-click handler, here without a separate branch for an empty
        ' Tag.
        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            Dim selTAG As String

            For j As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(j).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each ctrl In cntl.Controls
                            If Microsoft.VisualBasic.Left(ctrl.Tag, 1) = "#" Then
                                selTAG = Microsoft.VisualBasic.Right(ctrl.Tag, Len(ctrl.Tag) - 1)
                            Else
                                selTAG = ctrl.Tag
                            End If
                            If selTAG = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = j
                                ctrl.Focus()
                            End If
                        Next
                    Else
                        If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                            selTAG = Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)
                        Else
                            selTAG = cntl.Tag
                        End If
                        If selTAG = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = j
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If

    End Sub
    Private Sub butDORVANEXPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDORVANEXPrevious.Click
        Dim dt2 As DataTable
        ' Picks the nearest lower OUTL_ID. With nSubjectOUTL = 10 and ids 7, 9 and 12 in the
        ' table, the descending order with limit 1 returns 9. When no lower id exists, the sub
        ' exits and the form keeps its current record.
        dt2 = BD.QueryView("SELECT * from OUTL Where OUTL_ID< " + nSubjectOUTL.ToString + " order by OUTL_ID desc limit 1 ;")

        If dt2.Rows.Count > 0 Then
            nSubjectOUTL = CInt(dt2.Rows(0)("OUTL_ID"))
        Else
            Exit Sub
        End If

        Me.Form_Header.Text = "Atributos de la Estación - " + nSubjectOUTL.ToString
        ' The fetched one-row table replaces the form-level dt and dr before the form is refilled.
        dt = dt2
        dr = dt.Rows(0)
        Call Fill_Form()
        Call Set_Error_Mesages()
    End Sub
    Private Sub butDORVANEXNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDORVANEXNext.Click
        Dim dt2 As DataTable
        ' Mirror of Previous: the ascending order returns the nearest higher id, 12 in the same
        ' example. At the last record nothing changes.
        dt2 = BD.QueryView("SELECT * from OUTL Where OUTL_ID> " + nSubjectOUTL.ToString + " order by OUTL_ID asc limit 1 ;")

        If dt2.Rows.Count > 0 Then
            nSubjectOUTL = CInt(dt2.Rows(0)("OUTL_ID"))
        Else
            Exit Sub
        End If

        Me.Form_Header.Text = "Atributos de la Estación - " + nSubjectOUTL.ToString
        dt = dt2
        dr = dt.Rows(0)
        Call Fill_Form()
        Call Set_Error_Mesages()
    End Sub

    Private Sub Label69_Click(sender As Object, e As EventArgs) Handles Label69.Click

    End Sub
    Private Sub tsbPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPhoto.Click
        ' Each click opens a new, non-modal MyPhotos window.
        Dim f1 As New MyPhotos
        f1.Show()
    End Sub

End Class
