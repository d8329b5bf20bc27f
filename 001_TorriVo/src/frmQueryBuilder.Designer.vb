<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueryBuilder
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DorvanexStyle1 = New TorriVo.DORVANEXStyle(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboTables = New System.Windows.Forms.ComboBox()
        Me.lstFields = New System.Windows.Forms.CheckedListBox()
        Me.txtWhere = New System.Windows.Forms.TextBox()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.butRun = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.butLoad = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Table"
        '
        'cboTables
        '
        Me.cboTables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTables.Location = New System.Drawing.Point(60, 12)
        Me.cboTables.Name = "cboTables"
        Me.cboTables.Size = New System.Drawing.Size(190, 21)
        Me.cboTables.TabIndex = 0
        '
        'lstFields
        '
        Me.lstFields.CheckOnClick = True
        Me.lstFields.Location = New System.Drawing.Point(12, 42)
        Me.lstFields.Name = "lstFields"
        Me.lstFields.Size = New System.Drawing.Size(238, 244)
        Me.lstFields.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(262, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Where"
        '
        'txtWhere
        '
        Me.txtWhere.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWhere.Location = New System.Drawing.Point(310, 12)
        Me.txtWhere.Name = "txtWhere"
        Me.txtWhere.Size = New System.Drawing.Size(462, 20)
        Me.txtWhere.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(262, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "SQL"
        '
        'txtSQL
        '
        Me.txtSQL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSQL.Location = New System.Drawing.Point(310, 42)
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSQL.Size = New System.Drawing.Size(462, 212)
        Me.txtSQL.TabIndex = 3
        '
        'butRun
        '
        Me.butRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DorvanexStyle1.SetDescription(Me.butRun, "")
        Me.butRun.Location = New System.Drawing.Point(490, 262)
        Me.butRun.Name = "butRun"
        Me.butRun.Size = New System.Drawing.Size(66, 24)
        Me.butRun.TabIndex = 4
        Me.butRun.Text = "RUN"
        Me.butRun.UseVisualStyleBackColor = True
        '
        'butSave
        '
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DorvanexStyle1.SetDescription(Me.butSave, "")
        Me.butSave.Location = New System.Drawing.Point(562, 262)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(66, 24)
        Me.butSave.TabIndex = 5
        Me.butSave.Text = "SAVE"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'butLoad
        '
        Me.butLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DorvanexStyle1.SetDescription(Me.butLoad, "")
        Me.butLoad.Location = New System.Drawing.Point(634, 262)
        Me.butLoad.Name = "butLoad"
        Me.butLoad.Size = New System.Drawing.Size(66, 24)
        Me.butLoad.TabIndex = 6
        Me.butLoad.Text = "LOAD"
        Me.butLoad.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DorvanexStyle1.SetDescription(Me.butClose, "")
        Me.butClose.Location = New System.Drawing.Point(706, 262)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(66, 24)
        Me.butClose.TabIndex = 7
        Me.butClose.Text = "CLOSE"
        Me.butClose.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Location = New System.Drawing.Point(12, 296)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(760, 254)
        Me.DataGridView1.TabIndex = 8
        '
        'frmQueryBuilder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboTables)
        Me.Controls.Add(Me.lstFields)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtWhere)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.butRun)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.butLoad)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.DataGridView1)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Name = "frmQueryBuilder"
        Me.Text = "Query Builder"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DorvanexStyle1 As DORVANEXStyle
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboTables As System.Windows.Forms.ComboBox
    Friend WithEvents lstFields As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtWhere As System.Windows.Forms.TextBox
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents butRun As System.Windows.Forms.Button
    Friend WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents butLoad As System.Windows.Forms.Button
    Friend WithEvents butClose As System.Windows.Forms.Button
End Class
