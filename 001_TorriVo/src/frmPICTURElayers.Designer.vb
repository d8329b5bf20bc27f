<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPICTURElayers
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
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.butDown = New System.Windows.Forms.Button()
        Me.butUp = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butRemoveAll = New System.Windows.Forms.Button()
        Me.butAddAll = New System.Windows.Forms.Button()
        Me.butRemoveOne = New System.Windows.Forms.Button()
        Me.butAddOne = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(152, 415)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 51
        Me.Button3.Text = "Clear"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(313, 415)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 50
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(232, 415)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 49
        Me.Button1.Text = "Load"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'butDown
        '
        Me.butDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butDown.ForeColor = System.Drawing.Color.Black
        Me.butDown.Location = New System.Drawing.Point(499, 81)
        Me.butDown.Name = "butDown"
        Me.butDown.Size = New System.Drawing.Size(28, 27)
        Me.butDown.TabIndex = 48
        Me.butDown.Text = "↓"
        Me.butDown.UseVisualStyleBackColor = True
        '
        'butUp
        '
        Me.butUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butUp.ForeColor = System.Drawing.Color.Black
        Me.butUp.Location = New System.Drawing.Point(499, 45)
        Me.butUp.Name = "butUp"
        Me.butUp.Size = New System.Drawing.Size(28, 27)
        Me.butUp.TabIndex = 47
        Me.butUp.Text = "↑"
        Me.butUp.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Available"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(266, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Selected"
        '
        'butRemoveAll
        '
        Me.butRemoveAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRemoveAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butRemoveAll.ForeColor = System.Drawing.Color.Black
        Me.butRemoveAll.Location = New System.Drawing.Point(225, 233)
        Me.butRemoveAll.Name = "butRemoveAll"
        Me.butRemoveAll.Size = New System.Drawing.Size(35, 27)
        Me.butRemoveAll.TabIndex = 44
        Me.butRemoveAll.Text = "<<"
        Me.butRemoveAll.UseVisualStyleBackColor = True
        '
        'butAddAll
        '
        Me.butAddAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAddAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butAddAll.ForeColor = System.Drawing.Color.Black
        Me.butAddAll.Location = New System.Drawing.Point(224, 195)
        Me.butAddAll.Name = "butAddAll"
        Me.butAddAll.Size = New System.Drawing.Size(35, 27)
        Me.butAddAll.TabIndex = 43
        Me.butAddAll.Text = ">>"
        Me.butAddAll.UseVisualStyleBackColor = True
        '
        'butRemoveOne
        '
        Me.butRemoveOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRemoveOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butRemoveOne.ForeColor = System.Drawing.Color.Black
        Me.butRemoveOne.Location = New System.Drawing.Point(225, 155)
        Me.butRemoveOne.Name = "butRemoveOne"
        Me.butRemoveOne.Size = New System.Drawing.Size(35, 27)
        Me.butRemoveOne.TabIndex = 42
        Me.butRemoveOne.Text = "<"
        Me.butRemoveOne.UseVisualStyleBackColor = True
        '
        'butAddOne
        '
        Me.butAddOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAddOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.butAddOne.ForeColor = System.Drawing.Color.Black
        Me.butAddOne.Location = New System.Drawing.Point(226, 116)
        Me.butAddOne.Name = "butAddOne"
        Me.butAddOne.Size = New System.Drawing.Size(34, 27)
        Me.butAddOne.TabIndex = 41
        Me.butAddOne.Text = ">"
        Me.butAddOne.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox2.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(265, 36)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(232, 368)
        Me.ListBox2.TabIndex = 40
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(11, 36)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(211, 368)
        Me.ListBox1.TabIndex = 39
        '
        'frmPICTURElayers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 453)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.butDown)
        Me.Controls.Add(Me.butUp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butRemoveAll)
        Me.Controls.Add(Me.butAddAll)
        Me.Controls.Add(Me.butRemoveOne)
        Me.Controls.Add(Me.butAddOne)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "frmPICTURElayers"
        Me.Text = "Picture Layers"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents butDown As System.Windows.Forms.Button
    Friend WithEvents butUp As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butRemoveAll As System.Windows.Forms.Button
    Friend WithEvents butAddAll As System.Windows.Forms.Button
    Friend WithEvents butRemoveOne As System.Windows.Forms.Button
    Friend WithEvents butAddOne As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
End Class
