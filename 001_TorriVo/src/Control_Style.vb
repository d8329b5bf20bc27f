''' <summary>
''' The program's look: Set_BCGS_Style1 gives a control the colours and font of the style name
''' that its form's DORVANEXStyle holds for it. An empty name leaves the control as it is.
''' </summary>
Public Module Control_Style
    Private ReadOnly TitleColor As Color = Color.FromArgb(0, 51, 102)

    Public Sub Set_BCGS_Style1(ByVal ctrl As Control, ByVal description As String)
        If ctrl Is Nothing Then Exit Sub
        Select Case description
            Case "LabelType1"
                ctrl.ForeColor = TitleColor
            Case "LabelTypeBoldTitle1"
                ctrl.ForeColor = TitleColor
                ctrl.Font = New Font(ctrl.Font.FontFamily, 12, FontStyle.Bold)
            Case "LabelTypeBoldTitle2"
                ctrl.ForeColor = TitleColor
                ctrl.Font = New Font(ctrl.Font.FontFamily, 9.75!, FontStyle.Bold)
            Case "ButtonType1"
                ctrl.BackColor = Color.WhiteSmoke
                ctrl.ForeColor = TitleColor
            Case "CombotBoxType1", "TextBoxType1"
                ctrl.BackColor = Color.White
                ctrl.ForeColor = Color.Black
            Case "CheckBoxType1", "RadioButtonType1"
                ctrl.ForeColor = TitleColor
            Case "DataGridViewType1", "DataGridType1"
                ctrl.BackColor = Color.White
            Case "toolStripType1", "StatusStrip1", "TreeType1"
                ctrl.BackColor = Color.WhiteSmoke
        End Select
    End Sub
End Module
