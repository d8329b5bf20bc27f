<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGraphTacticResults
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'zg1
        '
        Me.zg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.zg1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DorvanexStyle1.SetDescription(Me.zg1, "")
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(12, 54)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0.0R
        Me.zg1.ScrollMaxX = 0.0R
        Me.zg1.ScrollMaxY = 0.0R
        Me.zg1.ScrollMaxY2 = 0.0R
        Me.zg1.ScrollMinX = 0.0R
        Me.zg1.ScrollMinY = 0.0R
        Me.zg1.ScrollMinY2 = 0.0R
        Me.zg1.Size = New System.Drawing.Size(686, 298)
        Me.zg1.TabIndex = 16
        Me.DorvanexStyle1.SetDescription(Me.DorvanexStyle1, "")
        Me.DorvanexStyle1.SetDescription(Me.Timer1, "")
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'frmGraphTacticResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 364)
        Me.Controls.Add(Me.zg1)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmGraphTacticResults"
        Me.Tag = "sizable"
        Me.Text = "Graphic Tactic Results"
        Me.Controls.SetChildIndex(Me.zg1, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents DorvanexStyle1 As TorriVo.DORVANEXStyle
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
