Imports System.Globalization
Imports BCGbd
Imports QuabeRo

''' <summary>
''' The gas station's record (LAGAS/NAGAS) as the tactic window and the tree open it: the outlet
''' from OUTL, or its planned change from OUTL_TAC when set_is_a_Tactic was called. It fills,
''' checks and saves the record like frmGasLat_Edit, and adds the tactic tools of its tool bar:
''' change type, Create/Alter tactic, templates, photos and the trade-area grid.
''' </summary>
Partial Public Class frmGasLat
    Inherits TorriVo.frmParent

    Private cntl As Control
    Private combo As ComboDORVANEX
    Private myCheckbox As CheckBox
    Private comboBox_ As ComboBox
    Private myRadioButton As RadioButton
    ''' <summary>
    ''' dt and dr hold the record shown. setData writes the edits back into dr, and the quality
    ''' checks read dr.
    ''' </summary>
    Private dt As DataTable
    Private dr As DataRow
    Private myOutlID As Integer
    Private myTacticID As Integer
    ''' <summary>
    ''' Set only by set_is_a_Tactic. The Previous and Next buttons clear it, after which Save writes
    ''' to OUTL.
    ''' </summary>
    Private IS_THIS_A_TACTIC As Boolean
    ''' <summary>
    ''' The whole LK table, loaded once in Load; getData filters it for each lookup combo.
    ''' </summary>
    Private tabComboDORVANEX As DataTable

    ''' <summary>
    ''' Call this and iniID before the form is shown, because Load reads both values.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub

    Public Sub iniID(ByVal ID As Integer)
        myOutlID = ID
    End Sub

    Private Sub ROForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Version 5 and lower show three price text boxes; later versions show one price combo.
        If Version1 <= 5 Then
            txtPrice1.Visible = True
            txtPrice2.Visible = True
            txtPrice3.Visible = True
            cboPrice.Visible = False
        Else
            txtPrice1.Visible = False
            txtPrice2.Visible = False
            txtPrice3.Visible = False
            cboPrice.Visible = True
        End If

        ' The tree opens the form without an id; it then shows the outlet chosen there.
        If myOutlID <= 0 Then myOutlID = nSubjectOUTL

        ' The Previous and Next buttons are shown only when ApplicationEmpresaUser equals this
        ' value.
        If ApplicationEmpresaUser = "DORVANEX" Then
            butDORVANEXNext.Visible = True
            butDORVANEXPrevious.Visible = True
        Else
            butDORVANEXNext.Visible = False
            butDORVANEXPrevious.Visible = False
        End If

        ' Margins are in hundredths of an inch, 10 on each side, and the page is portrait.
        PrintDocument1.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' Language names a column of LK; where that column is empty for a code, CODE_NAME is shown
        ' instead. Each row keeps LK_GRP_NAME so getData can filter by group.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        ' Each brand combo lists the distinct non-null brands of its product column in OUTL.
        FillComboBox(cboGASBrand, BD.QueryView("select distinct P1_BR_NAME,P1_BR_NAME from OUTL where P1_BR_NAME is not null order by P1_BR_NAME"), True, "")
        FillComboBox(cboCSTBrand, BD.QueryView("select distinct P3_BR_NAME,P3_BR_NAME from OUTL where P3_BR_NAME is not null order by P3_BR_NAME"), True, "")
        FillComboBox(cboGNVBrand, BD.QueryView("select distinct P4_BR_NAME,P4_BR_NAME from OUTL where P4_BR_NAME is not null order by P4_BR_NAME"), True, "")

        ' The types are read in BASE_CODE order, and the list index is what is stored as TAC_TYPE.
        ' Index 0, the first type, is rejected by Create/Alter.
        Dim dtx As DataTable = BD.queryDataTable("Select if(" & Language & " = '',CODE_NAME," & Language & ") From LK Where LK_GRP_NAME='TACTIC_TYPE' Order By BASE_CODE")
        Tipo_Tactica.Items.Clear()
        For i As Integer = 0 To dtx.Rows.Count - 1
            Tipo_Tactica.Items.Add(dtx.Rows(i).Item(0).ToString)
        Next
        If Tipo_Tactica.Items.Count > 0 Then Tipo_Tactica.SelectedIndex = 0

        Dim dtTemplates As DataTable = BD.queryDataTable("Select Plantilla_NAME From OUTL_TEMPLATE;")
        cbo_Templates.Items.Clear()
        For i As Integer = 0 To dtTemplates.Rows.Count - 1
            cbo_Templates.Items.Add(dtTemplates.Rows(i).Item(0))
        Next

        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        ' A new outlet at the map point (setNewNB, New_EDS): a new build in the tactic under the
        ' next free OUTL_ID from 10001, as the other models' forms make it.
        If New_EDS Then
            ' The new OUTL_ID is one past the highest in OUTL and OUTL_TAC together, but at least
            ' 10001: a max of 9500 gives 10001 and a max of 10230 gives 10231. NZ makes empty
            ' tables count as 0.
            myOutlID = Math.Max(CInt(NZ(BD.QueryView("select max(OUTL_ID) from (select OUTL_ID from OUTL union select OUTL_ID from OUTL_TAC) as t;").Rows(0)(0), 0)), 10000) + 1
            ' Inserted with TAC_TYPE 2 in the current myTacticID at the map point; fY_coord is
            ' stored as the latitude and fX_coord as the longitude.
            Using cn As New MySql.Data.MySqlClient.MySqlConnection(BD.getConnecionString()), cmd As New MySql.Data.MySqlClient.MySqlCommand("insert into OUTL_TAC (OUTL_ID, TACTIC_ID, TAC_TYPE, LATY_NUM, LONX_NUM) values (@id, @tactic, 2, @lat, @lon)", cn)
                cmd.Parameters.AddWithValue("@id", myOutlID)
                cmd.Parameters.AddWithValue("@tactic", myTacticID)
                cmd.Parameters.AddWithValue("@lat", fY_coord)
                cmd.Parameters.AddWithValue("@lon", fX_coord)
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
            ' Cleared so the next form that is opened does not create another outlet.
            New_EDS = False
        End If
        If IS_THIS_A_TACTIC Then
            ' The tactic's row of the outlet; an outlet the tactic leaves as it is shows its OUTL
            ' row, to be altered from here.
            dt = BD.QueryView("SELECT * from OUTL_TAC WHERE OUTL_ID=" & myOutlID & " AND TACTIC_ID=" & myTacticID & ";")
            If dt.Rows.Count = 0 Then
                ' "0 as TAC_TYPE" gives the OUTL row the column that the type list reads below.
                ' The row has no TACTIC_ID, so Save refuses it.
                dt = BD.QueryView("SELECT *,0 as TAC_TYPE from OUTL Where OUTL_ID=" & myOutlID & ";")
            Else
                ' The outlet is already in the tactic, so only Save updates it and Create/Alter is
                ' hidden.
                Create_Alter_Tac.Visible = False
            End If
            Save.Visible = True
            ' The stored type number selects the type list entry at the same index; a null selects
            ' the first.
            Tipo_Tactica.SelectedIndex = NZ(dt.Rows(0).Item("TAC_TYPE"), 0)
        Else
            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID=" & myOutlID & ";")
            Save.Visible = True
        End If
        ' dr is the record that getData shows, setData edits and the checks read.
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()

        ' Translates the text of labels, buttons and checkboxes on each tab page and inside group
        ' boxes one level deep. Controls nested deeper are not visited.
        For i = 0 To TabControl1.TabPages.Count - 1
            For Each ctrl As Object In TabControl1.TabPages(i).Controls
                If TypeName(ctrl) = "GroupBox" Then
                    For Each child As Object In ctrl.Controls
                        ' TypeName gives the exact class name, so controls of derived classes are
                        ' not translated.
                        If TypeName(child) = "Label" Or TypeName(child) = "Button" Or TypeName(child) = "CheckBox" Then
                            Try
                                child.Text = Translated_Str(child.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                    Next
                ElseIf TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then
                    Try
                        ctrl.Text = Translated_Str(ctrl.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            Next
        Next
        ' At this point Me.Text holds the title that Fill_Form built, with the id and the name.
        Me.Text = Translated_Str(Me.Text)
    End Sub

    Private Sub Fill_Form()
        ' Visits the same controls as the translation loop: the direct children of each page and
        ' the children of its group boxes.
        For i = 0 To TabControl1.TabPages.Count - 1
            For Each ctrl As Object In TabControl1.TabPages(i).Controls
                If TypeName(ctrl) = "GroupBox" Then
                    For Each child As Object In ctrl.Controls
                        getData(child, dr)
                    Next
                Else
                    getData(ctrl, dr)
                End If
            Next
        Next
        Me.Text = "Atributos OUTL: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
    End Sub

    ''' <summary>
    ''' Shows one column of the row in the control named by its Tag: a lookup combo by LK code,
    ''' a "#" combo by its list index, a "%" combo by its text, "#" text boxes as numbers.
    ''' </summary>
    Public Sub getData(ByVal cntl As Control, ByVal row As DataRow)
        Try
            ' Only a column the row holds (an OUTL row has no TACTIC_DESC, for one).
            Dim column As String = If(cntl.Tag Is Nothing, "", cntl.Tag.ToString.TrimStart("#"c, "%"c))
            ' An untagged control passes this check and still goes through the type branches
            ' below.
            If column <> "" AndAlso Not row.Table.Columns.Contains(column) Then Exit Sub
            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                If combo.DataSource IsNot Nothing Then combo.DataSource.Clear()
                ' DV is the table's own DefaultView, shared by all lookup combos. Its RowFilter is
                ' set anew on each call before ToTable copies the matching rows.
                Dim DV As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                DV.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                If DV.Count > 0 Then
                    FillComboBox(combo, DV.ToTable, False, "")
                    ' A null column selects code 0.
                    If combo.Tag <> "" Then combo.SelectedValue = CStr(IIf(IsDBNull(row(combo.Tag)), 0, row(combo.Tag)))
                End If
            ElseIf TypeOf cntl Is ComboBox Then
                comboBox_ = cntl
                ' For a "#" combo, the items come from DLookup_Array on the column name, and the
                ' stored number is the selected index; null selects the first item.
                If Strings.Left(cntl.Tag, 1) = "#" Then
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))
                    comboBox_.SelectedIndex = NZ(row(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                    ' "%" and plain tags both set the text; only "#" changes what setData stores.
                    comboBox_.Text = NZ(row(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")
                ElseIf cntl.Tag <> "" Then
                    comboBox_.Text = NZ(row(cntl.Tag), "")
                End If
            ElseIf TypeOf cntl Is TextBox Then
                ' A bare "#" tag names no column and is skipped.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        ' Latitude, longitude and OUTL_ID are shown as stored, keeping their
                        ' decimals. Other "#" numbers are rounded to whole numbers with group
                        ' separators, e.g. 12345.6 shows as "12,346" in an English culture.
                        If cntl.Tag.ToString().ToUpper() = "#LATY_NUM" Or cntl.Tag.ToString().ToUpper() = "#LONX_NUM" Or cntl.Tag.ToString().ToUpper() = "#OUTL_ID" Then
                            cntl.Text = NZ(row(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                        Else
                            cntl.Text = CDbl(NZ(row(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)).ToString("N0", CultureInfo.CurrentCulture.NumberFormat)
                        End If
                    Else
                        cntl.Text = NZ(row(cntl.Tag), "")
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                ' Only a stored 1 checks the box; null, 0 or any other value leaves it unchecked.
                If NZ(row(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    If NZ(row(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' A failing control shows its message with its Tag. Fill_Form calls this once per
            ' control, so the remaining controls still load.
            MsgBox(ex.Message & " " & cntl.Tag)
        End Try
    End Sub

    ''' <summary>
    ''' Adds "column=value, " for one control to Update_Str and copies the value into dr, so the
    ''' quality checks see the edited record.
    ''' </summary>
    Public Sub setData(ByRef Update_Str As String, ByVal cntl As Object)
        ' Untagged controls, empty tags and a bare "#" add nothing.
        If cntl.Tag Is Nothing OrElse cntl.Tag.ToString = "" OrElse cntl.Tag.ToString = "#" Then Exit Sub
        Dim column As String = cntl.Tag.ToString
        If Strings.Left(column, 1) = "#" Or Strings.Left(column, 1) = "%" Then column = Strings.Right(column, Len(column) - 1)
        ' Columns the record lacks are skipped, so a control bound to a column only OUTL_TAC has
        ' is left out of an OUTL update, and the other way round.
        If Not dr.Table.Columns.Contains(column) Then Exit Sub
        If TypeOf cntl Is ComboDORVANEX Then
            ' A lookup combo writes its selected code unquoted.
            Update_Str &= column & "=" & Util_Functions.Isnothing(cntl.SelectedValue, 0) & ", "
            dr.Item(column) = Util_Functions.Isnothing(cntl.SelectedValue, 0)
        ElseIf TypeOf cntl Is ComboBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then
                Update_Str &= column & "=" & cntl.SelectedIndex & ", "
                dr.Item(column) = cntl.SelectedIndex
            Else
                ' Text values are wrapped in double quotes with inner double quotes doubled: a"b
                ' becomes "a""b".
                Update_Str &= column & "=""" & Replace(cntl.Text, """", """""") & """, "
                dr.Item(column) = cntl.Text
            End If
        ElseIf TypeOf cntl Is TextBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' "#" text is parsed in the current culture, so the grouped text that getData
                ' shows reads back: "12,346" gives 12346, and blank gives 0. Str then writes the
                ' number with a period as decimal point in any culture, with a leading space for
                ' positives.
                Dim n As Double = If(cntl.Text.Trim = "", 0, Double.Parse(cntl.Text, NumberStyles.Any, CultureInfo.CurrentCulture))
                Update_Str &= column & "=" & Str(n) & ", "
                dr.Item(column) = n
            Else
                Update_Str &= column & "=""" & Replace(cntl.Text, """", """""") & """, "
                dr.Item(column) = cntl.Text
            End If
        ElseIf TypeOf cntl Is CheckBox Then
            ' A checkbox is stored as 1 only when fully checked, otherwise 0.
            Dim v As Integer = If(cntl.CheckState = CheckState.Checked, 1, 0)
            Update_Str &= column & "=" & v & ", "
            dr.Item(column) = v
        ElseIf TypeOf cntl Is RadioButton Then
            Dim v As Integer = If(cntl.Checked, 1, 0)
            Update_Str &= column & "=" & v & ", "
            dr.Item(column) = v
        End If
    End Sub

    ''' <summary>
    ''' The SET list of every tagged control of the tab pages, without the trailing comma.
    ''' </summary>
    Private Function Set_List() As String
        Dim Update_Str As String = ""
        For i = 0 To TabControl1.TabPages.Count - 1
            For Each ctrl As Object In TabControl1.TabPages(i).Controls
                If TypeName(ctrl) = "GroupBox" Then
                    For Each child As Object In ctrl.Controls
                        setData(Update_Str, child)
                    Next
                Else
                    setData(Update_Str, ctrl)
                End If
            Next
        Next
        ' Drops the ", " that setData leaves after the last pair: "A=1, B=2, " becomes "A=1, B=2".
        Return Update_Str.Substring(0, Update_Str.Length - 2)
    End Function

    ''' <summary>
    ''' Saves the record: into the tactic's OUTL_TAC row when it is one, else into OUTL.
    ''' </summary>
    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        Me.Cursor = Cursors.WaitCursor
        ' TACTIC_ID is in dt only when the OUTL_TAC row was found. The OUTL fallback shown for a
        ' tactic lacks it, so it falls to the last branch.
        If IS_THIS_A_TACTIC And dt.Columns.Contains("TACTIC_ID") Then
            ' The type list index is written as TAC_TYPE after the fields.
            BD.QueryUpdate("Update OUTL_TAC Set " & Set_List() & ", TAC_TYPE=" & Tipo_Tactica.SelectedIndex & " Where OUTL_ID=" & myOutlID & " And TACTIC_ID=" & myTacticID)
        ElseIf Not IS_THIS_A_TACTIC Then
            BD.QueryUpdate("Update OUTL Set " & Set_List() & " Where OUTL_ID=" & myOutlID)
        Else
            Me.Cursor = Cursors.Default
            MsgBox("This outlet is not in the tactic: use Create/Alter Tactic.")
            Exit Sub
        End If
        ' The checks run again on dr, which Set_List has just updated.
        Set_Error_Mesages()
        Me.Cursor = Cursors.Default
        MsgBox("Store attributes have been saved")
    End Sub

    Private Sub ErrorCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub

    Private Sub Set_Error_Mesages()
        ' LogicChecks_Lat fills QCONTROL_LA's error list from dr. The grid then gets
        ' Error_Index_Lat rows, with the message from column 1 and a hidden value from column 2.
        QCONTROL_LA.LogicChecks_Lat(dr, IS_THIS_A_TACTIC)
        With DataGridView1
            ' Columns are cleared first, so each run starts with a fresh two-column grid.
            .Columns.Clear()
            .RowCount = QCONTROL_LA.Error_Index_Lat
            .ColumnCount = 2
            .Columns.Item(0).Width = 450
            For Each myrow As DataGridViewRow In .Rows
                myrow.Cells(0).Value = QCONTROL_LA.Errorlist_Lat(myrow.Index, 1)
                myrow.Cells(1).Value = QCONTROL_LA.Errorlist_Lat(myrow.Index, 2)
            Next
            .Columns.Item(1).Visible = False
        End With
    End Sub

    Private Sub butDORVANEXPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDORVANEXPrevious.Click
        ' Previous is the nearest lower OUTL_ID in OUTL; at the first outlet nothing changes.
        Dim dtPrev As DataTable = BD.QueryView("SELECT * from OUTL Where OUTL_ID< " & myOutlID & " order by OUTL_ID desc limit 1;")
        If dtPrev.Rows.Count = 0 Then Exit Sub
        ' Paging always leaves tactic mode, so Save then writes to OUTL.
        IS_THIS_A_TACTIC = False
        dt = dtPrev
        dr = dt.Rows(0)
        myOutlID = dr("OUTL_ID")
        Fill_Form()
        Set_Error_Mesages()
    End Sub

    Private Sub butDORVANEXNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDORVANEXNext.Click
        ' Next is the nearest higher OUTL_ID; at the last outlet nothing changes.
        Dim dtNext As DataTable = BD.QueryView("SELECT * from OUTL Where OUTL_ID> " & myOutlID & " order by OUTL_ID asc limit 1;")
        If dtNext.Rows.Count = 0 Then Exit Sub
        IS_THIS_A_TACTIC = False
        dt = dtNext
        dr = dt.Rows(0)
        myOutlID = dr("OUTL_ID")
        Fill_Form()
        Set_Error_Mesages()
    End Sub

    ''' <summary>
    ''' Writes the record as shown into OUTL_TAC as a change of the chosen type, for the tactic
    ''' that Save_Tac_Frm picks or creates, then closes.
    ''' </summary>
    Private Sub Create_Alter_Tac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_Alter_Tac.Click
        ' Index 0 counts as no type chosen.
        If Tipo_Tactica.SelectedIndex > 0 Then
            Tipo_de_Tactica = Tipo_Tactica.SelectedIndex
            Dim f As New Save_Tac_Frm
            f.setOutl(myOutlID)
            ' ShowDialog blocks until the dialog closes, and its result comes back only through
            ' the globals.
            f.ShowDialog(Me)
            ' True here means the dialog closed without creating a TACTIC row.
            If NB_Cancel_Early Then Exit Sub
            ' The new row holds every tagged field that the record has, the chosen type, and
            ' New_Tactic_id from the dialog.
            BD.QueryInsert("Insert into OUTL_TAC Set " & Set_List() & ", TAC_TYPE=" & Tipo_de_Tactica & ", TACTIC_ID=" & New_Tactic_id)
            ' Reset after use. REFRES_TACTIC_TREE then reloads the tree of an open
            ' Ejecutar_Estrategia window.
            New_Tactic_File = False
            REFRES_TACTIC_TREE()
            Me.Close()
        Else
            MsgBox("No indicó tipo de táctica")
        End If
    End Sub

    ''' <summary>
    ''' Loads the chosen OUTL_TEMPLATE row into the form; Save or Create/Alter Tactic keeps it.
    ''' </summary>
    Private Sub cbo_Templates_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Templates.SelectedIndexChanged
        ' The question comes on every selection; No leaves the form unchanged.
        If MessageBox.Show(Me, "Are you sure you want to LOAD a new Template into this tactic?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' The name is quoted with double quotes, with inner ones doubled.
        Dim template As DataTable = BD.queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=""" & cbo_Templates.Text.Replace("""", """""") & """;")
        If template.Rows.Count = 0 Then Exit Sub
        For i = 0 To TabControl1.TabPages.Count - 1
            For Each ctrl As Object In TabControl1.TabPages(i).Controls
                ' A group box gives its children, and any other control is wrapped in a one-item
                ' array, so both go through the same loop.
                For Each c As Object In If(TypeName(ctrl) = "GroupBox", ctrl.Controls, New Object() {ctrl})
                    Dim column As String = If(c.Tag Is Nothing, "", c.Tag.ToString.TrimStart("#"c, "%"c))
                    ' Identity and position columns are never taken from a template, so the outlet
                    ' keeps its id and place. Columns the template lacks keep their current
                    ' values.
                    If column <> "" And column.ToUpper <> "OUTL_ID" And column.ToUpper <> "LATY_NUM" And column.ToUpper <> "LONX_NUM" And template.Columns.Contains(column) Then
                        ' Only the controls change here; the database is written on a later Save
                        ' or Create/Alter.
                        getData(c, template.Rows(0))
                    End If
                Next
            Next
        Next
        MsgBox("Template has been loaded.")
    End Sub

    ''' <summary>
    ''' Saves the record shown as a new OUTL_TEMPLATE row under the name the user gives.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim name As String = InputBox("Enter template Name", "Create a New Template", "NewName")
        ' Cancel in InputBox returns an empty string, so nothing is created.
        If name = "" Then Exit Sub
        Dim quoted As String = name.Replace("'", "''")
        If BD.QueryView("Select * from OUTL_TEMPLATE Where Plantilla_NAME='" & quoted & "'").Rows.Count > 0 Then
            If MessageBox.Show(Me, "Template Exist.  Do you want to replace it?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            ' Replacing means deleting the old row and inserting a new one under the same name.
            BD.QueryDelete("Delete from OUTL_TEMPLATE Where Plantilla_NAME='" & quoted & "'")
        End If
        BD.QueryInsert("Insert into OUTL_TEMPLATE (Plantilla_NAME) Values ('" & quoted & "');")
        Dim Update_Str As String = ""
        Dim templateColumns As DataTable = BD.QueryView("Select * from OUTL_TEMPLATE limit 0")
        ' Reuses Set_List, which also copies the form into dr, and keeps the pairs whose column
        ' OUTL_TEMPLATE has; each pair is split at its first "=".
        For Each item As String In Set_List().Split(New String() {", "}, StringSplitOptions.None)
            Dim column As String = item.Split("="c)(0)
            If column.ToUpper <> "OUTL_ID" And column.ToUpper <> "LATY_NUM" And column.ToUpper <> "LONX_NUM" And templateColumns.Columns.Contains(column) Then Update_Str &= item & ", "
        Next
        ' With no matching column, the template row keeps only its name.
        If Update_Str <> "" Then BD.QueryUpdate("Update OUTL_TEMPLATE Set " & Update_Str.Substring(0, Update_Str.Length - 2) & " Where Plantilla_NAME='" & quoted & "'")
        cbo_Templates.Items.Add(name)
        MsgBox("Template has been created.")
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim f As New frmPhotos
        ' Uses the current myOutlID, which is the paged outlet after Previous or Next.
        f.iniID(myOutlID)
        f.Show()
    End Sub

    Private Sub TA_REPORT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TA_REPORT.Click
        Dim f As New Entor_Gen
        f.iniID(myOutlID)
        f.Show()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Only TabPage1 is printed, drawn into a bitmap of its client size and placed at 20,20 on
        ' a single page.
        Dim bmp As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)
        TabPage1.DrawToBitmap(bmp, TabPage1.ClientRectangle)
        e.Graphics.DrawImage(bmp, 20, 20)
        bmp.Dispose()
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' The dialog edits the document's own page settings and assigns them back on OK.
        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        Try
            If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
