<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTacCompare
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
        Me.components = New System.ComponentModel.Container
        Me.cboTactic1 = New System.Windows.Forms.ComboBox
        Me.cboProduct = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboTactic2 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.DorvanexStyle1 = New DORVANEXStyle(Me.components)
        Me.rbShares = New System.Windows.Forms.RadioButton
        Me.rbVols_Vars = New System.Windows.Forms.RadioButton
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboTactic1
        '
        Me.cboTactic1.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.cboTactic1, "CombotBoxType1")
        Me.cboTactic1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboTactic1.FormattingEnabled = True
        Me.cboTactic1.Location = New System.Drawing.Point(195, 44)
        Me.cboTactic1.Name = "cboTactic1"
        Me.cboTactic1.Size = New System.Drawing.Size(368, 24)
        Me.cboTactic1.TabIndex = 1
        '
        'cboProduct
        '
        Me.cboProduct.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.cboProduct, "CombotBoxType1")
        Me.cboProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboProduct.FormattingEnabled = True
        Me.cboProduct.Location = New System.Drawing.Point(58, 45)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(93, 24)
        Me.cboProduct.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label1, "LabelType1")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Product"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label2, "LabelType1")
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(154, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Tactic:"
        '
        'ToolTip1
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolTip1, "")
        '
        'cboTactic2
        '
        Me.cboTactic2.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.cboTactic2, "CombotBoxType1")
        Me.cboTactic2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboTactic2.FormattingEnabled = True
        Me.cboTactic2.Location = New System.Drawing.Point(588, 44)
        Me.cboTactic2.Name = "cboTactic2"
        Me.cboTactic2.Size = New System.Drawing.Size(368, 24)
        Me.cboTactic2.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label3, "LabelType1")
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(566, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Vs"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DorvanexStyle1.SetDescription(Me.DataGridView1, "DataGridViewType1")
        Me.DataGridView1.Location = New System.Drawing.Point(11, 74)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(1077, 198)
        Me.DataGridView1.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.Refresh22
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.DorvanexStyle1.SetDescription(Me.Button1, "")
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button1.Location = New System.Drawing.Point(1034, 39)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(47, 31)
        Me.Button1.TabIndex = 5
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources.excel1
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.DorvanexStyle1.SetDescription(Me.Button3, "")
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(1034, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(47, 31)
        Me.Button3.TabIndex = 14
        Me.Button3.UseVisualStyleBackColor = True
        '
        'DorvanexStyle1
        '
        Me.DorvanexStyle1.SetDescription(Me.DorvanexStyle1, "")
        '
        'rbShares
        '
        Me.rbShares.AutoSize = True
        Me.rbShares.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.rbShares, "RadioButtonType1")
        Me.rbShares.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.rbShares.ForeColor = System.Drawing.Color.Black
        Me.rbShares.Location = New System.Drawing.Point(968, 54)
        Me.rbShares.Name = "rbShares"
        Me.rbShares.Size = New System.Drawing.Size(58, 17)
        Me.rbShares.TabIndex = 13
        Me.rbShares.Text = "Shares"
        Me.rbShares.UseVisualStyleBackColor = False
        '
        'rbVols_Vars
        '
        Me.rbVols_Vars.AutoSize = True
        Me.rbVols_Vars.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.rbVols_Vars.Checked = True
        Me.DorvanexStyle1.SetDescription(Me.rbVols_Vars, "RadioButtonType1")
        Me.rbVols_Vars.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.rbVols_Vars.ForeColor = System.Drawing.Color.Black
        Me.rbVols_Vars.Location = New System.Drawing.Point(966, 38)
        Me.rbVols_Vars.Name = "rbVols_Vars"
        Me.rbVols_Vars.Size = New System.Drawing.Size(62, 17)
        Me.rbVols_Vars.TabIndex = 12
        Me.rbVols_Vars.TabStop = True
        Me.rbVols_Vars.Text = "Vol & Var"
        Me.rbVols_Vars.UseVisualStyleBackColor = False
        '
        'frmTacCompare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1093, 280)
        Me.Controls.Add(Me.rbShares)
        Me.Controls.Add(Me.rbVols_Vars)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboTactic2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.cboTactic1)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmTacCompare"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Tag = "sizable"
        Me.Text = "Tactic Comparison"
        Me.Controls.SetChildIndex(Me.cboTactic1, 0)
        Me.Controls.SetChildIndex(Me.cboProduct, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.cboTactic2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.Button3, 0)
        Me.Controls.SetChildIndex(Me.rbVols_Vars, 0)
        Me.Controls.SetChildIndex(Me.rbShares, 0)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboTactic1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cboTactic2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DorvanexStyle1 As DORVANEXStyle
    Friend WithEvents rbShares As System.Windows.Forms.RadioButton
    Friend WithEvents rbVols_Vars As System.Windows.Forms.RadioButton
End Class
