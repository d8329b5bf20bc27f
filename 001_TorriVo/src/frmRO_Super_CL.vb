' Loads one outlet record, or one outlet-tactic record, and shows its columns in the controls on
' the tab pages, using each control's Tag as the column name. Callers set up the form before it
' loads: iniID gives the outlet id, set_is_a_Tactic switches to the tactic query, and setEditForm
' forces Save to show. On Load the form fills the tactic-type list, runs the record query and
' loads the lookup table shared by the lookup combos. It then either calls Create_New_EDS when the
' New_EDS flag is set, or puts the first row in dr and runs Fill_Form, which hands each control to
' getData. Last, captions and the title pass through Translated_Str.
Option Explicit On
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.Office.Interop
Imports System.Data.Odbc
Imports QuabeRo.Honduras_Var
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports BCGbd
Imports QuabeRo
Imports System.Globalization


Partial Public Class frmRO_Super_CL
    Inherits System.Windows.Forms.Form
    Private cntl As Control
    Private combo As ComboDORVANEX
    Private myCheckbox As CheckBox
    Private myRadioButton As RadioButton
    Private dt As DataTable
    Private dr As DataRow
    Private myTacticID As Integer
    ''' <summary>
    ''' Load reads this flag to choose the query and then resets it to False, so loading the same
    ''' instance again queries OUTL.
    ''' </summary>
    Private IS_THIS_A_TACTIC As Boolean
    Private myOutlID As Integer
    ''' <summary>
    ''' Once set, Save stays visible in both modes because Load checks it after the mode-specific
    ''' visibility settings.
    ''' </summary>
    Private Editform As Boolean

    ''' <summary>
    ''' Holds all LK rows as BASE_CODE, localized name and group name; getData filters it per lookup
    ''' combo, so Load must fill it before Fill_Form runs.
    ''' </summary>
    Private tabComboBCG As DataTable

    Friend WithEvents Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Tipo_Tactica As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBCG5 As ComboBCG
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBCG2 As ComboBCG
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents cboCVSBrand As System.Windows.Forms.ComboBox

    Public Sub INI(ByVal newR As Boolean)
    End Sub

    ''' <summary>
    ''' Must be called before the form loads, since only Load reads the flag.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub

    ''' <summary>
    ''' Used in the OUTL query and the title; in tactic mode the query filters on Estacion instead.
    ''' </summary>
    Public Sub iniID(ID As Integer)
        myOutlID = ID
    End Sub

    Public Sub setEditForm()
        Editform = True
    End Sub

    ' LOAD
    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' PrintDocument margins are in hundredths of an inch, so 10 gives a tenth of an inch on
        ' each side.
        Dim f_pr = New Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = f_pr
        PrintDocument1.DefaultPageSettings.Landscape = False

        Text = "Atributos del Supermercado - " & myOutlID.ToString

        ' The if() takes the current language's column and falls back to CODE_NAME when that is
        ' empty; ordering by BASE_CODE makes index 0 the lowest code.
        Dim dtx As DataTable = BD.queryDataTable("Select if(" & Language & " = '',CODE_NAME," & Language & ") From LK Where LK_GRP_NAME='TACTIC_TYPE' Order By BASE_CODE")
        Tipo_Tactica.Items.Clear()

        For I_Actor = 0 To dtx.Rows.Count - 1 Step 1
            Tipo_Tactica.Items.Add(dtx.Rows(I_Actor).Item(0).ToString)
        Next
        ' Throws if LK has no TACTIC_TYPE rows.
        Tipo_Tactica.SelectedIndex = 0

        If IS_THIS_A_TACTIC Then
            dt = BD.QueryView("SELECT * from OUTL_TAC WHERE OUTL_ID=" & Estacion & " AND TACTIC_ID=" & myTacticID & " Order by OUTL_ID;")
            Save.Visible = True
            Tipo_Tactica.Visible = False
            IS_THIS_A_TACTIC = False
            ToolStripButton1.Visible = False
        Else
            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID=" & myOutlID & ";")

            Save.Visible = False
            Tipo_Tactica.Visible = True
            ToolStripButton1.Visible = True

        End If
        If Editform Then Save.Visible = True


        ' cargar combos de BCG
        tabComboBCG = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        ' Both selected columns are the brand name, so value and display match; the leading empty
        ' row has ID "0".
        FillComboBox(cboCVSBrand, BD.QueryView("Select distinct P1_BR_NAME,P1_BR_NAME from OUTL where P1_BR_NAME is not null order by P1_BR_NAME"), True)

        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        If New_EDS = True Then
            Create_New_EDS()
            New_EDS = False
        Else
            ' Only the first row is used, and an empty result makes this line throw, outside any
            ' Try.
            dr = dt.Rows(0)
            Fill_Form()
        End If

        ' Only direct children of a tab page and children of a GroupBox one level down are
        ' visited, and TypeName must match exactly, so deeper or derived controls keep their text.
        For n_pages = 0 To TabControl1.TabPages.Count - 1 Step 1
            For Each obj In TabControl1.TabPages.Item(n_pages).Controls
                If TypeName(obj) = "GroupBox" Then
                    For Each obj1 In obj.Controls
                        If TypeName(obj1) = "Label" Or TypeName(obj1) = "Button" Or TypeName(obj1) = "CheckBox" Then
                            ' Each control has its own Try, so one failed translation shows a
                            ' message and the loop goes on.
                            Try
                                obj1.Text = Translated_Str(obj1.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                    Next
                Else
                    If TypeName(obj) = "Label" Or TypeName(obj) = "Button" Or TypeName(obj) = "CheckBox" Then
                        Try
                            obj.Text = Translated_Str(obj.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End If
            Next
        Next

        ' Runs after Fill_Form, so the translated title is the one holding the outlet id and name.
        Me.Text = Translated_Str(Me.Text)

    End Sub

    Private Sub Fill_Form()

        For n_pages = 0 To TabControl1.TabPages.Count - 1 Step 1
            For Each obj In TabControl1.TabPages.Item(n_pages).Controls
                If TypeName(obj) = "GroupBox" Then
                    For Each obj1 In obj.Controls
                        getData(obj1)
                    Next
                Else
                    getData(obj)
                End If
            Next
        Next

        ' Replaces the title set earlier in Load.
        Me.Text = "Atributos Tienda: " & dr("OUTL_ID") & " / " & dr("Outl_Name")

    End Sub


    ' Llenar un ComboBox 
    Public Sub FillComboBox(ByVal Combo As ComboBox, ByVal tb As DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")

        ' Copies the first two columns of tb by position into string columns ID and Display; with
        ' FirstEmpty and rows (3,'A'),(5,'B') the combo gets ("0",""),("3","A"),("5","B").
        Dim TabAux As New DataTable
        Dim col As DataColumn = New DataColumn
        Dim fila As DataRow

        col.DataType = System.Type.GetType("System.String")
        col.ColumnName = "ID"

        TabAux.Columns.Add(col)
        col = New DataColumn
        col.DataType = System.Type.GetType("System.String")
        col.ColumnName = "Display"

        TabAux.Columns.Add(col)

        If FirstEmpty = True Then
            fila = TabAux.NewRow
            fila(0) = 0
            ' Text is only the caption of the optional empty row.
            If Text = "" Then fila(1) = "" Else fila(1) = Text
            TabAux.Rows.Add(fila)
            fila = Nothing
        End If

        Dim n_rows As Integer = 0

        ' Any failure, such as tb being Nothing or having one column, shows a generic message and
        ' leaves the combo's binding unchanged.
        Try
            Do While n_rows < tb.Rows.Count
                fila = TabAux.NewRow
                fila(0) = tb.Rows(n_rows)(0)
                fila(1) = tb.Rows(n_rows)(1)
                TabAux.Rows.Add(fila)
                fila = Nothing
                n_rows = n_rows + 1
            Loop


            Combo.DataSource = TabAux
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"


        Catch ex As Exception

            MsgBox("Failure to insert ComboBox")
        End Try


    End Sub

' Tomar los datos
    Public Sub getData(ByVal cntl As System.Windows.Forms.Control)

        Try

            ' This test comes before the plain ComboBox branch, so a ComboDORVANEX never reaches
            ' that branch.
            If TypeOf cntl Is ComboDORVANEX Then
                combo = CType(cntl, ComboDORVANEX)
                If combo.DataSource Is Nothing Then
                Else
                    combo.DataSource.Clear()
                End If

                ' This is the table's own DefaultView, so each lookup combo overwrites the same
                ' RowFilter, and the last filter stays in place afterwards.
                Dim dv_1 As DataView = tabComboBCG.DefaultView.Table.DefaultView
                dv_1.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"

                If dv_1.Count > 0 Then

                    ' ToTable copies the filtered rows; FillComboBox then binds BASE_CODE as value
                    ' and the localized name as display, and a null column selects value 0.
                    FillComboBox(combo, dv_1.ToTable, False)
                    ' Seleccionar Item in Combo (Valor y Texto)

                    If combo.Tag <> "" Then combo.SelectedValue = CStr(IIf((IsDBNull(dr.Item(combo.Tag))), 0, dr.Item(combo.Tag)))
                End If


            ElseIf TypeOf cntl Is ComboBox Then

                cntl.Text = NZ(dr.Item(cntl.Tag), "")

            ElseIf TypeOf cntl Is TextBox Then

                ' A Tag of "" or "#" is skipped; a leading "#" marks a numeric column whose name
                ' is the rest of the Tag.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        cntl.Text = NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                        ' Coordinates keep their raw value; other numbers are reformatted as whole
                        ' numbers with grouping, so 12345.6 shows as "12,346" under an en-US
                        ' culture.
                        If cntl.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            cntl.Text = NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                        Else
                            Dim x_Text As Double = Double.Parse(NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                            cntl.Text = x_Text.ToString("N0", CultureInfo.CurrentCulture.NumberFormat)
                        End If

                    Else
                            cntl.Text = NZ(dr.Item(cntl.Tag), "")
                    End If
                End If


            ElseIf TypeOf cntl Is CheckBox Then

                myCheckbox = CType(cntl, CheckBox)
                ' Only a value equal to 1 checks the box; any other value unchecks it.
                If NZ((dr.Item(myCheckbox.Tag)), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            ElseIf TypeOf cntl Is RadioButton Then

                myRadioButton = CType(cntl, RadioButton)
                If myRadioButton.Tag <> "" Then
                    ' A Tag starting with "*" leaves the radio button untouched.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Exit Sub
                    If NZ((dr.Item(myRadioButton.Tag)), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If

                End If

            End If
        Catch ex As Exception
            ' Adding the Tag names the column that failed; since every error is caught here,
            ' Fill_Form goes on to the next control.
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub

End Class
