<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOnePAGERPanama
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is Friend, so any code in the same assembly can reach it. It is also
    ''' WithEvents, so VB backs it with a property that moves every Handles-bound handler to
    ''' whatever control is assigned next. Assigning Nothing detaches those handlers. Every field
    ''' starts as Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Labels take no focus. With UseMnemonic on, an ampersand letter in a label's Text sends focus
    ''' to the next control in tab order, so changing TabIndex values can change which box a label's
    ''' shortcut reaches.
    ''' </summary>
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox.Checked reads True for both the Checked and the Indeterminate CheckState. Code that
    ''' must tell a three-state box's middle state apart has to read CheckState instead.
    ''' </summary>
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The order of these declarations is not layout order. Where a control sits, its tab stop and
    ''' its z-order come from its own properties and its place in its parent's Controls collection,
    ''' so reordering these lines changes none of them.
    ''' </summary>
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is always a String, so a numeric entry must be parsed. Integer.Parse throws
    ''' FormatException on text such as "12a", while Integer.TryParse returns False and leaves 0 in
    ''' its output argument.
    ''' </summary>
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' MaxLength defaults to 32767 characters and limits only what the user types or pastes; text
    ''' assigned to Text in code is not cut to that length.
    ''' </summary>
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The digit in a control's name says nothing about its place on screen or in any sequence;
    ''' CheckBox30 is declared before CheckBox29 and CheckBox28 here. A name built from a counter,
    ''' such as "CheckBox" &amp; 24, matches no field declared in this class, because the checkbox
    ''' numbers skip 24 as well as 2 to 4, 12, 15, 18 and 20.
    ''' </summary>
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox83 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox40 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox84 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox86 As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A GroupBox is a container. Controls placed in it sit in its own Controls collection rather
    ''' than the form's, so a loop over Me.Controls alone meets the group box but none of what it
    ''' holds.
    ''' </summary>
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The type is qualified with the TorriVo namespace, so it resolves to that namespace's
    ''' RadioButtonDORVANEX whatever other names are imported.
    ''' </summary>
    Friend WithEvents RadioButtonDORVANEX30 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX31 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX32 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents TextBox88 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox89 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox91 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox92 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    ''' <summary>
    ''' For standard radio buttons, automatic one-of-many exclusion runs among siblings that share a
    ''' parent. Which container holds each button, not this field list, decides which buttons switch
    ''' each other off.
    ''' </summary>
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX62 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX63 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX64 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX65 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX66 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX67 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX68 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX69 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX70 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX71 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX77 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX76 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX78 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtonDORVANEX42 is declared ahead of 36 to 41. For standard radio buttons in one
    ''' container, the button whose Checked is set to True last is the one left checked, whatever
    ''' the declaration order.
    ''' </summary>
    Friend WithEvents RadioButtonDORVANEX42 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX36 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX37 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX38 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX39 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX40 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX41 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    ''' <summary>
    ''' A PictureBox draws whatever Image is assigned and scales it according to SizeMode. With
    ''' Normal, the image is drawn from the top-left corner and clipped at the box's edge.
    ''' </summary>
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX53 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX81 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX82 As TorriVo.RadioButtonDORVANEX
    ''' <summary>
    ''' With AutoCheck True, the default, a click toggles the box and then raises CheckedChanged.
    ''' Setting Checked in code raises CheckedChanged too, so its handlers also run for programmatic
    ''' changes.
    ''' </summary>
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Panel1, like the group boxes, owns its children. Reaching every control on the form
    ''' therefore means recursing through each control's own Controls collection, not just the
    ''' form's.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' RectangleShape is not a Control; the rectangles live in a ShapeContainer's Shapes
    ''' collection. A walk over Controls therefore reaches the shape containers but never the
    ''' rectangles themselves.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    ''' <summary>
    ''' The rectangles are declared out of numeric order. Which container owns each one, and its
    ''' position in that container's Shapes collection, come from where it was added, not from these
    ''' lines.
    ''' </summary>
    Friend WithEvents RectangleShape5 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape8 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape6 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape7 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' A second ShapeContainer means a second, separate Shapes collection. A shape has one parent
    ''' container at a time, so searching for a rectangle means checking both containers.
    ''' </summary>
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX1 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX2 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX3 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonDORVANEX9 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX8 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX7 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX4 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX5 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents RadioButtonDORVANEX6 As TorriVo.RadioButtonDORVANEX
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents TextBox99 As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents TextBox100 As System.Windows.Forms.TextBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents TextBox101 As System.Windows.Forms.TextBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents TextBox102 As System.Windows.Forms.TextBox
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents TextBox103 As System.Windows.Forms.TextBox
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents TextBox98 As System.Windows.Forms.TextBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents TextBox97 As System.Windows.Forms.TextBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents TextBox96 As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents TextBox95 As System.Windows.Forms.TextBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents TextBox94 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim at class level declares Private fields. These references are shared by every method of
    ''' the form. If a method calls another that reuses cntl, combo, comboBCGa, radioDORVANEX or
    ''' myCheckbox, the field is left pointing at whatever the callee last assigned.
    ''' </summary>
    Dim cntl As Control
    ''' <summary>
    ''' A ComboBox with no items, or with nothing chosen, reports SelectedIndex -1 and SelectedItem
    ''' Nothing. Reading Items(SelectedIndex) without checking first throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Dim combo As ComboBox
    ''' <summary>
    ''' ComboDORVANEX is written without a namespace, unlike the control fields above, so it
    ''' resolves through the names in scope for this class.
    ''' </summary>
    Dim comboBCGa As ComboDORVANEX
    ''' <summary>
    ''' These working fields are plain Dim, not WithEvents, so no Handles clause can bind to them.
    ''' An event on the object they point at is handled only through AddHandler, and pointing the
    ''' field elsewhere does not remove a handler already attached to the old object.
    ''' </summary>
    Dim radioDORVANEX As RadioButtonDORVANEX
    ''' <summary>
    ''' Filling this field from a Control reference needs a conversion. DirectCast throws
    ''' InvalidCastException when the control is not a CheckBox, while TryCast returns Nothing in
    ''' that case.
    ''' </summary>
    Dim myCheckbox As CheckBox
    ''' <summary>
    ''' In VB.NET a Dim list with one trailing As types every name in it, so dr and dr2 are both
    ''' DataRow. Both start as Nothing, and reading a column through either before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Dim dr, dr2 As DataRow
    ''' <summary>
    ''' As Integer these hold values up to 2,147,483,647. Going past that raises OverflowException
    ''' under the default checked integer arithmetic.
    ''' </summary>
    Dim total_NUM_PAGS As Integer
    ''' <summary>
    ''' Integer fields start at 0 when the form object is created, so Current_PAG reads 0 before any
    ''' assignment.
    ''' </summary>
    Dim Current_PAG As Integer
    ''' <summary>
    ''' myTacticID is likewise 0 until it is set, so any lookup keyed on it before then searches for
    ''' the value 0.
    ''' </summary>
    Dim myTacticID As Integer
    ''' <summary>
    ''' Nothing until assigned, like the other DataTable fields.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable
    ''' <summary>
    ''' IprintAll starts at 0, which is the index of the first row in a DataTable's Rows. dtPrintAll
    ''' is Nothing until assigned, so its Rows cannot be read before that.
    ''' </summary>
    Dim IprintAll As Integer
    ''' <summary>
    ''' If dtPrintAll holds 3 rows, the valid values of IprintAll are 0, 1 and 2, and Rows(3) throws
    ''' IndexOutOfRangeException. A loop that steps IprintAll must therefore stop while it is still
    ''' below Rows.Count, and an empty table allows no index at all.
    ''' </summary>
    Dim dtPrintAll As DataTable

End Class
