<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuad1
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
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.Tipo_Operacion = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTipo_Operacion = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboProducto = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.Unselect = New System.Windows.Forms.Button()
        Me.Select_All = New System.Windows.Forms.Button()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Labels = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DorvanexStyle1 = New TorriVo.DORVANEXStyle(Me.components)
        Me.SuspendLayout()
        '
        'zg1
        '
        Me.zg1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DorvanexStyle1.SetDescription(Me.zg1, "")
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(12, 67)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0.0R
        Me.zg1.ScrollMaxX = 0.0R
        Me.zg1.ScrollMaxY = 0.0R
        Me.zg1.ScrollMaxY2 = 0.0R
        Me.zg1.ScrollMinX = 0.0R
        Me.zg1.ScrollMinY = 0.0R
        Me.zg1.ScrollMinY2 = 0.0R
        Me.zg1.Size = New System.Drawing.Size(986, 501)
        Me.zg1.TabIndex = 1
        '
        'Tipo_Operacion
        '
        Me.Tipo_Operacion.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.Tipo_Operacion, "CombotBoxType1")
        Me.Tipo_Operacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Tipo_Operacion.FormattingEnabled = True
        Me.Tipo_Operacion.Location = New System.Drawing.Point(266, 40)
        Me.Tipo_Operacion.Name = "Tipo_Operacion"
        Me.Tipo_Operacion.Size = New System.Drawing.Size(79, 24)
        Me.Tipo_Operacion.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label1, "LabelType1")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(490, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Brand"
        '
        'lblTipo_Operacion
        '
        Me.lblTipo_Operacion.AutoSize = True
        Me.lblTipo_Operacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.lblTipo_Operacion, "LabelType1")
        Me.lblTipo_Operacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblTipo_Operacion.ForeColor = System.Drawing.Color.Black
        Me.lblTipo_Operacion.Location = New System.Drawing.Point(180, 44)
        Me.lblTipo_Operacion.Name = "lblTipo_Operacion"
        Me.lblTipo_Operacion.Size = New System.Drawing.Size(80, 13)
        Me.lblTipo_Operacion.TabIndex = 5
        Me.lblTipo_Operacion.Text = "Type Operation"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label3, "LabelType1")
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(45, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Product"
        '
        'cboProducto
        '
        Me.cboProducto.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.cboProducto, "CombotBoxType1")
        Me.cboProducto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboProducto.FormattingEnabled = True
        Me.cboProducto.Location = New System.Drawing.Point(97, 40)
        Me.cboProducto.Name = "cboProducto"
        Me.cboProducto.Size = New System.Drawing.Size(79, 24)
        Me.cboProducto.TabIndex = 8
        '
        'Button1
        '
        Me.DorvanexStyle1.SetDescription(Me.Button1, "ButtonType1")
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(877, 39)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(59, 22)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CheckedListBox1
        '
        Me.DorvanexStyle1.SetDescription(Me.CheckedListBox1, "")
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(563, 37)
        Me.CheckedListBox1.MultiColumn = True
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(172, 199)
        Me.CheckedListBox1.TabIndex = 71
        '
        'Unselect
        '
        Me.DorvanexStyle1.SetDescription(Me.Unselect, "ButtonType1")
        Me.Unselect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Unselect.ForeColor = System.Drawing.Color.Black
        Me.Unselect.Location = New System.Drawing.Point(741, 39)
        Me.Unselect.Name = "Unselect"
        Me.Unselect.Size = New System.Drawing.Size(64, 22)
        Me.Unselect.TabIndex = 74
        Me.Unselect.Text = "Unselect All"
        Me.Unselect.UseVisualStyleBackColor = True
        Me.Unselect.Visible = False
        '
        'Select_All
        '
        Me.DorvanexStyle1.SetDescription(Me.Select_All, "ButtonType1")
        Me.Select_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Select_All.ForeColor = System.Drawing.Color.Black
        Me.Select_All.Location = New System.Drawing.Point(808, 39)
        Me.Select_All.Name = "Select_All"
        Me.Select_All.Size = New System.Drawing.Size(64, 22)
        Me.Select_All.TabIndex = 73
        Me.Select_All.Text = "Select All"
        Me.Select_All.UseVisualStyleBackColor = True
        Me.Select_All.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.RadioButton1, "")
        Me.RadioButton1.Location = New System.Drawing.Point(531, 44)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton1.TabIndex = 75
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Labels
        '
        Me.Labels.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.Labels, "CombotBoxType1")
        Me.Labels.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Labels.FormattingEnabled = True
        Me.Labels.Location = New System.Drawing.Point(367, 40)
        Me.Labels.Name = "Labels"
        Me.Labels.Size = New System.Drawing.Size(90, 24)
        Me.Labels.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.Labels, "Choose Graph Label")
        '
        'ToolTip1
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolTip1, "")
        '
        'DorvanexStyle1
        '
        Me.DorvanexStyle1.SetDescription(Me.DorvanexStyle1, "")
        '
        'frmQuad1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 580)
        Me.Controls.Add(Me.Labels)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Unselect)
        Me.Controls.Add(Me.Select_All)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboProducto)
        Me.Controls.Add(Me.lblTipo_Operacion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tipo_Operacion)
        Me.Controls.Add(Me.zg1)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmQuad1"
        Me.Tag = "sizable"
        Me.Text = "Matriz"
        Me.Controls.SetChildIndex(Me.zg1, 0)
        Me.Controls.SetChildIndex(Me.Tipo_Operacion, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.lblTipo_Operacion, 0)
        Me.Controls.SetChildIndex(Me.cboProducto, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.CheckedListBox1, 0)
        Me.Controls.SetChildIndex(Me.Select_All, 0)
        Me.Controls.SetChildIndex(Me.Unselect, 0)
        Me.Controls.SetChildIndex(Me.RadioButton1, 0)
        Me.Controls.SetChildIndex(Me.Labels, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents Tipo_Operacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTipo_Operacion As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboProducto As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Unselect As System.Windows.Forms.Button
    Friend WithEvents Select_All As System.Windows.Forms.Button
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Labels As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DorvanexStyle1 As TorriVo.DORVANEXStyle
End Class
