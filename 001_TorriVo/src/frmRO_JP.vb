Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRO_JP
    Inherits TorriVo.frmParent

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every Friend WithEvents field below is reachable from any code in the same assembly, not
    ''' just this form. Because it is WithEvents, assigning a new control to the field moves any
    ''' Handles-bound handlers onto that new control. Until the field is assigned, it holds Nothing
    ''' and those handlers never fire. Disabling or hiding a GroupBox such as this one also disables
    ''' or hides every control placed inside it.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents on a ComboDORVANEX field only lets Handles clauses bind to events that the
    ''' ComboDORVANEX type itself exposes. If that type is changed so an event disappears, every
    ''' Handles clause naming that event stops compiling.
    ''' </summary>
    Friend WithEvents ComboBox8 As TorriVo.ComboDORVANEX
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As TorriVo.ComboDORVANEX
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox3 As TorriVo.ComboDORVANEX
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' The grouping of check boxes and labels here is visual only. Nothing in these declarations
    ''' links a Label to the CheckBox next to it, so their meaning comes from layout and not from
    ''' code.
    ''' </summary>
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A CheckBox starts unchecked unless something sets it. If ThreeState is enabled, its
    ''' Indeterminate state still reads as Checked = True, so code that tests only Checked cannot
    ''' tell Indeterminate apart from Checked.
    ''' </summary>
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents ComboBox15 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox11 As TorriVo.ComboDORVANEX
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A TextBox's Text property is a String. A blank box reads as an empty string, not Nothing.
    ''' Any numeric use of this value needs an explicit parse that copes with blank or non-numeric
    ''' input.
    ''' </summary>
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX2 As TorriVo.ComboDORVANEX
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox13 As TorriVo.ComboDORVANEX
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Setting Visible on a TabPage does not remove its tab header from the TabControl. The page
    ''' has to be removed from, or re-added to, the TabControl's TabPages collection to hide or show
    ''' the tab itself.
    ''' </summary>
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboDORVANEX5 As TorriVo.ComboDORVANEX
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These check boxes change state independently of one another. Unlike radio buttons in one
    ''' container, checking one does not clear the others.
    ''' </summary>
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' chbLicenseRice and lblLicenseRice are two of the few controls here with descriptive names.
    ''' Renaming either field breaks every Handles clause and every reference that uses the current
    ''' name.
    ''' </summary>
    Friend WithEvents chbLicenseRice As System.Windows.Forms.CheckBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents lblLicenseRice As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtVol's Text is a String like that of every other TextBox here. Reading it as a number
    ''' needs parsing, and a blank or malformed entry has to be handled before it is used.
    ''' </summary>
    Friend WithEvents txtVol As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Like the other WithEvents check boxes, each of these can carry its own CheckedChanged
    ''' handler through a Handles clause. That event also fires when code, not the user, changes
    ''' Checked.
    ''' </summary>
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each of these ComboDORVANEX fields is a separate instance. Data or settings applied to one
    ''' are not shared with the others unless code copies them across.
    ''' </summary>
    Friend WithEvents ComboDORVANEX16 As TorriVo.ComboDORVANEX
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX13 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX12 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX11 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX10 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX9 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX8 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX7 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX6 As TorriVo.ComboDORVANEX
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    ''' <summary>
    ''' These check boxes are interleaved with labels in declaration order. That order says nothing
    ''' about their position on screen or their tab order.
    ''' </summary>
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboDORVANEX17 and ComboDORVANEX18 are declared with Label55 and Label61 between them.
    ''' Nothing in the code ties any label to any combo.
    ''' </summary>
    Friend WithEvents ComboDORVANEX17 As TorriVo.ComboDORVANEX
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX18 As TorriVo.ComboDORVANEX
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX20 As TorriVo.ComboDORVANEX
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX19 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX21 As TorriVo.ComboDORVANEX
    Friend WithEvents Label136 As System.Windows.Forms.Label

    ''' <summary>
    ''' These working fields are plain Private, not WithEvents, so Handles clauses cannot bind to
    ''' them. Events on whatever they hold must be wired with AddHandler and removed with
    ''' RemoveHandler. Reassigning the field does not unhook the old object.
    ''' </summary>
    Private cntl As System.Windows.Forms.Control
    ''' <summary>
    ''' combo can only hold a ComboDORVANEX or a type derived from it. Assigning a control of any
    ''' other type fails, either at compile time or as an InvalidCastException at run time,
    ''' depending on how the conversion is written.
    ''' </summary>
    Private combo As ComboDORVANEX
    ''' <summary>
    ''' RegCombo is typed as the standard WinForms ComboBox. Any members or events that only
    ''' ComboDORVANEX provides cannot be reached through it without a cast.
    ''' </summary>
    Private RegCombo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' myCheckbox starts as Nothing. Reading Checked through it before something is assigned throws
    ''' a NullReferenceException.
    ''' </summary>
    Private myCheckbox As CheckBox
    ''' <summary>
    ''' myRadioButton starts as Nothing as well. Radio buttons clear each other only within the same
    ''' parent container, so the button this field holds follows its own container's grouping.
    ''' </summary>
    Private myRadioButton As RadioButton
    ''' <summary>
    ''' Shared means every open instance of this form reads and writes the same row reference. If a
    ''' second instance assigns it, the first one sees the new row too. The value also outlives the
    ''' form after it closes, until something assigns it again.
    ''' </summary>
    Private Shared dr_ROData As DataRow
    ''' <summary>
    ''' Current_Row belongs to each form instance, while dr_ROData is Shared by every instance. Two
    ''' open forms can therefore hold different row indexes while pointing at the same row. It
    ''' starts at 0, which is also the first index of a zero-based collection.
    ''' </summary>
    Private Current_Row As Integer
    ''' <summary>
    ''' A field declared with Dim at class level is Private in Visual Basic. This Boolean starts as
    ''' False for each new form instance.
    ''' </summary>
    Dim entro As Boolean
    ''' <summary>
    ''' This starts at 0 when the form is created. A stored 0 cannot be told apart from one that was
    ''' never assigned.
    ''' </summary>
    Dim myTacticID As Integer
    ''' <summary>
    ''' This is Nothing until assigned. Reading its rows or columns before that throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable
    ''' <summary>
    ''' comboBox_ has the same type as RegCombo, so the two can refer to the same ComboBox or to
    ''' different ones. Changing the object through one field is visible through the other only when
    ''' both hold the same reference.
    ''' </summary>
    Dim comboBox_ As System.Windows.Forms.ComboBox

End Class
