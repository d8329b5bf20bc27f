' The form's load routine hides the form, shows the previous/next buttons only for two company
' user values, sets print margins and loads one lookup table of codes. For a new record it clears
' the form; otherwise it reads one OUTL row into dr and fills the controls from it. It then styles
' and translates the controls on each tab page, one GroupBox level deep, and attaches a
' digits-only key filter to text boxes whose Tag starts with "#". Fill_Form walks the same tab and
' group layout and passes each control to getData, which reads the column named in the control's
' Tag from dr. getData reads both dr and tabComboDORVANEX, so both queries must run before
' Fill_Form.
Imports System.Data.SqlClient
Imports System.Media
Partial Public Class frmRO_JP_Edit
    Inherits System.Windows.Forms.Form

    Private cntl As Control
    Private combo As ComboDORVANEX
    Private myCheckbox As CheckBox
    Private myRadioButton As RadioButton
    Private dt As DataTable
    Private dr As DataRow
    ''' <summary>
    ''' Read during load to choose between clearing the form and loading the row for myOutlID, so it
    ''' must be set before the form loads.
    ''' </summary>
    Private NEW_RECORD As Boolean
    Private myOutlID As Integer
    ''' <summary>
    ''' Lookup rows holding BASE_CODE, a display name and LK_GRP_NAME; getData filters them by group
    ''' to fill each ComboDORVANEX.
    ''' </summary>
    Private tabComboDORVANEX As DataTable

    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents butDORVANEXPrevious As System.Windows.Forms.Button
    Friend WithEvents butDORVANEXNext As System.Windows.Forms.Button
    Friend WithEvents Form_Header As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents txtOUTL_ID As System.Windows.Forms.TextBox

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form stays hidden while styling and translation run, and is shown again at the end
        ' of load.
        Me.Visible = False
        Me.Hide()

        If ApplicationEmpresaUser = "DORVANEX" Or ApplicationEmpresaUser = "TALDEFEN" Then
            butDORVANEXNext.Visible = True
            butDORVANEXPrevious.Visible = True
        Else
            butDORVANEXNext.Visible = False
            butDORVANEXPrevious.Visible = False
        End If

        'PRINTDOCUMENT DEFINITONS
        Dim myMarginPrint As New Drawing.Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = myMarginPrint
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' The display column uses the column named by Language when its value is not empty, and
        ' CODE_NAME otherwise.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        'REMOVE TOOLTIP FOR ALL FORM
        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        If NEW_RECORD = True Then
            Me.Form_Header.Text = "New Store Atributes"
            Clear_Form()
            Me.Text = "New Store Atributes"
            NEW_RECORD = True
            txtOUTL_ID.Text = ""
        Else
            Me.Form_Header.Text = "Store Atributes - " & myOutlID.ToString
            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            ' If no OUTL row matches myOutlID, Rows(0) raises an exception here and the rest of
            ' load does not run.
            dr = dt.Rows(0)
            Fill_Form()
            Set_Error_Mesages()
        End If

        Set_BCGS_Style1(Me, "")

        'GROUP AND CHECKBOX DEFINITIONS
        For i As Integer = 0 To TabControl1.TabPages.Count - 1 Step 1
            ' Only controls placed directly on a tab page or directly inside a GroupBox are
            ' visited; anything nested deeper gets no style, translation or key filter.
            For Each ctrl As Control In TabControl1.TabPages.Item(i).Controls
                If TypeName(ctrl) = "GroupBox" Then
                    Set_BCGS_Style1(ctrl, "")
                    '***** TABCONTROL LOOP ******
                    For Each Ctl As Control In ctrl.Controls
                        Set_BCGS_Style1(Ctl, "")
                        If TypeName(Ctl) = "Label" Or TypeName(Ctl) = "Button" Or TypeName(Ctl) = "CheckBox" Then
                            Try
                                Ctl.Text = Translated_Str(Ctl.Text)
                            Catch z As Exception
                                MsgBox(z.Message)
                            End Try
                        ElseIf TypeName(Ctl) = "TextBox" Then
                            ' A "#" Tag marks a numeric field; getData removes the same prefix to
                            ' find the column.
                            If Ctl.Tag IsNot Nothing AndAlso Ctl.Tag.StartsWith("#") Then AddHandler Ctl.KeyPress, AddressOf EventKeyPress
                        End If
                    Next
                Else
                    Set_BCGS_Style1(ctrl, "")
                    '***** TABPAGE LOOP ******
                    If TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then
                        Try
                            ctrl.Text = Translated_Str(ctrl.Text)
                        Catch z As Exception
                            MsgBox(z.Message)
                        End Try
                    ElseIf TypeName(ctrl) = "TextBox" Then
                        If ctrl.Tag IsNot Nothing AndAlso ctrl.Tag.StartsWith("#") Then AddHandler ctrl.KeyPress, AddressOf EventKeyPress
                    End If
                End If
            Next
        Next

        Me.Text = Translated_Str(Me.Text)
        Set_Error_Mesages()

        'SHOW AFTER
        Me.Visible = True
        Me.Show()

    End Sub

