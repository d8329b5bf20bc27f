Partial Public Class RO_JP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds whichever plain ComboBox setData handled last. setData reuses this field instead of
    ''' declaring a local.
    ''' </summary>
    Dim RegCombo As System.Windows.Forms.ComboBox

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Picture As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tipo_Tactica As System.Windows.Forms.ToolStripComboBox


    ''' <summary>
    ''' Appends "Tag=value, " for one control to the caller's Update_Str, passed ByRef, and writes
    ''' the same value into dr_ROData under that column name. Controls of other types, and text
    ''' boxes whose Tag is empty or just "#", add nothing.
    ''' </summary>
    Sub setData(ByRef Update_Str As String, ByVal cntl As Object)

        ' A ComboDORVANEX writes the result of Isnothing on its SelectedValue, with 0 as the
        ' second argument, without quotes. The plain ComboBox branch below writes the visible Text
        ' instead.
        If TypeOf cntl Is ComboDORVANEX Then
            combo = cntl
            Update_Str = Update_Str & combo.Tag & "=" & Isnothing(combo.SelectedValue, 0) & ", "
            dr_ROData.Item(combo.Tag) = Isnothing(combo.SelectedValue, 0)

        ElseIf TypeOf cntl Is Windows.Forms.ComboBox Then
            RegCombo = cntl
            ' Text is put in double quotes with embedded double quotes doubled. For example, text
            ' 5"x is written as Tag="5""x".
            Update_Str = Update_Str & RegCombo.Tag & "=""" & Replace(RegCombo.Text, """", """""") & """, "
            dr_ROData.Item(RegCombo.Tag) = RegCombo.Text

        ElseIf TypeOf cntl Is Windows.Forms.TextBox AndAlso cntl.Tag <> "" AndAlso cntl.Tag <> "#" Then
            If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                ' A leading "#" marks a numeric column. The "#" is dropped, and empty or
                ' non-numeric text becomes 0. For example, Tag "#AREA" with text "abc" writes
                ' AREA=Str(0). The same Str result is stored in dr_ROData.
                Update_Str = Update_Str + Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1) + "=" + Str(IIf(IsDBNull(cntl.Text) Or (cntl.Text = "") Or Not IsNumeric(cntl.Text), 0, cntl.Text)) + ", "
                dr_ROData(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Str(IIf(IsDBNull(cntl.Text) Or (cntl.Text = "") Or Not IsNumeric(cntl.Text), 0, cntl.Text))
            Else
                Update_Str = Update_Str & cntl.Tag & "=""" & Replace(cntl.Text, """", """""") & """, "
                dr_ROData.Item(cntl.Tag) = cntl.Text
            End If

        ElseIf TypeOf cntl Is Windows.Forms.CheckBox Then
            myCheckbox = cntl
            ' Only Checked writes 1. Unchecked and Indeterminate both write 0.
            If myCheckbox.CheckState = CheckState.Checked Then
                Update_Str = Update_Str & myCheckbox.Tag & "=1" & ", "
                dr_ROData.Item(myCheckbox.Tag) = 1
            Else
                dr_ROData.Item(myCheckbox.Tag) = 0
                Update_Str = Update_Str & myCheckbox.Tag & "=0" & ", "
            End If

        ElseIf TypeOf cntl Is Windows.Forms.RadioButton Then
            myRadioButton = cntl
            If Not myRadioButton.Tag = "" Then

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
    ''' Builds and runs one UPDATE per tab page, using setData for each control. The row is chosen
    ''' by dr_ROData's OUTL_ID and Tactic_Counter. OUTL_ID is read after setData has run, so a
    ''' control tagged with that column would change the key used.
    ''' </summary>
    Public Sub Save_Attributes_to_EDS()
        Dim K As Windows.Forms.Control
        Me.Cursor = Cursors.WaitCursor
        Dim Update_Str As String = ""


        'iterate through all text and group boxes to prepare update string
        For i As Integer = 0 To TabControl1.TabPages.Count - 1
            ' The string is reset for each page, so each statement sets only that page's columns.
            Update_Str = "Update OUTL_TAC Set "

            For Each cntl In TabControl1.TabPages(i).Controls
                ' Only one level of GroupBox nesting is read. Controls inside a GroupBox that is
                ' itself in a GroupBox are not saved.
                If TypeName(cntl) = "GroupBox" Then
                    For Each K In cntl.Controls
                        setData(Update_Str, K)
                    Next
                Else
                    setData(Update_Str, cntl)
                End If
            Next
            ' Cuts the trailing ", " that the last setData call left.
            Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
            Update_Str = Update_Str + " Where OUTL_ID=" + (dr_ROData("OUTL_ID").ToString) + " And TACTIC_ID=" + Tactic_Counter.ToString

            BD.QueryUpdate(Update_Str)

        Next
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Runs LogicChecks_Japan on dr_ROData, then shows QCONTROL_JP's error list in the grid.
    ''' Error_Index_JP gives the row count. Column 0 shows each message, and column 1 holds the text
    ''' that the click handlers compare with control Tags.
    ''' </summary>
    Private Sub Set_Error_Mesages()
        Dim myrow As DataGridViewRow
        Call QCONTROL_JP.LogicChecks_Japan(dr_ROData)   'check logic and fill in errorlist_JP
        With DataGridView1
            .Columns.Clear()
            .RowCount = QCONTROL_JP.Error_Index_JP
            .ColumnCount = 2
            .Columns.Item(0).Width = 450
            ' A width of 0 hides the key column. Its value is still read by the click handlers.
            .Columns.Item(1).Width = 0

            For Each myrow In .Rows
                myrow.Cells(0).Value = QCONTROL_JP.Errorlist_JP(myrow.Index, 1)
                myrow.Cells(1).Value = QCONTROL_JP.Errorlist_JP(myrow.Index, 2)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Finds each control whose Tag, without a leading "#", equals the clicked row's hidden key. It
    ''' selects that control's tab page and focuses it. The loops do not stop at a match, so when
    ''' several controls match, the last one searched keeps the focus.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        Dim Tag_to_compare As String
        Dim cntl_control As Windows.Forms.Control

        ' Header cells (row -1) and clicks on the hidden column are ignored.
        If e.RowIndex > -1 And (e.ColumnIndex = 0) Then
            For i As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(i).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each cntl_control In cntl.Controls
                            If Microsoft.VisualBasic.Left(cntl_control.Tag, 1) = "#" Then
                                Tag_to_compare = Microsoft.VisualBasic.Right(cntl_control.Tag, Len(cntl_control.Tag) - 1)
                            Else
                                Tag_to_compare = cntl_control.Tag
                            End If
                            If Tag_to_compare = Me.DataGridView1(1, e.RowIndex).Value.ToString Then
                                Me.TabControl1.SelectedIndex = i
                                cntl_control.Focus()
                            End If
                        Next
                    Else
                        If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                            ' This only prints the stored value to debug output. It does not
                            ' affect the match.
                            Debug.Print(NZ(dr_ROData(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString), 0))

                            Tag_to_compare = Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)
                        Else
                            Tag_to_compare = cntl.Tag
                        End If
                        If Tag_to_compare = Me.DataGridView1(1, e.RowIndex).Value.ToString Then
                            Me.TabControl1.SelectedIndex = i
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Does the same search as the double-click handler. Here a control whose Tag is Nothing
    ''' compares as "" before the match.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim cntl_control As Windows.Forms.Control
        Dim Tag_to_compare As String = ""

        If e.RowIndex > -1 And (e.ColumnIndex = 0) Then

            For i As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(i).Controls
                    'a point flag (corresponding to entity and single attribute table control) is a groupbox that contains attribute pair controls
                    If TypeName(cntl) = "GroupBox" Then 'cntl is a point flag control that contains controls
                        For Each cntl_control In cntl.Controls
                            If Microsoft.VisualBasic.Left(cntl_control.Tag, 1) = "#" Then
                                Tag_to_compare = Microsoft.VisualBasic.Right(cntl_control.Tag, Len(cntl_control.Tag) - 1).ToString
                            ElseIf cntl_control.Tag <> Nothing Then
                                Tag_to_compare = cntl_control.Tag
                            Else
                                Tag_to_compare = ""
                            End If
                            If Tag_to_compare = Me.DataGridView1(1, e.RowIndex).Value.ToString Then
                                Me.TabControl1.SelectedIndex = i
                                cntl_control.Focus()
                            End If
                        Next
                    Else
                        If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                            Tag_to_compare = Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                        ElseIf cntl.Tag <> Nothing Then
                            Tag_to_compare = cntl.Tag
                        Else
                            Tag_to_compare = ""
                        End If
                        If Tag_to_compare = Me.DataGridView1(1, e.RowIndex).Value.ToString Then
                            Me.TabControl1.SelectedIndex = i
                            cntl.Focus()
                        End If

                    End If
                Next
            Next
        End If

    End Sub

    Private Sub ErrorCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Set_Error_Mesages()
    End Sub

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Save_Attributes_to_EDS()
    End Sub

    Private Sub Insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Clear_Form()
        Me.Text = "Attributes: New"
        ' Marks the cleared form as a new record. Code that reads NEW_RECORD decides what happens
        ' next.
        NEW_RECORD = True
    End Sub

    Private Sub Picture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myphotos As MyPhotos
        Dim myphotos2 As MyPhotos

        ' Val takes the leading number of the combo text, so text that does not start with a digit
        ' gives 0.
        nSubjectNum = Val(mycomboicon.Text)
        ' The upper-case extension is checked first, then the lower-case one. Both found cases
        ' open a MyPhotos form without passing the number; it is left in nSubjectNum.
        If Web_Exist(Photos_Dir & nSubjectNum & "A.JPG") Then
            myphotos = New MyPhotos
            myphotos.Show()
        ElseIf Web_Exist(Photos_Dir & nSubjectNum & "A.jpg") Then
            myphotos2 = New MyPhotos
            myphotos2.Show()
        Else
            MsgBox("No Picture available for outlet " + CStr(nSubjectNum), 0 + 0)
        End If
    End Sub

    Private Sub CenterMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mydt As New DataTable
        Dim mydr As DataRow
        Dim sql As String

        ' Uses the outlet number last set in nSubjectNum, for example by Picture_Click.
        sql = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " + (nSubjectNum.ToString) + ";"
        mydt = BD.queryDataTable(sql)
        ' If no outlet row is found, nothing happens. Errors from Center_GMAP are only shown in a
        ' message box.
        If mydt.Rows.Count > 0 Then
            mydr = mydt.Rows(0)
            Try
                ' Longitude is passed first, then latitude.
                Call Center_GMAP(mydr("LONX_NUM"), mydr("LATY_NUM"))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If

    End Sub

    Private Sub CreateTactic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objSaveTacFrm As Save_Tac_Frm
        ' The flag is set before the type check, so it stays True even when no tactic type is
        ' chosen.
        IS_THIS_A_TACTIC = True

        ' Index 0 counts as no type selected. The selected index itself becomes Tipo_de_Tactica,
        ' which Create_Alter_EDS stores as Tac_Type.
        If Tipo_Tactica.SelectedIndex > 0 Then
            Tipo_de_Tactica = Me.Tipo_Tactica.SelectedIndex
            objSaveTacFrm = New Save_Tac_Frm
            objSaveTacFrm.ShowDialog(Me)
            ' After the modal save form closes, a non-empty Tactic_File_Name means the user
            ' confirmed the save. An empty name skips the insert, and the form still closes.
            If Not Tactic_File_Name = "" Then 'return from the save form
                ' If the insert fails, the method returns before Close, so the form stays open
                ' with its values for another try.
                If Not Create_Alter_EDS() Then Exit Sub
                New_Tactic_File = False
            End If
            Me.Close()
        Else
            MsgBox("Did not indicate tactic type.")
        End If

    End Sub
End Class
