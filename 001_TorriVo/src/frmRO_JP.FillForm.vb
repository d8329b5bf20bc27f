' Loads an outlet record into a tabbed form and tracks whether the user edits it. The load handler
' reads every lookup row once into tabComboDORVANEX, fills the template and tactic-type lists,
' then loads dt_ROData from OUTL or OUTL_TAC. It then either clones a new record from the "NEW
' STORE" template or finds the row for myOutlID, and builds the icon combo used to switch rows.
' Fill_Form walks the tab pages and passes each control to getData, which uses the control's Tag
' as the column name in the shared row dr_ROData. Dirty-tracking handlers are attached last, so
' the initial fill does not set is_Dirty.
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Windows
Imports System.Windows.Forms
Imports System.Windows.Forms.Control
Imports BCGbd

Partial Public Class frmRO_JP
  Inherits frmParent

  Private Sub RO_Entry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    ' When Version1 is above 6, the license rice checkbox and its label are hidden; otherwise they
    ' keep their designer visibility.
    If QuabeRo.Utilitarios.Version1 > 6 Then


      Me.chbLicenseRice.Visible = False
      Me.lblLicenseRice.Visible = False

    Else


    End If
    ' This loads every lookup once. Each ComboDORVANEX later filters it by its LookUp against
    ' LK_GRP_NAME. The display column is the current language column, or CODE_NAME when that
    ' column is empty.
    tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by LK_GRP_NAME,BASE_CODE")
    ' The shared table is emptied first, so in tactic mode with myOutlID not positive it stays
    ' empty instead of holding a previous outlet's rows.
    dt_ROData.Rows.Clear()
    dt_ROData.Columns.Clear()

    Dim dt_TemplateList As DataTable = BD.queryDataTable("Select Plantilla_NAME From OUTL_TEMPLATE;")
    With Me.cbo_Templates
      .Items.Clear()
      For ix As Integer = 0 To dt_TemplateList.Rows.Count - 1
        .Items.Add(dt_TemplateList.Rows(ix).Item(0))
      Next ix
      .Visible = True
    End With


    dt_TemplateList = BD.queryDataTable("select  if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK where LK_GRP_NAME like 'TACTIC_TYPE' order by BASE_CODE")
    With Tipo_Tactica
      .Items.Clear()
      For ix As Integer = 0 To dt_TemplateList.Rows.Count - 1
        .Items.Add(dt_TemplateList.Rows(ix).Item(0))
      Next ix
      .Visible = True
    End With
    ' This needs at least one TACTIC_TYPE lookup row; on an empty list, index 0 raises an error.
    Tipo_Tactica.SelectedIndex = 0
    If IS_THIS_A_TACTIC = True Then
      If myOutlID > 0 Then

        ' A tactic copy of the outlet is tried first. If there is none, the base OUTL row is
        ' loaded with a constant TAC_TYPE of 0, so later reads of that column still succeed.
        dt_ROData = BD.QueryView("SELECT * from OUTL_TAC WHERE  outl_id=" & myOutlID & " and TACTIC_ID=" & myTacticID & " Order by OUTL_ID;")
        If dt_ROData.Rows.Count = 0 Then
          dt_ROData = BD.QueryView("SELECT *,0 as TAC_TYPE from OUTL Where OUTL_ID=" & myOutlID & ";")
          If dt_ROData.Rows.Count = 0 Then
            MsgBox("ERROR: doesn't found CStore")
            Exit Sub
          End If

        Else
          ' An existing tactic row can be saved but not created again.
          Save.Visible = True
          Tipo_Tactica.Visible = True
          CreateTactic.Visible = False
        End If
      End If

      If Not New_EDS Then
        Tipo_Tactica.SelectedIndex = (dt_ROData.Rows(0).Item("TAC_TYPE"))
      Else

      End If

    Else
      ' Outside tactic mode, the base row can only be turned into a tactic, not saved.
      dt_ROData = BD.QueryView("SELECT * from OUTL where outl_id=" & myOutlID & " Order by OUTL_ID;")
      Save.Visible = False
      CreateTactic.Visible = True
    End If


    ' Value and display are the same column here, and True puts a blank first entry with ID "0" on
    ' top.
    FillComboBox(Me.cboCVSBrand, BD.QueryView("select Distinct P1_BR_NAME,P1_BR_NAME from OUTL Order by P1_BR_NAME;"), True)

    FillComboBox(Me.cboEX_KANJI_BRAND, BD.QueryView("select Distinct EX_KANJI_BRAND,EX_KANJI_BRAND from OUTL Order by EX_KANJI_BRAND;"), True)

    If New_EDS Then
      mycomboicon.Visible = False
      Me.Tipo_Tactica.Visible = False

      ' The flag is cleared after creation, so the next load of this form finds an existing record
      ' instead.
      Create_New_EDS()
      New_EDS = False
    Else
      mycomboicon.Visible = True
      Me.Tipo_Tactica.Visible = True

      Find_Site_Fill_Form()
    End If

    mycomboicon.Width = 200
    ' The icon combo is hosted inside the toolbar at position 4, so the toolbar must already hold
    ' at least four items.
    Dim TSHtcmbIcon As New ToolStripControlHost(mycomboicon)
    ToolStrip1.SuspendLayout()
    ToolStrip1.Items.Insert(4, TSHtcmbIcon)
    ToolStrip1.ResumeLayout()


    Dim iCombo As Integer

    With mycomboicon
      .ImageList = Me.ImageList1
      .Items.Clear()
      iCombo = 0
      For ix As Integer = 0 To dt_ROData.Rows.Count - 1
        dr_ROData = dt_ROData.Rows(ix)
        ' The "ID / name" text format matters: COMBOICON_CHANGED_INDEX reads the outlet ID back
        ' from the text before the slash.
        .Items.Add(New ComboBoxIconItem(dr_ROData("OUTL_ID") & " / " & dr_ROData("OUTL_NAME"), Key_Num(dr_ROData("P1_BR_Name"))))

        If dr_ROData("OUTL_ID") = myOutlID Then

          .SelectedIndex = ix
          iCombo = ix

        End If
      Next ix
      ' If no row matched myOutlID, iCombo stays 0 and the first row becomes current; an empty
      ' dt_ROData raises an error here.
      dr_ROData = dt_ROData.Rows(iCombo)
      .DropDownWidth = 62
    End With

    ' The handler is attached only after the loop, so the selections made while filling the list
    ' do not refill the form.
    AddHandler mycomboicon.SelectedValueChanged, AddressOf COMBOICON_CHANGED_INDEX
    Me.mycomboicon.SelectedIndex = iCombo

    Set_Error_Mesages()
    Utilitarios.endLoadFormShowDialog(Me, DorvanexStyle1, components)

    ' Attached last, so that populating controls during load does not count as a user change.
    AddDirtyEvent(Me)

  End Sub

  Private Sub AddDirtyEvent(ByVal ctrl As Control)

    ' NOTE: the only way the change the class level variable, "is_Dirty"
    '     is to add a changed event to the text box
    '     So, at add Data to the form, always add a changed event
    '     That way you can tell if the user actually did something on the form

    For Each child As Control In ctrl.Controls

      If TypeOf child Is TextBox Then
        Dim c1 As TextBox = CType(child, TextBox)
        AddHandler c1.TextChanged, AddressOf SetIsDirty
      End If

      If TypeOf child Is ComboBox Then
        Dim c2 As ComboBox = CType(child, ComboBox)
        AddHandler c2.SelectedIndexChanged, AddressOf SetIsDirty
      End If

      If TypeOf child Is ComboDORVANEX Then
        Dim c2a As ComboDORVANEX = CType(child, ComboDORVANEX)
        AddHandler c2a.SelectedIndexChanged, AddressOf SetIsDirty
      End If

      If TypeOf child Is CheckBox Then
        Dim c3 As CheckBox = CType(child, CheckBox)
        AddHandler c3.CheckedChanged, AddressOf SetIsDirty
      End If

      If TypeOf child Is RadioButton Then
        Dim c4 As RadioButton = CType(child, RadioButton)
        AddHandler c4.CheckedChanged, AddressOf SetIsDirty
      End If

      ' Recursion reaches controls nested in tab pages and group boxes at any depth. Calling this
      ' twice attaches the handlers twice, which only repeats the same flag assignment.
      If child.Controls.Count > 0 Then AddDirtyEvent(child)
    Next child

  End Sub

  Private Sub SetIsDirty(ByVal sender As Object, ByVal e As System.EventArgs)
    is_Dirty = True

  End Sub

  Private Sub EventKeyPress(ByVal sender As Object, _
 ByVal e As System.Windows.Forms.KeyPressEventArgs)

    'allow only numbers to be entered

    If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
      ' Any character outside '0' to '9' (codes 48 to 57) is rejected. For example, '.' (46) is
      ' blocked.
      e.Handled = True
    End If
    If Asc(e.KeyChar) = 8 Then
      ' Backspace (8) is re-allowed after the range check, so digits can still be deleted.
      e.Handled = False
    End If

  End Sub
  Private Sub COMBOICON_CHANGED_INDEX(ByVal sender As Object, ByVal e As System.EventArgs)
    Dim lensval, spc As Integer
    For ix As Integer = 0 To dt_ROData.Rows.Count - 1
      dr_ROData = dt_ROData.Rows(ix)
      ' Text with no numeric part before the first "/" leaves the current row and form unchanged.
      If Not IsNumeric(Split(mycomboicon.Text, "/")(0)) Then
        Exit For
      End If
      lensval = 0
      lensval = Len(NZ(Val(mycomboicon.Text), 1))
      ' For "1234 / Shop", spc is 6, and the text before it, "1234 ", is assigned to myOutlID.
      spc = InStr(1, mycomboicon.Text, "/")
      If spc = 0 Then
        myOutlID = mycomboicon.Text
      Else
        myOutlID = Mid(mycomboicon.Text, 1, spc - 1)
      End If

      ' The row's OUTL_ID and myOutlID are compared as strings. The first match becomes
      ' Current_Row and dr_ROData, and its values are shown.
      If dr_ROData("OUTL_ID").ToString = (myOutlID).ToString() Then
        Current_Row = ix
        NEW_RECORD = False
        Fill_Form()
        Set_Error_Mesages()
        Exit For
      End If

    Next ix

  End Sub

  Private Sub Clear_Form()
    Dim iTabPage As Integer


    ' Only controls placed directly on a tab page are reset; controls inside group boxes keep
    ' their values.
    For iTabPage = 0 To Me.TabControl1.TabPages.Count - 1
      For Each cntl In Me.TabControl1.TabPages(iTabPage).Controls
        Select Case True

          Case TypeOf cntl Is ComboDORVANEX
            combo = cntl
            combo.DataSource = Nothing
            combo.Items.Clear()
            combo.SelectedIndex = -1

          Case TypeOf cntl Is TextBox
            ' A Tag starting with "#" marks a numeric box, so it is reset to 0 rather than left
            ' blank.
            If Strings.Left(cntl.Tag, 1) = "#" Then
              cntl.Text = 0
            Else
              cntl.Text = ""
            End If

          Case TypeOf cntl Is CheckBox
            myCheckbox = cntl
            myCheckbox.CheckState = CheckState.Unchecked

        End Select
      Next cntl
    Next iTabPage
    Me.Text = "EDS Attributes: " & dr_ROData("OUTL_ID") & " / " & dr_ROData("Outl_Name")


  End Sub

  ''' <summary>
  ''' Copies the first two columns of tb into a new two-column string table (ID, Display) and binds
  ''' the combo to it. Because IDs are stored as strings, callers set SelectedValue with CStr. For
  ''' example, three source rows with FirstEmpty give four items, the first with ID "0".
  ''' </summary>
  Public Sub FillComboBox(ByVal Combo As ComboBox, _
                      ByVal tb As DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")
    'if <FirstEmpty>, the first item on the list will be a white line
    Dim tbCombo As New DataTable
    Dim col As DataColumn
    Dim Tabla_TMP As DataRow
    col = New DataColumn
    col.DataType = System.Type.GetType("System.String")
    col.ColumnName = "ID"
    tbCombo.Columns.Add(col)
    col = New DataColumn
    col.DataType = System.Type.GetType("System.String")
    col.ColumnName = "Display"
    tbCombo.Columns.Add(col)

    If FirstEmpty Then
      Tabla_TMP = tbCombo.NewRow()
      Tabla_TMP(0) = 0

      If Text = "" Then
        Tabla_TMP(1) = "" 'any text to show as first line?
      Else
        Tabla_TMP(1) = Text
      End If

      tbCombo.Rows.Add(Tabla_TMP)
      Tabla_TMP = Nothing
    End If

    Dim i As Integer = 0

    Try

      Do While i < tb.Rows.Count

        Tabla_TMP = tbCombo.NewRow()
        Tabla_TMP(0) = tb.Rows(i).Item(0)
        Tabla_TMP(1) = tb.Rows(i).Item(1)
        tbCombo.Rows.Add(Tabla_TMP)
        Tabla_TMP = Nothing
        i += 1
      Loop
      ' Binding happens only after every row is copied, so a failure while copying leaves the
      ' combo's previous binding in place.
      Combo.DataSource = tbCombo
      Combo.ValueMember = "ID"
      Combo.DisplayMember = "Display"

    Catch ex As Exception
      MsgBox("Failure to insert ComboBox")
    End Try


  End Sub

  ''' <summary>
  ''' Fills one control from dr_ROData, using its Tag as the column name. Errors are shown in a
  ''' message box, and that control keeps its previous content.
  ''' </summary>
  Public Sub getData(ByVal cntl As Control)
    Dim Val As Double

    Try


      If TypeOf cntl Is ComboDORVANEX Then
        combo = cntl
        If combo.DataSource Is Nothing Then
        Else
          ' The old bound table is emptied before rebinding; it is the table produced by ToTable
          ' in an earlier call.
          combo.DataSource.Clear()
        End If


        Dim DV_tmp As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
        ' This is the shared default view of the cached lookup table, and each call replaces its
        ' filter. ToTable copies the filtered rows, so each combo gets its own table.
        DV_tmp.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"


        If DV_tmp.Count > 0 Then

          FillComboBox(combo, DV_tmp.ToTable, False)

          ' A DBNull column becomes "0" as the selected value.
          If combo.Tag <> "" Then combo.SelectedValue = CStr(QuabeRo.Honduras_Var.IIf(IsDBNull(dr_ROData.Item(combo.Tag)), 0, dr_ROData.Item(combo.Tag)))
        End If

      ElseIf TypeOf cntl Is ComboBox Then

        cntl.Text = NZ(dr_ROData.Item(cntl.Tag), "")

      ElseIf TypeOf cntl Is TextBox Then

        If cntl.Tag <> "" And cntl.Tag <> "#" Then
          If Strings.Left(cntl.Tag, 1) = "#" Then 'numeric text box

            ' Coordinates are shown as stored, keeping their decimals. Other "#" columns are
            ' formatted with N0: 12345.6 becomes "12,346" under an en-US culture.
            If cntl.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl.Tag.ToString.ToUpper = "#LONX_NUM" Then

              cntl.Text = NZ(dr_ROData.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
            Else
              Dim d As Double = Double.Parse(NZ(dr_ROData.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
              cntl.Text = d.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
            End If
          Else
            cntl.Text = NZ(dr_ROData.Item(cntl.Tag), "")
          End If
        End If

      ElseIf TypeOf cntl Is CheckBox Then
        myCheckbox = cntl

        ' Only a stored value of 1 checks the box; anything else unchecks it.
        If NZ(dr_ROData.Item(myCheckbox.Tag), 0) = 1 Then
          myCheckbox.CheckState = CheckState.Checked
        Else
          myCheckbox.CheckState = CheckState.Unchecked
        End If

      ElseIf TypeOf cntl Is RadioButton Then
        myRadioButton = cntl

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

  Private Sub Fill_Form()

    Dim iTabPage As Integer

    Dim tempctrl As Control


    Try
      ' This line is inside the same Try as the control loop, so a bad TAC_TYPE skips filling
      ' every control.
      Tipo_Tactica.SelectedIndex = (dr_ROData.Item("TAC_TYPE"))
      For iTabPage = 0 To Me.TabControl1.TabPages.Count - 1
        For Each tempctrl In Me.TabControl1.TabPages(iTabPage).Controls
          ' Only controls that are exactly a GroupBox are opened, and only one level deep.
          If TypeName(tempctrl) = "GroupBox" Then

            For Each cntl As Control In tempctrl.Controls
              getData(cntl)
            Next

          Else
            Me.getData(tempctrl)
          End If
        Next tempctrl
      Next iTabPage

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
    Me.Text = "Store Attributes: " & dr_ROData("OUTL_ID") & " / " & dr_ROData("Outl_Name")

  End Sub

  Private Sub Find_Site_Fill_Form()

    If Not IsDBNull(myOutlID) Then

      For ix As Integer = 0 To dt_ROData.Rows.Count - 1
        dr_ROData = dt_ROData.Rows(ix)
        ' If no row matches, nothing is filled, and dr_ROData is left on the last row examined.
        If dr_ROData("OUTL_ID").ToString = myOutlID Then
          Current_Row = ix
          Fill_Form()
          Exit Sub
        End If
      Next ix
    Else
      Current_Row = 0
      Fill_Form()
    End If

  End Sub

  Private Sub Error_Checks()
    Dim dt_ERRORES As DataTable
    dt_ERRORES = BD.QueryView("SELECT * from Errores;")
    If dt_ERRORES.Rows.Count > 0 Then
      Dim CurrRow As DataRow
      For ix As Integer = 0 To dt_ERRORES.Rows.Count - 1
        CurrRow = dt_ERRORES.Rows(0)
      Next ix

    End If


  End Sub

  Private Sub Create_New_EDS()
    Dim CurrRow As DataRow
    Dim dt_TEMPLATES_COPY As New DataTable
    ' A template named "NEW STORE" must exist; without one, Rows(0) below raises an error.
    dt_TEMPLATES_COPY = BD.queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=""NEW STORE"";")

    '--- clone OUTL_TEMPLATE to OUTL_TAC
    CurrRow = dt_TEMPLATES_COPY.Rows(0)
    ' The highest ID is taken across both OUTL and OUTL_TAC, so the new key is above every ID in
    ' either table.
    Dim mKey As Integer = NZ(BD.QueryView("select max(OUTL_ID) from( Select OUTL_ID from OUTL UNION select OUTL_ID from OUTL_TAC) as tab1;").Rows(0).Item(0), 0)

    mKey += 1

    Dim strqINS As String = " insert into OUTL_TAC ("
    Dim strqVAL As String = " values ("

    ' The first two template columns are never copied. The key, ID and coordinate columns are
    ' skipped because they are written explicitly below.
    For ix As Integer = 2 To dt_TEMPLATES_COPY.Columns.Count - 1
      If dt_TEMPLATES_COPY.Columns(ix).ColumnName <> "ID" And
          dt_TEMPLATES_COPY.Columns(ix).ColumnName <> "OUTL_ID" And
          dt_TEMPLATES_COPY.Columns(ix).ColumnName <> "TACTIC_ID" And
          dt_TEMPLATES_COPY.Columns(ix).ColumnName <> "LONX_NUM" And
          dt_TEMPLATES_COPY.Columns(ix).ColumnName <> "LATY_NUM" Then

        strqINS &= (dt_TEMPLATES_COPY.Columns(ix).ColumnName) & ","
        ' Every value is sent as quoted text, with embedded quotes doubled: O'Neil becomes
        ' 'O''Neil'.
        strqVAL &= ("'" & NZ(CurrRow.Item(ix), 0).ToString.Replace("'", "''") & "',")

      End If

    Next ix

    strqINS &= "OUTL_ID,"
    strqVAL &= (mKey + 1) & ","

    strqINS &= "TACTIC_ID)"
    strqVAL &= myTacticID & ")"


    BD.QueryInsert(strqINS & strqVAL)

    strqINS = "UPDATE OUTL_TAC set "
    strqINS &= "Tac_Type =2,"
    strqINS &= "P1_VOL=0,"
    strqINS &= "P3_VOL=0 ,"
    strqINS &= "P4_VOL=0 ,"
    strqINS &= "P2_VOL=0 ,"
    strqINS &= "SALES_LAST_YEAR=0 ,"
    strqINS &= "SALES_TWO_YEARS_AGO=0 ,"
    strqINS &= "LATY_NUM=" & fY_coord & ","
    strqINS &= "LONX_NUM=" & fX_coord & ""
    strqINS &= " where OUTL_ID=" & mKey + 1 & " and TACTIC_ID= " & myTacticID
    BD.QueryUpdate(strqINS)

    dt_ROData = BD.QueryView("SELECT * from OUTL_TAC WHERE OUTL_ID=" & mKey + 1 & " AND TACTIC_ID=" & myTacticID & ";")
    dr_ROData = dt_ROData.Rows(0)
    Fill_Form()
    Tipo_Tactica.SelectedIndex = 2
    Me.Text = "Store Attributes: " & dr_ROData("OUTL_ID") & " / " & dr_ROData("Outl_Name")
    If dt_ROData.Rows.Count > 0 Then

      ' dt_ROData now holds only the new row, so the new ID is inserted at position 0 of the icon
      ' combo.
      mycomboicon.Items.Insert(dt_ROData.Rows.Count - 1, dr_ROData("OUTL_ID"))
    End If
    REFRES_TACTIC_TREE()
    Me.Cursor = Cursors.Default

  End Sub

End Class
