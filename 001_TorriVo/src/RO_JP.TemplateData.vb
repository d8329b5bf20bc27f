' Loads one form control from a template DataRow, picking the column by the control's Tag and the
' load strategy by the control's type. The Tag's first character chooses the variant: "#" strips
' the prefix, "%" shows stored text only, and "*" skips radio buttons. Lookup combos filter the
' shared lookup table's default view, and that RowFilter stays set after the call. Any exception
' is shown in a message box with the Tag appended, so one bad control does not stop the caller.
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports MySql.Data.MySqlClient

Partial Public Class RO_JP
    Inherits Form

    ''' <summary>
    ''' Reused by every call for whichever plain ComboBox is being loaded, so it keeps the last one
    ''' handled.
    ''' </summary>
    Dim comboBox_ As ComboBox

  
    Public Sub getDataTemplate(ByVal cntl As Control, ByVal Dr_template As DataRow)
        Try


            '---> get the LookUp Name
            If TypeOf (cntl) Is ComboDORVANEX Then
                combo = cntl

                If combo.DataSource Is Nothing Then
                    ' Noting to do
                Else
                    combo.DataSource.Clear()
                End If


                With tabComboDORVANEX.DefaultView.Table.DefaultView
                    ' Keeps only lookup rows whose group matches the combo's LookUp, and the
                    ' matching rows become the combo's items.
                    .RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"

                    If .Count > 0 Then
                        FillComboBox(combo, .ToTable, False, "")

                        If combo.Tag <> "" Then
                            ' A DBNull column selects value 0, e.g. Tag "STATUS" with a null
                            ' STATUS selects the item whose value is 0.
                            combo.SelectedValue = IIf(IsDBNull(Dr_template(combo.Tag)), 0, Dr_template(combo.Tag))
                        End If

                    End If
                End With


                '---> For Combo
            ElseIf TypeOf (cntl) Is ComboBox Then

                If Strings.Left(cntl.Tag, 1) = "#" Then
                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    ' For Tag "#COLOR", items come from lookup "COLOR" and the index is read from
                    ' the row's COLOR column.
                    comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))     '<--- Calling a External Table for get all item store.
                    comboBox_.SelectedIndex = NZ(Dr_template(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)

                    '---> Para visualizar Campos ya alimentados por tablas anteriores
                ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                    comboBox_ = cntl
                    ' Shows stored text without loading items.
                    comboBox_.Text = NZ(Dr_template(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")

                Else
                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
                    comboBox_.SelectedIndex = NZ(Dr_template(comboBox_.Tag), 0)


                End If

                '---> For TextBox
            ElseIf TypeOf (cntl) Is TextBox Then

                ' A bare "#" names no column, so it is skipped.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then

                    If Strings.Left(cntl.Tag, 1) = "#" Then

                        If Not IsDBNull(Dr_template(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1))) Then
                            cntl.Text = Dr_template(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1))
                        End If

                    Else

                        ' Null or whitespace-only values leave the existing text unchanged, unlike
                        ' the "#" branch above.
                        If Not IsDBNull(Dr_template(cntl.Tag)) And Not NZ(Dr_template(cntl.Tag), "").ToString.Trim.Length = 0 Then
                            cntl.Text = Dr_template(cntl.Tag)
                        End If

                    End If

                End If


                '---> For CheckBox
            ElseIf TypeOf (cntl) Is CheckBox Then

                myCheckbox = cntl

                ' Only a stored value of 1 checks the box, and null counts as 0.
                If NZ(Dr_template(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If


                '---> For RadioButton
            ElseIf TypeOf (cntl) Is RadioButton Then

                myRadioButton = cntl

                If myRadioButton.Tag <> "" Then
                    ' Tags starting with "*" are left untouched by this method.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                        Exit Sub
                    End If

                    If NZ(Dr_template(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If

                End If

            End If

        Catch myEx As Exception

            MsgBox(myEx.Message & cntl.Tag)

        End Try
    End Sub




End Class
