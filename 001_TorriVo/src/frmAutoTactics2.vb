' Creates a "Close" tactic for each outlet the user ticks in the grid, filed under the folder and
' subfolder chosen in the two combo boxes. Ini_ must run before the form loads, because only the
' Load handler reads its where clause when it fills the folder list and the outlet grid. Button1
' walks the ticked rows and calls runClose once per outlet. runClose inserts a TACTIC row with the
' next free id and links the outlet to it in OUTL_TAC. It then copies every same-named OUTL column
' into that link row with a single UPDATE.
Imports BCGbd.BD
Imports QuabeRo.Utilitarios

Public Class frmAutoTactics2
    ''' <summary>
    ''' Set by Ini_ and read only in the Load handler; empty means no where clause.
    ''' </summary>
    Dim whereOUTL As String = ""

    ''' <summary>
    ''' Limits the store list to the outlets that the where clause selects, for example
    ''' " ( OUTL_ID = 12 Or OUTL_ID = 15 )". Without it every outlet is listed.
    ''' </summary>
    Public Sub Ini_(ByVal where As String)
        whereOUTL = where
    End Sub

    Private Sub frmAutoTactics_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Level1 is selected twice so each item's value and display text are the same string;
        ' TACTIC_ID>0 leaves out zero and negative ids.
        FillComboBox(cboFolder, QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' order by Level1"), True, "")
        ' With whereOUTL " ( OUTL_ID = 12 )" the query reads "select ... from OUTL where  (
        ' OUTL_ID = 12 ) order by OUTL_ID".
        DataGridView1.DataSource = QueryView("select OUTL_ID, OUTL_NAME, P1_BR_NAME from OUTL " & If(whereOUTL = "", "", "where " & whereOUTL & " ") & "order by OUTL_ID")
        ' The tick column stores 1 or 0, so Button1_Click can test Value = 1; it is added after
        ' binding and then moved to the first display position.
        Dim dgvcb As New DataGridViewCheckBoxColumn
        dgvcb.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        dgvcb.ThreeState = False
        dgvcb.TrueValue = 1
        dgvcb.FalseValue = 0
        dgvcb.DataPropertyName = "Visible"
        dgvcb.HeaderText = "     "
        dgvcb.Name = "Select"
        dgvcb.ReadOnly = False
        DataGridView1.Columns.Add(dgvcb)
        DataGridView1.Columns("Select").DisplayIndex = 0
        DataGridView1.Columns("Select").Width = 20
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        For i = 0 To DataGridView1.RowCount - 1
            ' Only ticked rows hold 1; unticked rows hold 0 or no value and are skipped.
            If DataGridView1.Rows(i).Cells("Select").Value = 1 Then
                runClose(DataGridView1.Rows(i).Cells("OUTL_ID").Value, DataGridView1.Rows(i).Cells("OUTL_NAME").Value)
            End If
        Next
        MsgBox("finish")
    End Sub

    Sub runClose(OUTL_ID As Integer, name As String)
        ' The new tactic id is one above the largest positive id, so a maximum of 41 gives 42.
        Dim newTact As Integer = NZ(QueryView("select max(TACTIC_ID) FROM TACTIC WHERE TACTIC_ID>0").Rows(0)(0), 0) + 1
        ' The description becomes "Close <id> <name>", and single quotes are doubled so a name
        ' such as O'Hara stays inside the SQL literal.
        BCGbd.BD.QueryInsert("Insert Into TACTIC (UserID,TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2) Values(" & UserID & "," & newTact.ToString & ", 'Close " & OUTL_ID & " " & Replace(name, "'", "''") & "','" & Replace(cboFolder.Text, "'", "''") & "','" & Replace(cboSubfolder.Text, "'", "''") & "');")
        Dim dtTract As DataTable = QueryView("Select * from OUTL_TAC limit 0")
        Dim dt As DataTable = BCGbd.BD.QueryView("select * from OUTL where OUTL_ID=" & OUTL_ID)
        ' An empty result that carries only the OUTL_TAC column layout; each column is removed
        ' once it has been matched.
        Dim dtSchema As DataTable = QueryView("Select * from OUTL_TAC limit 0")
        Dim dr As DataRow
        Dim nInsertBase As Boolean
        Dim strUpdate As String
        For outlidex = 0 To dt.Rows.Count - 1
            dr = dt.Rows(outlidex)
            ' The link row is inserted with only its keys; the UPDATE built below fills in the
            ' rest of that row.
            QueryInsert("INSERT INTO OUTL_TAC (OUTL_ID,TACTIC_ID) values(" & dr("OUTL_ID") & "," & newTact & ")")
            strUpdate = "Update OUTL_TAC set "
            For Each column As DataColumn In dt.Columns
                nInsertBase = False
                For Each column_n As DataColumn In dtSchema.Columns
                    ' Only columns with the same name in both tables are copied, and ID is
                    ' excluded so OUTL_TAC keeps its own ID.
                    If column.ColumnName = column_n.ColumnName And column_n.ColumnName <> "ID" Then
                        If column.DataType Is Type.GetType("System.DateTime") Then
                            If Not IsDBNull(dr(column.ColumnName)) Then
                                strUpdate = strUpdate & column_n.ColumnName & "='" & AssembleDate(dr(column.ColumnName)) & "'" & ","
                            End If
                        Else
                            ' Nulls and the text "-1" are skipped, which leaves that column as the
                            ' insert left it.
                            If Not IsDBNull(dr(column.ColumnName)) AndAlso dr(column.ColumnName).ToString <> "-1" Then
                                strUpdate = strUpdate & column_n.ColumnName & "='" & Replace(dr(column.ColumnName).ToString, "'", "''") & "',"
                            End If
                        End If
                        dtSchema.Columns.Remove(column_n.ColumnName)
                        nInsertBase = True
                        Exit For
                    End If
                Next
            Next
            ' These four Model values set Tac_Type to '3'.
            If Model = "LAGAS" Or Model = "NAGAS" Then
                strUpdate = strUpdate & "Tac_Type ='3'"
            ElseIf Model = "JPCST" Or Model = "CLSUPER" Then
                strUpdate = strUpdate & "Tac_Type ='3'"
            End If
            ' Targets only the row inserted above, by outlet and new tactic id.
            strUpdate = strUpdate & " where OUTL_ID= " & dr("OUTL_ID") & " and TACTIC_ID=" & newTact & ""
            QueryUpdate(strUpdate)
        Next
    End Sub

    Private Sub cboFolder_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cboFolder.SelectedValueChanged
        ' While the combo is being bound, SelectedValue is a DataRowView rather than the Level1
        ' text, so the refill waits for a real value.
        If TypeOf cboFolder.SelectedValue Is DataRowView Then Exit Sub
        FillComboBox(cboSubfolder, QueryView("select distinct Level2, Level2 from TACTIC where  TACTIC_ID>0 AND Level1 = '" & Replace(CStr(cboFolder.SelectedValue), "'", "''") & "' and level2 <> '' order by Level2"), True, "")
    End Sub
  
End Class
