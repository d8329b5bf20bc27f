' Each control on Panel1 is handled by its type, and the control's Tag (or BCGfield for radio
' buttons) names the column read from dr and dr2. A Tag starting with "#" marks a numeric text
' field, ComboDORVANEX lists come from tabComboDORVANEX filtered by lookup group, and ComboBox
' items come from DLookup_Array. After the loop the window title is built from dr, and any
' exception ends the fill early.
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Resources
Imports Syncfusion.Windows.Forms.Tools
Imports System.Net.Mail
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Math
Imports System.ServiceModel

Partial Public Class frmOnePAGERPanama
    Inherits Form 'System.Windows.Forms.Form


    ''' <summary>
    ''' Fills Panel1's controls from dr and marks in Chocolate each field where dr2 differs, with
    ''' dr2's value as the tooltip. dr, dr2 and tabComboDORVANEX must be set before calling.
    ''' </summary>
    Private Sub Fill_Form()

        Try

            ' Only direct children of Panel1 are visited, except GroupBoxes, whose own children
            ' are scanned one level deep for radio buttons.
            For Each ctrl As Object In Panel1.Controls

                If TypeOf ctrl Is ComboDORVANEX Then

                    comboBCGa = ctrl

                    If comboBCGa.DataSource Is Nothing Then

                    Else
                        ' The existing bound source is emptied before FillComboBox supplies the
                        ' filtered rows.
                        comboBCGa.DataSource.Clear()
                    End If


                    With tabComboDORVANEX.DefaultView.Table.DefaultView
                        ' Keeps only lookup rows whose group name equals the combo's LookUp value,
                        ' so each combo shows just its own group.
                        .RowFilter = "[LK_GRP_NAME] = '" + comboBCGa.LookUp + "'"
                        If .Count > 0 Then
                            FillComboBox(comboBCGa, .ToTable, False, "")

                            If comboBCGa.Tag <> "" Then
                                ' A DBNull column selects the value "0".
                                comboBCGa.SelectedValue = CStr(IIf(IsDBNull(dr.Item(comboBCGa.Tag)), 0, dr.Item(comboBCGa.Tag)))
                            End If
                        End If
                    End With

                    If NZ(dr.Item(comboBCGa.Tag), 0) <> NZ(dr2.Item(comboBCGa.Tag), 0) Then
                        If IsDBNull(dr2.Item(comboBCGa.Tag)) Then
                            ToolTip1.SetToolTip(comboBCGa, "NULL")
                        Else
                            ' The combo is briefly switched to dr2's value so its display text can
                            ' be read for the tooltip; dr's value is then selected again.
                            comboBCGa.SelectedValue = CStr(dr2.Item(comboBCGa.Tag))
                            ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        End If
                        ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        comboBCGa.SelectedValue = CStr(IIf(IsDBNull(dr.Item(comboBCGa.Tag)), 0, dr.Item(comboBCGa.Tag)))
                        comboBCGa.ForeColor = Color.Chocolate
                    End If

                ElseIf TypeOf ctrl Is ComboBox Then

                    combo = ctrl
                    combo.Items.Clear()
                    combo.Items.AddRange(DLookup_Array(combo.Tag))
                    ' The column value is used directly as a list position. Setting dr2's index
                    ' first lets the tooltip read dr2's item text, and the final assignment
                    ' restores dr's index.
                    combo.SelectedIndex = NZ(dr2.Item(combo.Tag), 0)

                    If NZ(dr.Item(combo.Tag), 0) <> NZ(dr2.Item(combo.Tag), 0) Then
                        ToolTip1.SetToolTip(combo, combo.Text)
                        combo.ForeColor = Color.Chocolate
                    End If

                    combo.SelectedIndex = NZ(dr.Item(combo.Tag), 0)

                ElseIf TypeOf ctrl Is TextBox And ctrl.Tag <> "" Then

                    ' The column name is the Tag without its "#", e.g. "#LATY_NUM" reads column
                    ' LATY_NUM.
                    If Strings.Left(ctrl.Tag, 1) = "#" Then

                        ' Coordinates are shown as stored, keeping their decimals.
                        If ctrl.Tag.ToString.ToUpper = "#LATY_NUM" Or ctrl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            ctrl.Text = NZ(dr(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0)
                        Else

                            ' A value that Double.Parse cannot read throws, and the Catch below
                            ' reports it.
                            Dim value As Double = Double.Parse(NZ(dr(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0))
                            If value = 0 Then
                                ctrl.Text = " "
                            Else
                                ' "N0" adds group separators and rounds away decimals, e.g. 1234.6
                                ' shows as "1,235" under an English culture. A zero value shows as
                                ' a single space instead.
                                ctrl.Text = value.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                            End If


                        End If

                        If NZ(dr(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0) Then
                            ToolTip1.SetToolTip(ctrl, NZ(dr2(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), ""))
                            ctrl.ForeColor = Color.Chocolate
                        End If
                    Else
                        ctrl.Text = NZ(dr.Item(ctrl.Tag), "")
                        If NZ(dr.Item(ctrl.Tag), 0) <> NZ(dr2.Item(ctrl.Tag), 0) Then
                            ToolTip1.SetToolTip(ctrl, NZ(dr2.Item(ctrl.Tag), ""))
                            ctrl.ForeColor = Color.Chocolate
                        End If
                    End If


                ElseIf TypeOf ctrl Is GroupBox Then
                    For Each crtName As Object In ctrl.Controls
                        If TypeOf crtName Is RadioButtonDORVANEX Then

                            radioDORVANEX = crtName
                            radioDORVANEX = crtName
                            If radioDORVANEX.BCGfield.Length > 0 Then
                                ' A radio is checked when the column value equals its Tag. Radios
                                ' that do not match are not unchecked here.
                                If NZ(dr.Item(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                    radioDORVANEX.Checked = True
                                End If

                                If NZ(dr.Item(radioDORVANEX.BCGfield), 0) <> NZ(dr2.Item(radioDORVANEX.BCGfield), 0) Then
                                    ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2.Item(radioDORVANEX.BCGfield), "0"))
                                    radioDORVANEX.ForeColor = Color.Chocolate
                                End If
                            End If
                        End If
                    Next

                ElseIf TypeOf ctrl Is CheckBox Then

                    myCheckbox = ctrl
                    ' Only a value of 1 checks the box. Any other value, e.g. 2, leaves it
                    ' unchecked.
                    If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = CheckState.Checked
                    Else
                        myCheckbox.CheckState = CheckState.Unchecked
                    End If


                    If NZ(dr.Item(myCheckbox.Tag), 0) <> NZ(dr2.Item(myCheckbox.Tag), 0) Then
                        ToolTip1.SetToolTip(myCheckbox, NZ(dr2.Item(ctrl.Tag), ""))
                        myCheckbox.ForeColor = Color.Chocolate
                    End If
                End If

            Next

            ' The title uses dr's OUTL_ID and Outl_Name columns.
            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        Catch ex As Exception
            ' Controls after the failing one are left unfilled, and the title is not updated.
            MsgBox(ex.Message)
        End Try

    End Sub


End Class
