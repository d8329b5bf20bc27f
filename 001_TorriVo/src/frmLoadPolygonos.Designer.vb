<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoadPolygonos
    Inherits TorriVo.frmParent

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DorvanexStyle1 = New TorriVo.DORVANEXStyle(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboArea = New System.Windows.Forms.ComboBox()
        Me.chbEdit = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboSubmarket = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.DorvanexStyle1.SetDescription(Me.Label1, "LabelType1")
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Area"
        '
        'cboArea
        '
        Me.DorvanexStyle1.SetDescription(Me.cboArea, "CombotBoxType1")
        Me.cboArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArea.FormattingEnabled = True
        Me.cboArea.Location = New System.Drawing.Point(90, 12)
        Me.cboArea.Name = "cboArea"
        Me.cboArea.Size = New System.Drawing.Size(250, 21)
        Me.cboArea.TabIndex = 1
        '
        'chbEdit
        '
        Me.DorvanexStyle1.SetDescription(Me.chbEdit, "CheckBoxType1")
        Me.chbEdit.AutoSize = True
        Me.chbEdit.Location = New System.Drawing.Point(90, 39)
        Me.chbEdit.Name = "chbEdit"
        Me.chbEdit.Size = New System.Drawing.Size(80, 17)
        Me.chbEdit.TabIndex = 2
        Me.chbEdit.Text = "Edit Polygon"
        Me.chbEdit.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.DorvanexStyle1.SetDescription(Me.Label2, "LabelType1")
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Submarket"
        '
        'cboSubmarket
        '
        Me.DorvanexStyle1.SetDescription(Me.cboSubmarket, "CombotBoxType1")
        Me.cboSubmarket.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubmarket.FormattingEnabled = True
        Me.cboSubmarket.Location = New System.Drawing.Point(90, 70)
        Me.cboSubmarket.Name = "cboSubmarket"
        Me.cboSubmarket.Size = New System.Drawing.Size(250, 21)
        Me.cboSubmarket.TabIndex = 4
        '
        'Button1
        '
        Me.DorvanexStyle1.SetDescription(Me.Button1, "ButtonType1")
        Me.Button1.Location = New System.Drawing.Point(198, 108)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 24)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "LOAD"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.DorvanexStyle1.SetDescription(Me.Button2, "ButtonType1")
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(272, 108)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(68, 24)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "CANCEL"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmLoadPolygonos
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(354, 144)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cboSubmarket)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chbEdit)
        Me.Controls.Add(Me.cboArea)
        Me.Controls.Add(Me.Label1)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoadPolygonos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Load Area"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DorvanexStyle1 As DORVANEXStyle
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboArea As System.Windows.Forms.ComboBox
    Friend WithEvents chbEdit As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboSubmarket As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
