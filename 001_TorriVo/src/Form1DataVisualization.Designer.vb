<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1DataVisualization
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
        Me.cboProducts = New TorriVo.ComboDORVANEX()
        Me.cboBrand = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'cboProducts
        '
        Me.cboProducts.FormattingEnabled = True
        Me.cboProducts.Location = New System.Drawing.Point(151, 3)
        Me.cboProducts.LookUp = ""
        Me.cboProducts.Name = "cboProducts"
        Me.cboProducts.Size = New System.Drawing.Size(88, 21)
        Me.cboProducts.TabIndex = 1
        '
        'cboBrand
        '
        Me.cboBrand.FormattingEnabled = True
        Me.cboBrand.Location = New System.Drawing.Point(12, 3)
        Me.cboBrand.Name = "cboBrand"
        Me.cboBrand.Size = New System.Drawing.Size(130, 21)
        Me.cboBrand.TabIndex = 2
        '
        'Form1DataVisualization
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(675, 401)
        Me.Controls.Add(Me.cboBrand)
        Me.Controls.Add(Me.cboProducts)
        Me.Name = "Form1DataVisualization"
        Me.Text = "Form1DataVisualization"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboProducts As TorriVo.ComboDORVANEX
    Friend WithEvents cboBrand As System.Windows.Forms.ComboBox
End Class
