' Shows one store record from dt_ROData in the controls on each tab page of this form, using each
' control's Tag as the column name to read. Picking an entry in mycomboicon finds the matching
' row, and Fill_Form then passes every control on the tab pages (and inside their group boxes) to
' getData. For lookup combos, getData filters tabComboDORVANEX and binds the result through
' FillComboBox. dr_ROData is the current row and must be set before Fill_Form or Clear_Form runs.
' Create_New_EDS builds a new row from a template, saves it, shows it and adds its ID to the
' picker.
Partial Public Class RO_JP
    Inherits System.Windows.Forms.Form

#Region "Variables"
    Dim cntl As Control
    Dim combo As ComboDORVANEX
    Dim myCheckbox As CheckBox
    Dim myRadioButton As RadioButton
    ''' <summary>
    ''' Shared, so every open instance of this form reads and replaces the same current row.
    ''' </summary>
    Private Shared dr_ROData As DataRow

    ''' <summary>
    ''' Index in dt_ROData of the row matched most recently.
    ''' </summary>
    Dim Current_Row As Integer
    ''' <summary>
    ''' Lookup rows grouped by LK_GRP_NAME; must be loaded before getData meets a ComboDORVANEX.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable
#End Region

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl

    ''' <summary>
    ''' Takes the subject number from the picker text: only the part before the first "/" is used,
    ''' so "1234/Main St" gives Mid(text, 1, 4) = "1234" and then 1234. Text that is not a number,
    ''' or is too large for an Integer, makes the handler return without changing the form.
    ''' </summary>
    Private Sub COMBOICON_CHANGED_INDEX(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim J As Integer
        Dim I As Integer, Commer_Pos As Integer
        Dim MAX As Integer
        MAX = dt_ROData.Rows.Count - 1
        For J = 0 To MAX
            dr_ROData = dt_ROData.Rows(J)
            If mycomboicon.Text = "" Then Exit Sub
            Commer_Pos = 0
            I = Len(NZ(Val(CStr(mycomboicon.Text)), 1))
            Commer_Pos = InStr(1, mycomboicon.Text, "/")
            Try
                If Commer_Pos = 0 Then
                    nSubjectNum = CInt(mycomboicon.Text)
                Else
                    nSubjectNum = CInt(Mid(mycomboicon.Text, 1, Commer_Pos - 1))
                End If
            Catch ex As InvalidCastException
                Exit Sub
            Catch ex As OverflowException
                Exit Sub
            End Try
            ' Compared as text, so the match is on OUTL_ID's string form. If no row matches, the
            ' form is left as it was.
            If dr_ROData.Item("OUTL_ID").ToString = nSubjectNum.ToString Then
                Current_Row = J
                NEW_RECORD = False
                Fill_Form()
                Set_Error_Mesages()
                Exit Sub
            End If
        Next J
    End Sub


    ''' <summary>
    ''' Resets only controls placed directly on the tab pages, not those inside group boxes. Text
    ''' boxes whose Tag starts with "#" get "0", and combos lose their items. The caption is taken
    ''' from dr_ROData, so a row must already be current.
    ''' </summary>
    Private Sub Clear_Form()
        For I As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(I).Controls
                If TypeOf cntl Is ComboDORVANEX Then
                    combo = cntl
                    combo.Items.Clear()
                    combo.SelectedIndex = -1
                ElseIf TypeOf cntl Is TextBox Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        cntl.Text = 0
                    Else
                        cntl.Text = ""
                    End If
                ElseIf TypeOf cntl Is CheckBox Then
                    myCheckbox = CType(cntl, CheckBox)
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            Next cntl
        Next I
        Me.Text = "EDS Attributes: " & dr_ROData.Item("OUTL_ID") & " / " & dr_ROData.Item("Outl_Name")
    End Sub


    ''' <summary>
    ''' Builds a two-column string table (ID, Display) from the first two columns of tb. It then
    ''' binds it, setting DataSource before ValueMember and DisplayMember. With FirstEmpty set, a
    ''' leading row with ID 0 and the given Text, or an empty label, comes first. Any exception only
    ''' shows a generic message.
    ''' </summary>
    Public Sub FillComboBox(ByVal Combo As ComboBox, ByVal tb As DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")
        Dim dt As New DataTable
        Dim DC As DataColumn
        Dim DR As DataRow

        'Adds two columns in DataTable
        DC = New DataColumn
        DC.DataType = System.Type.GetType("System.String")
        DC.ColumnName = "ID"

        dt.Columns.Add(DC)

        DC = New DataColumn
        DC.DataType = System.Type.GetType("System.String")
        DC.ColumnName = "Display"
        dt.Columns.Add(DC)
        If FirstEmpty Then

            DR = dt.NewRow()
            DR(0) = 0
            If Text = "" Then
                DR(1) = ""
            Else
                DR(1) = Text
            End If
            dt.Rows.Add(DR)
            DR = Nothing
        End If
        Dim I As Integer
        Try

            For I = 0 To tb.Rows.Count - 1
                DR = dt.NewRow()
                DR(0) = tb.Rows(I)(0)
                DR(1) = tb.Rows(I)(1)
                dt.Rows.Add(DR)
                DR = Nothing
            Next

            Combo.DataSource = dt
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"

        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub


    ''' <summary>
    ''' The control's Tag names the dr_ROData column to show. A leading "#" marks a numeric text box
    ''' and is removed, so Tag "#P1_VOL" reads column "P1_VOL" and shows 0 when that value is null.
    ''' A Tag that is empty or just "#" is skipped.
    ''' </summary>
    Sub getData(ByVal cntl As Control)
        Try
            If TypeOf cntl Is ComboDORVANEX Then
                combo = CType(cntl, ComboDORVANEX)
                If combo.DataSource Is Nothing Then
                Else
                    ' Empties the table bound on an earlier fill before the combo is rebound.
                    combo.DataSource.Clear()
                End If

                Dim dv As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                dv.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                ' When the combo's LookUp group has no rows, the combo is not rebound and no value
                ' is selected.
                If dv.Count > 0 Then
                    Me.FillComboBox(combo, dv.ToTable(), False)

                    If combo.Tag <> "" Then
                        ' A null column selects value 0.
                        combo.SelectedValue = IIf(IsDBNull(dr_ROData.Item(combo.Tag)), 0, dr_ROData.Item(combo.Tag))
                    End If
                End If

            ElseIf TypeOf cntl Is ComboBox Then
                cntl.Text = NZ(dr_ROData.Item(cntl.Tag), "")

            ElseIf TypeOf cntl Is TextBox Then
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        cntl.Text = CStr(NZ(dr_ROData(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                    Else
                        cntl.Text = NZ(dr_ROData.Item(cntl.Tag), "")
                    End If

                End If

            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = CType(cntl, CheckBox)
                ' Checked only when the stored value equals 1; any other value unchecks the box.
                If NZ(dr_ROData.Item(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If

            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = CType(cntl, RadioButton)
                If myRadioButton.Tag <> "" Then
                    If NZ(dr_ROData.Item(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Looks only one level deep: controls whose type name is exactly "GroupBox" have their
    ''' children filled, and anything nested further is not reached.
    ''' </summary>
    Private Sub Fill_Form()
        Dim cntl As Control
        Dim cntl2 As Control

        Try
            For I As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(I).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each cntl2 In cntl.Controls
                            getData(cntl2)
                        Next cntl2
                    Else
                        getData(cntl)
                    End If
                Next cntl
            Next I
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Text = "Store Attributes: " & dr_ROData.Item("OUTL_ID") & " / " & dr_ROData.Item("Outl_Name")
    End Sub


    ''' <summary>
    ''' When no row's OUTL_ID matches nSubjectNum, nothing is filled, but dr_ROData is left pointing
    ''' at the last row scanned.
    ''' </summary>
    Private Sub Find_Site_Fill_Form()
        Dim J As Integer
        Dim MAX As Integer
        If Not IsDBNull(nSubjectNum) Then
            MAX = dt_ROData.Rows.Count - 1
            For J = 0 To MAX
                dr_ROData = dt_ROData.Rows(J)
                If dr_ROData.Item("OUTL_ID").ToString = nSubjectNum Then
                    Current_Row = J
                    Fill_Form()
                    Exit Sub
                End If
            Next J
        Else
            Current_Row = 0
            Fill_Form()
        End If
    End Sub


    ''' <summary>
    ''' Loads the Errores rows; the loop only assigns a local row and changes nothing outside the
    ''' method.
    ''' </summary>
    Private Sub Error_Checks()
        Dim dt As DataTable
        Dim dr As DataRow
        Dim J As Integer
        Dim MAX As Integer
        dt = BD.QueryView("SELECT * from Errores;")
        If dt.Rows.Count > 0 Then
            MAX = dt.Rows.Count - 1
            For J = 0 To MAX
                dr = dt.Rows(0)
            Next J
        End If
    End Sub


    ''' <summary>
    ''' Needs an OUTL_TEMPLATE row named "NEW STORE"; Rows(0) throws when it is absent. Template
    ''' columns from index 1 on are copied by name into the new row, so each of those names must
    ''' also exist in dt_ROData. A missing name stops the copy there and shows a message.
    ''' </summary>
    Private Sub Create_New_EDS()
        Dim dt_New_Store As New DataTable
        Dim dr_New_Store As DataRow
        Dim I As Integer, A As Integer
        Dim Max_Store As Integer
        dt_New_Store = BD.queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=""NEW STORE"";")
        dr_New_Store = dt_New_Store.Rows(0)

        Max_Store = NZ(BD.QueryView("Select MAX(OUTL_ID) from OUTL;").Rows(0).Item(0), 0)
        dr_ROData = dt_ROData.NewRow
        Try
            For A = 1 To dt_New_Store.Columns.Count - 1
                dr_ROData.Item(dt_New_Store.Columns(A).ColumnName) = dr_New_Store.Item(A)
            Next A
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' New IDs start at 90000 and then follow the current maximum. For example, a maximum of
        ' 1500 gives 90000, and a maximum of 90012 gives 90013.
        If Max_Store < 90000 Then
            dr_ROData.Item("OUTL_ID") = 90000
        Else
            dr_ROData.Item("OUTL_ID") = Max_Store + 1
        End If
        dr_ROData.Item("Tac_Type") = 2
        dr_ROData.Item("P1_VOL") = 0
        dr_ROData.Item("P2_VOL") = 0
        dr_ROData.Item("P3_VOL") = 0
        dr_ROData.Item("P4_VOL") = 0
        dr_ROData.Item("SALES_LAST_YEAR") = 0
        dr_ROData.Item("SALES_TWO_YEARS_AGO") = 0
        dr_ROData.Item("TACTIC_ID") = Tactic_Counter
        dr_ROData.Item("LATY_NUM") = fY_coord
        dr_ROData.Item("LONX_NUM") = fX_coord
        dt_ROData.Rows.Add(dr_ROData)
        ' The row is saved before the form is filled, so the form shows the stored values.
        BD.UpdateDataTable(dt_ROData, "OUTL_TAC")
        Fill_Form()
        Me.Text = "Store Attributes: " & dr_ROData.Item("OUTL_ID") & " / " & dr_ROData.Item("Outl_Name")

        If dt_ROData.Rows.Count > 0 Then
            ' Inserts the new ID at the position of the row just added. This keeps the picker in
            ' the same order as dt_ROData when it already held one item per earlier row.
            mycomboicon.Items.Insert(dt_ROData.Rows.Count - 1, dr_ROData.Item("OUTL_ID"))
        End If
        Me.Cursor = Cursors.Default

    End Sub


End Class
