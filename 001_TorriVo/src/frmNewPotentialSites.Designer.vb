<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewPotentialSites
    Inherits TorriVo.frmParent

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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cboSubfolder = New System.Windows.Forms.ComboBox()
        Me.cboFolder = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.chbShowAll = New System.Windows.Forms.CheckBox()
        Me.BcgStyle1 = New BCGStyle(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BcgStyle1.SetDescription(Me.DataGridView1, "DataGridViewType1")
        Me.DataGridView1.Location = New System.Drawing.Point(12, 104)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1815, 342)
        Me.DataGridView1.TabIndex = 0
        Me.DataGridView1.Tag = "sizable"
        '
        'Button1
        '
        Me.BcgStyle1.SetDescription(Me.Button1, "ButtonType1")
        Me.Button1.Location = New System.Drawing.Point(887, 58)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(101, 31)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Create new site"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cboSubfolder
        '
        Me.cboSubfolder.BackColor = System.Drawing.Color.White
        Me.BcgStyle1.SetDescription(Me.cboSubfolder, "CombotBoxType1")
        Me.cboSubfolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboSubfolder.FormattingEnabled = True
        Me.cboSubfolder.Location = New System.Drawing.Point(355, 65)
        Me.cboSubfolder.Name = "cboSubfolder"
        Me.cboSubfolder.Size = New System.Drawing.Size(213, 24)
        Me.cboSubfolder.TabIndex = 16
        '
        'cboFolder
        '
        Me.cboFolder.BackColor = System.Drawing.Color.White
        Me.BcgStyle1.SetDescription(Me.cboFolder, "CombotBoxType1")
        Me.cboFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboFolder.FormattingEnabled = True
        Me.cboFolder.Location = New System.Drawing.Point(64, 67)
        Me.cboFolder.Name = "cboFolder"
        Me.cboFolder.Size = New System.Drawing.Size(213, 24)
        Me.cboFolder.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.BcgStyle1.SetDescription(Me.Label3, "")
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(298, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Subfolder"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.BcgStyle1.SetDescription(Me.Label2, "")
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(22, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Folder"
        '
        'txtName
        '
        Me.BcgStyle1.SetDescription(Me.txtName, "TextBoxType1")
        Me.txtName.Location = New System.Drawing.Point(679, 66)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(192, 20)
        Me.txtName.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.BcgStyle1.SetDescription(Me.Label1, "")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(605, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Tactic Name"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.BcgStyle1.SetDescription(Me.RadioButton3, "RadioButtonType1")
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.RadioButton3.ForeColor = System.Drawing.Color.Black
        Me.RadioButton3.Location = New System.Drawing.Point(190, 43)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(121, 17)
        Me.RadioButton3.TabIndex = 24
        Me.RadioButton3.Text = "New MultipleTactics"
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.RadioButton1.Checked = True
        Me.BcgStyle1.SetDescription(Me.RadioButton1, "RadioButtonType1")
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Location = New System.Drawing.Point(64, 43)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(103, 17)
        Me.RadioButton1.TabIndex = 23
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "New One Tactic"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'chbShowAll
        '
        Me.chbShowAll.AutoSize = True
        Me.BcgStyle1.SetDescription(Me.chbShowAll, "")
        Me.chbShowAll.Location = New System.Drawing.Point(336, 42)
        Me.chbShowAll.Name = "chbShowAll"
        Me.chbShowAll.Size = New System.Drawing.Size(67, 17)
        Me.chbShowAll.TabIndex = 25
        Me.chbShowAll.Text = "Show All"
        Me.chbShowAll.UseVisualStyleBackColor = True
        '
        'BcgStyle1
        '
        Me.BcgStyle1.SetDescription(Me.BcgStyle1, "")
        '
        'frmNewPotentialSites
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1834, 458)
        Me.Controls.Add(Me.chbShowAll)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.cboSubfolder)
        Me.Controls.Add(Me.cboFolder)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGridView1)
        Me.BcgStyle1.SetDescription(Me, "")
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmNewPotentialSites"
        Me.Tag = "sizable"
        Me.Text = "New Potential Sites"
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.cboFolder, 0)
        Me.Controls.SetChildIndex(Me.cboSubfolder, 0)
        Me.Controls.SetChildIndex(Me.txtName, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.RadioButton1, 0)
        Me.Controls.SetChildIndex(Me.RadioButton3, 0)
        Me.Controls.SetChildIndex(Me.chbShowAll, 0)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cboSubfolder As System.Windows.Forms.ComboBox
    Friend WithEvents cboFolder As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents chbShowAll As System.Windows.Forms.CheckBox
    Friend WithEvents BcgStyle1 As TorriVo.BCGStyle
End Class
