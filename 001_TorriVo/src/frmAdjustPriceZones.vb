Imports BCGbd
''' <summary>
''' Provides a grid editor for the PZ rows of one company id and writes changes back through BD
''' queries. Ini_ must run before the form loads, since its cia_id and description feed the title
''' and the load query. Load fills the grid and swaps the ACTIVE column for a checkbox column named
''' ACTIVE1. Each finished cell edit tags the row's first cell "Change", and Button1 walks those
''' tags to update rows that have an ID or insert rows that lack one. Row deletion and Button3's
''' zone move write to PZ at once, without waiting for Button1.
''' </summary>
Public Class frmAdjustPriceZones

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()

    End Sub

    ''' <summary>
    ''' Nothing or DBNull become an empty string, and each single quote is doubled, so O'Brien
    ''' becomes O''Brien inside the quoted SQL literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Replace(CStr(value), "'", "''")
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Stops at RowCount - 2 to skip the grid's trailing new-row placeholder.
        For r = 0 To DataGridView1.RowCount - 2
            ' Rows whose hidden ID in column 0 is above zero already exist in PZ, so only the
            ' editable columns are rewritten, keyed by ID.
            If DataGridView1.Rows(r).Cells(0).Tag = "Change" And NZ(DataGridView1.Rows(r).Cells(0).Value, 0) > 0 Then

                BD.QueryUpdate("update PZ set vol_SO_EFFECT='" & SqlText(DataGridView1.Rows(r).Cells("vol_SO_EFFECT").Value) & "', " & _
                               "Active='" & SqlText(DataGridView1.Rows(r).Cells("ACTIVE1").Value) & "', " & _
                               "KC='" & SqlText(DataGridView1.Rows(r).Cells("KC").Value) & "', " & _
                               "COMMENTS='" & SqlText(DataGridView1.Rows(r).Cells("COMMENTS").Value) & "' where ID=" & DataGridView1.Rows(r).Cells("ID").Value)
                ' Clearing the tag keeps this row from being written again on the next save.
                DataGridView1.Rows(r).Cells(0).Tag = ""
            ElseIf DataGridView1.Rows(r).Cells(0).Tag = "Change" And NZ(DataGridView1.Rows(r).Cells(0).Value, 0) = 0 Then
                ' Column 0 is the ID, so the check starts at 1. A cell that compares as "-1"
                ' aborts the whole save, and rows before it stay written.
                For c = 1 To DataGridView1.Columns.Count - 1
                    If NZ(DataGridView1.Rows(r).Cells(c).Value, "-1") = "-1" Then
                        MsgBox("you can't leave an empty cell in the new row number " & r + 1)
                        Exit Sub
                    End If
                Next
                BD.QueryInsert("insert into PZ(CIA_ID, SO, Competitor_id, type_comp, ref_prod, vol_SO_EFFECT, active, KC,COMMENTS) values(" & cia_id & ",'" & SqlText(DataGridView1.Rows(r).Cells("SO").Value) & "','" & _
                               SqlText(DataGridView1.Rows(r).Cells("Competitor_id").Value) & "','" & _
                               SqlText(DataGridView1.Rows(r).Cells("type_comp").Value) & "','" & _
                               SqlText(DataGridView1.Rows(r).Cells("ref_prod").Value) & "','" & _
                               SqlText(DataGridView1.Rows(r).Cells("vol_SO_EFFECT").Value) & "','" & _
                               SqlText(DataGridView1.Rows(r).Cells("ACTIVE1").Value) & "','" & _
                                SqlText(DataGridView1.Rows(r).Cells("KC").Value) & "','" & _
                               SqlText(DataGridView1.Rows(r).Cells("COMMENTS").Value) & "')")
                ' The new ID is read back as the largest ID in PZ and stored in column 0, so a
                ' later save of this row takes the update branch.
                DataGridView1.Rows(r).Cells(0).Value = BD.QueryView("select max(ID) from PZ").Rows(0)(0)
                DataGridView1.Rows(r).Cells(0).Tag = ""
            End If
        Next
        MsgBox("Data has been saved.")
    End Sub
    ''' <summary>
    ''' Both fields stay at their defaults unless Ini_ is called before Load.
    ''' </summary>
    Dim description As String = ""
    Dim cia_id As Integer = 0
    Public Sub Ini_(ByVal ID As Integer, ByVal desc As String)
        cia_id = ID
        description = desc
    End Sub

    Private Sub frmUpdatePriceZones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Text = Text & " - " & description
            DataGridView1.DataSource = BD.QueryView("select ID, SO, Competitor_id , type_comp , ref_prod,  vol_SO_EFFECT , ACTIVE, KC,COMMENTS from PZ where CIA_ID=" & cia_id & " order by ref_prod,type_comp,Competitor_id")
            DataGridView1.Columns(0).Visible = False

            With DataGridView1
                .Columns("Competitor_id").HeaderText = "Comp Id"
                .Columns("type_comp").HeaderText = "Type Comp"
                .Columns("ref_prod").HeaderText = "Prod"
                .Columns("vol_SO_EFFECT").HeaderText = "SO Vol Impact"
            End With

            ' ACTIVE1 is inserted at index 8, each row's ACTIVE value is copied into it, and then
            ' ACTIVE is dropped. The save code reads ACTIVE1.
            Dim dB As New DataGridViewCheckBoxColumn()
            dB.HeaderText = "Active"
            dB.Name = "ACTIVE1"
            DataGridView1.Columns.Insert(8, dB)
            For r = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows(r).Cells("ACTIVE1").Value = DataGridView1.Rows(r).Cells("ACTIVE").Value
            Next
            DataGridView1.Columns.Remove("ACTIVE")


            ' Replaces every header, including those set just above, with the translated column
            ' name.
            For c = 0 To DataGridView1.ColumnCount - 1
                DataGridView1.Columns(c).HeaderText = Translated_Str(DataGridView1.Columns(c).Name)
            Next

            ' Integer-typed columns get thousands grouping, and Double columns get up to two
            ' decimals, so 1234567.5 shows as 1,234,567.5.
            For i As Integer = 0 To DataGridView1.ColumnCount - 1
                If DataGridView1.Columns(i).ValueType IsNot Nothing Then
                    If DataGridView1.Columns(i).ValueType.Name.ToString().Contains("Int") Then
                        DataGridView1.Columns(i).DefaultCellStyle.Format = "###,###,###"
                    ElseIf DataGridView1.Columns(i).ValueType.Name = "Double" Then
                        DataGridView1.Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                    End If
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs outside the Try, so it also runs when loading failed.
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Any completed edit marks the row, even if the value is unchanged.
        DataGridView1.Rows(e.RowIndex).Cells(0).Tag = "Change"
    End Sub

    Private Sub DataGridView1_UserDeletingRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles DataGridView1.UserDeletingRow
        ' The new-row placeholder has no PZ record, so only saved rows prompt and delete.
        If Not e.Row.IsNewRow Then
            Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete this row?", "Delete row?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If result = DialogResult.No Then
                e.Cancel = True
            Else
                BD.QueryDelete("delete from PZ where ID=" & e.Row.Cells("ID").Value)
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to exclude the row?", "Delete row?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If result = DialogResult.Yes Then
            ' The new zone is the largest ZONE_ID plus one, so a maximum of 7 gives 8, a zone no
            ' other row holds when read.
            Dim mynewzone As Integer = BD.QueryView("select max(ZONE_ID) from PZ").Rows(0)(0) + 1
            BD.QueryUpdate("update PZ set ZONE_ID=" & mynewzone & " where ID=" & DataGridView1(0, DataGridView1.CurrentRow.Index).Value)
        End If


    End Sub


End Class