#Region "CONTROL_KEY"

    Private Sub EventKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Keys outside '0' to '9' are swallowed and backspace (8) is then let through again, so
        ' '-' (45) is blocked and '7' (55) passes; Enter and other control keys stay blocked.
        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.Handled = True 'ONLY NUMBERS
        If Asc(e.KeyChar) = 8 Then e.Handled = False 'BACKSPACE
    End Sub

#End Region

    Private Sub Fill_Form()

        For i As Integer = 0 To TabControl1.TabPages.Count - 1 Step 1
            For Each ctrl In TabControl1.TabPages.Item(i).Controls
                If TypeName(ctrl) = "GroupBox" Then
                    For Each Ctl In ctrl.Controls '***** TABCONTROL LOOP ******
                        getData(Ctl)
                    Next
                Else
                    getData(ctrl) '***** TABPAGE LOOP ******
                End If
            Next
        Next

        ' The caption reads OUTL_ID and Outl_Name from dr, so dr must already hold a loaded row.
        Me.Text = "STORE ATRIBUTES: " & dr("OUTL_ID") & " / " & dr("Outl_Name")

    End Sub

    Public Sub getData(ByVal cntl As Control)
        Try

            If TypeOf cntl Is ComboDORVANEX Then
                Me.combo = cntl
                If combo.DataSource Is Nothing Then
                    'Skip
                Else
                    combo.DataSource.Clear()
                End If

                Dim Vtab As DataView
                ' This is the table's single shared default view, so each call resets its
                ' RowFilter before using it.
                Vtab = tabComboDORVANEX.DefaultView.Table.DefaultView
                ' For example, a combo whose LookUp is "REGION" keeps only rows with LK_GRP_NAME =
                ' 'REGION'.
                Vtab.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                If Vtab.Count > 0 Then
                    FillComboBox(combo, Vtab.ToTable, False, "")
                    ' A DBNull column value selects "0".
                    If combo.Tag <> "" Then combo.SelectedValue = CStr(QuabeRo.Honduras_Var.IIf(IsDBNull(dr.Item(combo.Tag)), 0, dr.Item(combo.Tag)))
                End If
            ElseIf TypeOf cntl Is ComboBox Then
                ' A plain ComboBox lists the distinct non-null values already stored in the OUTL
                ' column named by its Tag, with that column used as both value and display.
                FillComboBox(cntl, BD.QueryView("select distinct " & cntl.Tag & "," & cntl.Tag & " from OUTL where " & cntl.Tag & "  is not null order by " & cntl.Tag), True, "")
                cntl.Text = NZ(dr.Item(cntl.Tag), "")
            ElseIf TypeOf cntl Is TextBox Then
                ' An empty Tag or a bare "#" marks an unbound text box, which is left untouched.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        ' For Tag "#QTY", the rightmost Len - 1 = 3 characters give column "QTY",
                        ' and a null shows as 0.
                        cntl.Text = NZ(dr.Item(Strings.Right(CStr(cntl.Tag), Len(cntl.Tag) - 1)), 0)
                    Else
                        cntl.Text = NZ(dr.Item(cntl.Tag), "")
                    End If
                End If

            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                ' Only a stored value of 1 checks the box; a null counts as 0 and leaves it
                ' unchecked.
                If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    If NZ(dr.Item(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure, such as a Tag naming a column that is not in dr, shows a message and
            ' leaves this control as it was; Fill_Form then moves on to the next control.
            MsgBox(ex.Message)
        End Try


    End Sub

End Class
