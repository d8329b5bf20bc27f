' A data-entry form whose Load handler fills its lists from database queries and then loads either
' the rows of one tactic (OUTL_TAC) or all OUTL rows into the shared dt_ROData. It builds an icon
' combo box of those rows and hosts it in ToolStrip1, where the row matching nSubjectNum becomes
' the current dr_ROData. It then translates the captions and makes tagged text boxes accept digits
' only. Flags set before the form is shown decide the path: set_is_a_Tactic picks tactic mode, and
' New_EDS picks Create_New_EDS over Find_Site_Fill_Form. Load clears both flags after use, so each
' one affects a single load.
Partial Public Class RO_JP
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents ComboBox13 As TorriVo.ComboDORVANEX
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents cboEX_KANJI_BRAND As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Templates As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TSB_TEMPLATE As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox31 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox32 As TorriVo.ComboDORVANEX
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents ComboBox30 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox29 As TorriVo.ComboDORVANEX
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents ComboBox37 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox38 As TorriVo.ComboDORVANEX
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents ComboBox35 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox36 As TorriVo.ComboDORVANEX
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents ComboBox33 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox34 As TorriVo.ComboDORVANEX
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboDORVANEX15 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX14 As TorriVo.ComboDORVANEX

    ''' <summary>
    ''' Being Shared, this one table is seen by every instance of the form. Load empties it and then
    ''' replaces it with a new query result each time any instance loads.
    ''' </summary>
    Shared dt_ROData As New DataTable
    ''' <summary>
    ''' Must be called before the form loads, because Load reads this flag and then resets it.
    ''' </summary>
    Public Sub set_is_a_Tactic()
        IS_THIS_A_TACTIC = True
    End Sub
    Private Sub RO_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Sets entro to True whatever value is passed in.
    ''' </summary>
    Public Sub ini(ByVal entr As Boolean)
        entro = True
    End Sub

    Private Sub RO_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The language column name is put straight into the SQL. Where that column holds an empty
        ' string, CODE_NAME is used instead.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & MainModule.Language & " = '',CODE_NAME," & MainModule.Language & "),LK_GRP_NAME from LK order by LK_GRP_NAME,BASE_CODE")

        Dim desired_row As Integer = 0
        dt_ROData.Rows.Clear()
        dt_ROData.Columns.Clear()

        Dim dt11 As DataTable
        dt11 = BD.queryDataTable("Select Plantilla_NAME From OUTL_TEMPLATE;")

        With cbo_Templates
            .Items.Clear()
            For ij As Integer = 0 To dt11.Rows.Count - 1
                .Items.Add(dt11.Rows(ij)(0))
            Next
            .Visible = True
        End With
        ' Rows come ordered by BASE_CODE, so a list position matches the type's place in that
        ' order.
        dt11 = BD.queryDataTable("select  if(" & MainModule.Language & " = '',CODE_NAME," & MainModule.Language & "),LK_GRP_NAME from LK where LK_GRP_NAME like 'TACTIC_TYPE' order by BASE_CODE")

        With Tipo_Tactica
            .Items.Clear()
            For ij As Integer = 0 To dt11.Rows.Count - 1
                .Items.Add(dt11.Rows(ij)(0))
            Next
            .Visible = True
        End With
        ' Needs at least one TACTIC_TYPE row, since index 0 cannot be set on an empty list.
        Tipo_Tactica.SelectedIndex = 0

        If IS_THIS_A_TACTIC Then
            ' Tactic mode reads only the OUTL rows stored for the current
            ' MainModule.Tactic_Counter.
            dt_ROData = BD.QueryView("SELECT * from OUTL_TAC WHERE TACTIC_ID=" & MainModule.Tactic_Counter & " Order by OUTL_ID;")
            Save.Visible = True
            If Not New_EDS Then
                ' TAC_TYPE from the first row is used directly as a list index. For example,
                ' TAC_TYPE 2 selects the third type, so stored values must match the BASE_CODE
                ' order.
                Tipo_Tactica.SelectedIndex = dt_ROData.Rows(0)("TAC_TYPE")
            End If
            Tipo_Tactica.Visible = True
            CreateTactic.Visible = False
            ' Resetting the flag means the next load falls back to plain OUTL data unless
            ' set_is_a_Tactic is called again.
            IS_THIS_A_TACTIC = False
        Else
            dt_ROData = BD.QueryView("SELECT * from OUTL Order by OUTL_ID;")
            Save.Visible = False
            CreateTactic.Visible = True
        End If
        ' Distinct brand names are listed, with the same column selected twice.
        FillComboBox(cboCVSBrand, BD.QueryView("select Distinct P1_BR_NAME,P1_BR_NAME from OUTL Order by P1_BR_NAME;"), True, "")
        FillComboBox(cboEX_KANJI_BRAND, BD.QueryView("select Distinct EX_KANJI_BRAND,EX_KANJI_BRAND from OUTL Order by EX_KANJI_BRAND;"), True, "")

        If New_EDS Then
            mycomboicon.Visible = False
            Tipo_Tactica.Visible = False
            Create_New_EDS()
            New_EDS = False
        Else
            mycomboicon.Visible = True
            Tipo_Tactica.Visible = True
            Find_Site_Fill_Form()
        End If
        mycomboicon.Width = 200
        Dim c As New System.Windows.Forms.ToolStripControlHost(mycomboicon)
        ToolStrip1.SuspendLayout()
        ' Position 4 requires ToolStrip1 to already hold at least four items, or Insert throws.
        ToolStrip1.Items.Insert(4, c)
        ToolStrip1.ResumeLayout()

        With mycomboicon
            .ImageList = ImageList1
            .Items.Clear()
            For i8 As Integer = 0 To dt_ROData.Rows.Count - 1
                dr_ROData = dt_ROData.Rows(i8)
                ' Each entry reads "OUTL_ID / OUTL_NAME", for example "12 / Shop", and its icon
                ' index comes from Key_Num of the brand name.
                .Items.Add(New ComboBoxIconItem(dr_ROData("OUTL_ID") & " / " & dr_ROData("OUTL_NAME"), Key_Num(dr_ROData("P1_BR_Name"))))
                ' If no row matches, desired_row stays 0 and the first row is used. If several
                ' rows match, the last one wins.
                If dr_ROData("OUTL_ID") = nSubjectNum Then
                    .SelectedIndex = i8
                    desired_row = i8
                End If
            Next
            ' Fails when dt_ROData has no rows.
            dr_ROData = dt_ROData.Rows(desired_row)
            .DropDownWidth = 62
        End With
        ' The handler is attached only after filling, so selections made while building the list
        ' do not trigger it. The next line can then fire it, for example when no row matched and
        ' the index moves from -1 to 0.
        AddHandler mycomboicon.SelectedValueChanged, AddressOf COMBOICON_CHANGED_INDEX
        mycomboicon.SelectedIndex = desired_row

        With TabControl1
            ' Only controls placed directly on a tab page, or one level down inside a GroupBox,
            ' are visited. Deeper nesting is skipped.
            For iu As Integer = 0 To .TabPages.Count - 1
                For Each cntl In .TabPages(iu).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        Dim ctrl As Control
                        For Each ctrl In cntl.Controls
                            ' TypeName gives the exact class name, so subclasses of these controls
                            ' are not matched.
                            If TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then
                                Try
                                    ' A translation error is shown in a message box and the loop
                                    ' goes on with the next control.
                                    ctrl.Text = Translated_Str(ctrl.Text)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            ElseIf TypeName(ctrl) = "TextBox" Then
                                ' A Tag beginning with "#" marks a digits-only field. Every
                                ' TextBox reached here needs a non-Nothing Tag, or StartsWith
                                ' throws.
                                If ctrl.Tag.StartsWith("#") Then
                                    AddHandler ctrl.KeyPress, AddressOf EventKeyPress
                                End If
                            End If
                        Next
                    ElseIf TypeName(cntl) = "Label" Or TypeName(cntl) = "Button" Or TypeName(cntl) = "CheckBox" Then
                        Try
                            cntl.Text = Translated_Str(cntl.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    ElseIf TypeName(cntl) = "TextBox" Then
                        If cntl.Tag.StartsWith("#") Then
                            AddHandler CType(cntl, Control).KeyPress, AddressOf EventKeyPress
                        End If
                    End If
                Next
            Next
        End With
        Me.Text = Translated_Str(Me.Text)
    End Sub
    Private Sub EventKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Codes 48 to 57 are the characters '0' to '9'. Any other key, such as 'a' (97), is
        ' swallowed.
        If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.Handled = True
        ' Backspace (8) is first marked handled by the line above and then allowed again here, so
        ' digits can still be deleted.
        If Asc(e.KeyChar) = 8 Then e.Handled = False
    End Sub
End Class
