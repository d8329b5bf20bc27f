<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Entor_Gen
    Inherits TorriVo.frmParent

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Entornos = New System.Windows.Forms.ComboBox()
        Me.Producto = New System.Windows.Forms.ComboBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DorvanexStyle1 = New TorriVo.DORVANEXStyle(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.DorvanexStyle1.SetDescription(Me.Button1, "")
        Me.Button1.Image = My.Resources.Resources.Refresh22
        Me.Button1.Location = New System.Drawing.Point(322, 35)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(37, 38)
        Me.Button1.TabIndex = 24
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Entornos
        '
        Me.Entornos.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.Entornos, "CombotBoxType1")
        Me.Entornos.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Entornos.FormattingEnabled = True
        Me.Entornos.Location = New System.Drawing.Point(195, 43)
        Me.Entornos.Name = "Entornos"
        Me.Entornos.Size = New System.Drawing.Size(112, 24)
        Me.Entornos.TabIndex = 23
        '
        'Producto
        '
        Me.Producto.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.Producto, "CombotBoxType1")
        Me.Producto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Producto.FormattingEnabled = True
        Me.Producto.Location = New System.Drawing.Point(66, 42)
        Me.Producto.Name = "Producto"
        Me.Producto.Size = New System.Drawing.Size(112, 24)
        Me.Producto.TabIndex = 22
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DorvanexStyle1.SetDescription(Me.DataGridView1, "DataGridViewType1")
        Me.DataGridView1.Location = New System.Drawing.Point(15, 73)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1118, 369)
        Me.DataGridView1.TabIndex = 25
        '
        'DorvanexStyle1
        '
        Me.DorvanexStyle1.SetDescription(Me.DorvanexStyle1, "")
        '
        'Entor_Gen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1142, 454)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Entornos)
        Me.Controls.Add(Me.Producto)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "Entor_Gen"
        Me.Tag = "sizable"
        Me.Text = "Entor_Gen1"
        Me.Controls.SetChildIndex(Me.Producto, 0)
        Me.Controls.SetChildIndex(Me.Entornos, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Entornos As System.Windows.Forms.ComboBox
    Friend WithEvents Producto As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DorvanexStyle1 As TorriVo.DORVANEXStyle
End Class
