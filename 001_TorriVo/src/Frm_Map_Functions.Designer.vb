<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Map_Functions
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
        Me.butFullView = New System.Windows.Forms.Button()
        Me.butPrevView = New System.Windows.Forms.Button()
        Me.butClipboard = New System.Windows.Forms.Button()
        Me.butSaveImage = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'butFullView
        '
        Me.butFullView.Location = New System.Drawing.Point(8, 8)
        Me.butFullView.Name = "butFullView"
        Me.butFullView.Size = New System.Drawing.Size(124, 23)
        Me.butFullView.TabIndex = 0
        Me.butFullView.Text = "Full Market View"
        Me.butFullView.UseVisualStyleBackColor = True
        '
        'butPrevView
        '
        Me.butPrevView.Location = New System.Drawing.Point(8, 37)
        Me.butPrevView.Name = "butPrevView"
        Me.butPrevView.Size = New System.Drawing.Size(124, 23)
        Me.butPrevView.TabIndex = 1
        Me.butPrevView.Text = "Previous View"
        Me.butPrevView.UseVisualStyleBackColor = True
        '
        'butClipboard
        '
        Me.butClipboard.Location = New System.Drawing.Point(8, 66)
        Me.butClipboard.Name = "butClipboard"
        Me.butClipboard.Size = New System.Drawing.Size(124, 23)
        Me.butClipboard.TabIndex = 2
        Me.butClipboard.Text = "Copy to Clipboard"
        Me.butClipboard.UseVisualStyleBackColor = True
        '
        'butSaveImage
        '
        Me.butSaveImage.Location = New System.Drawing.Point(8, 95)
        Me.butSaveImage.Name = "butSaveImage"
        Me.butSaveImage.Size = New System.Drawing.Size(124, 23)
        Me.butSaveImage.TabIndex = 3
        Me.butSaveImage.Text = "Save as Image"
        Me.butSaveImage.UseVisualStyleBackColor = True
        '
        'Frm_Map_Functions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(140, 126)
        Me.Controls.Add(Me.butSaveImage)
        Me.Controls.Add(Me.butClipboard)
        Me.Controls.Add(Me.butPrevView)
        Me.Controls.Add(Me.butFullView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_Map_Functions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Map Functions"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butFullView As System.Windows.Forms.Button
    Friend WithEvents butPrevView As System.Windows.Forms.Button
    Friend WithEvents butClipboard As System.Windows.Forms.Button
    Friend WithEvents butSaveImage As System.Windows.Forms.Button
End Class
