Imports BCGbd

Partial Public Class frmRO_JP
    Inherits frmParent

    ''' <summary>
    ''' Moves field values between the form's tagged controls and the database, where each control's
    ''' Tag names the column it maps to. Create_Alter_EDS walks every tab page, plus one level of
    ''' group boxes, and builds one insert into OUTL_TAC whose column list and value list grow in
    ''' step. The template button saves the same controls as a named OUTL_TEMPLATE row: it first
    ''' creates the row by name, then runs one update per tab page through setData. Picking a
    ''' template in cbo_Templates reads that row back and, for each allowed column, finds the
    ''' controls whose tag matches and hands them to getDataTemplate.
    ''' </summary>
    Private Function Create_Alter_EDS() As Boolean
        Dim SQL As String = "insert into OUTL_TAC ("
        Dim SQL2 As String = " values ("

        Try
            ' Both lists are built in the same order, so the Nth column name lines up with the Nth
            ' value, and a control that adds to one list must also add to the other.
            For iT = 0 To Me.TabControl1.TabPages.Count - 1
                For Each cntl In Me.TabControl1.TabPages(iT).Controls
                    ' Only controls whose runtime type is exactly GroupBox are opened, and only
                    ' one level deep. Labels and other types fall through every branch and add
                    ' nothing.
                    If TypeName(cntl) = "GroupBox" Then
                        For Each ctr As Control In cntl.Controls
                            ' ComboDORVANEX is tested before ComboBox, so it takes the
                            ' SelectedValue path rather than the text path. Inside a group box the
                            ' value is written bare, and a missing selection becomes 0.
                            If TypeOf ctr Is ComboDORVANEX Then
                                Dim nt As ComboDORVANEX
                                nt = ctr
                                SQL = SQL & nt.Tag & ","
                                SQL2 = SQL2 & Isnothing(nt.SelectedValue, 0) & ","
                            ElseIf TypeOf ctr Is ComboBox Then
                                Dim nt As ComboBox
                                nt = ctr
                                SQL = SQL & nt.Tag & ","
                                ' Text values are wrapped in double quotes with inner double
                                ' quotes doubled, so a text of a"b becomes "a""b".
                                SQL2 = SQL2 & Chr(34) & Replace(nt.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ","
                            ElseIf TypeOf ctr Is TextBox Then
                                If Strings.Left(ctr.Tag, 1) = "#" Then
                                    ' An empty numeric box is set to 0 on the form itself, so the
                                    ' parse below gets a number and the user sees 0 afterwards.
                                    If ctr.Text.Length = 0 Then ctr.Text = 0
                                    ' For the tag "#Price", Len is 6 and Right keeps the last 5
                                    ' characters, which gives the column Price.
                                    SQL = SQL & Strings.Right(ctr.Tag, Len(ctr.Tag) - 1) & ","
                                    ' Double.Parse throws on non-numeric text, which lands in the
                                    ' Catch, so no insert is run and False is returned.
                                    SQL2 = SQL2 & Double.Parse(ctr.Text) & ","
                                Else
                                    SQL = SQL & ctr.Tag & ","
                                    SQL2 = SQL2 & Chr(34) & Replace(ctr.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ","
                                End If
                            ElseIf TypeOf ctr Is CheckBox Then
                                myCheckbox = ctr
                                SQL = SQL & myCheckbox.Tag & ","
                                ' Checked writes 1, and anything else, the indeterminate state
                                ' included, writes 0.
                                If myCheckbox.CheckState = CheckState.Checked Then
                                    SQL2 = SQL2 & 1 & ","
                                Else
                                    SQL2 = SQL2 & 0 & ","
                                End If
                            ElseIf TypeOf ctr Is RadioButton Then
                                myRadioButton = ctr
                                ' Radio buttons with an empty tag are left out of both lists.
                                If myRadioButton.Tag <> "" Then
                                    SQL = SQL & myRadioButton.Tag & ","
                                    If myRadioButton.Checked Then
                                        SQL2 = SQL2 & 1 & ","
                                    Else
                                        SQL2 = SQL2 & 0 & ","
                                    End If
                                End If
                            End If

                        Next

                    Else
                        If TypeOf cntl Is ComboDORVANEX Then
                            Dim nt As ComboDORVANEX
                            nt = cntl
                            SQL = SQL & nt.Tag & ","
                            ' Directly on a tab page the selected value is wrapped in single
                            ' quotes, unlike the bare value written for a combo inside a group
                            ' box.
                            SQL2 = SQL2 & Chr(39) & Isnothing(nt.SelectedValue, 0) & "',"
                        ElseIf TypeOf cntl Is ComboBox Then
                            Dim nt As ComboBox
                            nt = cntl
                            SQL = SQL & nt.Tag & ","
                            SQL2 = SQL2 & Chr(34) & Replace(nt.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ","
                        ElseIf TypeOf cntl Is TextBox Then
                            If Strings.Left(cntl.Tag, 1) = "#" Then
                                If cntl.Text.Length = 0 Then cntl.Text = 0
                                SQL = SQL & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                                SQL2 = SQL2 & Double.Parse(cntl.Text) & ","
                            Else
                                SQL = SQL & cntl.Tag & ","
                                SQL2 = SQL2 & Chr(34) & Replace(cntl.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ","
                            End If
                        ElseIf TypeOf cntl Is CheckBox Then
                            myCheckbox = cntl
                            SQL = SQL & myCheckbox.Tag & ","
                            If myCheckbox.CheckState = CheckState.Checked Then
                                SQL2 = SQL2 & 1 & ","
                            Else
                                SQL2 = SQL2 & 0 & ","
                            End If
                        ElseIf TypeOf cntl Is RadioButton Then
                            myRadioButton = cntl
                            If myRadioButton.Tag <> "" Then
                                SQL = SQL & myRadioButton.Tag & ","
                                If myRadioButton.Checked Then
                                    SQL2 = SQL2 & 1 & ","
                                Else
                                    SQL2 = SQL2 & 0 & ","
                                End If
                            End If
                        End If
                    End If
                Next
            Next


            ' These two fixed columns close both lists, so the trailing comma left by the loops is
            ' always followed by a real entry.
            SQL = SQL & "Tac_Type,"
            SQL2 = SQL2 & Tipo_de_Tactica & ","

            SQL = SQL & "TACTIC_ID)"
            SQL2 = SQL2 & New_Tactic_id & ")"

            ' Success means QueryInsert reported at least one affected row. Otherwise the
            ' database's last error is shown and the function falls through to return False.
            If BD.QueryInsert(SQL & SQL2) > 0 Then Return True
            MsgBox(BD.LastError)

        Catch expt As Exception
            MsgBox(expt.Message)
        End Try
        Return False
    End Function

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The current store id is passed in before the form is shown.
        Entor_Gen.iniID(myOutlID)
        Entor_Gen.Show()
    End Sub

    Private Sub TSB_TEMPLATE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_TEMPLATE.Click
        Dim dr As DialogResult = New DialogResult
        Dim sql As String
        Dim o As Object
        Dim Str As String

        dr = System.Windows.Forms.MessageBox.Show(Me, "Are you sure you want create a new Template?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dr = System.Windows.Forms.DialogResult.Yes Then
            sql = "Enter template Name"
            Str = "Create a New Template"
            o = "NewName"
            ' InputBox returns an empty string both on Cancel and for a blank name, and either one
            ' ends the action with nothing written.
            o = InputBox(sql, Str, o)
            If o = "" Then Return
            ' Single quotes in the name are doubled for the lookup and the delete. A name that
            ' already exists needs confirmation, and declining leaves the old template untouched.
            If BD.QueryView("Select * from OUTL_TEMPLATE Where Plantilla_NAME='" & Replace(CStr(o), "'", "''") & "'").Rows.Count > 0 Then
                dr = New DialogResult
                dr = System.Windows.Forms.MessageBox.Show(Me, "Template Exist.  Do you want to replace it?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dr = System.Windows.Forms.DialogResult.Yes Then
                    BD.QueryDelete("Delete from OUTL_TEMPLATE Where Plantilla_NAME='" & Replace(CStr(o), "'", "''") & "'")
                Else
                    MsgBox("Template creation was not completed.")
                    Return
                End If
            End If

            Me.Cursor = Cursors.WaitCursor
            ' The row is created holding only its name. The field values are filled in by the
            ' per-page updates that follow.
            sql = "replace into OUTL_TEMPLATE (Plantilla_NAME) Values ('" & Replace(CStr(o), "'", "''") & "');"
            BD.QueryInsert(sql)

            Dim strSQL As String = ""

            For iT = 0 To Me.TabControl1.TabPages.Count - 1
                ' One UPDATE is built per tab page, so each page's fields are saved by a statement
                ' of their own.
                strSQL = "Update OUTL_TEMPLATE Set "

                For Each cntl In Me.TabControl1.TabPages(iT).Controls
                    ' Controls tagged #OUTL_ID, #LATY_NUM or #LONX_NUM never go into a template.
                    If cntl.Tag <> "#OUTL_ID" And cntl.Tag <> "#LATY_NUM" And cntl.Tag <> "#LONX_NUM" Then

                        If TypeName(cntl) = "GroupBox" Then
                            For Each ctr As Object In cntl.Controls
                                setData(strSQL, ctr)
                            Next

                        Else

                            setData(strSQL, cntl)

                        End If
                    End If
                Next
                ' This trims the two characters that trail the last assignment appended by
                ' setData, before the WHERE clause is added.
                strSQL = strSQL.Substring(0, strSQL.Length - 2)
                ' Here the name is matched in double quotes with inner double quotes doubled,
                ' while the insert above quoted it in single quotes.
                strSQL = strSQL & " Where Plantilla_NAME=" & Chr(34) & Replace(CStr(o), Chr(34), Chr(34) & Chr(34)) & Chr(34) & ";"

                BD.QueryUpdate(strSQL)

            Next

            Me.Cursor = Cursors.Default
            MsgBox("Template has been created.")

        End If
    End Sub


    Private Sub cbo_Templates_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Templates.SelectedIndexChanged
        Dim dr As DialogResult = New DialogResult
        ' The prompt appears on every index change. Answering No leaves the form untouched.
        dr = System.Windows.Forms.MessageBox.Show(Me, "Are you sure you want to LOAD a new Template into this tactic?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If dr = System.Windows.Forms.DialogResult.Yes Then
            Dim dTable As New DataTable
            Dim dRow As DataRow
            Dim strFIELD As String = ""
            Dim c As Object

            Me.Cursor = Cursors.WaitCursor

            ' The selected name must match a stored template, because the first row is read
            ' without a check.
            dTable = BD.queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=" & Chr(34) & Replace(cbo_Templates.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ";")
            dRow = dTable.Rows(0)

            For Each column As DataColumn In dTable.Columns
                ' Identity, coordinates, the name itself and the address, traffic, barrier, lane
                ' and access columns are never copied from a template, so loading one keeps the
                ' store's own values there. The first three names are compared as written and the
                ' rest in upper case.
                If column.ColumnName <> "OUTL_ID" And column.ColumnName <> "LONX_NUM" And column.ColumnName <> "LATY_NUM" And column.ColumnName.ToUpper <> "PLANTILLA_NAME" And column.ColumnName.ToUpper <> "ADDRESS1_TRAFFIC" And column.ColumnName.ToUpper <> "ADDRESS2_TRAFFIC" And column.ColumnName.ToUpper <> "DSL_ADR1_AADT_TRAFF" And column.ColumnName.ToUpper <> "DSL_ADR2_AADT_TRAFF" And column.ColumnName.ToUpper <> "CNG_ADDR1_TRAFF" And column.ColumnName.ToUpper <> "CNG_ADDR2_TRAFF" And column.ColumnName.ToUpper <> "ADDRESS1_BARRIER" And column.ColumnName.ToUpper <> "ADDRESS2_BARRIER" And column.ColumnName.ToUpper <> "ADDRESS1_THRU_LANES" And column.ColumnName.ToUpper <> "ADDRESS2_THRU_LANES" And column.ColumnName.ToUpper <> "ACCESS_2_PRIMARY_ST" And column.ColumnName.ToUpper <> "ACCESS_TO_3RD_STREET" And column.ColumnName.ToUpper <> "ADDRESS" And column.ColumnName.ToUpper <> "TACTIC_ID" Then
                    For iT = 0 To Me.TabControl1.TabPages.Count - 1
                        For Each c In Me.TabControl1.TabPages(iT).Controls
                            If TypeName(c) = "GroupBox" Then
                                For Each ctrl In c.Controls
                                    If TypeName(ctrl) <> "Label" Then
                                        ' A leading "#" or "%" is stripped before comparing, so
                                        ' "#Memo" and "%Memo" both match the column Memo, with
                                        ' case ignored.
                                        If Strings.Left(ctrl.Tag, 1) = "#" Or Strings.Left(ctrl.Tag, 1) = "%" Then
                                            strFIELD = Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)
                                        Else
                                            strFIELD = ctrl.Tag
                                        End If
                                        ' Controls with no tag or an empty tag are passed over.
                                        If strFIELD Is Nothing Then

                                        Else
                                            If strFIELD = "" Then

                                            ElseIf column.ColumnName.ToString.ToUpper = strFIELD.ToString.ToUpper Then
                                                getDataTemplate(ctrl, dRow)
                                                ' This Exit For leaves only the loop over this
                                                ' group's controls, so later controls on the page
                                                ' and later pages are still searched, and one column
                                                ' can fill several controls.
                                                Exit For
                                            End If
                                        End If
                                    End If

                                Next
                            Else
                                If TypeName(c) <> "Label" Then
                                    If Strings.Left(c.Tag, 1) = "#" Or Strings.Left(c.Tag, 1) = "%" Then
                                        strFIELD = Strings.Right(c.Tag, Len(c.Tag) - 1)
                                    Else
                                        strFIELD = c.Tag
                                    End If
                                    If strFIELD Is Nothing Then

                                    Else
                                        If strFIELD = "" Then

                                        ElseIf column.ColumnName.ToString.ToUpper = strFIELD.ToString.ToUpper Then
                                            getDataTemplate(c, dRow)
                                            ' Here Exit For ends the scan of this tab page, and
                                            ' the search for the same column goes on with the next
                                            ' page.
                                            Exit For
                                        End If

                                    End If

                                End If


                            End If

                        Next

                    Next

                End If

            Next

            ' The cursor is reset only on this path. getDataTemplate reports its own errors
            ' control by control and does not stop the loops.
            Me.Cursor = Cursors.Default
            MsgBox("Template has been loaded.")

        End If

    End Sub

End Class
