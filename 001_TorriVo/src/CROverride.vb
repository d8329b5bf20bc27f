''' <summary>
''' Lists the conversion rates stored for one outlet, lets the user edit them in a grid, and writes
''' edited rows back to the CR table. Ini_ must be called before the form loads, because the load
''' query filters on outl_id, which is 0 otherwise. Editing a cell marks its row through the row
''' Tag. The save menu then updates each marked row for both the from→to and the to→from pair.
''' </summary>
Public Class CROverride
    Dim outl_id As Integer
    Public Sub Ini_(ByVal id As Integer)
        outl_id = id
    End Sub
    Private Sub cr_new_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only rows with a positive CONV_RATE are listed. OVRD is always 0, so its checkbox starts
        ' unchecked. The column aliases are the cell names that the save handler reads.
        Dim sql As String = "SELECT CR.FR_OUTL_ID as DORVANEX_ID, CR.TO_OUTL_ID as 'TO', CR.CONV_RATE as Dist, 0 as OVRD, CR.OVR_Description As Descrip  FROM(CR) WHERE CR.FR_OUTL_ID=" & outl_id & " AND (CR.CONV_RATE>0)"
        DataGridView1.DataSource = BD.QueryView(sql)

        Dim Col_CheckBox As New DataGridViewCheckBoxColumn
        Col_CheckBox.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        Col_CheckBox.ThreeState = False
        Col_CheckBox.TrueValue = 1
        Col_CheckBox.FalseValue = 0
        Col_CheckBox.DataPropertyName = "OVRD"
        Col_CheckBox.HeaderText = "OVRD"
        Col_CheckBox.Name = "OVRD"
        Col_CheckBox.ReadOnly = False
        DataGridView1.Columns.Add(Col_CheckBox)
    End Sub




    Private Sub dgvData_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        DataGridView1.Rows(e.RowIndex).Tag = "Change"
    End Sub

    Private Sub SaveOverrideToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveOverrideToolStripMenuItem.Click

        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            With DataGridView1
                If .Rows(i).Tag = "Change" Then
                    ' An empty Dist is saved as 0. The invariant culture keeps a dot separator in
                    ' the SQL text, so 1,5 typed under a comma culture is written as 1.5.
                    Dim rate As String = CDec(NZ(.Rows(i).Cells("Dist").Value, 0)).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    ' Both updates below use the same rate and description, so each pair of
                    ' outlets stays symmetric.
                    Dim fromId As Long = CLng(.Rows(i).Cells("DORVANEX_ID").Value)
                    Dim toId As Long = CLng(.Rows(i).Cells("TO").Value)
                    'TO
                    BD.QueryUpdate("update CR set CONV_RATE = " & rate & ", " & " OVR_Description= '" & Replace(.Rows(i).Cells("Descrip").Value & "", "'", "''") & "' where FR_OUTL_ID=" & fromId & _
                                   " and TO_OUTL_ID=" & toId)
                    'FROM
                    BD.QueryUpdate("update CR set CONV_RATE = " & rate & ",OVR_Description= '" & Replace(.Rows(i).Cells("Descrip").Value & "", "'", "''") & "' where FR_OUTL_ID=" & toId & _
                                   " and TO_OUTL_ID=" & fromId)
                    ' Clearing the mark stops a second save from rewriting the row unless it is
                    ' edited again.
                    .Rows(i).Tag = ""
                End If
            End With
        Next
    End Sub
End Class
