''' <summary>
''' Collects candidate sites in a grid, saves the ticked ones to NEW_SITES and can turn them into a
''' new tactic built from per-row templates. Rows enter workTable in two ways: insertLocation gives
''' each map point a fresh OUTL_ID counted up from the stored maximum, and the Show All box loads
''' stored sites with NewOne = 0. The save button first refuses a tactic name already used in the
''' chosen folder and subfolder, then writes every ticked row. With RadioButton1 it then creates a
''' TACTIC row and calls runOneTacticTemplate for each ticked row to fill OUTL_TAC from the template
''' and the grid values. The Select column drives both steps, so it must stay ticked until
''' NewOneTactic clears it.
''' </summary>
Public Class frmNewPotentialSites

    ''' <summary>
    ''' Rows shown by DataGridView1: new map points and, with Show All, stored sites. Every grid
    ''' read and write below goes through this binding.
    ''' </summary>
    Dim workTable As New DataTable
    ''' <summary>
    ''' Next id to hand out. 10000 means not yet seeded: insertLocation then reads the stored
    ''' maximum once and counts up in memory for the rest of the form's life.
    ''' </summary>
    Dim ID As Integer = 10000
    ''' <summary>
    ''' Row index of the last click in a column named Flujos, set by DataGridView1_CellClick.
    ''' </summary>
    Dim LastSelectedRow As Integer = 0


    ''' <summary>
    ''' Builds the grid in order. It adds the workTable columns first, then binds, which creates the
    ''' grid columns that the later lookups by name need, then adds the Select and Template columns
    ''' and the header colors.
    ''' </summary>
    Private Sub frmNewSites_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Folder list: each non-empty Level1 of tactics with a positive id, once each through
        ' distinct.
        Call Utilitarios.FillComboBox(cboFolder, BCGbd.BD.QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' order by Level1"), True, "")
        ' OUTL_ID is non-null and unique, so adding a row whose id is already in the table throws
        ' a ConstraintException. insertLocation and the Show All loader both depend on ids not
        ' repeating.
        Dim col As DataColumn = workTable.Columns.Add("OUTL_ID", Type.GetType("System.Int32"))
        col.AllowDBNull = False
        col.Unique = True
        workTable.Columns.Add("Name", Type.GetType("System.String"))
        workTable.Columns.Add("NewOne", Type.GetType("System.String"))
        workTable.Columns.Add("FUEL Brand", Type.GetType("System.String"))
        workTable.Columns.Add("GNV Brand", Type.GetType("System.String"))
        workTable.Columns.Add("CST Brand", Type.GetType("System.String"))
        workTable.Columns.Add("Lat", Type.GetType("System.Double"))
        workTable.Columns.Add("Lon", Type.GetType("System.Double"))
        workTable.Columns.Add("Primary Address", Type.GetType("System.String"))
        workTable.Columns.Add("Barrier Pri.", Type.GetType("System.Boolean"))
        workTable.Columns.Add("Thru Lanes Pri.", Type.GetType("System.Int32"))
        workTable.Columns.Add("Gas Pri.", Type.GetType("System.Int32"))
        workTable.Columns.Add("DSL Pri.", Type.GetType("System.Int32"))
        workTable.Columns.Add("GNV Pri.", Type.GetType("System.Int32"))
        workTable.Columns.Add("Secondary Address", Type.GetType("System.String"))
        workTable.Columns.Add("Barrier Sec.", Type.GetType("System.Boolean"))
        workTable.Columns.Add("Thru Lanes Sec.", Type.GetType("System.Int32"))
        workTable.Columns.Add("Gas Sec.", Type.GetType("System.Int32"))
        workTable.Columns.Add("DSL Sec.", Type.GetType("System.Int32"))
        workTable.Columns.Add("GNV Sec.", Type.GetType("System.Int32"))
        workTable.Columns.Add("Access 2 Pri.", Type.GetType("System.Boolean"))
        workTable.Columns.Add("Access to 3rd St.", Type.GetType("System.Boolean"))


        ' With automatic column generation, binding creates one grid column per workTable column
        ' under the same name. The hidden columns below still hold values that saving and map
        ' centering read.
        DataGridView1.DataSource = workTable
        ' Cell lookup by column name ignores case, so later lookups such as "lat", "GAS Pri." and
        ' "Access 2 PRI." find their columns. Column lookup does not under Mono, so these name the
        ' columns as they were added.
        DataGridView1.Columns("Lat").Visible = False
        DataGridView1.Columns("Lon").Visible = False
        DataGridView1.Columns("NewOne").Visible = False

        ' Tick column for choosing rows. TrueValue 1 and FalseValue 0 are why later code tests
        ' Value = 1 Or Value = True: the cell may hold the integer or a Boolean.
        Dim Sel As New DataGridViewCheckBoxColumn
        Sel.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        Sel.ThreeState = False
        Sel.TrueValue = 1
        Sel.FalseValue = 0
        Sel.DataPropertyName = "Visible"
        Sel.HeaderText = "     "
        Sel.Name = "Select"
        Sel.ReadOnly = False
        DataGridView1.Columns.Add(Sel)
        ' The column is added after the bound columns, so DisplayIndex 0 is needed to show it
        ' first.
        DataGridView1.Columns("Select").DisplayIndex = 0
        DataGridView1.Columns("Select").Width = 20

        ' Per-row template choice. Its value is the template name that NewOneTactic passes on to
        ' runOneTacticTemplate.
        Dim dgvCmb As New DataGridViewComboBoxColumn
        dgvCmb.Name = "Template"
        ' Aliasing Plantilla_name as Template lets DisplayMember and ValueMember name the same
        ' field.
        dgvCmb.DataSource = BCGbd.BD.QueryView("select Plantilla_name as Template from OUTL_TEMPLATE")
        dgvCmb.Name = "Template"
        dgvCmb.DataPropertyName = "Template"
        dgvCmb.DisplayMember = "Template"
        dgvCmb.ValueMember = "Template"
        DataGridView1.Columns.Add(dgvCmb)

        Call Utilitarios.endLoadFormShowDialog(Me, BcgStyle1, Me.components)

        ' With header visual styles on, header cells ignore Style.BackColor, so this must be off
        ' for the colors below to show.
        DataGridView1.EnableHeadersVisualStyles = False

        ' Primary-address columns share one header color and the secondary ones another, matching
        ' the Pri./Sec. pairs.
        DataGridView1.Columns("Primary Address").HeaderCell.Style.BackColor = Color.Aquamarine
        DataGridView1.Columns("Barrier Pri.").HeaderCell.Style.BackColor = Color.Aquamarine
        DataGridView1.Columns("Gas Pri.").HeaderCell.Style.BackColor = Color.Aquamarine
        DataGridView1.Columns("DSL Pri.").HeaderCell.Style.BackColor = Color.Aquamarine
        DataGridView1.Columns("GNV Pri.").HeaderCell.Style.BackColor = Color.Aquamarine
        DataGridView1.Columns("Thru Lanes Pri.").HeaderCell.Style.BackColor = Color.Aquamarine

        DataGridView1.Columns("Secondary Address").HeaderCell.Style.BackColor = Color.Beige
        DataGridView1.Columns("Barrier Sec.").HeaderCell.Style.BackColor = Color.Beige
        DataGridView1.Columns("Gas Sec.").HeaderCell.Style.BackColor = Color.Beige
        DataGridView1.Columns("DSL Sec.").HeaderCell.Style.BackColor = Color.Beige
        DataGridView1.Columns("GNV Sec.").HeaderCell.Style.BackColor = Color.Beige
        DataGridView1.Columns("Thru Lanes Sec.").HeaderCell.Style.BackColor = Color.Beige


    End Sub

    ''' <summary>
    ''' Turns a value into text for a quoted SQL literal: null or DBNull gives "", and backslashes
    ''' and single quotes are doubled. Example: O'Ne\il becomes O''Ne\\il. % and _ are not escaped,
    ''' so they still act as wildcards inside LIKE. Numbers keep a decimal point under any culture.
    ''' </summary>
    Private Function SqlText(value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Convert.ToString(value, Globalization.CultureInfo.InvariantCulture).Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub cboFolder_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboFolder.SelectedValueChanged
        ' While the combo is being bound, SelectedValue can be a DataRowView instead of the folder
        ' text. The handler waits for a real value before querying.
        If TypeOf (cboFolder.SelectedValue) Is DataRowView Then Exit Sub
        ' Subfolders are limited to the chosen folder and skip empty Level2 values.
        Call Utilitarios.FillComboBox(cboSubfolder, BCGbd.BD.QueryView("select distinct Level2, Level2 from TACTIC where  TACTIC_ID>0 AND Level1 = '" & SqlText(cboFolder.SelectedValue) & "' and level2 <> '' order by Level2"), True, "")

    End Sub

    ''' <summary>
    ''' Adds one new point as a row with an empty name and NewOne = 1. x is stored as longitude and
    ''' y as latitude.
    ''' </summary>
    Public Sub insertLocation(x As Single, y As Single)
        Dim dr As DataRow = workTable.NewRow

        ' Seeds once. Example: if NEW_SITES holds ids up to 10042, the first point gets 10043 and
        ' the next gets 10044. With an empty table NZ returns 10000 and the first id is 10001.
        If ID = 10000 Then
            ID = Utilitarios.NZ(BCGbd.BD.QueryView("select max(outl_id) from NEW_SITES").Rows(0).Item(0), 10000)
            ID += 1
        End If
        dr("OUTL_ID") = ID
        dr("Name") = ""
        dr("Lat") = y
        dr("Lon") = x
        dr("NewOne") = 1
        workTable.Rows.Add(dr)
        ' The counter advances only after the row is added, so if Add throws, the id is not
        ' consumed.
        ID += 1

    End Sub

    ''' <summary>
    ''' Records the clicked row for one column name only. Clicks elsewhere do nothing, and any
    ''' exception is shown in a message box.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Dim datagrid As New DataGridView()
            datagrid = sender
            Dim columnNumber As Integer = e.ColumnIndex
            ' ColumnIndex is -1 for a click on the row header, which has no column name to test.
            If columnNumber > -1 Then
                Dim selectedColumn As String = datagrid.Columns(e.ColumnIndex).Name
                Select Case selectedColumn
                    Case "Flujos"
                        LastSelectedRow = e.RowIndex

                    Case Else
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reacts the moment a Select box is toggled, without waiting for the cell to lose focus.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        ' Any failure, such as a missing current row, is ignored without a message.
        Try
            Dim selectedColumn As String = DataGridView1.Columns(DataGridView1.CurrentCellAddress.X).Name
            Select Case selectedColumn
                Case "Select"
                    Dim dgvCheck As DataGridViewCheckBoxCell = DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCellAddress.X)
                    If (DataGridView1.IsCurrentCellDirty) Then
                        ' Committing here moves the toggled value into the cell, so dgvCheck.Value
                        ' below reads the new state rather than the old one.
                        DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)

                        If (CBool(dgvCheck.Value) = True) Then
                            ' Only a tick, not an untick, recenters the map, using the row's
                            ' hidden Lon and Lat values.
                            Utilitarios.Center_GMAP(DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells("Lon").Value, DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells("lat").Value)
                        Else

                        End If
                    End If

            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves ticked rows to NEW_SITES and, depending on the radio buttons, builds a tactic from
    ''' them. The name check runs first, so a clash stops everything before any write. The tactic
    ''' steps run after the site writes, so sites are stored even when the tactic step then stops.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A tactic clashes only when folder, subfolder and name all match. Example: the same name
        ' under another subfolder passes.
        If BCGbd.BD.QueryView("select count(*) FROM TACTIC WHERE LEVEL1='" & SqlText(cboFolder.Text) & "' and level2='" & SqlText(cboSubfolder.Text) & "' and TACTIC_DESC='" & SqlText(txtName.Text) & "' ").Rows(0).Item(0) > 0 Then
            MsgBox("this tactic already exits, please change the name")
            Exit Sub
        End If

        For i = 0 To DataGridView1.RowCount - 1

            ' A tick counts in either form. Unticked or empty cells are skipped.
            If DataGridView1.Rows(i).Cells("Select").Value = 1 Or DataGridView1.Rows(i).Cells("Select").Value = True Then
                ' replace into lets a site be written again when a stored row already has the same
                ' key, instead of failing. Numeric and yes/no cells go in unquoted, and an empty
                ' cell such as DBNull is written as NULL. Text and coordinates are quoted through
                ' SqlText. IIf evaluates both of its branches, so each cell's Value is read even
                ' when it turns into NULL.
                BCGbd.BD.QueryInsert("replace into NEW_SITES (outl_id, name, laty_num, lonx_num, AccesToPrimary, AccessTo3rd, PrimaryAddress, PrimaryBarrier, PrimaryThruLanes, PrimaryGAS,PrimaryDSL,PrimaryGNV,SecondaryAddress,SecondaryBarrier, SecondaryThruLanes, SecondaryGAS,SecondaryDSL,SecondaryGNV,P1_BR_NAME,P4_BR_NAME,P3_BR_NAME,Template) values (" & DataGridView1.Rows(i).Cells("OUTL_ID").Value _
                                     & ",'" & SqlText(DataGridView1.Rows(i).Cells("Name").Value) _
                                     & "','" & SqlText(DataGridView1.Rows(i).Cells("lat").Value) _
                                     & "','" & SqlText(DataGridView1.Rows(i).Cells("lon").Value) _
                                     & "'," & IIf(DataGridView1.Rows(i).Cells("Access 2 Pri.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(i).Cells("Access 2 Pri.").Value) _
                                     & "," & IIf(DataGridView1.Rows(i).Cells("Access to 3rd St.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(i).Cells("Access to 3rd St.").Value) _
                                     & ",'" & SqlText(DataGridView1.Rows(i).Cells("Primary Address").Value) _
                                     & "'," & IIf(DataGridView1.Rows(i).Cells("Barrier Pri.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(i).Cells("Barrier Pri.").Value) _
                                     & "," & IIf(DataGridView1.Rows(i).Cells("Thru Lanes Pri.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(i).Cells("Thru Lanes Pri.").Value) _
                                     & "," & IIf(DataGridView1.Rows(i).Cells("GAS Pri.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(i).Cells("GAS Pri.").Value) _
                                     & "," & IIf(DataGridView1.Rows(i).Cells("DSL Pri.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(i).Cells("DSL Pri.").Value) _
                                     & "," & IIf(DataGridView1.Rows(i).Cells("GNV Pri.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(i).Cells("GNV Pri.").Value) _
                                     & ",'" & SqlText(DataGridView1.Rows(i).Cells("Secondary Address").Value) _
                                     & "'," & IIf(DataGridView1.Rows(i).Cells("Barrier Sec.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(i).Cells("Barrier Sec.").Value) _
                                     & "," & IIf(DataGridView1.Rows(i).Cells("Thru Lanes Sec.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(i).Cells("Thru Lanes Sec.").Value) _
                                     & "," & IIf(DataGridView1.Rows(i).Cells("GAS Sec.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(i).Cells("GAS Sec.").Value) _
                                     & "," & IIf(DataGridView1.Rows(i).Cells("DSL Sec.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(i).Cells("DSL Sec.").Value) _
                                     & "," & IIf(DataGridView1.Rows(i).Cells("GNV Sec.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(i).Cells("GNV Sec.").Value) _
                                     & ",'" & SqlText(DataGridView1.Rows(i).Cells("FUEL Brand").Value) _
                                     & "','" & SqlText(DataGridView1.Rows(i).Cells("GNV Brand").Value) _
                                     & "','" & SqlText(DataGridView1.Rows(i).Cells("CST Brand").Value) _
                                     & "','" & SqlText(DataGridView1.Rows(i).Cells("Template").Value) & "')")
                ' Marks the row as stored, so unticking Show All later removes it from the grid
                ' like any other stored site.
                DataGridView1.Rows(i).Cells("NewOne").Value = 0
            End If
        Next

        ' Runs after the site loop, so a missing tactic name stops only the tactic step. The sites
        ' are already written, and the saved message is not shown.
        If RadioButton1.Checked Then
            If txtName.Text.Length = 0 Then
                MsgBox("please insert the tactic name")
                Exit Sub
            End If
            ' Select is still ticked here; NewOneTactic reads it and clears it.
            NewOneTactic()
        ElseIf RadioButton3.Checked Then
            ' RadioButton3 only shows a message; the sites written above stay.
            MsgBox("Not yet ")
        End If

        MsgBox("saved")

    End Sub

    ''' <summary>
    ''' Creates one TACTIC row in the chosen folder and subfolder, then fills OUTL_TAC for each
    ''' ticked row from that row's template. Each handled row is unticked, after which a later save
    ''' skips it.
    ''' </summary>
    Public Sub NewOneTactic()
        Dim i As Integer = 1
        For j = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(j).Cells("Select").Value = 1 Or DataGridView1.Rows(j).Cells("Select").Value = True Then
                i += 1
            End If
        Next

        ' The new id is one above the largest positive TACTIC_ID. Example: with 57 as the largest,
        ' the new tactic gets 58; with no positive ids, NZ gives 0 and the id is 1.
        Dim tacticID As Integer = Utilitarios.NZ(BCGbd.BD.QueryView("select max(TACTIC_ID) FROM TACTIC WHERE TACTIC_ID>0").Rows(0).Item(0), 0) + 1
        ' UserID comes from outside this form and is written unquoted.
        BCGbd.BD.QueryInsert("Insert Into TACTIC (UserID,TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2) Values(" & UserID & "," & tacticID.ToString _
                                             & ", '" & SqlText(txtName.Text) _
                                             & "','" & SqlText(cboFolder.Text) _
                                             & "','" & SqlText(cboSubfolder.Text) & "');")

        For k = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(k).Cells("Select").Value = 1 Or DataGridView1.Rows(k).Cells("Select").Value = True Then
                ' k is passed as the grid row index so runOneTacticTemplate can read that row's
                ' own values. The row must stay at that index until those cell reads are done.
                runOneTacticTemplate(DataGridView1.Rows(k).Cells("OUTL_ID").Value, tacticID, DataGridView1.Rows(k).Cells("Template").Value, k)
                DataGridView1.Rows(k).Cells("Select").Value = False
            End If
        Next


    End Sub

    ''' <summary>
    ''' Adds OUTL_TAC data for one outlet in one tactic. The template's stored values are copied
    ''' wherever OUTL_TAC has a column of the same name. The values in grid row rowI then set the
    ''' name, coordinates, traffic, barriers, addresses, brands, lanes and access.
    ''' </summary>
    Public Sub runOneTacticTemplate(OUTL_ID As Int32, tactic_ID As Integer, Plantilla_Name As String, rowI As Integer)


        ' An outlet already in the tactic is reported and left unchanged; nothing is inserted.
        If BCGbd.BD.QueryView("Select count(*) from OUTL_TAC where tactic_id=" & tactic_ID & " and OUTL_ID=" & OUTL_ID).Rows(0).Item(0) > 0 Then
            MsgBox("the OUTL " & OUTL_ID & " already exists in this tactic!!!!!")
            Exit Sub
        End If

        Dim DTData As DataTable
        ' Each template row matching the name yields one insert and one update. A name that
        ' matches nothing adds no OUTL_TAC row at all.
        DTData = BCGbd.BD.QueryView("select * from OUTL_TEMPLATE where PLantilla_Name='" & SqlText(Plantilla_Name) & "'")

        Dim DTSchema As DataTable
        ' limit 0 returns no rows but still gives OUTL_TAC's columns, which serve as the list of
        ' columns the update may set.
        DTSchema = BCGbd.BD.QueryView("Select * from OUTL_TAC limit 0")

        Dim dr_DTData As DataRow

        Dim i As Integer
        For i = 0 To DTData.Rows.Count - 1
            dr_DTData = DTData.Rows(i)
            ' A bare row with only the two ids is inserted first; the update below fills it by
            ' those same ids.
            BCGbd.BD.QueryInsert("INSERT INTO OUTL_TAC (OUTL_ID,TACTIC_ID) values(" & OUTL_ID & "," & tactic_ID & ")")

            Dim Update_Str As String
            ' Each copied column adds a clause ending in a comma. The fixed clauses after the loop
            ' always follow, and only the last of them has no comma, so the text before where
            ' stays valid.
            Update_Str = "Update OUTL_TAC set "
            Dim dc_col As DataColumn
            Dim existsInDest As Boolean
            For Each dc_col In DTData.Columns
                existsInDest = False
                ' Skipped here: the keys, the template name, the coordinates and every field the
                ' grid supplies, since those are set from the grid row further down.
                If dc_col.ColumnName <> "ID" And dc_col.ColumnName <> "OUTL_ID" And dc_col.ColumnName <> "LONX_NUM" And dc_col.ColumnName <> "LATY_NUM" And dc_col.ColumnName <> "Plantilla_NAME" And
                    dc_col.ColumnName <> "ADDRESS1_TRAFFIC" And
                    dc_col.ColumnName <> "ADDRESS2_TRAFFIC" And
                    dc_col.ColumnName <> "DSL_ADR1_AADT_TRAFF" And
                    dc_col.ColumnName <> "DSL_ADR2_AADT_TRAFF" And
                    dc_col.ColumnName <> "CNG_ADDR1_TRAFF" And
                    dc_col.ColumnName <> "CNG_ADDR2_TRAFF" And
                    dc_col.ColumnName <> "ADDRESS1_BARRIER" And
                    dc_col.ColumnName <> "ADDRESS2_BARRIER" And
                    dc_col.ColumnName <> "ADDRESS1_THRU_LANES" And
                    dc_col.ColumnName <> "ADDRESS2_THRU_LANES" And
                    dc_col.ColumnName <> "ACCESS_2_PRIMARY_ST" And
                    dc_col.ColumnName <> "ACCESS_TO_3RD_STREET" And
                    dc_col.ColumnName <> "TACTIC_ID" Then
                    ' Looks for an OUTL_TAC column with the same name; template columns that
                    ' OUTL_TAC lacks are dropped.
                    For Each dc_colBase As DataColumn In DTSchema.Columns
                        If dc_col.ColumnName = dc_colBase.ColumnName And dc_colBase.ColumnName <> "ID" Then
                            If dc_col.DataType Is Type.GetType("System.DateTime") Then
                                Dim rightNow As Date = Now
                                ' A null date becomes rightNow, which never differs from itself,
                                ' so only dates actually present in the template are written.
                                If Utilitarios.NZ(dr_DTData(dc_col.ColumnName), rightNow) <> rightNow Then Update_Str = Update_Str & dc_colBase.ColumnName & "='" & Utilitarios.AssembleDate(dr_DTData(dc_col.ColumnName)) & "',"
                            Else
                                ' Null is turned into -1 and then skipped. A real value of -1 is
                                ' skipped the same way. Example: a template field holding -1
                                ' leaves the column as the insert left it.
                                If Utilitarios.NZ(dr_DTData(dc_col.ColumnName), "-1").ToString <> "-1" Then Update_Str = Update_Str & dc_colBase.ColumnName & "='" & SqlText(dr_DTData(dc_col.ColumnName)) & "',"
                            End If
                            ' Removing the matched column shortens later searches. DTSchema is
                            ' built once per call, so with several template rows, a column copied
                            ' for the first is no longer matched for the later ones.
                            DTSchema.Columns.Remove(dc_colBase.ColumnName)
                            existsInDest = True
                            ' Exit For right after the removal stops enumerating a collection that
                            ' has just changed, which For Each could not continue.
                            Exit For
                        End If
                    Next
                End If

            Next

            ' Tac_Type is set to '2' for every row made here.
            Update_Str = Update_Str & "Tac_Type ='2', "
            Update_Str = Update_Str & "OUTL_NAME='" & SqlText(DataGridView1.Rows(rowI).Cells("Name").Value) & "',"
            ' Coordinates go in unquoted, and SqlText keeps a decimal point. Example: -3.7 is
            ' written as LONX_NUM=-3.7 under any culture.
            Update_Str = Update_Str & "LONX_NUM=" & SqlText(DataGridView1.Rows(rowI).Cells("lon").Value) & ","
            Update_Str = Update_Str & "LATY_NUM=" & SqlText(DataGridView1.Rows(rowI).Cells("Lat").Value) & ","
            ' Traffic and barrier values become NULL when the cell is empty.
            Update_Str = Update_Str & "ADDRESS1_TRAFFIC=" & If(DataGridView1.Rows(rowI).Cells("GAS Pri.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(rowI).Cells("GAS Pri.").Value) & ","
            Update_Str = Update_Str & "ADDRESS2_TRAFFIC=" & If(DataGridView1.Rows(rowI).Cells("GAS Sec.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(rowI).Cells("GAS Sec.").Value) & ","
            Update_Str = Update_Str & "DSL_ADR1_AADT_TRAFF=" & If(DataGridView1.Rows(rowI).Cells("DSL Pri.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(rowI).Cells("DSL Pri.").Value) & ","
            Update_Str = Update_Str & "DSL_ADR2_AADT_TRAFF=" & If(DataGridView1.Rows(rowI).Cells("DSL Sec.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(rowI).Cells("DSL Sec.").Value) & ","
            Update_Str = Update_Str & "CNG_ADDR1_TRAFF=" & If(DataGridView1.Rows(rowI).Cells("GNV Pri.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(rowI).Cells("GNV Pri.").Value) & ","
            Update_Str = Update_Str & "CNG_ADDR2_TRAFF=" & If(DataGridView1.Rows(rowI).Cells("GNV Sec.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(rowI).Cells("GNV Sec.").Value) & ","
            Update_Str = Update_Str & "ADDRESS1_BARRIER=" & If(DataGridView1.Rows(rowI).Cells("Barrier Pri.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(rowI).Cells("Barrier Pri.").Value) & ","
            Update_Str = Update_Str & "ADDRESS2_BARRIER=" & If(DataGridView1.Rows(rowI).Cells("Barrier Sec.").Value.ToString.Length = 0, "NULL", DataGridView1.Rows(rowI).Cells("Barrier Sec.").Value) & ","
            Update_Str = Update_Str & "ADDRESS_PRIMARY='" & SqlText(DataGridView1.Rows(rowI).Cells("Primary Address").Value) & "',"
            Update_Str = Update_Str & "ADDRESS_SECONDARY='" & SqlText(DataGridView1.Rows(rowI).Cells("Secondary Address").Value) & "',"

            ' P1 and P2 both take the FUEL Brand value.
            Update_Str = Update_Str & "P1_BR_NAME='" & SqlText(DataGridView1.Rows(rowI).Cells("FUEL Brand").Value) & "',"
            Update_Str = Update_Str & "P2_BR_NAME='" & SqlText(DataGridView1.Rows(rowI).Cells("FUEL Brand").Value) & "',"
            Update_Str = Update_Str & "P4_BR_NAME='" & SqlText(DataGridView1.Rows(rowI).Cells("GNV Brand").Value) & "',"
            Update_Str = Update_Str & "P3_BR_NAME ='" & SqlText(DataGridView1.Rows(rowI).Cells("CST Brand").Value) & "', "

            ' Lanes and access pass through NZ with 0 as the fallback, rather than the NULL test
            ' used for traffic and barriers.
            Update_Str = Update_Str & "ADDRESS1_THRU_LANES=" & Utilitarios.NZ(DataGridView1.Rows(rowI).Cells("Thru Lanes Pri.").Value, 0) & ", "
            Update_Str = Update_Str & "ADDRESS2_THRU_LANES=" & Utilitarios.NZ(DataGridView1.Rows(rowI).Cells("Thru Lanes Sec.").Value, 0) & ", "
            Update_Str = Update_Str & "ACCESS_2_PRIMARY_ST=" & Utilitarios.NZ(DataGridView1.Rows(rowI).Cells("Access 2 PRI.").Value, 0) & ", "
            Update_Str = Update_Str & "ACCESS_TO_3RD_STREET=" & Utilitarios.NZ(DataGridView1.Rows(rowI).Cells("Access to 3rd St.").Value, 0) & " "
            ' The where clause matches by outlet and tactic only, so it reaches every OUTL_TAC row
            ' with those two ids.
            Update_Str = Update_Str & " where OUTL_ID= " & OUTL_ID & " and TACTIC_ID=" & tactic_ID
            BCGbd.BD.QueryUpdate(Update_Str)
        Next
    End Sub


    ''' <summary>
    ''' Closing the form runs the map page's disableMarkerPotentialSitesFlujosPoint script.
    ''' </summary>
    Private Sub frmNewPotentialSites_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Utilities2.webBrowser.Document.InvokeScript("disableMarkerPotentialSitesFlujosPoint")
    End Sub

    ''' <summary>
    ''' Ticked, it appends stored NEW_SITES rows to the grid. Unticked, it removes every row whose
    ''' NewOne is 0, leaving only points added this session and not yet saved. Errors are shown in a
    ''' message box.
    ''' </summary>
    Private Sub chbShowAll_CheckedChanged(sender As Object, e As EventArgs) Handles chbShowAll.CheckedChanged
        Try
            If chbShowAll.Checked Then
                ' Every stored site is appended with NewOne = 0. A site already in the grid (one
                ' saved while its row stays) is skipped, as its id may be there only once.
                Dim dt_NewSites As DataTable = BCGbd.BD.QueryView("select * from NEW_SITES")
                For i = 0 To dt_NewSites.Rows.Count - 1
                    If workTable.Select("OUTL_ID=" & dt_NewSites.Rows(i)("OUTL_ID")).Length > 0 Then Continue For
                    Dim dr As DataRow = workTable.NewRow
                    dr("OUTL_ID") = dt_NewSites.Rows(i)("OUTL_ID")
                    dr("Name") = dt_NewSites.Rows(i)("Name")
                    dr("NewOne") = 0
                    ' Null brands become 0, stored as text in these string columns.
                    dr("FUEL Brand") = IIf(IsDBNull(dt_NewSites.Rows(i)("P1_BR_NAME")), 0, dt_NewSites.Rows(i)("P1_BR_NAME"))
                    dr("GNV Brand") = IIf(IsDBNull(dt_NewSites.Rows(i)("P4_BR_NAME")), 0, dt_NewSites.Rows(i)("P4_BR_NAME"))
                    dr("CST Brand") = IIf(IsDBNull(dt_NewSites.Rows(i)("P3_BR_NAME")), 0, dt_NewSites.Rows(i)("P3_BR_NAME"))
                    dr("Lat") = dt_NewSites.Rows(i)("Laty_num")
                    dr("Lon") = dt_NewSites.Rows(i)("Lonx_num")
                    dr("Primary Address") = IIf(IsDBNull(dt_NewSites.Rows(i)("PrimaryAddress")), "", dt_NewSites.Rows(i)("PrimaryAddress"))
                    ' Null numeric and yes/no fields load as 0, not as empty. Example: a stored
                    ' NULL PrimaryGAS shows 0 and, if saved again, is written as 0 rather than
                    ' NULL, because the Length = 0 test in Button1_Click no longer applies.
                    dr("Barrier Pri.") = IIf(IsDBNull(dt_NewSites.Rows(i)("PrimaryBarrier")), 0, dt_NewSites.Rows(i)("PrimaryBarrier"))
                    dr("Thru Lanes Pri.") = IIf(IsDBNull(dt_NewSites.Rows(i)("PrimaryThruLanes")), 0, dt_NewSites.Rows(i)("PrimaryThruLanes"))
                    dr("Gas Pri.") = IIf(IsDBNull(dt_NewSites.Rows(i)("PrimaryGAS")), 0, dt_NewSites.Rows(i)("PrimaryGAS"))
                    dr("DSL Pri.") = IIf(IsDBNull(dt_NewSites.Rows(i)("PrimaryDSL")), 0, dt_NewSites.Rows(i)("PrimaryDSL"))
                    dr("GNV Pri.") = IIf(IsDBNull(dt_NewSites.Rows(i)("PrimaryGNV")), 0, dt_NewSites.Rows(i)("PrimaryGNV"))
                    dr("Secondary Address") = IIf(IsDBNull(dt_NewSites.Rows(i)("SecondaryAddress")), 0, dt_NewSites.Rows(i)("SecondaryAddress"))
                    dr("Barrier Sec.") = IIf(IsDBNull(dt_NewSites.Rows(i)("SecondaryBarrier")), 0, dt_NewSites.Rows(i)("SecondaryBarrier"))
                    dr("Thru Lanes Sec.") = IIf(IsDBNull(dt_NewSites.Rows(i)("SecondaryThruLanes")), 0, dt_NewSites.Rows(i)("SecondaryThruLanes"))
                    dr("Gas Sec.") = IIf(IsDBNull(dt_NewSites.Rows(i)("SecondaryGAS")), 0, dt_NewSites.Rows(i)("SecondaryGAS"))
                    dr("DSL Sec.") = IIf(IsDBNull(dt_NewSites.Rows(i)("SecondaryDSL")), 0, dt_NewSites.Rows(i)("SecondaryDSL"))
                    dr("GNV Sec.") = IIf(IsDBNull(dt_NewSites.Rows(i)("SecondaryGNV")), 0, dt_NewSites.Rows(i)("SecondaryGNV"))
                    dr("Access 2 Pri.") = IIf(IsDBNull(dt_NewSites.Rows(i)("AccesToPrimary")), 0, dt_NewSites.Rows(i)("AccesToPrimary"))
                    dr("Access to 3rd St.") = IIf(IsDBNull(dt_NewSites.Rows(i)("AccessTo3rd")), 0, dt_NewSites.Rows(i)("AccessTo3rd"))
                    workTable.Rows.Add(dr)
                Next
            Else
                Dim I As Integer

                Dim cta As Integer = DataGridView1.RowCount - 1
                I = 0
                ' Removing a row shifts the ones after it up, so the index steps back and the end
                ' shrinks to test the same position again. Example with rows new, stored, stored,
                ' new: the row at I = 1 is removed, I = 1 is tested again and removed, then I = 1
                ' holds the last new row, and the loop ends with two rows.
                Do While I <= cta
                    If DataGridView1.Rows(I).Cells("NewOne").Value = 0 Then
                        DataGridView1.Rows.RemoveAt(I)
                        I -= 1
                        cta -= 1
                    End If

                    I += 1
                Loop
            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

End Class
