Imports BCGbd
Imports QuabeRo

Partial Public Class frmOnePAGERHondurasEdit
    Inherits System.Windows.Forms.Form

    Friend WithEvents tabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents txtOUTL_ID As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Save_Click reads this flag to choose between inserting a new OUTL row and updating the
    ''' existing one. It is set back to False once a new row has been saved.
    ''' </summary>
    Dim NEW_RECORD As Boolean
    ''' <summary>
    ''' Save_Click writes newLatitud and newLongitud to a new record only when both are nonzero.
    ''' </summary>
    Dim newLatitud As Single
    Dim newLongitud As Single
    Private myID As Integer


#Region "CLEAR FORM"
    ''' <summary>
    ''' Resets one control and, unlike clear1, rebuilds list contents first. A ComboDORVANEX is
    ''' refilled from tabComboDORVANEX filtered on its LookUp, which leaves that filter on the
    ''' shared DefaultView. cntl is untyped, so Tag, Text and DataSource are reached late-bound.
    ''' </summary>
    Sub clear(ByVal cntl)

        If TypeOf (cntl) Is ComboDORVANEX Then
            combo = cntl
            If Not combo.DataSource Is Nothing Then combo.DataSource.Clear()

            'Fill from ComboDORVANEX table if asociated 
            Dim dv = tabComboDORVANEX.DefaultView.Table.DefaultView
            dv.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
            If dv.Count > 0 Then
                FillComboBox(combo, dv.ToTable, False, "")
                ' The selection is cleared only when the Tag is non-empty; a combo with an empty
                ' Tag keeps whatever FillComboBox selected.
                If combo.Tag <> "" Then combo.SelectedIndex = -1
            End If

        ElseIf TypeOf (cntl) Is System.Windows.Forms.ComboBox Then
            comboBox_ = cntl
            ' A Tag of "#NAME" reloads the items from DLookup_Array("NAME") in the current
            ' Language. For example, "#LOTFRONT" in English gives seven entries, from "None" to
            ' "More than 100M". A "%" Tag or any other Tag keeps the existing items, and every
            ' branch then clears the selection.
            If Strings.Left(cntl.Tag, 1) = "#" Then
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))
            ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
            Else
                comboBox_ = cntl
            End If
            comboBox_.SelectedIndex = -1
        ElseIf TypeOf (cntl) Is System.Windows.Forms.TextBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then
                cntl.text = 0
            Else
                cntl.text = ""
            End If
        ElseIf TypeOf (cntl) Is CheckBox Then
            myCheckbox = cntl
            myCheckbox.CheckState = CheckState.Unchecked
        ElseIf TypeOf (cntl) Is RadioButton Then
            myRadioButton = cntl
            myRadioButton.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Walks every tab page. A GroupBox is recognised by its type name and its children are cleared
    ''' one level deep; any other container is passed to clear itself, which matches none of its
    ''' cases.
    ''' </summary>
    Private Sub Clear_Form()

        Dim i As Integer

        For i = 0 To tabControl1.TabPages.Count - 1
            For Each cntl In tabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each xcntl In cntl.Controls
                        clear(xcntl)
                    Next
                Else
                    clear(cntl)
                End If
            Next
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Text that does not parse under the current culture yields 0. For example, "abc" gives 0,
    ''' while "3.5" gives 3.5 where the decimal separator is a period.
    ''' </summary>
    Private Function ParseOrZero(ByVal s As String) As Double
        Dim d As Double
        If Double.TryParse(s, d) Then Return d
        Return 0
    End Function

    ''' <summary>
    ''' Appends one "column=value, " pair per bound control to Update_Str. The string is passed
    ''' ByRef, so the caller's statement grows, and the caller strips the last ", ".
    ''' </summary>
    Sub setData(ByRef Update_Str As String, ByVal cntl As Object)

        If TypeOf (cntl) Is ComboDORVANEX Then

            combo = cntl
            ' The selected value is written unquoted, with 0 passed to Util_Functions.Isnothing as
            ' its fallback argument.
            Update_Str += combo.Tag & "=" & Util_Functions.Isnothing(combo.SelectedValue, 0) & ", "

        ElseIf TypeOf (cntl) Is System.Windows.Forms.ComboBox Then

            comboBox_ = cntl
            ' Text is wrapped in double quotes, and each embedded double quote is doubled. For
            ' example, 12" Pump becomes "12"" Pump".
            Update_Str += comboBox_.Tag & "=""" & Replace(comboBox_.Text, """", """""") & """, "

        ElseIf TypeOf (cntl) Is System.Windows.Forms.TextBox Then

            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' A blank "#" field writes 0; otherwise ParseOrZero supplies the number. Str
                ' always uses a period for decimals and puts a leading space before non-negative
                ' numbers. For example, Tag "#PUMPS" with text "4" appends "PUMPS= 4, ".
                Update_Str += Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Str(If(IsDBNull(cntl.Text) OrElse cntl.Text.trim = "", 0, ParseOrZero(cntl.Text))) & ", "
            Else
                Update_Str += cntl.Tag & "=""" & Replace(cntl.Text, """", """""") & """, "
            End If


        ElseIf TypeOf (cntl) Is CheckBox Then

            myCheckbox = cntl
            ' Always writes 1 or 0, matching getData, where only a stored 1 checks the box.
            If myCheckbox.CheckState = CheckState.Checked Then
                Update_Str += myCheckbox.Tag & "=1, "
            Else
                Update_Str += myCheckbox.Tag & "=0, "
            End If

        ElseIf TypeOf (cntl) Is RadioButton Then

            myRadioButton = cntl
            ' Radio buttons with an empty Tag or a "*" Tag add nothing, the same ones getData
            ' skips.
            If myRadioButton.Tag <> "" Then
                If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Exit Sub
                If myRadioButton.Checked Then
                    Update_Str += myRadioButton.Tag & "=1, "
                Else
                    Update_Str += myRadioButton.Tag & "=0, "
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Sends one update per tab page, each limited by dr's OUTL_ID, so dr must hold the row being
    ''' edited. For example, a page with "#PUMPS" = 4 and a checked "HAS_WASH" box builds "Update
    ''' OUTL Set PUMPS= 4, HAS_WASH=1 Where OUTL_ID=…".
    ''' </summary>
    Sub Save_Attributes_to_OUTL()


        Dim i As Integer
        Dim Insert_Str As String = ""

        Cursor = Cursors.WaitCursor

        For i = 0 To tabControl1.TabPages.Count - 1
            Insert_Str = "Update OUTL Set "
            For Each cntl In tabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each xcntl In cntl.Controls
                        setData(Insert_Str, xcntl)
                    Next
                Else
                    setData(Insert_Str, cntl)
                End If
            Next
            'Quita la ultima coma y espacio y agrega el Where OUTL=
            Insert_Str = Insert_Str.Substring(0, Insert_Str.Length - 2)
            ' The key comes from dr, not txtOUTL_ID, so changes typed into the ID box do not
            ' redirect this update.
            Insert_Str = Insert_Str & " Where OUTL_ID=" & dr.Item("OUTL_ID")

            'Do The insertion
            BD.QueryUpdate(Insert_Str)

        Next

        Cursor = Cursors.Default
        MsgBox("Store attributes have been saved")

    End Sub

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        Dim Outl_ID As Integer
        Try

            ' Any text CInt cannot convert shows the message and stops before anything is written.
            Outl_ID = CInt(txtOUTL_ID.Text)

        Catch ex As Exception

            MsgBox("El OUTL ID debe ser un numero.")
            Exit Sub

        End Try

        If txtOUTL_ID.Text.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        ' For a new record the steps are: reject an ID already in use, insert a row holding only
        ' OUTL_ID, read its ID into myID, then run the per-page updates keyed by the typed
        ' OUTL_ID.
        If NEW_RECORD Then

            'check for existing OUTL_ID
            If (BD.QueryView("select count(*) from OUTL where OUTL_ID=" & txtOUTL_ID.Text)).Rows(0).Item(0) > 0 Then
                ' The cursor is restored here because Exit Sub skips the reset at the end of the
                ' method.
                Cursor = Cursors.Default
                MsgBox("Esta OUTL ID ya se encuentra en uso.")
                Exit Sub
            End If

            BD.QueryInsert("Insert into OUTL(OUTL_ID) values('" & txtOUTL_ID.Text & "')")
            myID = CInt((BD.QueryView("select ID from OUTL where OUTL_ID=" & txtOUTL_ID.Text)).Rows(0).Item(0))
            Cursor = Cursors.WaitCursor

            Dim i As Integer
            Dim Insert_Str As String

            Insert_Str = ""

            For i = 0 To tabControl1.TabPages.Count - 1

                Insert_Str = "Update OUTL Set "

                For Each cntl In tabControl1.TabPages(i).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each xcntl In cntl.Controls
                            setData(Insert_Str, xcntl)
                        Next
                    Else
                        setData(Insert_Str, cntl)
                    End If
                Next

                Insert_Str = Insert_Str.Substring(0, Insert_Str.Length - 2)
                'Quita la ultima coma y espacio y agrega el Where OUTL=

                'If new coordinates are set we are setting the latitude and longitud fields
                If Not newLatitud = 0 And Not newLongitud = 0 Then
                    Insert_Str += ", LATY_NUM=""" & newLatitud & """, LONX_NUM=""" & newLongitud & """"
                End If

                Insert_Str = Insert_Str & " Where OUTL_ID=" & txtOUTL_ID.Text

                BD.QueryUpdate(Insert_Str)


            Next
            ' Later saves take the update path, which keys on dr's OUTL_ID.
            NEW_RECORD = False
            MsgBox("Store attributes have been saved")

        Else
            Save_Attributes_to_OUTL()

        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub ErrorCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub
    ''' <summary>
    ''' Runs QControlHonduras.LogicChecks_Honduras on dr and copies its results into the grid. Grid
    ''' row n takes ErrorListHonduras(n, 1) as the visible message and ErrorListHonduras(n, 2) into
    ''' hidden column 1, which the click handlers match against control Tags. Columns.Clear first
    ''' drops columns left by an earlier check.
    ''' </summary>
    Private Sub Set_Error_Mesages()
        QControlHonduras.LogicChecks_Honduras(dr)

        'start with a fresh table
        With DataGridView1

            .Columns.Clear()

            .RowCount = QControlHonduras.Error_IndexHonduras
            .ColumnCount = 2

            .Columns(0).Width = 450

            Dim dgvr As DataGridViewRow
            For Each dgvr In .Rows
                dgvr.Cells(0).Value = QControlHonduras.ErrorListHonduras(dgvr.Index, 1)
                dgvr.Cells(1).Value = QControlHonduras.ErrorListHonduras(dgvr.Index, 2)
            Next

            .Columns(1).Visible = False

        End With

    End Sub
    ' Makes the user lookin for the field
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Only clicks in column 0 on data rows act; row -1 is the header. The "#" is stripped from
        ' the Tag, so "#PUMPS" matches "PUMPS". The loops do not stop at a match, so the last
        ' matching control receives focus.
        Dim strCompFldName As String = ""
        If e.ColumnIndex = 0 And e.RowIndex > -1 Then
            Dim i As Integer

            For i = 0 To tabControl1.TabPages.Count - 1

                For Each cntl In tabControl1.TabPages(i).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each xcntl In cntl.Controls
                            If Strings.Left(xcntl.Tag, 1) = "#" Then
                                strCompFldName = Strings.Right(xcntl.Tag, Len(xcntl.Tag) - 1).ToString
                            Else : strCompFldName = "" : If xcntl.Tag <> Nothing Then strCompFldName = xcntl.Tag
                            End If
                            If strCompFldName = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                tabControl1.SelectedIndex = i
                                xcntl.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            strCompFldName = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                        Else : strCompFldName = "" : If cntl.Tag <> Nothing Then strCompFldName = cntl.Tag
                        End If
                        If strCompFldName = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            tabControl1.SelectedIndex = i
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Dim strCompFldName As String

        ' Runs the same search on double-click.
        If e.ColumnIndex = 0 And e.RowIndex > -1 Then
            Dim i As Integer

            For i = 0 To tabControl1.TabPages.Count - 1

                For Each cntl In tabControl1.TabPages(i).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each xcntl In cntl.Controls
                            If Strings.Left(xcntl.Tag, 1) = "#" Then
                                strCompFldName = Strings.Right(xcntl.Tag, Len(xcntl.Tag) - 1)
                            Else
                                strCompFldName = xcntl.Tag
                            End If
                            If strCompFldName = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                tabControl1.SelectedIndex = i
                                xcntl.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            ' For top-level "#" controls, the stored value is written to debug
                            ' output only; it does not affect the match.
                            Debug.Print(NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString), 0))
                            strCompFldName = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)
                        Else
                            strCompFldName = cntl.Tag
                        End If

                        If strCompFldName = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            tabControl1.SelectedIndex = i
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub



End Class
