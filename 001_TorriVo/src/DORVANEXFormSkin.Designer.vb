<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DORVANEXFormSkin
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza al método Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DORVANEXFormSkin))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelParent5 = New System.Windows.Forms.Panel()
        Me.pbParent7 = New System.Windows.Forms.PictureBox()
        Me.pbParent1 = New System.Windows.Forms.PictureBox()
        Me.lblParenTextTitle = New System.Windows.Forms.Label()
        Me.PanelParent7 = New System.Windows.Forms.Panel()
        Me.pbParentExit = New System.Windows.Forms.PictureBox()
        Me.pbParentMinimaze = New System.Windows.Forms.PictureBox()
        Me.pbParentMax1 = New System.Windows.Forms.PictureBox()
        Me.pbParent2 = New System.Windows.Forms.PictureBox()
        Me.PanelParent6 = New System.Windows.Forms.Panel()
        Me.PanelParent2 = New System.Windows.Forms.Panel()
        Me.PanelParent4 = New System.Windows.Forms.Panel()
        Me.PanelParent3 = New System.Windows.Forms.Panel()
        Me.pbParent4 = New System.Windows.Forms.PictureBox()
        Me.pbParent3 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        Me.PanelParent5.SuspendLayout()
        CType(Me.pbParent7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbParent1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelParent7.SuspendLayout()
        CType(Me.pbParentExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbParentMinimaze, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbParentMax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbParent2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelParent3.SuspendLayout()
        CType(Me.pbParent4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbParent3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PanelParent5)
        Me.Panel1.Controls.Add(Me.pbParent2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(452, 53)
        Me.Panel1.TabIndex = 0
        '
        'PanelParent5
        '
        Me.PanelParent5.BackgroundImage = CType(resources.GetObject("PanelParent5.BackgroundImage"), System.Drawing.Image)
        Me.PanelParent5.Controls.Add(Me.pbParent7)
        Me.PanelParent5.Controls.Add(Me.pbParent1)
        Me.PanelParent5.Controls.Add(Me.lblParenTextTitle)
        Me.PanelParent5.Controls.Add(Me.PanelParent7)
        Me.PanelParent5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelParent5.Location = New System.Drawing.Point(0, 0)
        Me.PanelParent5.Name = "PanelParent5"
        Me.PanelParent5.Size = New System.Drawing.Size(437, 53)
        Me.PanelParent5.TabIndex = 2
        '
        'pbParent7
        '
        Me.pbParent7.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.pbParent7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbParent7.Image = CType(resources.GetObject("pbParent7.Image"), System.Drawing.Image)
        Me.pbParent7.Location = New System.Drawing.Point(4, 5)
        Me.pbParent7.Name = "pbParent7"
        Me.pbParent7.Size = New System.Drawing.Size(36, 34)
        Me.pbParent7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbParent7.TabIndex = 0
        Me.pbParent7.TabStop = False
        '
        'pbParent1
        '
        Me.pbParent1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbParent1.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbParent1.Image = CType(resources.GetObject("pbParent1.Image"), System.Drawing.Image)
        Me.pbParent1.Location = New System.Drawing.Point(0, 0)
        Me.pbParent1.Name = "pbParent1"
        Me.pbParent1.Size = New System.Drawing.Size(56, 53)
        Me.pbParent1.TabIndex = 1
        Me.pbParent1.TabStop = False
        '
        'lblParenTextTitle
        '
        Me.lblParenTextTitle.AutoSize = True
        Me.lblParenTextTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblParenTextTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParenTextTitle.ForeColor = System.Drawing.Color.White
        Me.lblParenTextTitle.Location = New System.Drawing.Point(62, 11)
        Me.lblParenTextTitle.Name = "lblParenTextTitle"
        Me.lblParenTextTitle.Size = New System.Drawing.Size(0, 15)
        Me.lblParenTextTitle.TabIndex = 0
        '
        'PanelParent7
        '
        Me.PanelParent7.BackColor = System.Drawing.Color.Transparent
        Me.PanelParent7.Controls.Add(Me.pbParentExit)
        Me.PanelParent7.Controls.Add(Me.pbParentMinimaze)
        Me.PanelParent7.Controls.Add(Me.pbParentMax1)
        Me.PanelParent7.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelParent7.Location = New System.Drawing.Point(362, 0)
        Me.PanelParent7.Name = "PanelParent7"
        Me.PanelParent7.Size = New System.Drawing.Size(75, 53)
        Me.PanelParent7.TabIndex = 0
        '
        'pbParentExit
        '
        Me.pbParentExit.Image = CType(resources.GetObject("pbParentExit.Image"), System.Drawing.Image)
        Me.pbParentExit.Location = New System.Drawing.Point(49, 11)
        Me.pbParentExit.Name = "pbParentExit"
        Me.pbParentExit.Size = New System.Drawing.Size(18, 18)
        Me.pbParentExit.TabIndex = 3
        Me.pbParentExit.TabStop = False
        '
        'pbParentMinimaze
        '
        Me.pbParentMinimaze.Image = CType(resources.GetObject("pbParentMinimaze.Image"), System.Drawing.Image)
        Me.pbParentMinimaze.Location = New System.Drawing.Point(7, 11)
        Me.pbParentMinimaze.Name = "pbParentMinimaze"
        Me.pbParentMinimaze.Size = New System.Drawing.Size(18, 18)
        Me.pbParentMinimaze.TabIndex = 1
        Me.pbParentMinimaze.TabStop = False
        '
        'pbParentMax1
        '
        Me.pbParentMax1.Image = CType(resources.GetObject("pbParentMax1.Image"), System.Drawing.Image)
        Me.pbParentMax1.Location = New System.Drawing.Point(29, 11)
        Me.pbParentMax1.Name = "pbParentMax1"
        Me.pbParentMax1.Size = New System.Drawing.Size(18, 18)
        Me.pbParentMax1.TabIndex = 0
        Me.pbParentMax1.TabStop = False
        '
        'pbParent2
        '
        Me.pbParent2.Dock = System.Windows.Forms.DockStyle.Right
        Me.pbParent2.Image = CType(resources.GetObject("pbParent2.Image"), System.Drawing.Image)
        Me.pbParent2.Location = New System.Drawing.Point(437, 0)
        Me.pbParent2.Name = "pbParent2"
        Me.pbParent2.Size = New System.Drawing.Size(15, 53)
        Me.pbParent2.TabIndex = 1
        Me.pbParent2.TabStop = False
        '
        'PanelParent6
        '
        Me.PanelParent6.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.PanelParent6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelParent6.Location = New System.Drawing.Point(23, 53)
        Me.PanelParent6.Name = "PanelParent6"
        Me.PanelParent6.Size = New System.Drawing.Size(414, 293)
        Me.PanelParent6.TabIndex = 5
        '
        'PanelParent2
        '
        Me.PanelParent2.BackColor = System.Drawing.Color.Transparent
        Me.PanelParent2.BackgroundImage = CType(resources.GetObject("PanelParent2.BackgroundImage"), System.Drawing.Image)
        Me.PanelParent2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelParent2.Location = New System.Drawing.Point(0, 53)
        Me.PanelParent2.Name = "PanelParent2"
        Me.PanelParent2.Size = New System.Drawing.Size(23, 293)
        Me.PanelParent2.TabIndex = 4
        '
        'PanelParent4
        '
        Me.PanelParent4.BackgroundImage = CType(resources.GetObject("PanelParent4.BackgroundImage"), System.Drawing.Image)
        Me.PanelParent4.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelParent4.Location = New System.Drawing.Point(437, 53)
        Me.PanelParent4.Name = "PanelParent4"
        Me.PanelParent4.Size = New System.Drawing.Size(15, 293)
        Me.PanelParent4.TabIndex = 3
        '
        'PanelParent3
        '
        Me.PanelParent3.BackgroundImage = CType(resources.GetObject("PanelParent3.BackgroundImage"), System.Drawing.Image)
        Me.PanelParent3.Controls.Add(Me.pbParent4)
        Me.PanelParent3.Controls.Add(Me.pbParent3)
        Me.PanelParent3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelParent3.Location = New System.Drawing.Point(0, 346)
        Me.PanelParent3.Name = "PanelParent3"
        Me.PanelParent3.Size = New System.Drawing.Size(452, 14)
        Me.PanelParent3.TabIndex = 2
        '
        'pbParent4
        '
        Me.pbParent4.Dock = System.Windows.Forms.DockStyle.Right
        Me.pbParent4.Image = CType(resources.GetObject("pbParent4.Image"), System.Drawing.Image)
        Me.pbParent4.Location = New System.Drawing.Point(437, 0)
        Me.pbParent4.Name = "pbParent4"
        Me.pbParent4.Size = New System.Drawing.Size(15, 14)
        Me.pbParent4.TabIndex = 1
        Me.pbParent4.TabStop = False
        '
        'pbParent3
        '
        Me.pbParent3.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbParent3.Image = CType(resources.GetObject("pbParent3.Image"), System.Drawing.Image)
        Me.pbParent3.Location = New System.Drawing.Point(0, 0)
        Me.pbParent3.Name = "pbParent3"
        Me.pbParent3.Size = New System.Drawing.Size(22, 14)
        Me.pbParent3.TabIndex = 0
        Me.pbParent3.TabStop = False
        '
        'DORVANEXFormSkin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.Controls.Add(Me.PanelParent6)
        Me.Controls.Add(Me.PanelParent2)
        Me.Controls.Add(Me.PanelParent4)
        Me.Controls.Add(Me.PanelParent3)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.Name = "DORVANEXFormSkin"
        Me.Size = New System.Drawing.Size(452, 360)
        Me.Panel1.ResumeLayout(False)
        Me.PanelParent5.ResumeLayout(False)
        Me.PanelParent5.PerformLayout()
        CType(Me.pbParent7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbParent1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelParent7.ResumeLayout(False)
        CType(Me.pbParentExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbParentMinimaze, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbParentMax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbParent2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelParent3.ResumeLayout(False)
        CType(Me.pbParent4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbParent3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelParent3 As System.Windows.Forms.Panel
    Friend WithEvents PanelParent4 As System.Windows.Forms.Panel
    Friend WithEvents PanelParent2 As System.Windows.Forms.Panel
    Friend WithEvents PanelParent5 As System.Windows.Forms.Panel
    Friend WithEvents pbParent2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbParent4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbParent3 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelParent6 As System.Windows.Forms.Panel
    Friend WithEvents PanelParent7 As System.Windows.Forms.Panel
    Friend WithEvents pbParentMinimaze As System.Windows.Forms.PictureBox
    Friend WithEvents pbParentMax1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbParentExit As System.Windows.Forms.PictureBox
    Friend WithEvents lblParenTextTitle As System.Windows.Forms.Label
    Friend WithEvents pbParent7 As System.Windows.Forms.PictureBox
    Friend WithEvents pbParent1 As System.Windows.Forms.PictureBox

End Class
