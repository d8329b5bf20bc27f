<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuadTM_Tactic1
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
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
        Me.cboTM = New System.Windows.Forms.ComboBox()
        Me.DorvanexStyle1 = New TorriVo.DORVANEXStyle(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'zg1
        '
        Me.zg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DorvanexStyle1.SetDescription(Me.zg1, "")
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(8, 35)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0.0R
        Me.zg1.ScrollMaxX = 0.0R
        Me.zg1.ScrollMaxY = 0.0R
        Me.zg1.ScrollMaxY2 = 0.0R
        Me.zg1.ScrollMinX = 0.0R
        Me.zg1.ScrollMinY = 0.0R
        Me.zg1.ScrollMinY2 = 0.0R
        Me.zg1.Size = New System.Drawing.Size(986, 533)
        Me.zg1.TabIndex = 1
        '
        'Tipo_Operacion
        '
        Me.Tipo_Operacion.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.Tipo_Operacion, "CombotBoxType1")
        Me.Tipo_Operacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Tipo_Operacion.FormattingEnabled = True
        Me.Tipo_Operacion.Location = New System.Drawing.Point(272, 5)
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
        Me.Label1.Location = New System.Drawing.Point(497, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "TM"
        '
        'lblTipo_Operacion
        '
        Me.lblTipo_Operacion.AutoSize = True
        Me.lblTipo_Operacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.lblTipo_Operacion, "LabelType1")
        Me.lblTipo_Operacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblTipo_Operacion.ForeColor = System.Drawing.Color.Black
        Me.lblTipo_Operacion.Location = New System.Drawing.Point(186, 9)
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
        Me.Label3.Location = New System.Drawing.Point(12, 9)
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
        Me.cboProducto.Location = New System.Drawing.Point(61, 5)
        Me.cboProducto.Name = "cboProducto"
        Me.cboProducto.Size = New System.Drawing.Size(119, 24)
        Me.cboProducto.TabIndex = 8
        '
        'Button1
        '
        Me.DorvanexStyle1.SetDescription(Me.Button1, "ButtonType1")
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(923, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 26)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Labels
        '
        Me.Labels.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.Labels, "CombotBoxType1")
        Me.Labels.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Labels.FormattingEnabled = True
        Me.Labels.Location = New System.Drawing.Point(401, 4)
        Me.Labels.Name = "Labels"
        Me.Labels.Size = New System.Drawing.Size(90, 24)
        Me.Labels.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.Labels, "Choose Graph Label")
        '
        'ToolTip1
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolTip1, "")
        '
        'cboTM
        '
        Me.cboTM.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.cboTM, "")
        Me.cboTM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboTM.FormattingEnabled = True
        Me.cboTM.Location = New System.Drawing.Point(526, 4)
        Me.cboTM.Name = "cboTM"
        Me.cboTM.Size = New System.Drawing.Size(105, 24)
        Me.cboTM.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.cboTM, "Choose Graph Label")
        '
        'DorvanexStyle1
        '
        Me.DorvanexStyle1.SetDescription(Me.DorvanexStyle1, "")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label4, "LabelType1")
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(359, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "Label"
        '
        'frmQuadTM_Tactic1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 580)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboTM)
        Me.Controls.Add(Me.Labels)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboProducto)
        Me.Controls.Add(Me.lblTipo_Operacion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tipo_Operacion)
        Me.Controls.Add(Me.zg1)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Name = "frmQuadTM_Tactic1"
        Me.Tag = "sizable"
        Me.Text = "Matriz"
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
    Friend WithEvents DorvanexStyle1 As TorriVo.DORVANEXStyle
    Friend WithEvents cboTM As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
