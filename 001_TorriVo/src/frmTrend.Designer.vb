<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrend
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
        Me.DorvanexStyle1 = New TorriVo.DORVANEXStyle(Me.components)
        Me.SuspendLayout()
        '
        'zg1
        '
        Me.zg1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DorvanexStyle1.SetDescription(Me.zg1, "")
        Me.zg1.Location = New System.Drawing.Point(0, 0)
        Me.zg1.Name = "zg1"
        Me.zg1.ScrollGrace = 0.0R
        Me.zg1.ScrollMaxX = 0.0R
        Me.zg1.ScrollMaxY = 0.0R
        Me.zg1.ScrollMaxY2 = 0.0R
        Me.zg1.ScrollMinX = 0.0R
        Me.zg1.ScrollMinY = 0.0R
        Me.zg1.ScrollMinY2 = 0.0R
        Me.zg1.Size = New System.Drawing.Size(884, 561)
        Me.zg1.TabIndex = 0
        '
        'frmTrend
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 561)
        Me.Controls.Add(Me.zg1)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Name = "frmTrend"
        Me.Tag = "sizable"
        Me.Text = "Trend"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents DorvanexStyle1 As TorriVo.DORVANEXStyle
End Class
