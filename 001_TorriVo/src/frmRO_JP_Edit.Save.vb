Imports TorriVo.QuabeRo


Partial Public Class frmRO_JP_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid of logic-check results. Set_Error_Mesages rebuilds it so that column 0 holds the
    ''' message and hidden column 1 holds the field name that the click handlers match against
    ''' control tags.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Appended as LATY_NUM and LONX_NUM only in the new-record path of Save_Click, and only when
    ''' both are nonzero.
    ''' </summary>
    Dim newLatitud As Single
    Dim newLongitud As Single


    ''' <summary>
    ''' Adds one "column=value, " fragment to the caller's string, which is passed ByRef so it grows
    ''' across calls. It also writes the same value into dr, so Set_Error_Mesages checks the row as
    ''' just edited. The column name is the control's Tag, with a leading "#" or "%" removed.
    ''' </summary>
    Public Sub setData(ByRef Update_Str As String, ByVal cntl As Object)



        If TypeOf cntl Is ComboDORVANEX Then
            combo = CType(cntl, ComboDORVANEX)
            ' The selected value is passed through Util_Functions.Isnothing with 0 as the fallback
            ' argument. The same value goes to the SQL and to dr.
            Update_Str &= combo.Tag & "=" & Util_Functions.Isnothing(combo.SelectedValue, 0) & ", "
            dr.Item(combo.Tag) = Util_Functions.Isnothing(combo.SelectedValue, 0)

        ElseIf TypeOf cntl Is ComboBox Then
            comboBox_ = CType(cntl, ComboBox)

            ' "#" combos store the position, not the text. With Tag "#TYPE_LOCATION" and the third
            ' item chosen, this appends "TYPE_LOCATION=2, ". With nothing selected it stores -1,
            ' and the meaning depends on which DLookup_Array list filled the combo.
            If Strings.Left(cntl.Tag, 1) = "#" Then 'si el comboBox comienza con "#" se le quita para usarlo en el Update
                Update_Str &= Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & comboBox_.SelectedIndex & ", "
                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.SelectedIndex
            ElseIf Strings.Left(cntl.Tag, 1) = "%" Then 'si el comboBox comienza con "%" se le quita para usarlo en el Update  y se usa el text
                ' "%" combos store the visible text inside double quotes, with each embedded
                ' double quote doubled: the text 5" pipe becomes "5"" pipe".
                Update_Str &= Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Chr(34) & Replace(comboBox_.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ", "
                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = CStr(comboBox_.Text)
            Else
                ' Untagged-prefix combos use the whole Tag as the column. The text is quoted the
                ' same way as in the "%" case.
                Update_Str &= cntl.Tag & "=" & Chr(34) & Replace(cntl.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ", "
                dr(cntl.Tag) = CStr(comboBox_.Text)
            End If

        ElseIf TypeOf cntl Is TextBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then 'si el TEXTBOX comienza con "#" se le quita para usarlo en el Update
                ' Blank or non-numeric text becomes 0. Str puts a leading space before
                ' non-negative numbers and uses "." as the decimal point, so "12.5" becomes "
                ' 12.5" and "abc" becomes " 0". dr receives that same string.
                Update_Str &= Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Str(IIf(IsDBNull(cntl.Text) Or cntl.Text.trim = "" Or Not IsNumeric(cntl.Text), 0, cntl.Text)) & ", "
                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Str(IIf(IsDBNull(cntl.Text) Or cntl.Text.trim = "" Or Not IsNumeric(cntl.Text), 0, cntl.Text))
            Else
                Update_Str &= cntl.Tag & "=" & Chr(34) & Replace(cntl.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ", "
                dr(cntl.Tag) = cntl.Text
            End If

        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = CType(cntl, CheckBox)
            ' Only Checked stores 1. Unchecked and Indeterminate both store 0.
            If myCheckbox.CheckState = CheckState.Checked Then
                Update_Str &= myCheckbox.Tag & "=1" & ", "
                dr.Item(myCheckbox.Tag) = 1
            Else
                dr.Item(myCheckbox.Tag) = 0
                Update_Str &= myCheckbox.Tag & "=0" & ", "
            End If

        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = CType(cntl, RadioButton)
            ' A Tag of Nothing compares equal to "" here, so radio buttons without a tag add
            ' nothing to the statement.
            If myRadioButton.Tag <> "" Then
                If myRadioButton.Tag.ToString.Substring(0, 1) <> "" Then
                    If myRadioButton.Checked Then
                        Update_Str &= myRadioButton.Tag & "=1" & ", "
                        dr.Item(myRadioButton.Tag) = 1
                    Else
                        dr.Item(myRadioButton.Tag) = 0
                        Update_Str &= myRadioButton.Tag & "=0" & ", "
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds and runs one UPDATE per tab page, restarting the string for each page. It visits
    ''' direct children of the page and the children of controls whose type name is exactly
    ''' "GroupBox". Controls nested deeper, or in other containers, are not saved.
    ''' </summary>
    Public Sub Save_Attributes_to_OUTL()
        Dim Update_Str As String

        Me.Cursor = Cursors.WaitCursor
        Update_Str = ""
        For tab As Integer = 0 To TabControl1.TabPages.Count - 1

            Update_Str = "Update OUTL Set "

            For Each cntl In TabControl1.TabPages(tab).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each child_cntl In cntl.Controls
                        setData(Update_Str, child_cntl)
                    Next
                Else
                    setData(Update_Str, cntl)
                End If
            Next
            ' Removes the trailing ", " left by the last fragment.
            Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
            ' The row key comes from dr, so dr must already hold the outlet's row.
            Update_Str = Update_Str & " Where OUTL_ID=" & dr("OUTL_ID")
            BCGbd.BD.QueryUpdate(Update_Str)
        Next
        Me.Cursor = Cursors.Default
        MsgBox("Store attributes have been saved")
    End Sub

    ''' <summary>
    ''' Requires txtOUTL_ID to convert to an integer. A new record is checked for a duplicate,
    ''' inserted with only its ID, reloaded into dt and dr, and then filled page by page. An
    ''' existing record goes through Save_Attributes_to_OUTL. Both paths end by re-running the logic
    ''' checks on the updated dr.
    ''' </summary>
    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        Dim intUnitID As Integer

        If txtOUTL_ID.Text.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        End If
        Try
            ' CInt rounds text such as "12.6" to 13, so the ID that is checked and stored can
            ' differ from what was typed.
            intUnitID = CInt(txtOUTL_ID.Text)

        Catch ex As Exception
            MsgBox("El OUTL ID debe ser un numero.")
            Exit Sub
        End Try

        If txtOUTL_ID.Text.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
        Else
            Me.Cursor = Cursors.WaitCursor
            If NEW_RECORD Then
                ' Any existing row with this ID stops the save and restores the cursor before
                ' leaving.
                If BCGbd.BD.QueryView("select count(*) from OUTL where OUTL_ID=" & intUnitID).Rows(0)(0) > 0 Then
                    MsgBox("Esta OUTL ID ya se encuentra en uso.")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
                    ' Only the key is inserted here. The attribute columns are filled by the
                    ' per-page UPDATEs below.
                    BCGbd.BD.QueryInsert("Insert into OUTL(OUTL_ID) values('" & intUnitID & "')")

                    ' Reloading dr here is required because setData writes into dr. myOutlID is
                    ' taken from the stored row.
                    dt = BCGbd.BD.QueryView("select * from OUTL where OUTL_ID=" & intUnitID)
                    dr = dt.Rows(0)

                    myOutlID = dr("OUTL_ID")

                    Dim Update_Str As String

                    Me.Cursor = Cursors.WaitCursor
                    Update_Str = ""
                    For tab As Integer = 0 To TabControl1.TabPages.Count - 1

                        Update_Str = "Update OUTL Set "
                        For Each cntl In TabControl1.TabPages(tab).Controls
                            If TypeName(cntl) = "GroupBox" Then
                                For Each child_cntl In cntl.Controls
                                    setData(Update_Str, child_cntl)
                                Next
                            Else
                                setData(Update_Str, cntl)
                            End If

                        Next
                        Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
                        ' Both coordinates must be nonzero. A latitude of 0 with a longitude of
                        ' -58 leaves both columns untouched.
                        If newLatitud <> 0 And newLongitud <> 0 Then
                            Update_Str &= ", LATY_NUM=" & Chr(34) & newLatitud & Chr(34) & ", LONX_NUM=" & Chr(34) & newLongitud & Chr(34)
                        End If
                        Update_Str &= " Where OUTL_ID=" & intUnitID
                        BCGbd.BD.QueryUpdate(Update_Str)
                    Next
                End If
                ' Cleared so that the next Save on this form takes the update-only path.
                NEW_RECORD = False

                MsgBox("Store attributes have been saved")
            Else
                Save_Attributes_to_OUTL() '' Guarda los Attriutos en la tabla OUTL 
            End If

            Set_Error_Mesages()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub OnePAGERgasLat_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then
        Else

        End If
    End Sub

    Private Sub ErrorCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorCheck.Click
        ''********* Valida los campos
        Set_Error_Mesages()

    End Sub

    ''' <summary>
    ''' LogicChecks_Japan is given dr and is expected to set Error_Index_JP (the row count) and
    ''' Errorlist_JP. Grid row n shows Errorlist_JP(n,1) as its message and Errorlist_JP(n,2) as its
    ''' field name.
    ''' </summary>
    Private Sub Set_Error_Mesages()

        QCONTROL_JP.LogicChecks_Japan(dr)

        With DataGridView1
            .Columns.Clear()
            .RowCount = QCONTROL_JP.Error_Index_JP
            .ColumnCount = 2 'llena la Grilla con los errores encontrados
            .Columns(0).Width = 450

            For Each oDataGridRow As DataGridViewRow In .Rows
                oDataGridRow.Cells(0).Value = QCONTROL_JP.Errorlist_JP(oDataGridRow.Index, 1)
                oDataGridRow.Cells(1).Value = QCONTROL_JP.Errorlist_JP(oDataGridRow.Index, 2)
            Next

            ' Hidden column 1 carries the field name that the click handlers compare with each
            ' control's Tag.
            .Columns(1).Visible = False  'esta columa almacena la propiedad Tag del control 

        End With
    End Sub

    ''' <summary>
    ''' Clicking a message finds the control whose Tag, with "#" removed, equals the row's hidden
    ''' field name, then switches to that tab and focuses the control. Every match is visited, so
    ''' the last match keeps focus. "%" prefixes are not removed, so those combos never match.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        Dim Current_Tag As String
        Current_Tag = ""

        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            For tab As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(tab).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each child_cntl In cntl.Controls
                            If Strings.Left(child_cntl.Tag, 1) = "#" Then
                                Current_Tag = Strings.Right(child_cntl.Tag, Len(child_cntl.Tag) - 1).ToString
                            Else
                                If child_cntl.Tag <> Nothing Then
                                    Current_Tag = child_cntl.Tag
                                Else
                                    Current_Tag = ""
                                End If
                            End If

                            If Current_Tag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = tab
                                child_cntl.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            Current_Tag = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                        Else
                            If cntl.Tag <> Nothing Then
                                Current_Tag = cntl.Tag
                            Else
                                Current_Tag = ""
                            End If
                        End If

                        If Current_Tag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = tab
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same search as the single-click handler, run on a double-click in the message column.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Dim Current_Tag As String

        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            For tab As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(tab).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each child_cntl In cntl.Controls
                            If Strings.Left(child_cntl.Tag, 1) = "#" Then
                                Current_Tag = Strings.Right(child_cntl.Tag, Len(child_cntl.Tag) - 1)
                            Else
                                Current_Tag = child_cntl.Tag
                            End If

                            If Current_Tag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = tab
                                child_cntl.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            ' Writes the row's current value for a numeric field to debug output
                            ' only; it does not affect the search.
                            Debug.Print(CStr(Utilitarios.NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString), 0)))
                            Current_Tag = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)
                        Else
                            Current_Tag = cntl.Tag
                        End If

                        If Current_Tag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = tab
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub

End Class
