<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FAC_MERCH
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
        Me.Producto = New System.Windows.Forms.ComboBox()
        Me.Variables = New System.Windows.Forms.ComboBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DorvanexStyle1 = New TorriVo.DORVANEXStyle(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Producto
        '
        Me.Producto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Producto.FormattingEnabled = True
        Me.Producto.Location = New System.Drawing.Point(12, 12)
        Me.Producto.Name = "Producto"
        Me.Producto.Size = New System.Drawing.Size(150, 21)
        Me.Producto.TabIndex = 0
        '
        'Variables
        '
        Me.Variables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Variables.FormattingEnabled = True
        Me.Variables.Location = New System.Drawing.Point(175, 12)
        Me.Variables.Name = "Variables"
        Me.Variables.Size = New System.Drawing.Size(150, 21)
        Me.Variables.TabIndex = 1
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DorvanexStyle1.SetDescription(Me.DataGridView1, "DataGridViewType1")
        Me.DataGridView1.Location = New System.Drawing.Point(12, 45)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(860, 404)
        Me.DataGridView1.TabIndex = 2
        '
        'Frm_FAC_MERCH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 461)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Variables)
        Me.Controls.Add(Me.Producto)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Name = "Frm_FAC_MERCH"
        Me.Tag = "sizable"
        Me.Text = "Variable Detail By Brand"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Producto As System.Windows.Forms.ComboBox
    Friend WithEvents Variables As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DorvanexStyle1 As TorriVo.DORVANEXStyle
End Class
