''' <summary>
''' Shows a query's rows in a grid with a check-box column placed first, and passes each check-box
''' change to a script in the hosted web page that animates the matching marker. The caller supplies
''' the query and title through ini before the form loads. Load fills the grid from BD.QueryView,
''' then translates and formats the column headers. Closing the form calls a script that stops
''' marker animation.
''' </summary>
Public Class FmrQuadList
    Dim strQuery As String
    Dim title As String
    ''' <summary>
    ''' Call before showing the form, because Load reads strQuery and title.
    ''' </summary>
    Public Sub ini(ByVal Str As String, ByVal title1 As String)
        'Mandar los paeremtros para llanar el grid
        strQuery = Str
        title = title1
    End Sub

    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.DataGridView1.DataSource = BD.QueryView(strQuery)

        ' Crea una columna Selected check box.
        Dim chkCol As New DataGridViewCheckBoxColumn
        chkCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        chkCol.ThreeState = False
        ' The check state is stored as 1 or 0 in the source column named "Visible", when the query
        ' returns one.
        chkCol.TrueValue = 1
        chkCol.FalseValue = 0
        chkCol.DataPropertyName = "Visible"
        chkCol.HeaderText = "     "
        chkCol.Name = "Select"
        chkCol.ReadOnly = False ' Establece la columna de la casilla en Editable.

        ' Añadir la columna check box.
        DataGridView1.Columns.Add(chkCol)
        DataGridView1.Columns.Item("Select").DisplayIndex = 0 'Inserta la columna en la primera posicion.
        DataGridView1.Columns.Item("Select").Width = 20

        ' Headers are translated from each column's Name, and this includes the added "Select"
        ' column.
        For x = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(x).HeaderText = Translated_Str(Me.DataGridView1.Columns(x).Name)
        Next
        For k = 0 To DataGridView1.ColumnCount - 1
            If DataGridView1.Columns(k).ValueType IsNot Nothing Then
                ' Matching "Int" covers Int16, Int32 and Int64. For example, 1234567 shows as
                ' 1,234,567. With only # digits, zero shows as blank.
                If DataGridView1.Columns(k).ValueType.Name.ToString.Contains("Int") Then
                    DataGridView1.Columns(k).DefaultCellStyle.Format = "###,###,###" 'Formato de miles "###,###,###.##"
                ElseIf DataGridView1.Columns(k).ValueType.Name = "Double" Then
                    ' Doubles keep at most two decimals, so 1234.5 shows as 1,234.5.
                    DataGridView1.Columns(k).DefaultCellStyle.Format = "###,###,###.##" 'Formato de miles "###,###,###.##"
                End If
            End If
        Next
        Me.Text = title
        Utilitarios.endLoadFormShowDialog(Me, BcgStyle1, Components)
    End Sub

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Try
            Dim bandera As String = DataGridView1.Columns(DataGridView1.CurrentCellAddress.X).Name
            If bandera = "Select" Then
                Dim chk As DataGridViewCheckBoxCell = CType(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCellAddress.X), DataGridViewCheckBoxCell)
                If DataGridView1.IsCurrentCellDirty Then
                    ' Committing at once makes chk.Value hold the new state now instead of when
                    ' the cell loses focus. Without it, the check would read the old value.
                    DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    If CBool(chk.Value) Then
                        ' The array has three slots, but only the first two are filled: the row's
                        ' OUTL_ID and whether to animate.
                        Dim objParameters(2) As Object
                        objParameters(0) = (DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y()).Cells("OUTL_ID").Value)
                        objParameters(1) = True

                        webBrowser.Document.InvokeScript("SetMarkerAnimation", objParameters)
                    Else
                        Dim objParameters(2) As Object
                        objParameters(0) = (DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y()).Cells("OUTL_ID").Value)
                        objParameters(1) = False

                        webBrowser.Document.InvokeScript("SetMarkerAnimation", objParameters)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FmrQuadList_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        webBrowser.Document.InvokeScript("disableMarkerAnimation")
    End Sub
End Class
