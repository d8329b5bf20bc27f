Imports BCGbd
Imports QuabeRo

Partial Public Class frmGasLat_Edit
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Appends one "column=value, " fragment for cntl to Update_Str and writes the same value into
    ''' the current row dr, using the control's Tag as the column name. A leading "#" marks a
    ''' numeric field and a leading "%" a text field; either prefix is dropped from the column name.
    ''' Controls of other types add nothing.
    ''' </summary>
    Public Sub setData(ByRef Update_Str As String, ByVal cntl As Object)

        Try

            If (TypeOf (cntl) Is ComboDORVANEX) Then

                combo = CType(cntl, ComboDORVANEX)

                ' The selected value goes in unquoted, as a number would, and falls back to 0
                ' through Isnothing.
                Update_Str = Update_Str & combo.Tag & "=" & Isnothing(combo.SelectedValue, 0) & ", "

                dr.Item(combo.Tag) = Isnothing(combo.SelectedValue, 0)


            ElseIf (TypeOf (cntl) Is ComboBox) Then


                comboBox_ = CType(cntl, ComboBox)
                If Strings.Left(cntl.Tag, 1) = "#" Then

                    ' A "#" combo stores the list position, not the text, so picking the third
                    ' item writes "=2".
                    Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & comboBox_.SelectedIndex & ", "
                    dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.SelectedIndex


                ElseIf Strings.Left(cntl.Tag, 1) = "%" Then

                    ' Text values are wrapped in double quotes with inner quotes doubled, so Ab"c
                    ' becomes "Ab""c". The SQL keeps the typed case, while dr gets the trimmed,
                    ' upper-cased text.
                    Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & """" & Replace(comboBox_.Text, """", """""") & """" & ", "
                    dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.Text.Trim.ToUpper

                Else ' Normal combown No numerico

                    Update_Str = Update_Str & cntl.Tag & "=" & """" & Replace(cntl.Text, """", """""") & """" & ", "
                    dr.Item(cntl.Tag) = comboBox_.Text

                End If


            ElseIf (TypeOf (cntl) Is TextBox) Then

                If Strings.Left(cntl.Tag, 1) = "#" Then

                    ' Blank text writes 0. Otherwise the text is parsed in the current culture,
                    ' and Str renders it with "." as the decimal separator and a leading space for
                    ' non-negative numbers, so "12.5" under en-US gives "col= 12.5". Text that is
                    ' not a number throws, and that reaches the Catch below.
                    Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Str(If(IsDBNull(cntl.Text) Or (cntl.Text.trim = ""), 0, Double.Parse(cntl.Text))) & ", "
                    ' dr receives the same Str text, not the Double.
                    dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Str(If(IsDBNull(cntl.Text) Or (cntl.Text.trim = ""), 0, Double.Parse(cntl.Text)))
                Else

                    Update_Str = Update_Str & cntl.Tag & "=" & """" & Replace(cntl.Text, """", """""") & """" & ", "
                    dr.Item(cntl.Tag) = cntl.Text.Trim.ToUpper

                End If

            ElseIf (TypeOf (cntl) Is CheckBox) Then

                myCheckbox = CType(cntl, CheckBox)

                ' Only CheckState.Checked gives 1; Unchecked and Indeterminate both give 0.
                If myCheckbox.CheckState = CheckState.Checked Then
                    Update_Str = Update_Str & myCheckbox.Tag & "=1" & ", "
                    dr.Item(myCheckbox.Tag) = 1
                Else
                    dr.Item(myCheckbox.Tag) = 0
                    Update_Str = Update_Str & myCheckbox.Tag & "=0" & ", "
                End If

            ElseIf (TypeOf (cntl) Is RadioButton) Then

                myRadioButton = CType(cntl, RadioButton)

                ' A radio button with an empty Tag, or one whose Tag starts with "*", adds
                ' nothing.
                If myRadioButton.Tag <> "" Then
                    If myRadioButton.Tag.ToString().Substring(0, 1) = "*" Then
                        Exit Sub
                    End If

                    If Not myRadioButton.Checked Then

                        dr.Item(myRadioButton.Tag) = 0
                        Update_Str = Update_Str & myRadioButton.Tag & "=0" & ", "

                    Else
                        Update_Str = Update_Str & myRadioButton.Tag & "=1" & ", "
                        dr.Item(myRadioButton.Tag) = 1

                    End If
                End If
            End If

        Catch ex As Exception
            ' The Tag in the message names the failing field. Rethrowing lets the caller's Catch
            ' stop the whole save.
            MsgBox("Error: " & ex.Message & "-::-" & cntl.tag)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Saves an existing record by building and running one UPDATE per tab page, keyed by dr's
    ''' OUTL_ID. Each statement covers the controls on that page and those inside its group boxes,
    ''' one level deep. dr is updated in memory along the way.
    ''' </summary>
    Public Sub Save_Attributes_to_OUTL()
        Dim Update_Str As String
        Try

            Me.Cursor = Cursors.WaitCursor
            Dim i As Integer

            Update_Str = ""

            For i = 0 To TabControl1.TabPages.Count - 1

                ' The text is reset for each page, so each page's statement carries only its own
                ' fields.
                Update_Str = "Update OUTL Set "

                For Each cntl In TabControl1.TabPages(i).Controls
                    If TypeName(cntl) = "GroupBox" Then

                        For Each subCntl As Object In cntl.Controls

                            setData(Update_Str, subCntl)

                        Next

                    Else

                        setData(Update_Str, cntl)
                    End If

                Next

                ' setData leaves a trailing ", ", which here separates the last field from
                ' P2_BR_NAME. The brand is always written, upper-cased and quoted.
                Update_Str = Update_Str & " P2_BR_NAME=""" & Replace(UCase(cboGASBrand.Text), """", """""") & """ "

                Update_Str = Update_Str & " Where OUTL_ID=" & dr.Item("OUTL_ID")
                BD.QueryUpdate(Update_Str)
            Next


            Me.Cursor = Cursors.Default
            ' This message is shown once, after every page's UPDATE has run. Any failure skips it
            ' and lands in the Catch.
            MsgBox("Store attributes have been saved")


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A new record is first inserted and reloaded into dt/dr, then filled page by page. An
    ''' existing one goes through Save_Attributes_to_OUTL. Either way, the logic checks are rerun on
    ''' dr afterwards.
    ''' </summary>
    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click

        Dim outl_id As Integer
        Try

            ' Text that does not convert to an Integer ends the save before anything is written.
            outl_id = CType(txtOUTL_ID.Text, Integer)

        Catch ex As Exception
            MsgBox("El OUTL ID debe ser un numero.")
            Exit Sub
        End Try

        If txtOUTL_ID.Text.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        If NEW_RECORD = True Then

            ' An id already present in OUTL is refused, and the database is left untouched.
            If BD.QueryView("select count(*) from OUTL where OUTL_ID=" & outl_id.ToString(Globalization.CultureInfo.InvariantCulture)).Rows(0).Item(0) > 0 Then
                MsgBox("Esta OUTL ID ya se encuentra en uso.")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            BD.QueryInsert("Insert into OUTL(OUTL_ID) values('" & outl_id.ToString(Globalization.CultureInfo.InvariantCulture) & "')")

            ' Reloading the inserted row gives dr its columns, which setData then writes into.
            dt = BD.QueryView("select * from OUTL where OUTL_ID=" & outl_id.ToString(Globalization.CultureInfo.InvariantCulture))
            dr = dt.Rows(0)

            myOutlID = dr.Item("OUTL_ID")


            Me.Cursor = Cursors.WaitCursor

            Dim Update_Str As String
            Update_Str = ""
            Try
                Dim i As Integer
                For i = 0 To TabControl1.TabPages.Count - 1

                    Update_Str = "Update OUTL Set "

                    For Each cntl In TabControl1.TabPages(i).Controls

                        If TypeName(cntl) = "GroupBox" Then

                            For Each subCntl As Object In cntl.Controls

                                setData(Update_Str, subCntl)

                            Next

                        Else

                            setData(Update_Str, cntl)
                        End If

                    Next


                    ' Drops the trailing ", " left by setData so the fixed fields can follow with
                    ' their own comma.
                    Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)

                    Update_Str = Update_Str & ", P2_BR_NAME=""" & Replace(UCase(cboGASBrand.Text), """", """""") & """, PMT_POST_PAY=1 "

                    ' Coordinates are written only when both are nonzero; when either is 0,
                    ' neither is written.
                    If newLatitud <> 0 And newLongitud <> 0 Then
                        Update_Str = Update_Str & ", LATY_NUM=""" & newLatitud & """, LONX_NUM=""" & newLongitud & """"
                    End If

                    Update_Str = Update_Str & " Where OUTL_ID=" & outl_id.ToString(Globalization.CultureInfo.InvariantCulture)
                    BD.QueryUpdate(Update_Str)

                Next
                MsgBox("Store attributes have been saved")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' Later saves on this form take the update path.
            NEW_RECORD = False

        Else
            Save_Attributes_to_OUTL()
        End If

        Set_Error_Mesages()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub OnePAGERgasLat_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Not (Me.WindowState = FormWindowState.Minimized) Then
        Else
            Exit Sub

        End If
    End Sub


    Private Sub ErrorCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub
    ''' <summary>
    ''' Runs QCONTROL_LA's checks on dr and lists the results, with the row count taken from
    ''' Error_Index_Lat. Column 0 shows Errorlist_Lat(row, 1). The hidden column 1 holds
    ''' Errorlist_Lat(row, 2), which DataGridView1_CellContentClick matches against control tags.
    ''' </summary>
    Private Sub Set_Error_Mesages()
        QCONTROL_LA.LogicChecks_Lat(dr, False)
        With DataGridView1

            .Columns.Clear()
            .RowCount = QCONTROL_LA.Error_Index_Lat
            .ColumnCount = 2
            .Columns.Item(0).Width = 450
            For Each myrow As DataGridViewRow In .Rows
                myrow.Cells(0).Value = QCONTROL_LA.Errorlist_Lat(myrow.Index, 1)
                myrow.Cells(1).Value = QCONTROL_LA.Errorlist_Lat(myrow.Index, 2)
            Next
            .Columns.Item(1).Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Clicking a message in column 0 finds the control whose Tag, without a leading "#", equals
    ''' the row's hidden column-1 value, then selects its tab page and focuses it. Controls inside
    ''' group boxes are checked one level deep. If several match, the last one found keeps the focus
    ''' and its page stays selected.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim TAG As String = ""
        If e.ColumnIndex = 0 Then
            If e.RowIndex > -1 Then
                For i = 0 To TabControl1.TabPages.Count - 1
                    For Each cntl In TabControl1.TabPages(i).Controls

                        If TypeName(cntl) = "GroupBox" Then

                            For Each subCntl As Object In cntl.Controls

                                If Strings.Left(subCntl.Tag, 1) = "#" Then
                                    TAG = Strings.Right(subCntl.Tag, Len(subCntl.Tag) - 1).ToString
                                Else

                                    TAG = ""
                                    ' A control with no Tag gets "" and so matches only an empty
                                    ' value.
                                    If subCntl.Tag <> Nothing Then
                                        TAG = subCntl.Tag
                                    End If

                                End If

                                If TAG = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                    TabControl1.SelectedIndex = i
                                    subCntl.Focus()
                                End If

                            Next
                        Else

                            If Strings.Left(cntl.Tag, 1) = "#" Then
                                TAG = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                            Else

                                TAG = ""
                                If cntl.Tag <> Nothing Then
                                    TAG = cntl.Tag
                                End If
                            End If

                            If TAG = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = i
                                cntl.Focus()
                            End If


                        End If
                    Next
                Next

            End If

        End If

    End Sub

End Class
