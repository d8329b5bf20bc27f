Imports BCGbd
Imports QuabeRo.QCONTROL_JP
Imports QuabeRo
Partial Public Class frmRO_JP
    Inherits TorriVo.frmParent

    ''' <summary>
    ''' Appends "column=value, " for one control to the caller's string, which is passed ByRef so it
    ''' keeps growing, and writes the same value into dr_ROData so the in-memory row matches what is
    ''' saved. A control of any other type adds nothing.
    ''' </summary>
    Public Sub setData(ByRef Update_Str As String, ByVal cntl As Object)

        ' ComboDORVANEX is tested before ComboBox, so these controls take the SelectedValue branch
        ' rather than the text branch.
        If TypeOf cntl Is ComboDORVANEX Then
            combo = cntl
            ' The selected value goes in unquoted, as a code, with 0 passed to
            ' Util_Functions.Isnothing as the fallback.
            Update_Str = Update_Str & combo.Tag & "=" & Util_Functions.Isnothing(combo.SelectedValue, 0) & ", "
            dr_ROData.Item(combo.Tag) = Util_Functions.Isnothing(combo.SelectedValue, 0)

        ElseIf TypeOf cntl Is ComboBox Then
            RegCombo = cntl
            ' Text is wrapped in double quotes with inner quotes doubled, so Ab"c is written as
            ' "Ab""c".
            Update_Str = Update_Str & RegCombo.Tag & "=" & Chr(34) & Replace(RegCombo.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ", "
            dr_ROData.Item(RegCombo.Tag) = RegCombo.Text

        ElseIf TypeOf cntl Is TextBox Then

            ' As in getData, a Tag starting with "#" marks a numeric field whose column name
            ' follows the "#". An empty box is set to 0 first, so the form shows what gets saved.
            If Strings.Left(cntl.Tag, 1) = "#" Then
                If cntl.Text.Length = 0 Then
                    cntl.Text = 0
                End If
                ' Val reads the leading numeric part of the text and Str adds a leading space for
                ' positive numbers, so "12.5" becomes " 12.5" in the statement.
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Str(Honduras_Var.IIf(IsDBNull(cntl.Text) Or cntl.Text.trim = "", 0, Val(cntl.Text))) & ", "
                dr_ROData.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Str(Honduras_Var.IIf(IsDBNull(cntl.Text) Or cntl.Text.trim = "", 0, Val(cntl.Text)))
            Else
                Update_Str = Update_Str & cntl.Tag & "=" & Chr(34) & Replace(cntl.Text, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ", "
                ' A failure to store the text in the row is swallowed. The column has already been
                ' added to the update string.
                Try
                    dr_ROData.Item(cntl.Tag) = cntl.Text.ToString
                Catch ex As Exception
                End Try

            End If
        ElseIf TypeOf cntl Is CheckBox Then

            myCheckbox = cntl
            ' Only Checked writes 1; unchecked and indeterminate both write 0, matching getData,
            ' which checks the box only for 1.
            If myCheckbox.CheckState = CheckState.Checked Then
                Update_Str = Update_Str & myCheckbox.Tag & "=1" & ", "
                dr_ROData.Item(myCheckbox.Tag) = 1
            Else
                dr_ROData.Item(myCheckbox.Tag) = 0
                Update_Str = Update_Str & myCheckbox.Tag & "=0" & ", "
            End If

        ElseIf TypeOf cntl Is RadioButton Then

            myRadioButton = cntl
            ' A radio button with an empty Tag adds nothing to the statement or the row.
            If (myRadioButton.Tag <> "") Then
                If myRadioButton.Checked Then
                    Update_Str = Update_Str & myRadioButton.Tag & "=1" & ", "
                    dr_ROData.Item(myRadioButton.Tag) = 1
                Else
                    dr_ROData.Item(myRadioButton.Tag) = 0
                    Update_Str = Update_Str & myRadioButton.Tag & "=0" & ", "
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Each tab page gets its own UPDATE, built from the page's controls and from those one
    ''' GroupBox level down, the same walk Fill_Form uses. Every statement targets the current
    ''' dr_ROData row's OUTL_ID and myTacticID. Error messages are refreshed afterwards from the row
    ''' that setData has just updated.
    ''' </summary>
    Public Sub Save_Attributes_to_EDS()
        Cursor = Cursors.WaitCursor
        Dim Update_Str As String = ""
        Dim myTabCount As Integer

        For myTabCount = 0 To Me.TabControl1.TabPages.Count - 1                 'Save on each tab the string to update the EDS
            ' The statement is reset per tab, so each page's columns go into a separate UPDATE.
            Update_Str = "Update OUTL_TAC Set "
            For Each cntl In Me.TabControl1.TabPages(myTabCount).Controls       'Get all controls depending on type
                If TypeName(cntl) = "GroupBox" Then
                    For Each innerCntl As Control In cntl.Controls
                        setData(Update_Str, innerCntl)
                    Next

                Else
                    setData(Update_Str, cntl)
                End If

            Next
            ' When Tac_Type is appended it follows the last ", " directly. Otherwise the trailing
            ' ", " is cut, so "Update OUTL_TAC Set A=1, " becomes "Update OUTL_TAC Set A=1".
            If Me.Tipo_Tactica.Visible Then
                ' The list index itself is stored, the same mapping the load code uses when it
                ' sets SelectedIndex from TAC_TYPE.
                Update_Str = Update_Str & "Tac_Type= " & Me.Tipo_Tactica.SelectedIndex
            Else
                Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
            End If

            Update_Str = Update_Str & " Where OUTL_ID=" & dr_ROData.Item("OUTL_ID").ToString & " And TACTIC_ID=" & myTacticID.ToString

            BD.QueryUpdate(Update_Str)
        Next

        Cursor = Cursors.Default
        Set_Error_Mesages()

    End Sub

    ''' <summary>
    ''' Runs LogicChecks_Japan on the current row. The grid then takes its row count from
    ''' Error_Index_JP and its text from Errorlist_JP.
    ''' </summary>
    Private Sub Set_Error_Mesages()
        LogicChecks_Japan(dr_ROData)
        With DataGridView1
            .Columns.Clear()
            .RowCount = Error_Index_JP
            .ColumnCount = 2
            ' column 0 contains Error Message
            ' column 1 contains Column Name
            'Changing the width of a DataGridView column...
            .Columns(0).Width = 450
            ' The hidden second column holds the column name that the click handlers use to find
            ' the control behind a message.
            .Columns(1).Visible = False
            'Fill Grid with message list
            For Each row As DataGridViewRow In Me.DataGridView1.Rows        ' Traverse the data grid view
                ' The grid row index is the first index into Errorlist_JP. The second index 1
                ' gives the message and 2 gives the column name.
                row.Cells(0).Value = Errorlist_JP(row.Index, 1)             ' Error msg
                row.Cells(1).Value = Errorlist_JP(row.Index, 2)            ' The column name to search for
            Next
        End With

    End Sub

    ''' <summary>
    ''' Double-clicking a message selects the tab holding the control whose Tag, without "#", equals
    ''' the hidden column name, and focuses it. The search does not stop at a match, so if several
    ''' controls match, the last one ends up focused.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick

        Dim lstr As String
        If e.ColumnIndex = 0 Then
            If e.RowIndex > -1 Then
                ' loop all the Tabpages
                For myTabCount As Integer = 0 To Me.TabControl1.TabPages.Count - 1
                    ' loop all the cntl in the tabpage
                    For Each cntl In Me.TabControl1.TabPages(myTabCount).Controls
                        If TypeName(cntl) = "GroupBox" Then     'If cntl is a groupbox then loop each of the controls in groupbox.
                            For Each innerCntl As Control In cntl.Controls
                                ' Stripping the "#" gives the bare column name, the same
                                ' convention getData and setData use.
                                If Strings.Left(innerCntl.Tag, 1) = "#" Then             ' this tells the system that this is a hidden Name
                                    lstr = Strings.Right(innerCntl.Tag, Len(innerCntl.Tag) - 1)
                                Else
                                    lstr = innerCntl.Tag
                                End If

                                If lstr = Me.DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                    Me.TabControl1.SelectedIndex = myTabCount
                                    ' set the focus on the control
                                    innerCntl.Focus()
                                End If
                            Next
                        Else
                            If Strings.Left(cntl.Tag, 1) = "#" Then
                                ' Only writes the field's value to debug output; it does not
                                ' affect the search.
                                Debug.Print(NZ(dr_ROData.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString), 0))
                                lstr = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)
                            Else
                                lstr = cntl.Tag
                            End If
                            If lstr = Me.DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                Me.TabControl1.SelectedIndex = myTabCount
                                ' set the focus on the control
                                cntl.Focus()
                            End If
                        End If
                    Next
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the same search as the double-click handler on a single content click, except that
    ''' controls with no Tag compare as "".
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim lstr As String = ""
        If e.ColumnIndex = 0 Then
            If e.RowIndex > -1 Then
                ' loop all the Tabpages

                For myTabCount As Integer = 0 To Me.TabControl1.TabPages.Count - 1
                    ' loop all the cntl in the tabpage
                    For Each cntl In Me.TabControl1.TabPages(myTabCount).Controls
                        If TypeName(cntl) = "GroupBox" Then     'If cntl is a groupbox then loop each of the controls in groupbox.

                            For Each innerCntl As Control In cntl.Controls
                                If Strings.Left(innerCntl.Tag, 1) = "#" Then             ' this tells the system that this is a hidden Name
                                    lstr = Strings.Right(innerCntl.Tag, Len(innerCntl.Tag) - 1).ToString
                                ElseIf innerCntl.Tag <> Nothing Then
                                    lstr = innerCntl.Tag

                                Else
                                    lstr = ""
                                End If
                                If lstr = Me.DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                    Me.TabControl1.SelectedIndex = myTabCount
                                    ' set the focus on the control
                                    innerCntl.Focus()
                                End If
                            Next
                        Else
                            If Strings.Left(cntl.Tag, 1) = "#" Then             ' this tells the system that this is a hidden Name
                                lstr = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                            ElseIf cntl.Tag <> Nothing Then
                                lstr = cntl.Tag
                            Else
                                lstr = ""
                            End If
                            If lstr = Me.DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                Me.TabControl1.SelectedIndex = myTabCount
                                ' set the focus on the control
                                cntl.Focus()
                            End If
                        End If
                    Next
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' dr_ROData changes only on load and on save, so this checks the row as last loaded or saved,
    ''' not unsaved edits.
    ''' </summary>
    Private Sub ErrorCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        Save_Attributes_to_EDS()
        ' is_Dirty is cleared only after every tab's UPDATE has been sent.
        is_Dirty = False
    End Sub

    ''' <summary>
    ''' Clears the controls and sets NEW_RECORD; no row is written here.
    ''' </summary>
    Private Sub Insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Clear_Form()
        Me.Text = "Attributes: New"
        NEW_RECORD = True
    End Sub

    Private Sub Picture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture.Click
        ' Val reads the leading number of an item like "123 / Store", giving 123.
        myOutlID = CInt(Val(mycomboicon.Text))
        ' Two file names are tried that differ only in the case of the extension, so outlet 123
        ' looks for 123A.JPG and then 123A.jpg under Photos_Dir.
        If Util_Functions.Web_Exist(Photos_Dir & myOutlID & "A.JPG") Then
            Dim frm As New frmPhotos
            frm.iniID(myOutlID)
            frm.Show()
        ElseIf Util_Functions.Web_Exist(Photos_Dir & myOutlID & "A.jpg") Then
            Dim frm As New frmPhotos
            frm.iniID(myOutlID)
            frm.Show()
        Else
            MsgBox("No Picture available for outlet " & myOutlID)
        End If

    End Sub

    Private Sub CenterMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CENTERMAP.Click
        Dim lDt As New DataTable
        Dim lDr As DataRow
        Dim lstr As String
        ' The coordinates come from OUTL, not OUTL_TAC, and longitude is passed first to
        ' Center_GMAP.
        lstr = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        lDt = BD.queryDataTable(lstr)
        If lDt.Rows.Count > 0 Then
            lDr = lDt.Rows(0)
            Try
                Center_GMAP(lDr("LONX_NUM"), lDr("LATY_NUM"))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub CreateTactic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateTactic.Click
        IS_THIS_A_TACTIC = True
        ' Index 0 is rejected, so a tactic type past the first list entry must be chosen.
        If Tipo_Tactica.SelectedIndex > 0 Then
            Tipo_de_Tactica = Tipo_Tactica.SelectedIndex
            Dim f As New Save_Tac_Frm
            f.setOutl(myOutlID)
            f.ShowDialog(Me)                          ' Show the tactic form
            ' NB_Cancel_Early and Tactic_File_Name are read after the modal dialog closes.
            If NB_Cancel_Early Then
                Exit Sub
            End If
            If Tactic_File_Name <> "" Then
                ' If Create_Alter_EDS returns False, the form stays open and the tree is not
                ' refreshed.
                If Not Create_Alter_EDS() Then Exit Sub

                New_Tactic_File = False
                REFRES_TACTIC_TREE()
                is_Dirty = False
                Me.Close()
            Else
                MsgBox("tactic name cannot be empty")
            End If
        Else
            MsgBox("Did not indicate tactic type.")
        End If

    End Sub
End Class
