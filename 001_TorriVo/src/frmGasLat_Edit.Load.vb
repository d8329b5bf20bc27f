' Loads the station edit form and fills its controls from one OUTL row. INI and iniID must run
' before the form is shown, because the Load handler branches on NEW_RECORD and queries by
' myOutlID. Load fills the lookup combos from distinct OUTL values. For an existing record it
' loads the row into dr and hands every tab-page control to getData through Fill_Form. Finally it
' translates the captions of labels, buttons and checkboxes.
Imports System.Globalization
Imports BCGbd
Imports QuabeRo

Partial Public Class frmGasLat_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents butDORVANEXPrevious As Button
    Friend WithEvents butDORVANEXNext As Button
    Friend WithEvents ComboDORVANEX7 As ComboDORVANEX

    Dim tabComboDORVANEX As DataTable

    ''' <summary>
    ''' Stores the new-record flag and the starting coordinates; the Load handler reads NEW_RECORD
    ''' to decide whether to clear the form or load a row.
    ''' </summary>
    Public Sub INI(ByVal newR As Boolean, ByVal lat As Single, ByVal lon As Single)

        NEW_RECORD = newR
        newLatitud = lat
        newLongitud = lon

    End Sub
    ''' <summary>
    ''' Sets the OUTL_ID that the Load handler queries when NEW_RECORD is False.
    ''' </summary>
    Public Sub iniID(ByVal ID As Integer)

        myOutlID = ID

    End Sub

    Private Sub ROForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When Version1 is at most 5, price entry uses the three text boxes; otherwise, for
        ' example when Version1 is 6, only cboPrice is visible.
        If Version1 <= 5 Then
            txtPrice1.Visible = True
            txtPrice2.Visible = True
            txtPrice3.Visible = True
            cboPrice.Visible = False
        Else
            txtPrice1.Visible = False
            txtPrice2.Visible = False
            txtPrice3.Visible = False
            cboPrice.Visible = True
        End If

        ' query the entire table to select categories and its grouping
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        ' The previous and next navigation buttons appear only when ApplicationEmpresaUser is
        ' exactly "DORVANEX".
        If ApplicationEmpresaUser = "DORVANEX" Then
            butBCGNext.Visible = True
            butBCGPrevious.Visible = True
        Else
            butBCGNext.Visible = False
            butBCGPrevious.Visible = False
        End If
        ''---------------- PRINTING


        Dim ZeroMargins As New System.Drawing.Printing.Margins(10, 10, 10, 10)
        ' Margins takes left, right, top and bottom in hundredths of an inch, so every edge gets
        ' 0.1 inch.
        PrintDocument1.DefaultPageSettings.Margins = ZeroMargins
        PrintDocument1.DefaultPageSettings.Landscape = False


        ' Each query returns the same column twice, so both columns of the table handed to
        ' FillComboBox hold the brand, region or city text.
        FillComboBox(cboGASBrand, BD.QueryView("select distinct P1_BR_NAME,P1_BR_NAME from OUTL where P1_BR_NAME is not null order by P1_BR_NAME"), True, "")
        FillComboBox(cboCVSBrand, BD.QueryView("select distinct P3_BR_NAME,P3_BR_NAME from OUTL where P3_BR_NAME is not null order by P3_BR_NAME"), True, "")
        FillComboBox(cboGNVBrand, BD.QueryView("select distinct P4_BR_NAME,P4_BR_NAME from OUTL where P4_BR_NAME is not null order by P4_BR_NAME"), True, "")

        FillComboBox(cbRegion, BD.QueryView("select distinct REGION,REGION from OUTL where REGION is not null order by REGION"), True, "")
        FillComboBox(cbCity, BD.QueryView("select distinct CITY,CITY from OUTL where CITY is not null order by CITY"), True, "")

        ' The LK query above ran with the earlier value of Language, but the query inside getData
        ' runs after this line and so uses "Spanish" as the column name.
        Language = "Spanish"
        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        If NEW_RECORD = True Then
            Form_Header.Text = "Atributos de la Nueva Estación"
            Clear_Form()
            Me.Text = "Atributos: New"
            NEW_RECORD = True
            txtOUTL_ID.Text = ""
        Else
            Form_Header.Text = "Atributos de la Estación - " & myOutlID.ToString()
            ' If no OUTL row has this id, Rows(0) throws, and the rest of Load does not run.
            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            dr = dt.Rows(0)
            Fill_Form()
            Set_Error_Mesages()
        End If

        ' Only direct children of a tab page, and of GroupBoxes one level down, are translated. A
        ' failing translation shows a message box and the loop moves on to the next control.
        For i = 0 To TabControl1.TabPages.Count - 1
            For Each Controls As Object In TabControl1.TabPages(i).Controls
                If TypeName(Controls) = "GroupBox" Then
                    For Each control As Object In Controls.Controls
                        If TypeName(control) = "Label" Or TypeName(control) = "Button" Or TypeName(control) = "CheckBox" Then

                            Try
                                control.Text = Translated_Str(control.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                    Next
                ElseIf TypeName(Controls) = "Label" Or TypeName(Controls) = "Button" Or TypeName(Controls) = "CheckBox" Then


                    Try
                        Controls.Text = Translated_Str(Controls.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            Next
        Next
        Me.Text = Translated_Str(Me.Text)
    End Sub


    ''' <summary>
    ''' Uses the same one-level traversal as Load, so dr must already hold the row before this runs;
    ''' the window title then combines the id and name columns of that row.
    ''' </summary>
    Private Sub Fill_Form()
        For i = 0 To TabControl1.TabPages.Count - 1
            For Each Controls As Object In TabControl1.TabPages(i).Controls
                If TypeName(Controls) = "GroupBox" Then
                    For Each control As Object In Controls.Controls
                        getData(control)
                    Next
                Else
                    getData(Controls)
                End If
            Next
        Next
        Me.Text = "Atributos OUTL: " & dr("OUTL_ID") & " / " & dr("Outl_Name")

    End Sub

    ''' <summary>
    ''' Each control's Tag names the dr column it shows, and the control type and a prefix character
    ''' in the Tag decide how that value is written.
    ''' </summary>
    Public Sub getData(ByVal cntl As Control)

        Try
            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                If combo.DataSource Is Nothing Then
                Else
                    combo.DataSource.Clear()
                End If
                ' query the entire table to select categories and its grouping

                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

                ' now using the view to filter LookUp and read only its constant
                Dim DV As DataView
                ' This is the table's own default view, so setting RowFilter changes the view
                ' shared by every later use of tabComboDORVANEX.
                DV = tabComboDORVANEX.DefaultView.Table.DefaultView
                ' Keeps only the LK rows whose group name equals the combo's LookUp; a LookUp of
                ' "X", for example, keeps rows with LK_GRP_NAME 'X'.
                DV.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"

                ' When no LK rows match, the combo keeps its data source as it was after the Clear
                ' call above and gets no selection.
                If (DV.Count > 0) Then

                    ' now load the DV view into the Combo 
                    FillComboBox(combo, DV.ToTable, False, "")

                    If combo.Tag <> "" Then
                        ' A DBNull column selects the value 0.
                        combo.SelectedValue = CStr(IIf(IsDBNull(dr(combo.Tag)), 0, dr(combo.Tag)))
                    Else
                    End If
                Else
                End If
            ElseIf TypeOf cntl Is ComboBox Then


                ' With the Tag "#STATUS", the items come from DLookup_Array("STATUS") and the
                ' index comes from column STATUS. A "%" prefix only sets the text, and with no
                ' prefix the whole Tag is used as the column.
                If Strings.Left(cntl.Tag, 1) = "#" Then
                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))
                    comboBox_.SelectedIndex = NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                    comboBox_ = cntl
                    comboBox_.Text = NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")
                Else
                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
                    comboBox_.SelectedIndex = NZ(dr(comboBox_.Tag), 0)
                End If



            ElseIf TypeOf cntl Is TextBox Then
                ' An empty Tag or a bare "#" is skipped. "#LATY_NUM" and "#LONX_NUM" are compared
                ' in upper case and written as stored. Other "#" columns are parsed as Double and
                ' formatted with N0, so 1234.6 shows as "1,235" in an en-US culture.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        If cntl.Tag.ToString().ToUpper() = "#LATY_NUM" Or cntl.Tag.ToString().ToUpper() = "#LONX_NUM" Then
                            cntl.Text = NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                        Else
                            Dim LAT As Double
                            ' Double.Parse uses the current culture, and a value it cannot read
                            ' throws into the Catch below.
                            LAT = Double.Parse(NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                            cntl.Text = LAT.ToString("N0", CultureInfo.CurrentCulture.NumberFormat)
                        End If
                    Else
                        cntl.Text = NZ(dr(cntl.Tag), "")
                    End If
                End If

            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                ' The checkbox is checked only when the column value equals 1.
                If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If

            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    ' A RadioButton whose Tag starts with "*" is left unchanged.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                        Exit Sub
                    End If
                    If NZ(dr(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If

                End If
            End If
        Catch ex As Exception
            ' The message includes the Tag so the failing column can be found; after the message,
            ' the caller's loop continues with the next control.
            MsgBox(ex.Message & cntl.Tag)
        End Try
        Exit Sub

    End Sub

End Class
