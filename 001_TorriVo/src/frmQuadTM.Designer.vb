<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuadTM
    Inherits System.Windows.Forms.Form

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
        Me.Labels = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BcgStyle1 = New TorriVo.BCGStyle(Me.components)
        Me.cboTM = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'zg1
        '
        Me.zg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BcgStyle1.SetDescription(Me.zg1, "")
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
        Me.BcgStyle1.SetDescription(Me.Tipo_Operacion, "CombotBoxType1")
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
        Me.BcgStyle1.SetDescription(Me.Label1, "LabelType1")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(490, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "TM"
        '
        'lblTipo_Operacion
        '
        Me.lblTipo_Operacion.AutoSize = True
        Me.lblTipo_Operacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.BcgStyle1.SetDescription(Me.lblTipo_Operacion, "LabelType1")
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
        Me.BcgStyle1.SetDescription(Me.Label3, "LabelType1")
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
        Me.BcgStyle1.SetDescription(Me.cboProducto, "CombotBoxType1")
        Me.cboProducto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboProducto.FormattingEnabled = True
        Me.cboProducto.Location = New System.Drawing.Point(97, 40)
        Me.cboProducto.Name = "cboProducto"
        Me.cboProducto.Size = New System.Drawing.Size(79, 24)
        Me.cboProducto.TabIndex = 8
        '
        'Button1
        '
        Me.BcgStyle1.SetDescription(Me.Button1, "ButtonType1")
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(741, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(59, 22)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Labels
        '
        Me.Labels.BackColor = System.Drawing.Color.White
        Me.BcgStyle1.SetDescription(Me.Labels, "CombotBoxType1")
        Me.Labels.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Labels.FormattingEnabled = True
        Me.Labels.Location = New System.Drawing.Point(367, 40)
        Me.Labels.Name = "Labels"
        Me.Labels.Size = New System.Drawing.Size(90, 24)
        Me.Labels.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.Labels, "Choose Graph Label")
        Me.BcgStyle1.SetDescription(Me.ToolTip1, "")
        '
        'BcgStyle1
        '
        Me.BcgStyle1.SetDescription(Me.BcgStyle1, "")
        '
        'cboTM
        '
        Me.cboTM.BackColor = System.Drawing.Color.White
        Me.BcgStyle1.SetDescription(Me.cboTM, "")
        Me.cboTM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboTM.FormattingEnabled = True
        Me.cboTM.Location = New System.Drawing.Point(519, 39)
        Me.cboTM.Name = "cboTM"
        Me.cboTM.Size = New System.Drawing.Size(202, 24)
        Me.cboTM.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.cboTM, "Choose Graph Label")
        '
        'frmQuadTM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 580)
        Me.Controls.Add(Me.cboTM)
        Me.Controls.Add(Me.Labels)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboProducto)
        Me.Controls.Add(Me.lblTipo_Operacion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tipo_Operacion)
        Me.Controls.Add(Me.zg1)
        Me.BcgStyle1.SetDescription(Me, "")
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmQuadTM"
        Me.Tag = "sizable"
        Me.Text = "Matriz"
        Me.Controls.SetChildIndex(Me.zg1, 0)
        Me.Controls.SetChildIndex(Me.Tipo_Operacion, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.lblTipo_Operacion, 0)
        Me.Controls.SetChildIndex(Me.cboProducto, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.Labels, 0)
        Me.Controls.SetChildIndex(Me.cboTM, 0)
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
    Friend WithEvents Labels As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BcgStyle1 As BCGStyle
    Friend WithEvents cboTM As System.Windows.Forms.ComboBox
End Class
