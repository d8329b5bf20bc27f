Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmViewTactic
    Inherits frmParent

    ''' <summary>
    ''' Copies a pixel rectangle from the source device context to the destination one; dwRop picks
    ''' the raster operation, and SRCCOPY gives a straight copy.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Long

    ''' <summary>
    ''' Image.GetThumbnailImage needs an abort delegate as an argument, so one is built here with
    ''' the form.
    ''' </summary>
    Dim CallBack As New Image.GetThumbnailImageAbort(AddressOf MycallBack)
    ''' <summary>
    ''' Starts as Nothing, so code that reads it must assign a bitmap first.
    ''' </summary>
    Dim formImage As Bitmap
    ''' <summary>
    ''' Field initializers run before the body of New, so this 16 by 16 bitmap exists before
    ''' InitializeComponent builds the controls.
    ''' </summary>
    Dim myBmp As New Bitmap(16, 16)
    Dim default_color As Color = Color.WhiteSmoke
    Dim loadTacticID As Integer = 0
    ''' <summary>
    ''' Declared as Int32 so it can be passed straight to the Integer dwRop parameter of BitBlt.
    ''' </summary>
    Const SRCCOPY As Int32 = &HCC0020 ' (DWORD) dest = source
    Dim flagAnimation As Boolean = True

    ''' <summary>
    ''' Controls exist only after this call, so any code that touches them must follow it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose. They can be Nothing if
            ' InitializeComponent never ran.
            If disposing AndAlso components IsNot Nothing Then
                ' ToolTip1 and Timer1 are built with this container, so disposing it also stops
                ' and releases the timer.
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewTactic))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.cboTactic = New System.Windows.Forms.ComboBox()
        Me.cboProduct = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbNEB = New System.Windows.Forms.RadioButton()
        Me.rbShares = New System.Windows.Forms.RadioButton()
        Me.rbVols_Vars = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.US_DOLLAR = New System.Windows.Forms.CheckBox()
        Me.Daily_Vol = New System.Windows.Forms.CheckBox()
        Me.ShowLogo = New System.Windows.Forms.CheckBox()
        Me.chbSelect = New System.Windows.Forms.CheckBox()
        Me.butDrawSelectedZone = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.DorvanexStyle1 = New TorriVo.DORVANEXStyle(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.chbAllNEB = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DorvanexStyle1.SetDescription(Me.DataGridView1, "DataGridViewType1")
        Me.DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DataGridView1.Location = New System.Drawing.Point(12, 85)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1288, 222)
        Me.DataGridView1.TabIndex = 0
        '
        'cboTactic
        '
        Me.cboTactic.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.cboTactic, "CombotBoxType1")
        Me.cboTactic.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboTactic.FormattingEnabled = True
        Me.cboTactic.Location = New System.Drawing.Point(304, 52)
        Me.cboTactic.Name = "cboTactic"
        Me.cboTactic.Size = New System.Drawing.Size(319, 24)
        Me.cboTactic.TabIndex = 1
        '
        'cboProduct
        '
        Me.cboProduct.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.cboProduct, "CombotBoxType1")
        Me.cboProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboProduct.FormattingEnabled = True
        Me.cboProduct.Location = New System.Drawing.Point(103, 51)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(147, 24)
        Me.cboProduct.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label1, "LabelType1")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(50, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Product"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label2, "LabelType1")
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(256, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Tactic"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.rbNEB)
        Me.GroupBox1.Controls.Add(Me.rbShares)
        Me.GroupBox1.Controls.Add(Me.rbVols_Vars)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox1, "")
        Me.GroupBox1.Location = New System.Drawing.Point(801, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(176, 37)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'rbNEB
        '
        Me.rbNEB.AutoSize = True
        Me.rbNEB.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.rbNEB, "RadioButtonType1")
        Me.rbNEB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.rbNEB.ForeColor = System.Drawing.Color.Black
        Me.rbNEB.Location = New System.Drawing.Point(127, 13)
        Me.rbNEB.Name = "rbNEB"
        Me.rbNEB.Size = New System.Drawing.Size(47, 17)
        Me.rbNEB.TabIndex = 2
        Me.rbNEB.Text = "NEB"
        Me.rbNEB.UseVisualStyleBackColor = False
        '
        'rbShares
        '
        Me.rbShares.AutoSize = True
        Me.rbShares.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.rbShares, "RadioButtonType1")
        Me.rbShares.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.rbShares.ForeColor = System.Drawing.Color.Black
        Me.rbShares.Location = New System.Drawing.Point(64, 13)
        Me.rbShares.Name = "rbShares"
        Me.rbShares.Size = New System.Drawing.Size(58, 17)
        Me.rbShares.TabIndex = 1
        Me.rbShares.Text = "Shares"
        Me.rbShares.UseVisualStyleBackColor = False
        '
        'rbVols_Vars
        '
        Me.rbVols_Vars.AutoSize = True
        Me.rbVols_Vars.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.rbVols_Vars.Checked = True
        Me.DorvanexStyle1.SetDescription(Me.rbVols_Vars, "RadioButtonType1")
        Me.rbVols_Vars.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.rbVols_Vars.ForeColor = System.Drawing.Color.Black
        Me.rbVols_Vars.Location = New System.Drawing.Point(2, 12)
        Me.rbVols_Vars.Name = "rbVols_Vars"
        Me.rbVols_Vars.Size = New System.Drawing.Size(62, 17)
        Me.rbVols_Vars.TabIndex = 0
        Me.rbVols_Vars.TabStop = True
        Me.rbVols_Vars.Text = "Vol & Var"
        Me.rbVols_Vars.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolTip1, "")
        '
        'US_DOLLAR
        '
        Me.US_DOLLAR.AutoSize = True
        Me.US_DOLLAR.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.US_DOLLAR.Checked = True
        Me.US_DOLLAR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DorvanexStyle1.SetDescription(Me.US_DOLLAR, "")
        Me.US_DOLLAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.US_DOLLAR.ForeColor = System.Drawing.Color.Black
        Me.US_DOLLAR.Location = New System.Drawing.Point(1189, 42)
        Me.US_DOLLAR.Name = "US_DOLLAR"
        Me.US_DOLLAR.Size = New System.Drawing.Size(47, 17)
        Me.US_DOLLAR.TabIndex = 13
        Me.US_DOLLAR.Text = "US$"
        Me.US_DOLLAR.UseVisualStyleBackColor = False
        Me.US_DOLLAR.Visible = False
        '
        'Daily_Vol
        '
        Me.Daily_Vol.AutoSize = True
        Me.Daily_Vol.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Daily_Vol, "")
        Me.Daily_Vol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Daily_Vol.ForeColor = System.Drawing.Color.Black
        Me.Daily_Vol.Location = New System.Drawing.Point(1189, 62)
        Me.Daily_Vol.Name = "Daily_Vol"
        Me.Daily_Vol.Size = New System.Drawing.Size(49, 17)
        Me.Daily_Vol.TabIndex = 14
        Me.Daily_Vol.Text = "Daily"
        Me.Daily_Vol.UseVisualStyleBackColor = False
        Me.Daily_Vol.Visible = False
        '
        'ShowLogo
        '
        Me.ShowLogo.AutoSize = True
        Me.ShowLogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.ShowLogo.Checked = True
        Me.ShowLogo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DorvanexStyle1.SetDescription(Me.ShowLogo, "")
        Me.ShowLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ShowLogo.ForeColor = System.Drawing.Color.Black
        Me.ShowLogo.Location = New System.Drawing.Point(980, 61)
        Me.ShowLogo.Name = "ShowLogo"
        Me.ShowLogo.Size = New System.Drawing.Size(80, 17)
        Me.ShowLogo.TabIndex = 16
        Me.ShowLogo.Text = "Show Logo"
        Me.ShowLogo.UseVisualStyleBackColor = False
        '
        'chbSelect
        '
        Me.chbSelect.AutoSize = True
        Me.chbSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.chbSelect, "")
        Me.chbSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbSelect.ForeColor = System.Drawing.Color.Black
        Me.chbSelect.Location = New System.Drawing.Point(1061, 53)
        Me.chbSelect.Name = "chbSelect"
        Me.chbSelect.Size = New System.Drawing.Size(56, 17)
        Me.chbSelect.TabIndex = 17
        Me.chbSelect.Text = "Select"
        Me.chbSelect.UseVisualStyleBackColor = False
        '
        'butDrawSelectedZone
        '
        Me.butDrawSelectedZone.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.butDrawSelectedZone, "")
        Me.butDrawSelectedZone.Image = CType(resources.GetObject("butDrawSelectedZone.Image"), System.Drawing.Image)
        Me.butDrawSelectedZone.Location = New System.Drawing.Point(1117, 43)
        Me.butDrawSelectedZone.Name = "butDrawSelectedZone"
        Me.butDrawSelectedZone.Size = New System.Drawing.Size(32, 31)
        Me.butDrawSelectedZone.TabIndex = 18
        Me.butDrawSelectedZone.UseVisualStyleBackColor = False
        Me.butDrawSelectedZone.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Button3, "")
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(715, 42)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(34, 37)
        Me.Button3.TabIndex = 15
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Button2, "")
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(675, 41)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(34, 37)
        Me.Button2.TabIndex = 11
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DorvanexStyle1.SetDescription(Me.Button1, "")
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(629, 41)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 37)
        Me.Button1.TabIndex = 5
        Me.Button1.UseVisualStyleBackColor = False
        '
        'butSave
        '
        Me.butSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.butSave, "")
        Me.butSave.Image = CType(resources.GetObject("butSave.Image"), System.Drawing.Image)
        Me.butSave.Location = New System.Drawing.Point(1151, 43)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(32, 31)
        Me.butSave.TabIndex = 19
        Me.butSave.UseVisualStyleBackColor = False
        Me.butSave.Visible = False
        '
        'DorvanexStyle1
        '
        Me.DorvanexStyle1.SetDescription(Me.DorvanexStyle1, "")
        '
        'Timer1
        '
        Me.DorvanexStyle1.SetDescription(Me.Timer1, "")
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'chbAllNEB
        '
        Me.chbAllNEB.AutoSize = True
        Me.chbAllNEB.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.chbAllNEB.Checked = True
        Me.chbAllNEB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DorvanexStyle1.SetDescription(Me.chbAllNEB, "")
        Me.chbAllNEB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbAllNEB.ForeColor = System.Drawing.Color.Black
        Me.chbAllNEB.Location = New System.Drawing.Point(980, 44)
        Me.chbAllNEB.Name = "chbAllNEB"
        Me.chbAllNEB.Size = New System.Drawing.Size(62, 17)
        Me.chbAllNEB.TabIndex = 20
        Me.chbAllNEB.Text = "All NEB"
        Me.chbAllNEB.UseVisualStyleBackColor = False
        Me.chbAllNEB.Visible = False
        '
        'Button4
        '
        Me.DorvanexStyle1.SetDescription(Me.Button4, "")
        Me.Button4.Location = New System.Drawing.Point(755, 44)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(37, 35)
        Me.Button4.TabIndex = 21
        Me.Button4.Text = "Font"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'FontDialog1
        '
        Me.DorvanexStyle1.SetDescription(Me.FontDialog1, "")
        '
        'frmViewTactic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1306, 319)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.chbAllNEB)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.butDrawSelectedZone)
        Me.Controls.Add(Me.chbSelect)
        Me.Controls.Add(Me.ShowLogo)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Daily_Vol)
        Me.Controls.Add(Me.US_DOLLAR)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cboTactic)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmViewTactic"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Tag = "sizable"
        Me.Text = "Tactic Results  - - - "
        Me.Controls.SetChildIndex(Me.cboTactic, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.cboProduct, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Button2, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.US_DOLLAR, 0)
        Me.Controls.SetChildIndex(Me.Daily_Vol, 0)
        Me.Controls.SetChildIndex(Me.Button3, 0)
        Me.Controls.SetChildIndex(Me.ShowLogo, 0)
        Me.Controls.SetChildIndex(Me.chbSelect, 0)
        Me.Controls.SetChildIndex(Me.butDrawSelectedZone, 0)
        Me.Controls.SetChildIndex(Me.butSave, 0)
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        Me.Controls.SetChildIndex(Me.chbAllNEB, 0)
        Me.Controls.SetChildIndex(Me.Button4, 0)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' The only control with an Anchor on all four sides, so it alone grows and shrinks when the
    ''' form is resized.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' WithEvents lets handlers anywhere in this partial class attach to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents cboTactic As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' The three radio buttons share this box, so checking one unchecks the others; rbVols_Vars
    ''' starts checked.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbShares As System.Windows.Forms.RadioButton
    Friend WithEvents rbVols_Vars As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Starts checked but hidden, so the user cannot change it unless code sets Visible to True.
    ''' </summary>
    Friend WithEvents US_DOLLAR As System.Windows.Forms.CheckBox
    Friend WithEvents Daily_Vol As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ShowLogo As System.Windows.Forms.CheckBox
    Friend WithEvents chbSelect As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Hidden at start like butSave, so the user cannot click either until code shows them.
    ''' </summary>
    Friend WithEvents butDrawSelectedZone As System.Windows.Forms.Button
    Friend WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents rbNEB As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' InitializeComponent passes each control and the form itself to SetDescription on this
    ''' component.
    ''' </summary>
    Friend WithEvents DorvanexStyle1 As DORVANEXStyle
    ''' <summary>
    ''' The designer enables this timer with a 500 ms interval, so it starts ticking once the form
    ''' runs its message loop.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Starts checked and hidden, like US_DOLLAR.
    ''' </summary>
    Friend WithEvents chbAllNEB As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The only button with a text caption instead of an image.
    ''' </summary>
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog

End Class
