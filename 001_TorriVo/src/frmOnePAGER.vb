' Declares, as part of a partial class that derives from System.Windows.Forms.Form and carries the
' designer-generated attribute, the labels, text boxes, check boxes, combo boxes, picture box,
' tool tip and tool strip menu items of one window, plus a set of private working fields. Every
' control field is declared Friend WithEvents, so event handlers can bind to it with Handles
' clauses and any code in the same assembly can reach it directly. The private fields at the end
' are instance state that any member of the class can read and change. They keep their values
' between calls for the life of one form instance, and none is given a value here.
Imports System.ComponentModel
Imports BCGbd.MakeReport
Imports BCGbd

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOnePAGER
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because of WithEvents, assigning a new control object to one of these fields moves any
    ''' Handles-bound event handlers from the old object to the new one. Until a control is
    ''' assigned, the field is Nothing, and touching its members raises a NullReferenceException.
    ''' </summary>
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox81 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox82 As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents TextBox85 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox46 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox45 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The menu items are declared the same way as the controls, so their Click events can be bound
    ''' through Handles clauses on this class.
    ''' </summary>
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PPControlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Form_Header As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolTip1 is a component rather than a control, and one instance can show separate tip texts
    ''' for many of the controls declared here.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox41 As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CopyClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboDORVANEX is not a Windows Forms type, and its bare name has to resolve through the
    ''' project namespace or one of the Imports at the top of the file. Being WithEvents, these
    ''' fields can bind handlers only to events that this type exposes.
    ''' </summary>
    Friend WithEvents ComboDORVANEX15 As ComboDORVANEX
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX24 As ComboDORVANEX
    Friend WithEvents ComboDORVANEX25 As ComboDORVANEX
    Friend WithEvents CheckBox58 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents PrintAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX26 As ComboDORVANEX

    ''' <summary>
    ''' A class-level Dim declares Private instance fields, so these references are shared by every
    ''' method of the form and hold whatever was last assigned until reassigned. comboBCGa is typed
    ''' ComboDORVANEX while combo is a plain ComboBox, so the two cannot be used interchangeably
    ''' without a cast.
    ''' </summary>
    Dim cntl As Control
    Dim combo As ComboBox
    Dim comboBCGa As ComboDORVANEX
    Dim myCheckbox As CheckBox
    ''' <summary>
    ''' In VB.NET a single As clause applies to every name in the list, so dt and dt2 are both
    ''' DataTable and dr and dr2 are both DataRow. All four start as Nothing, so each must be
    ''' assigned before its members are used.
    ''' </summary>
    Dim dt, dt2 As DataTable
    Dim dr, dr2 As DataRow
    ''' <summary>
    ''' myTacticID starts at 0 and IS_THIS_A_TACTIC starts at False until assigned. Their values
    ''' persist across calls, so a later call sees whatever an earlier call left behind.
    ''' </summary>
    Dim myTacticID As Integer
    Dim IS_THIS_A_TACTIC As Boolean

    ''' <summary>
    ''' myOutlID starts at 0 and tabComboDORVANEX starts as Nothing, following the same default
    ''' rules as the fields above.
    ''' </summary>
    Dim myOutlID As Integer
    Dim tabComboDORVANEX As DataTable
    ''' <summary>
    ''' formEmpty starts as False, IprintAll starts at 0 and dtPrintAll starts as Nothing. Like the
    ''' other fields, they are not reset between uses unless code assigns them again.
    ''' </summary>
    Dim formEmpty As Boolean
    Dim IprintAll As Integer
    Dim dtPrintAll As DataTable

End Class
