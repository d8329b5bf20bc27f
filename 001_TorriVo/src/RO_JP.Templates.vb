' Moves values between the form's tab pages and database tables, using each input control's Tag as
' the column name. Create_Alter_EDS fills a new OUTL_TAC row from the controls and saves it for
' the current Tactic_Counter. TSB_TEMPLATE_Click stores the same kind of values as a named
' OUTL_TEMPLATE row, and choosing an entry in cbo_Templates copies a stored template back into the
' controls. All three walk TabControl1 page by page, and a leading "#" on a Tag marks a numeric
' column. Controls inside a GroupBox are read one level down when saving, but the template loader
' matches only controls sitting directly on a page.
Partial Public Class RO_JP
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds one new row for OUTL_TAC from the controls and writes it with BD.UpdateDataTable,
    ''' returning True only when that write succeeds. The query supplies the column layout that
    ''' NewRow follows, and the new row is added beside any rows the query returned for this
    ''' TACTIC_ID.
    ''' </summary>
    Private Function Create_Alter_EDS() As Boolean
        Dim DT As DataTable
        DT = BD.queryDataTable("Select * FROM OUTL_TAC" _
                                   & " WHERE TACTIC_ID=" & Tactic_Counter.ToString & ";")
        Dim DR As DataRow = DT.NewRow

        Try

            For j As Integer = 0 To TabControl1.TabPages.Count - 1
                ' Each Tag read here must name an OUTL_TAC column; a Tag with no matching column
                ' makes DR.Item throw, which lands in the Catch and returns False.
                For Each cntl In TabControl1.TabPages.Item(j).Controls


                    ' Only one level of nesting is read: children of a GroupBox are handled here,
                    ' but a container inside a GroupBox is not looked into.
                    If TypeName(cntl) = "GroupBox" Then


                        For Each cntl_in_Group As Control In cntl.Controls

                            ' Tested before the plain ComboBox branch, so this control stores its
                            ' SelectedValue, passed through QCONTROL_JP.Isnothing with 0, rather
                            ' than its Text.
                            If TypeOf (cntl_in_Group) Is ComboDORVANEX Then
                                Dim cbo_DORVANEX = DirectCast(cntl_in_Group, ComboDORVANEX)
                                DR.Item(cbo_DORVANEX.Tag) = QCONTROL_JP.Isnothing(cbo_DORVANEX.SelectedValue, 0)

                            ElseIf TypeOf (cntl_in_Group) Is System.Windows.Forms.ComboBox Then

                                ' Inside a group box a combo's Tag is used as is, so a "#" or "%"
                                ' prefix is not stripped here as it is for combos placed straight
                                ' on a page.
                                Dim cbo = DirectCast(cntl_in_Group, System.Windows.Forms.ComboBox)
                                DR.Item(cbo.Tag) = cbo.Text

                            ElseIf TypeOf (cntl_in_Group) Is TextBox AndAlso cntl_in_Group.Tag <> "" AndAlso cntl_in_Group.Tag <> "#" Then

                                ' Empty Tags and a bare "#" were excluded above, so a "#" Tag
                                ' always has a column name after it. Example: Tag "#QTY" with Text
                                ' "12.5 units" stores Val's 12.5 in QTY; text with no leading
                                ' number stores 0.
                                If Microsoft.VisualBasic.Left(cntl_in_Group.Tag, 1) = "#" Then
                                    DR(Microsoft.VisualBasic.Right(cntl_in_Group.Tag, Len(cntl_in_Group.Tag) - 1)) = Val(cntl_in_Group.Text)
                                Else
                                    DR.Item(cntl_in_Group.Tag) = cntl_in_Group.Text
                                End If
                            ElseIf TypeOf (cntl_in_Group) Is System.Windows.Forms.CheckBox Then
                                ' The form-level myCheckbox field is reused as a scratch variable.
                                ' Checked gives 1, while Unchecked and Indeterminate both give 0.
                                ' CheckBoxes have no Tag test, so each one needs a Tag naming a
                                ' column.
                                Me.myCheckbox = DirectCast(cntl_in_Group, System.Windows.Forms.CheckBox)
                                If Me.myCheckbox.CheckState = CheckState.Checked Then
                                    DR.Item(Me.myCheckbox.Tag) = 1
                                Else
                                    DR.Item(Me.myCheckbox.Tag) = 0
                                End If

                            ElseIf TypeOf (cntl_in_Group) Is System.Windows.Forms.RadioButton Then

                                Me.myRadioButton = DirectCast(cntl_in_Group, System.Windows.Forms.RadioButton)
                                ' Untagged radio buttons are skipped. A tagged one stores 1 or 0
                                ' in its own column, so each option of a group needs its own
                                ' column.
                                If Me.myRadioButton.Tag <> "" Then
                                    If Me.myRadioButton.Checked Then
                                        DR.Item(Me.myRadioButton.Tag) = 1
                                    Else
                                        DR.Item(Me.myRadioButton.Tag) = 0
                                    End If
                                End If
                            End If
                        Next
                    Else
                        If TypeOf (cntl) Is ComboDORVANEX Then
                            Dim cbo_DORVANEX = DirectCast(cntl, ComboDORVANEX)
                            DR.Item(cbo_DORVANEX.Tag) = QCONTROL_JP.Isnothing(cbo_DORVANEX.SelectedValue, 0)

                        ElseIf TypeOf (cntl) Is System.Windows.Forms.ComboBox Then
                            Dim cbo = DirectCast(cntl, System.Windows.Forms.ComboBox)
                            ' "#" strips the prefix and stores Val of the text, e.g. Tag "#QTY"
                            ' with Text "3" stores 3 in QTY; "%" strips the prefix but keeps the
                            ' text as a string.
                            If Microsoft.VisualBasic.Left(cbo.Tag, 1) = "#" Then
                                DR.Item(Microsoft.VisualBasic.Right(cbo.Tag, Len(cbo.Tag) - 1)) = Val(cbo.Text)
                            ElseIf Microsoft.VisualBasic.Left(cbo.Tag, 1) = "%" Then
                                DR.Item(Microsoft.VisualBasic.Right(cbo.Tag, Len(cbo.Tag) - 1)) = cbo.Text
                            Else
                                DR.Item(cbo.Tag) = cbo.Text
                            End If

                        ElseIf TypeOf (cntl) Is TextBox AndAlso cntl.Tag <> "" AndAlso cntl.Tag <> "#" Then

                            If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                                DR(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Val(cntl.Text)
                            Else
                                DR.Item(cntl.Tag) = cntl.Text
                            End If
                        ElseIf TypeOf (cntl) Is System.Windows.Forms.CheckBox Then

                            Me.myCheckbox = DirectCast(cntl, System.Windows.Forms.CheckBox)
                            If Me.myCheckbox.CheckState = CheckState.Checked Then
                                DR.Item(Me.myCheckbox.Tag) = 1
                            Else
                                DR.Item(Me.myCheckbox.Tag) = 0
                            End If
                        ElseIf TypeOf (cntl) Is System.Windows.Forms.RadioButton Then
                            Me.myRadioButton = DirectCast(cntl, System.Windows.Forms.RadioButton)
                            If Me.myRadioButton.Tag <> "" Then
                                If Me.myRadioButton.Checked Then
                                    DR.Item(Me.myRadioButton.Tag) = 1
                                Else
                                    DR.Item(Me.myRadioButton.Tag) = 0
                                End If
                            End If
                        End If

                    End If

                Next

            Next

            ' Set after the loop, so these two values win over any control whose Tag names the
            ' same columns.
            DR("Tac_Type") = Tipo_de_Tactica
            DR("TACTIC_ID") = Tactic_Counter


            DT.Rows.Add(DR)
            ' On a failed write the message from BD.LastError is shown and execution falls through
            ' to Return False.
            If BD.UpdateDataTable(DT, "OUTL_TAC") Then Return True
            MsgBox(BD.LastError)

        Catch ex As Exception
            ' Any failure is shown to the user and returns False, so the caller keeps the form
            ' open. If it happens before the row is added, nothing is written.
            MsgBox(ex.Message)
        End Try
        Return False
    End Function

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Entor_Gen.Show()
        Exit Sub


    End Sub

    ''' <summary>
    ''' Saves the current control values as a named template. One INSERT creates a row holding only
    ''' the name, then one UPDATE per tab page fills in that page's columns. Cancelling the InputBox
    ''' returns an empty string and ends the same way as an empty name.
    ''' </summary>
    Private Sub TSB_TEMPLATE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_TEMPLATE.Click

        If MessageBox.Show(Me, "Are you sure you want create a new Template?  ", "Creating...",
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            Dim newName = "Enter template Name"
            Dim title = "Create a New Template"
            Dim defaultValue = "NewName"
            Dim namenext = InputBox(newName, title, defaultValue)
            If namenext = "" Then
                MsgBox("Template creation was not completed.")
                Exit Sub
            End If
            ' The name goes into two kinds of SQL literal. Single quotes are doubled for the
            ' single-quoted lookup, delete and insert, and double quotes are doubled for the
            ' double-quoted WHERE of each UPDATE. Example: O'Hare becomes O''Hare.
            Dim quotedName As String = namenext.Replace("'", "''")
            Dim dquotedName As String = namenext.Replace("""", """""")

            If BD.QueryView("Select * from OUTL_TEMPLATE Where Plantilla_NAME='" & quotedName & "'").Rows.Count > 0 Then
                'delete template
                If MessageBox.Show(Me, "Template Exist.  Do you want to replace it?  ", "Creating...",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' An existing template is deleted and rebuilt, not merged, so columns no page
                    ' sets end up as a freshly inserted row leaves them.
                    BD.QueryDelete("Delete from OUTL_TEMPLATE Where Plantilla_NAME='" & quotedName & "'")
                Else
                    MsgBox("Template creation was not completed.")
                    Exit Sub
                End If
            End If

            Me.Cursor = Cursors.WaitCursor
            newName = "Insert into OUTL_TEMPLATE (Plantilla_NAME) Values ('" & quotedName & "');"
            BD.QueryInsert(newName)
            Dim sqlinsert As String = ""
            For j As Integer = 0 To TabControl1.TabPages.Count - 1
                sqlinsert = "Update OUTL_TEMPLATE Set "
                For Each cntl In TabControl1.TabPages.Item(j).Controls
                    ' The ID and coordinate tags are left out of a template. The test looks at a
                    ' GroupBox's own Tag, so a GroupBox's children reach setData without it.
                    If cntl.Tag <> "#OUTL_ID" And cntl.Tag <> "#LATY_NUM" And cntl.Tag <> "#LONX_NUM" Then
                        If TypeName(cntl) = "GroupBox" Then
                            For Each cntl_in_Group In cntl.Controls
                                ' setData receives the statement under construction along with
                                ' each control.
                                Call setData(sqlinsert, cntl_in_Group)
                            Next
                        Else
                            Call setData(sqlinsert, cntl)
                        End If
                    End If
                Next
                ' The final two characters are cut before the WHERE clause is added, so by this
                ' point each page's text has to end in a two-character separator after its last
                ' column.
                sqlinsert = sqlinsert.Substring(0, sqlinsert.Length - 2)
                ' Each page's UPDATE targets the row inserted above by its name; with any old row
                ' deleted, that name matches only the new row.
                sqlinsert = sqlinsert & " Where Plantilla_NAME=""" & dquotedName & """;"
                BD.QueryUpdate(sqlinsert)
            Next
            Me.Cursor = Cursors.Default
            MsgBox("Template has been created.")
        End If
    End Sub

    ''' <summary>
    ''' Fires on every SelectedIndex change, including ones made in code. After confirmation it
    ''' copies the chosen OUTL_TEMPLATE row into the controls through getDataTemplate.
    ''' </summary>
    Private Sub cbo_Templates_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Templates.SelectedIndexChanged
        If MessageBox.Show(Me, "Are you sure you want to LOAD a new Template into this tactic?  ", "Creating...",
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            Me.Cursor = Cursors.WaitCursor
            Dim DT = New DataTable
            Dim FieldName As String = ""
            DT = BD.queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=""" & cbo_Templates.Text.Replace("""", """""") & """;")
            ' Rows.Item(0) needs cbo_Templates.Text to match a stored template name; an empty
            ' result throws here.
            Dim DR As DataRow = DT.Rows.Item(0)

            For Each dc As DataColumn In DT.Columns
                ' Identifier, coordinate, name, address, traffic, barrier, lane, access and
                ' TACTIC_ID columns are never loaded, so the values the form already holds for
                ' them stay as they are.
                If dc.ColumnName <> "OUTL_ID" And dc.ColumnName <> "LONX_NUM" And dc.ColumnName <> "LATY_NUM" And dc.ColumnName <> "Plantilla_NAME" _
                    And dc.ColumnName <> "ADDRESS1_TRAFFIC" And dc.ColumnName <> "ADDRESS2_TRAFFIC" And dc.ColumnName <> "DSL_ADR1_AADT_TRAFF" And dc.ColumnName <> "DSL_ADR2_AADT_TRAFF" _
                              And dc.ColumnName <> "CNG_ADDR1_TRAFF" And dc.ColumnName <> "CNG_ADDR2_TRAFF" And dc.ColumnName <> "ADDRESS1_BARRIER" _
                              And dc.ColumnName <> "ADDRESS2_BARRIER" And dc.ColumnName <> "ADDRESS1_THRU_LANES" And dc.ColumnName <> "ADDRESS2_THRU_LANES" _
                              And dc.ColumnName <> "ACCESS_2_PRIMARY_ST" And dc.ColumnName <> "ACCESS_TO_3RD_STREET" And dc.ColumnName <> "ADDRESS" _
                              And dc.ColumnName <> "TACTIC_ID" Then

                    For i As Integer = 0 To TabControl1.TabPages.Count - 1
                        For Each ctrl In TabControl1.TabPages.Item(i).Controls
                            If TypeName(ctrl) <> "Label" Then
                                ' A leading "#" or "%" is dropped before comparing, so Tag "#QTY"
                                ' matches column QTY. A GroupBox is compared by its own Tag, and
                                ' its children are never reached.
                                If Microsoft.VisualBasic.Left(ctrl.Tag, 1) = "#" Or Microsoft.VisualBasic.Left(ctrl.Tag, 1) = "%" Then
                                    FieldName = Microsoft.VisualBasic.Right(ctrl.Tag, Len(ctrl.Tag) - 1)
                                Else
                                    FieldName = ctrl.Tag
                                End If
                                If dc.ColumnName = FieldName Then
                                    Call getDataTemplate(ctrl, DR)
                                    ' Exit For leaves only the loop over the current page's
                                    ' controls. The search goes on with the next page, so one
                                    ' matching control per page can receive the value.
                                    Exit For
                                End If
                            End If
                        Next
                    Next

                End If
            Next
            Me.Cursor = Cursors.Default
            MsgBox("Template has been loaded.")

        End If
    End Sub
End Class
