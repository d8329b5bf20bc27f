Imports System.Data.DataViewRowState
Imports TorriVo.Utilitarios

Partial Public Class frmOnePAGERgasLatEdit
    Inherits System.Windows.Forms.Form

#Region "Form Variables"
#End Region


    ''' <summary>
    ''' dr and tabComboDORVANEX must be set before this runs.
    ''' </summary>
    Private Sub Fill_Form()
        Dim objOld As Object
        For j As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each objOld In TabControl1.TabPages(j).Controls

                ' Only one GroupBox level is opened. Deeper containers fall through to getData
                ' unfilled.
                Select Case TypeName(objOld)
                    Case "GroupBox"
                        For Each obj As Object In objOld.Controls
                            getData(obj)
                        Next obj

                    Case Else
                        getData(objOld)

                End Select
            Next objOld
        Next j
        Text = "Atributos OUTL: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")
    End Sub

    '''<summary>Set Fields Values of each control of the form according the name (tag) of the object
    ''' From the DataRow dr
    ''' <para> False : IIf(IsDBNull(dr.Item(cntl.Tag)), "", dr.Item(cntl.Tag))</para>
    ''' <para> True  : IIf(IsDBNull(dr.Item(cntl.Tag), dr.Item(cntl.Tag.substring(1))</para>
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub getData(ByVal cntl As Control)

        Try

            ' This test must stay before the plain ComboBox test, or a control matching both would
            ' take the ComboBox branch.
            If TypeOf cntl Is ComboDORVANEX Then
                combo = CType(cntl, ComboDORVANEX)
                If combo.DataSource Is Nothing Then
                Else
                    combo.DataSource.Clear()
                End If

                With tabComboDORVANEX.DefaultView.Table.DefaultView
                    .RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                    ' With no lookup rows the combo is left empty and nothing is selected.
                    If .Count > 0 Then
                        Call FillComboBox(combo, .ToTable, False, "")
                        If combo.Tag <> "" Then
                            combo.SelectedValue = IIf(IsDBNull(dr.Item(combo.Tag)), 0, dr.Item(combo.Tag))
                        End If
                    End If


                End With

            ElseIf TypeOf cntl Is ComboBox Then
                'If the tag's first character is "#" then  the combobox belongs to the table field list
                If Strings.Left(cntl.Tag, 1) = "#" Then

                    comboBox_ = CType(cntl, ComboBox)
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))
                    ' The stored value is used as the item position, and null selects the first
                    ' item.
                    comboBox_.SelectedIndex = NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0) 'item without # is the fiels name

                ElseIf Strings.Left(cntl.Tag, 1) = "%" Then 'if is a user field
                    comboBox_ = CType(cntl, ComboBox)
                    comboBox_.Text = NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")

                Else

                    comboBox_ = CType(cntl, ComboBox)
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
                    'Cuando el tag tiene el nombre de un tabla y no van valores en nulo
                    comboBox_.SelectedIndex = NZ(dr.Item(comboBox_.Tag), 0)

                End If

            ElseIf TypeOf cntl Is TextBox Then

                ' A tag of "#" alone is skipped because it leaves no field name.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        ' A "#" field shows 0 when null, and any other field shows an empty
                        ' string.
                        cntl.Text = NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0) '"#[TA_]"
                    Else
                        cntl.Text = NZ(dr.Item(cntl.Tag), "") ' "[L4]"   'item without # is the fiels name
                    End If
                End If

            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = CType(cntl, CheckBox)
                ' Only a value of 1 checks the box. Null or any other value unchecks it.
                If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked  'no FUERON
                Else
                    myCheckbox.CheckState = CheckState.Unchecked    'FUERON
                End If

            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = CType(cntl, RadioButton)
                If myRadioButton.Tag <> "" Then
                    ' Radio buttons whose tag starts with "*" keep their design-time state.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                        Exit Sub
                    End If
                    If NZ(dr.Item(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True  'no FUERON
                    Else
                        myRadioButton.Checked = False    'FUERON
                    End If
                End If

            End If

        Catch ex As Exception
            ' Errors such as a tag naming a missing column are shown with the tag appended.
            ' Fill_Form then goes on with the next control, so one bad field does not stop the
            ' rest.
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub


End Class
