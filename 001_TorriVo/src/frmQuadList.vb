Imports BCGbd.BCG
Imports BCGbd.BD
Public Class frmQuadList
    Dim strQuery, title As String
    Public Sub new()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Must run before the form loads, because the Load handler reads strQuery for the grid's data
    ''' and title for the caption.
    ''' </summary>
    Sub ini(ByVal Str As String, ByVal title1 As String)
        strQuery = Str
        title = title1
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DataGridView1.DataSource = QueryView(strQuery)

        ' Adds a checkbox column bound to the data's "Visible" field, storing 1 when ticked and 0
        ' when cleared.
        Dim checkColumn As New DataGridViewCheckBoxColumn
        With checkColumn
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .ThreeState = False
            .TrueValue = 1
            .FalseValue = 0
            .DataPropertyName = "Visible"
            .HeaderText = "     "
            .Name = "Select"
            .ReadOnly = False
        End With
        DataGridView1.Columns.Add(checkColumn)
        ' The column is added last but is moved to the first display position.
        DataGridView1.Columns("Select").DisplayIndex = 0
        DataGridView1.Columns("Select").Width = 20
        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            ' Every column gets a translated header, including "Select", so the blank header text
            ' set above is replaced.
            DataGridView1.Columns(i).HeaderText = Translated_STR(DataGridView1.Columns(i).Name)
        Next
        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            If DataGridView1.Columns(i).ValueType IsNot Nothing Then
                ' Any integer type whose name contains "Int" gets thousands grouping, so 1234567
                ' shows as "1,234,567". With this pattern a zero shows as an empty cell.
                If DataGridView1.Columns(i).ValueType.Name.ToString.Contains("Int") Then
                    DataGridView1.Columns(i).DefaultCellStyle.Format = "###,###,###"
                Else
                    If DataGridView1.Columns(i).ValueType.Name = "Double" Then
                        ' Only Double gets two optional decimals, so 1234.5 shows as "1,234.5".
                        ' Decimal and Single columns keep their default format.
                        DataGridView1.Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                    End If
                End If
            End If
        Next
        Me.Text = title
        endLoadFormShowDialog(Me, BcgStyle1, components)
        
    End Sub

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        ' Any exception is caught and ignored, so a failed script call does not interrupt grid
        ' editing.
        Try
            If DataGridView1.Columns(DataGridView1.CurrentCellAddress.X).Name = "Select" Then
                Dim chkcell As DataGridViewCheckBoxCell = CType(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCellAddress.X), DataGridViewCheckBoxCell)
                If DataGridView1.IsCurrentCellDirty Then
                    ' Committing the edit at once makes chkcell.Value show the new tick state
                    ' while the cell still has focus.
                    DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    If chkcell.Value Then
                        ' Passes the row's OUTL_ID to the page script, so the query must return an
                        ' OUTL_ID column.
                        webBrowser.Document.InvokeScript("SetMarkerAnimation", New Object() {DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells("OUTL_ID").Value, True, Nothing})
                    Else
                        webBrowser.Document.InvokeScript("SetMarkerAnimation", New Object() {DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells("OUTL_ID").Value, False, Nothing})
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FmrQuadList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stops the marker animation on the page when the form closes.
        webBrowser.Document.InvokeScript("disableMarkerAnimation")
    End Sub
End Class
