' A Windows Forms form whose fields hold its controls: TorriVo.ComboDORVANEX boxes, labels, check
' boxes, text boxes and a group box, all declared WithEvents. Two public setup methods let a
' caller hand values to the form before use. INI records a new-record flag and a
' latitude/longitude pair, and iniID records an integer ID. The two methods write separate fields,
' so they can be called in either order and each can be called alone. Neither method touches the
' controls or checks its arguments.
Partial Public Class frmRO_JP_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers declared with a Handles clause on these fields follow whatever
    ''' control the field holds; assigning a new control to a field moves those handlers to it and
    ''' detaches them from the old one.
    ''' </summary>
    Friend WithEvents ComboDORVANEX10 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX9 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX8 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX7 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX6 As TorriVo.ComboDORVANEX
    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not only from this
    ''' form, so other classes can read or set these controls directly.
    ''' </summary>
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX18 As TorriVo.ComboDORVANEX
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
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
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX17 As TorriVo.ComboDORVANEX
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents ComboDORVANEX19 As TorriVo.ComboDORVANEX
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboDORVANEX1 As TorriVo.ComboDORVANEX
    Friend WithEvents Label89 As System.Windows.Forms.Label

#Region "Variables Locales"
    ''' <summary>
    ''' Copies all three arguments into fields as given, with no range check, so a latitude outside
    ''' -90..90 is kept unchanged; each call replaces all three earlier values.
    ''' </summary>
    Public Sub INI(ByVal newR As Boolean, ByVal lat As Single, ByVal lon As Single)
        NEW_RECORD = newR
        ' Single keeps only about seven significant digits, so a latitude of 40.123456789 is held
        ' as roughly 40.12346.
        newLatitud = lat
        newLongitud = lon
    End Sub

    ''' <summary>
    ''' Sets only the ID field, independent of INI, so a caller that needs an ID must call this as
    ''' well.
    ''' </summary>
    Public Sub iniID(ByVal ID As Integer)
        ' Any Integer is accepted, including zero or a negative number; a second call overwrites
        ' the first.
        myOutlID = ID
    End Sub
#End Region

End Class
