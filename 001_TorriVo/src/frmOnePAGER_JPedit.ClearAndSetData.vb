' Clears and saves the attribute controls placed on the form's tab pages, and also handles its
' print and page-setup menu items. Clear_Form and clear reset each control by its runtime type,
' refilling combo lists from lookups where a Tag or LookUp asks for it. setData turns one
' control's value into a "column=value, " fragment named by its Tag and writes the same value into
' dr. Save_Attributes_to_OUTL walks every tab page, going one level into group boxes, and builds
' one UPDATE statement per page from those fragments. The Tag prefix sets the format: "#" for a
' number, "%" for a combo saved by its text, and no prefix for a quoted text value.
Imports System.Math
Imports System.Drawing.Printing


Partial Public Class frmOnePAGER_JPedit
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl

    ''' <summary>
    ''' Shared scratch reference used by both clear and setData for plain ComboBox controls, so it
    ''' holds whichever combo was handled last.
    ''' </summary>
    Dim comboBox_ As System.Windows.Forms.ComboBox

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        If PrintDialog1.ShowDialog = DialogResult.OK Then

            PrintDocument1.Print()

        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        With PageSetupDialog1
            ' Loading the current defaults first makes the dialog open on the settings already in
            ' effect; only an OK result copies the edited settings back.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With

        Try
            If PageSetupDialog1.ShowDialog = DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OnePAGER_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub



    ''' <summary>
    ''' cntl is late-bound, so Tag and Text are read without casts; a control of any type not tested
    ''' below is left unchanged.
    ''' </summary>
    Sub clear(ByVal cntl)
        If TypeOf cntl Is ComboDORVANEX Then
            combo = cntl
            If (combo.DataSource Is Nothing) Then


            Else

                combo.DataSource.Clear()

            End If

            Dim dv As DataView
            dv = tabComboDORVANEX.DefaultView.Table.DefaultView
            ' The row filter keeps only the lookup rows whose LK_GRP_NAME equals the combo's
            ' LookUp text; when no row matches, the combo stays empty after the clear above.
            dv.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
            If dv.Count > 0 Then

                FillComboBox(combo, dv.ToTable, False, "")
                If combo.Tag <> "" Then
                    combo.SelectedIndex = -1
                End If
            End If
        ElseIf TypeOf cntl Is System.Windows.Forms.ComboBox Then '### el combo value se guarda selectedindex de la Tabla y no el valor
            'asume el valor del index
            comboBox_ = cntl
            ' A "#" Tag passes the rest of the Tag to DLookup_Array (for example "#REGION" gives
            ' "REGION"), a "%" Tag keeps the current items, and any other Tag passes the whole
            ' Tag.
            If Strings.Left(cntl.Tag, 1) = "#" Then
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))

            ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
            Else
                comboBox_ = cntl
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
            End If
            ' Every plain-combo branch ends by selecting the first entry, so the list is expected
            ' to hold at least one item.
            comboBox_.SelectedIndex = 0

        ElseIf TypeOf cntl Is TextBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' Numeric text boxes reset to 0 rather than empty, so they keep a number when
                ' saved.
                cntl.Text() = 0
            Else
                cntl.Text() = ""
            End If

        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = cntl
            myCheckbox.CheckState = CheckState.Unchecked
        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = cntl
            myRadioButton.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Unlike Save_Attributes_to_OUTL, this only visits controls sitting directly on each tab page,
    ''' and it empties ComboDORVANEX lists without refilling them.
    ''' </summary>
    Private Sub Clear_Form()
        For row As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(row).Controls
                If TypeOf cntl Is ComboDORVANEX Then
                    combo = cntl
                    combo.Items.Clear()
                    combo.SelectedIndex = -1
                ElseIf TypeOf cntl Is TextBox Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        cntl.Text() = 0
                    Else
                        cntl.Text() = ""
                    End If

                ElseIf TypeOf cntl Is CheckBox Then
                    myCheckbox = cntl
                    myCheckbox.CheckState = CheckState.Unchecked
                ElseIf TypeOf cntl Is RadioButton Then
                    myRadioButton = cntl
                    myRadioButton.Checked = False

                End If
            Next
        Next
        ' With OUTL_ID 12 and Outl_Name "Main", the caption becomes "STORE ATRIBUTES: 12 / Main".
        Me.Text = "STORE ATRIBUTES: " & dr("OUTL_ID") & " / " & dr("Outl_Name")

    End Sub

    Private Function SqlQuoted(ByVal value As Object) As String
        ' Doubles each double quote, so a"b becomes a""b and stays inside the double-quoted
        ' literal that setData builds.
        Return Replace(CStr(value), """", """""")
    End Function

    ''' <summary>
    ''' Update_Str is ByRef, so each call appends to the caller's statement, and every fragment ends
    ''' in ", ".
    ''' </summary>
    Public Sub setData(ByRef Update_Str As String, ByVal cntl As Object)

        If TypeOf cntl Is ComboDORVANEX Then
            combo = cntl
            Update_Str = Update_Str & combo.Tag & "=" & Isnothing(combo.SelectedValue, 0) & ", "
            dr(combo.Tag) = Isnothing(combo.SelectedValue, 0)
        ElseIf TypeOf cntl Is System.Windows.Forms.ComboBox Then
            comboBox_ = cntl
            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' A "#" combo saves its position rather than its text: picking the third item
                ' gives "REGION=2, ".
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & comboBox_.SelectedIndex & ", "
                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.SelectedIndex
            ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=""" & SqlQuoted(comboBox_.Text) & """, "

                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.Text
            Else
                Update_Str = Update_Str & cntl.Tag & "=""" & SqlQuoted(cntl.Text) & """, "
                ' Both the statement and dr get the combo's text in this branch.
                dr(cntl.Tag) = comboBox_.Text
            End If
            '################# TEXTBOX
        ElseIf TypeOf cntl Is TextBox AndAlso cntl.Tag <> "" AndAlso cntl.Tag <> "#" Then
            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' An empty numeric box becomes 0, and Str puts a leading space before a
                ' non-negative number, so "5" under Tag "#QTY" gives "QTY= 5, ".
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Str(IIf(IsDBNull(cntl.Text) Or cntl.Text = "", 0, cntl.Text)) & ", "
                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Str(IIf(IsDBNull(cntl.Text) Or cntl.Text = "", 0, cntl.Text))
            Else

                Update_Str = Update_Str & cntl.Tag & "=""" & SqlQuoted(cntl.Text) & """, "
                dr(cntl.Tag) = cntl.Text
            End If

        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = cntl
            If myCheckbox.CheckState = CheckState.Checked Then
                Update_Str = Update_Str & myCheckbox.Tag & "=1" & ", "
                dr(myCheckbox.Tag) = 1
            Else
                dr(myCheckbox.Tag) = 0
                Update_Str = Update_Str & myCheckbox.Tag & "=0" & ", "

            End If

        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = cntl
            ' Radio buttons with an empty Tag are skipped; the others write 1 or 0 like check
            ' boxes.
            If myRadioButton.Tag <> "" Then

                If myRadioButton.Tag.ToString.Substring(0, 1) = "" Then Exit Sub
                If myRadioButton.Checked = True Then
                    Update_Str = Update_Str & myRadioButton.Tag & "=1" & ", "
                    dr(myRadioButton.Tag) = 1
                Else
                    dr(myRadioButton.Tag) = 0
                    Update_Str = Update_Str & myRadioButton.Tag & "=0" & ", "
                End If
            End If

        End If
    End Sub

    Sub Save_Attributes_to_OUTL()
        Cursor = Cursors.WaitCursor
        Dim Update_Str As String = ""
        For row As Integer = 0 To TabControl1.TabPages.Count - 1
            ' The statement is reset for each page, so each page sends its own UPDATE.
            Update_Str = "Update OUTL Set "
            For Each cntl In TabControl1.TabPages(row).Controls
                ' Only one level of GroupBox nesting is walked; any inner container is passed to
                ' setData as it is and matches none of its branches.
                If TypeName(cntl) = "GroupBox" Then
                    For Each ct As Object In cntl.Controls
                        setData(Update_Str, ct)

                    Next


                Else
                    setData(Update_Str, cntl)
                End If

            Next
            ' A page that added nothing still ends in "Set ", not ", ", so it is skipped.
            ' Otherwise "Update OUTL Set A=1, " becomes "Update OUTL Set A=1 Where OUTL_ID=7"
            ' before it is passed to BD.QueryUpdate.
            If Update_Str.EndsWith(", ") Then
                Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
                Update_Str = Update_Str & " Where OUTL_ID=" & dr("OUTL_ID")
                BD.QueryUpdate(Update_Str)
            End If

        Next
        ' The cursor and the confirmation come only after all pages have been processed.
        Cursor = Cursors.Default
        MsgBox("Store attributes have been saved")

    End Sub

End Class
