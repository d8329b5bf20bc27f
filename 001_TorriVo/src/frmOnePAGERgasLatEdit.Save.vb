Partial Public Class frmOnePAGERgasLatEdit
    Inherits System.Windows.Forms.Form

#Region "Declarations - Rev 01 - June 2007"

#Region "Declarations"

#End Region


#Region "Setdata - Rev 02 - June 2007"
    ''' <summary>
    ''' Backslashes are escaped before quotes, so a\b"c becomes a\\b\"c. In the reverse order, the
    ''' backslash added for each quote would then be doubled.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return CStr(value).Replace("\", "\\").Replace("""", "\""")
    End Function

    ''' <summary>
    ''' Appends "column=value, " to the ByRef Update_Str and writes the same value into dr, both
    ''' keyed by Tag. A Tag starting with "#" names a numeric column after its first character. For
    ''' combos, "%" names a text column. Any other Tag is the column name itself.
    ''' </summary>
    Public Sub setData(ByRef Update_Str As String, ByVal cntl As Object)

        If TypeOf (cntl) Is ComboDORVANEX Then
            combo = cntl
            Update_Str &= combo.Tag & "=" & Isnothing(combo.SelectedValue, 0) & ", "
            dr.Item(combo.Tag) = Isnothing(combo.SelectedValue, 0)
        ElseIf TypeOf (cntl) Is ComboBox Then
            comboBox_ = cntl
            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' For "#" combos the selected position is stored, not the text. The third item
                ' stores 2, and no selection stores -1.
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Strings.Len(cntl.Tag) - 1) & "=" & comboBox_.SelectedIndex & ", "
                dr.Item(Strings.Right(cntl.Tag, Strings.Len(cntl.Tag) - 1)) = comboBox_.SelectedIndex
            ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Strings.Len(cntl.Tag) - 1) & "=" & Chr(34) & SqlText(comboBox_.Text) & Chr(34) & ", "
                ' dr receives the trimmed, upper-cased text, while the SQL gets the escaped text
                ' exactly as shown.
                dr.Item(Strings.Right(cntl.Tag, Strings.Len(cntl.Tag) - 1)) = comboBox_.Text.Trim.ToUpper
            Else
                Update_Str &= cntl.Tag & "=" & Chr(34) & SqlText(cntl.Text) & Chr(34) & ", "
                dr.Item(cntl.Tag) = comboBox_.Text
            End If

        ElseIf TypeOf (cntl) Is TextBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' An empty numeric box is written as 0. Str always uses "." as the decimal
                ' separator and puts a leading space before non-negative values, so "12" becomes "
                ' 12".
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Strings.Len(cntl.Tag) - 1) & "=" & Str(IIf(IsDBNull(cntl.Text) Or cntl.Text = "", 0, cntl.Text)) & ", "
                dr.Item(Strings.Right(cntl.Tag, Strings.Len(cntl.Tag) - 1)) = Str(IIf(IsDBNull(cntl.Text) Or cntl.Text = "", 0, cntl.Text))
            Else
                Update_Str &= cntl.Tag & "=" & Chr(34) & SqlText(cntl.Text) & Chr(34) & ", "
                ' The in-memory row keeps trimmed, upper-case text, whereas the UPDATE carries the
                ' text as typed.
                dr.Item(cntl.Tag) = cntl.Text.Trim.ToUpper
            End If

        ElseIf TypeOf (cntl) Is CheckBox Then
            myCheckbox = cntl
            If myCheckbox.CheckState = CheckState.Checked Then
                Update_Str &= myCheckbox.Tag & "=1" & ", "
                dr.Item(myCheckbox.Tag) = 1
            Else
                dr.Item(myCheckbox.Tag) = 0
                Update_Str &= myCheckbox.Tag & "=0" & ", "
            End If

        ElseIf TypeOf (cntl) Is RadioButton Then
            myRadioButton = cntl
            If Not myRadioButton.Tag = "" Then
                ' Empty tags were excluded just above, so Substring(0, 1) always has a character.
                ' Tags starting with "*" add nothing.
                If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Exit Sub
                If myRadioButton.Checked Then
                    Update_Str &= myRadioButton.Tag & "=1" & ", "
                    dr.Item(myRadioButton.Tag) = 1
                Else
                    dr.Item(myRadioButton.Tag) = 0
                    Update_Str &= myRadioButton.Tag & "=0" & ", "
                End If
            End If
        End If
    End Sub
#End Region

