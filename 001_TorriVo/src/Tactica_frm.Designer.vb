<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Tactica_frm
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tactica_frm))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.cboTactic = New System.Windows.Forms.ComboBox
        Me.cboProduct = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Shares = New System.Windows.Forms.RadioButton
        Me.Vols_Vars = New System.Windows.Forms.RadioButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.US_DOLLAR = New System.Windows.Forms.CheckBox
        Me.Monthly_Vol = New System.Windows.Forms.CheckBox
        Me.ShowLogo = New System.Windows.Forms.CheckBox
        Me.chbSelect = New System.Windows.Forms.CheckBox
        Me.butDrawSelectedZone = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.butSave = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(2, 41)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1168, 164)
        Me.DataGridView1.TabIndex = 0
        '
        'cboTactic
        '
        Me.cboTactic.FormattingEnabled = True
        Me.cboTactic.Location = New System.Drawing.Point(261, 15)
        Me.cboTactic.Name = "cboTactic"
        Me.cboTactic.Size = New System.Drawing.Size(324, 21)
        Me.cboTactic.TabIndex = 1
        '
        'cboProduct
        '
        Me.cboProduct.FormattingEnabled = True
        Me.cboProduct.Location = New System.Drawing.Point(65, 14)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(147, 21)
        Me.cboProduct.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Product"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(218, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Tactic"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Shares)
        Me.GroupBox1.Controls.Add(Me.Vols_Vars)
        Me.GroupBox1.Location = New System.Drawing.Point(717, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(147, 37)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'Shares
        '
        Me.Shares.AutoSize = True
        Me.Shares.Location = New System.Drawing.Point(83, 12)
        Me.Shares.Name = "Shares"
        Me.Shares.Size = New System.Drawing.Size(58, 17)
        Me.Shares.TabIndex = 1
        Me.Shares.Text = "Shares"
        Me.Shares.UseVisualStyleBackColor = True
        '
        'Vols_Vars
        '
        Me.Vols_Vars.AutoSize = True
        Me.Vols_Vars.Checked = True
        Me.Vols_Vars.Location = New System.Drawing.Point(15, 12)
        Me.Vols_Vars.Name = "Vols_Vars"
        Me.Vols_Vars.Size = New System.Drawing.Size(62, 17)
        Me.Vols_Vars.TabIndex = 0
        Me.Vols_Vars.TabStop = True
        Me.Vols_Vars.Text = "Vol & Var"
        Me.Vols_Vars.UseVisualStyleBackColor = True
        '
        'US_DOLLAR
        '
        Me.US_DOLLAR.AutoSize = True
        Me.US_DOLLAR.Checked = True
        Me.US_DOLLAR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.US_DOLLAR.Location = New System.Drawing.Point(1107, 4)
        Me.US_DOLLAR.Name = "US_DOLLAR"
        Me.US_DOLLAR.Size = New System.Drawing.Size(47, 17)
        Me.US_DOLLAR.TabIndex = 13
        Me.US_DOLLAR.Text = "US$"
        Me.US_DOLLAR.UseVisualStyleBackColor = True
        Me.US_DOLLAR.Visible = False
        '
        'Monthly_Vol
        '
        Me.Monthly_Vol.AutoSize = True
        Me.Monthly_Vol.Checked = True
        Me.Monthly_Vol.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Monthly_Vol.Location = New System.Drawing.Point(1107, 24)
        Me.Monthly_Vol.Name = "Monthly_Vol"
        Me.Monthly_Vol.Size = New System.Drawing.Size(63, 17)
        Me.Monthly_Vol.TabIndex = 14
        Me.Monthly_Vol.Text = "Monthly"
        Me.Monthly_Vol.UseVisualStyleBackColor = True
        Me.Monthly_Vol.Visible = False
        '
        'ShowLogo
        '
        Me.ShowLogo.AutoSize = True
        Me.ShowLogo.Checked = True
        Me.ShowLogo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowLogo.Location = New System.Drawing.Point(870, 15)
        Me.ShowLogo.Name = "ShowLogo"
        Me.ShowLogo.Size = New System.Drawing.Size(80, 17)
        Me.ShowLogo.TabIndex = 16
        Me.ShowLogo.Text = "Show Logo"
        Me.ShowLogo.UseVisualStyleBackColor = True
        '
        'chbSelect
        '
        Me.chbSelect.AutoSize = True
        Me.chbSelect.Location = New System.Drawing.Point(956, 16)
        Me.chbSelect.Name = "chbSelect"
        Me.chbSelect.Size = New System.Drawing.Size(56, 17)
        Me.chbSelect.TabIndex = 17
        Me.chbSelect.Text = "Select"
        Me.chbSelect.UseVisualStyleBackColor = True
        '
        'butDrawSelectedZone
        '
        Me.butDrawSelectedZone.Image = My.Resources.Resources.View
        Me.butDrawSelectedZone.Location = New System.Drawing.Point(1011, 6)
        Me.butDrawSelectedZone.Name = "butDrawSelectedZone"
        Me.butDrawSelectedZone.Size = New System.Drawing.Size(32, 31)
        Me.butDrawSelectedZone.TabIndex = 18
        Me.butDrawSelectedZone.UseVisualStyleBackColor = True
        Me.butDrawSelectedZone.Visible = False
        '
        'Button3
        '
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Image = My.Resources.Resources.PRINT
        Me.Button3.Location = New System.Drawing.Point(677, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(34, 37)
        Me.Button3.TabIndex = 15
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Image = My.Resources.Resources.COPY
        Me.Button2.Location = New System.Drawing.Point(637, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(34, 37)
        Me.Button2.TabIndex = 11
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(591, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 37)
        Me.Button1.TabIndex = 5
        Me.Button1.UseVisualStyleBackColor = True
        '
        'butSave
        '
        Me.butSave.Image = My.Resources.Resources.SAVENEW
        Me.butSave.Location = New System.Drawing.Point(1049, 6)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(32, 31)
        Me.butSave.TabIndex = 19
        Me.butSave.UseVisualStyleBackColor = True
        Me.butSave.Visible = False
        '
        'Tactica_frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1173, 208)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.butDrawSelectedZone)
        Me.Controls.Add(Me.chbSelect)
        Me.Controls.Add(Me.ShowLogo)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Monthly_Vol)
        Me.Controls.Add(Me.US_DOLLAR)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cboTactic)
        Me.Controls.Add(Me.DataGridView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Tactica_frm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Tactic Results  - - - "
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents cboTactic As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Shares As System.Windows.Forms.RadioButton
    Friend WithEvents Vols_Vars As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents US_DOLLAR As System.Windows.Forms.CheckBox
    Friend WithEvents Monthly_Vol As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ShowLogo As System.Windows.Forms.CheckBox
    Friend WithEvents chbSelect As System.Windows.Forms.CheckBox
    Friend WithEvents butDrawSelectedZone As System.Windows.Forms.Button
    Friend WithEvents butSave As System.Windows.Forms.Button
End Class
