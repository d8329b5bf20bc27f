' Shows one store record's attributes on a form, loaded either from OUTL or, when flagged as a
' tactic, from OUTL_TAC. Callers set the outlet ID with iniID, or call set_is_a_Tactic, before the
' form loads. The Load handler reads those shared fields and then queries the data into dt. It
' fills the record row dr (or starts a new record when New_EDS is set) and finally translates the
' visible captions. IS_THIS_A_TACTIC and New_EDS are one-shot flags that Load clears after use.
Imports BCGbd
Imports System.Data.OleDb
Imports System.Math

Partial Public Class frmOnePagerHonduras
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer-style control fields declared WithEvents so that event handlers can attach to them
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents ComboDORVANEX2 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX3 As TorriVo.ComboDORVANEX
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboDORVANEX20 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX19 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX18 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX17 As TorriVo.ComboDORVANEX
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents txtLon As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLat As System.Windows.Forms.TextBox
    Friend WithEvents Create_Alter_Tac As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComboDORVANEX4 As TorriVo.ComboDORVANEX
    Friend WithEvents Label116 As System.Windows.Forms.Label

    Public Sub INI(newR As Boolean)


    End Sub


    ''' <summary>
    ''' Only arms the flag and stores the tactic ID. Load consumes the flag once and resets it, so
    ''' it must be called again before each load that should read OUTL_TAC.
    ''' </summary>
    Public Sub set_is_a_Tactic(tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id

    End Sub

    ''' <summary>
    ''' The ID set here drives both the OUTL query and the window title in Load, so it must be set
    ''' before the form is shown.
    ''' </summary>
    Public Sub iniID(ID As Integer)
        myOutlID = ID
    End Sub

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Printing.Margins takes hundredths of an inch, so each margin is 0.1 inch, on a portrait
        ' page.
        PrintDocument1.DefaultPageSettings.Margins = New Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Landscape = False

        Text = "Atributos de la Tienda - " & myOutlID.ToString
        ' The list is cleared before adding, so repeated loads do not duplicate entries. Index 0
        ' makes "Browse" the default choice.
        With Tipo_Tactica.Items
            .Clear()
            .Add("Browse")
            .Add("Alter")
            .Add("New Build")
            .Add("Close")
        End With
        Tipo_Tactica.SelectedIndex = 0


        ' Tactic mode reads OUTL_TAC filtered by Estacion and myTacticID, shows Save, and hides
        ' the type selector and ToolStripButton1. Resetting the flag means a later load of the
        ' same instance falls back to the OUTL branch.
        If IS_THIS_A_TACTIC = True Then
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

        'Used to pull code names
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        'Fill Combo CVS BR Name
        FillComboBox(cboCVSBrand, BD.QueryView("Select distinct P1_BR_NAME,P1_BR_NAME from OUTL where P1_BR_NAME is not null order by P1_BR_NAME"), True, "")


        ToolTip1.RemoveAll()
        ToolTip1.Active = True
        ' A new record skips reading dt entirely. Otherwise Fill_Form works from dr, the first
        ' returned row; a query with no rows makes Rows(0) raise an exception here.
        If New_EDS = True Then
            Create_New_EDS()
            New_EDS = False
        Else
            dr = dt.Rows(0)
            Fill_Form()
        End If

        ' Captions are translated only for labels, buttons and check boxes placed directly on a
        ' tab page or inside a GroupBox one level down. Controls nested deeper are left untouched.
        ' A failing translation shows its message and the loop moves on to the next control.
        For i As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each Tabctrl As Object In TabControl1.TabPages(i).Controls
                If TypeName(Tabctrl) = "GroupBox" Then
                    For Each ctrl As Object In Tabctrl.Controls
                        If TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then
                            Try
                                ctrl.Text = Translated_Str(ctrl.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                    Next ctrl
                Else
                    If TypeName(Tabctrl) = "Label" Or TypeName(Tabctrl) = "Button" Or TypeName(Tabctrl) = "CheckBox" Then
                        Try
                            Tabctrl.Text = Translated_Str(Tabctrl.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End If
            Next Tabctrl
        Next i

        ' The title is translated after the outlet ID was appended, so Translated_Str receives the
        ' full string including the number.
        Text = Translated_Str(Text)
    End Sub

End Class