#Region "Save_Attributes_to_OUTL - Rev 01 - June 2007"

    ''' <summary>
    ''' Builds one UPDATE per tab page, keyed by dr's OUTL_ID. An exception on any page ends the
    ''' loop, so later pages are not saved, and its message is shown.
    ''' </summary>
    Public Sub Save_Attributes_to_OUTL()
        Try
            Cursor = Cursors.WaitCursor
            Dim Update_Str As String = ""
            For index As Integer = 0 To TabControl1.TabPages.Count - 1
                Update_Str = "Update OUTL Set "
                For Each cntl In TabControl1.TabPages(index).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each cntdl As Object In cntl.Controls
                            setData(Update_Str, cntdl)
                        Next
                    Else
                        setData(Update_Str, cntl)
                    End If
                Next
                ' Drops the trailing ", " from the last setData call.
                Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
                Update_Str = Update_Str & " Where OUTL_ID=" & dr.Item("OUTL_ID")
                QueryUpdate(Update_Str)
            Next
            Cursor = Cursors.Default
            MsgBox("Store attributes have been saved")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#End Region

#Region "Save_Click - Rev 01 - Sep 2007"

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        Dim Update_Str As String
        Dim Insert_Str As String

        Dim NewID As Integer
        Try
            ' Assigning the text to an Integer converts it implicitly. Non-numeric text throws,
            ' and the save ends.
            NewID = txtOUTL_ID.Text
        Catch ex As Exception
            MsgBox("El OUTL ID debe ser un numero.")
            Exit Sub
        End Try

        If txtOUTL_ID.Text.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        If NEW_RECORD Then
            If QueryView("select count(*) from OUTL where OUTL_ID=" & txtOUTL_ID.Text).Rows(0).Item(0) > 0 Then
                Cursor = Cursors.Default
                MsgBox("Esta OUTL ID ya se encuentra en uso.")
                Exit Sub
            Else
                ' Only the key is inserted. The row is re-read so that dr holds every column for
                ' setData.
                Insert_Str = "Insert into OUTL(OUTL_ID) values('" & txtOUTL_ID.Text & "')"
                QueryInsert(Insert_Str)
                dt = QueryView("select * from OUTL where OUTL_ID=" & txtOUTL_ID.Text)
                dr = dt.Rows(0)
                nSubjectOUTL = dr.Item("OUTL_ID")
                Cursor = Cursors.WaitCursor
                Update_Str = ""

                Try 'Save Values into OUTL
                    For index As Integer = 0 To TabControl1.TabPages.Count - 1
                        Update_Str = "Update OUTL Set "
                        For Each cntl In TabControl1.TabPages(index).Controls
                            If TypeName(cntl) = "GroupBox" Then
                                For Each cntdl As Object In cntl.Controls
                                    setData(Update_Str, cntdl)
                                Next
                            Else
                                setData(Update_Str, cntl)
                            End If
                        Next
                        Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
                        ' Beyond the tagged columns, each page's UPDATE also sets P2_BR_NAME from
                        ' the upper-cased brand combo and PMT_POST_PAY=1.
                        Update_Str &= ", P2_BR_NAME=" & Chr(34) & SqlText(UCase(cboGASBrand.Text)) & Chr(34) & ", PMT_POST_PAY=1 "
                        ' The coordinates are added only when both are non-zero, with each wrapped
                        ' in double quotes.
                        If newLatitud <> 0 And newLongitud <> 0 Then Update_Str &= ", LATY_NUM=" & Chr(34) & newLatitud & Chr(34) & ", LONX_NUM=" & Chr(34) & newLongitud & Chr(34)
                        Update_Str &= " Where OUTL_ID=" & txtOUTL_ID.Text
                        QueryUpdate(Update_Str)
                    Next
                    MsgBox("Store attributes have been saved")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                ' NEW_RECORD is cleared even if a page update failed, so the next save takes the
                ' update path.
                NEW_RECORD = False
            End If
        Else
            Save_Attributes_to_OUTL()
        End If

        Set_Error_Mesages()
        Cursor = Cursors.Default
    End Sub

#End Region


#Region "OnePAGERgasLat_Resize - Mar, 2013"

    Private Sub OnePAGERgasLat_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
        End If
    End Sub

#End Region

#Region "ErrorCheck_Click - Rev 01 - Sep 2007"
    Private Sub ErrorCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub
#End Region


#Region "Set_Error_Mesages - Rev 01 - Sep 2007"
    Private Sub Set_Error_Mesages()
        ' LogicChecks_Lat runs on dr. The grid is then sized to QCONTROL_LA.Error_Index_Lat rows
        ' and filled from Errorlist_Lat columns 1 and 2.
        QCONTROL_LA.LogicChecks_Lat(dr, False)
        With DataGridView1
            .Columns.Clear()
            .RowCount = QCONTROL_LA.Error_Index_Lat
            .ColumnCount = 2
            .Columns(0).Width = 450
            ' Column 1 is given width 0 and then hidden. It holds the name that the click handlers
            ' match to control tags.
            .Columns(1).Width = 0
            For Each dr1 As DataGridViewRow In .Rows
                dr1.Cells(0).Value = QCONTROL_LA.Errorlist_Lat(dr1.Index, 1)
                dr1.Cells(1).Value = QCONTROL_LA.Errorlist_Lat(dr1.Index, 2)
            Next
            .Columns(1).Visible = False
        End With

    End Sub
#End Region

End Class
