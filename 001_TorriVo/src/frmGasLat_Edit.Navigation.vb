' Handles navigation for the station edit form. Double-clicking a grid row focuses the form
' control whose Tag matches that row, ignoring a leading "#" in the Tag. The Previous and Next
' buttons load the adjacent OUTL record by OUTL_ID and store it in the shared myOutlID, dt and dr.
' They then call Fill_Form followed by Set_Error_Mesages.
Imports BCGbd

Partial Public Class frmGasLat_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only double-clicks on the first column of a data row act, since RowIndex is -1 for the
    ''' header. Controls are searched at tab level and one level inside GroupBoxes only. The loop
    ''' never exits early, so if several controls match, the last one found decides the selected
    ''' tab.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Dim OK_NOK As String
        If e.ColumnIndex = 0 Then
            If e.RowIndex > -1 Then
                For j As Integer = 0 To TabControl1.TabPages.Count - 1
                    For Each cntl In TabControl1.TabPages(j).Controls
                        If TypeName(cntl) = "GroupBox" Then
                            For Each ctrol In cntl.controls
                                ' A Tag of "#X" is compared as "X", so a marked and an unmarked
                                ' Tag match the same grid key.
                                If (Microsoft.VisualBasic.Left(ctrol.tag, 1) = "#") Then
                                    OK_NOK = Microsoft.VisualBasic.Right(ctrol.tag, Len(ctrol.tag) - 1)
                                Else
                                    OK_NOK = ctrol.tag
                                End If
                                ' Column 1 of the clicked row holds the key compared against Tags.
                                If OK_NOK = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                    TabControl1.SelectedIndex = j
                                    ctrol.Focus()
                                End If
                            Next
                        Else
                            If (Microsoft.VisualBasic.Left(cntl.tag, 1) = "#") Then
                                OK_NOK = Microsoft.VisualBasic.Right(cntl.tag, Len(cntl.tag) - 1)
                            Else
                                OK_NOK = cntl.tag
                            End If
                            If OK_NOK = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = j
                                cntl.Focus()
                            End If
                        End If
                    Next
                Next
            End If
        End If
    End Sub

    Private Sub butBCGPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBCGPrevious.Click
        Dim myDT As DataTable

        '' Obtener el Outl anterior
        myDT = BD.QueryView("SELECT * from OUTL Where OUTL_ID< " & myOutlID.ToString & " order by OUTL_ID desc limit 1 ;")
        ' When no lower OUTL_ID exists, the sub exits and the current station stays loaded.
        If myDT.Rows.Count > 0 Then
            myOutlID = myDT.Rows(0).Item("OUTL_ID")
        Else
            Exit Sub
        End If

        '' Carga los datos para la nueva Estación
        Form_Header.Text = "Atributos de la Estación - " & myOutlID.ToString

        '' Guardamos el Datatable para poder rellenar los campos en la nueva Estación
        dt = myDT
        ' dt and dr must hold the new row before Fill_Form runs, as the comment above states.
        dr = dt.Rows(0)
        Fill_Form()

        Set_Error_Mesages()
    End Sub

    Private Sub butBCGNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBCGNext.Click
        Dim myDT As DataTable

        '' Obtener el siguiente Outl
        myDT = BD.QueryView("SELECT * from OUTL Where OUTL_ID> " & myOutlID.ToString & " order by OUTL_ID asc limit 1 ;")
        ' Mirrors the Previous button with ascending order, so an empty result at the last station
        ' changes nothing.
        If myDT.Rows.Count > 0 Then
            myOutlID = myDT.Rows(0).Item("OUTL_ID")
        Else
            Exit Sub
        End If

        '' Carga los datos para la nueva Estación
        Form_Header.Text = "Atributos de la Estación - " & myOutlID.ToString

        '' Guardamos el Datatable para poder rellenar los campos en la nueva Estación
        dt = myDT
        dr = dt.Rows(0)
        Fill_Form()

        Set_Error_Mesages()
    End Sub

    Private Sub Label69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label69.Click
    End Sub

    ''' <summary>
    ''' Opens the photo window for the current myOutlID without blocking this form.
    ''' </summary>
    Private Sub tsbPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPhoto.Click
        Dim f As New frmPhotos
        f.iniID(myOutlID)
        f.Show()
    End Sub

End Class
