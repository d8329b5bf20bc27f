<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRO_JP_Edit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRO_JP_Edit))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.Save = New System.Windows.Forms.ToolStripButton
        Me.ErrorCheck = New System.Windows.Forms.ToolStripButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PPControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.butDORVANEXPrevious = New System.Windows.Forms.Button
        Me.butDORVANEXNext = New System.Windows.Forms.Button
        Me.Form_Header = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.txtOUTL_ID = New System.Windows.Forms.TextBox
        Me.cboEX_KANJI_BRAND = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.SUPER_OFFERED = New System.Windows.Forms.RadioButton
        Me.NONE_OFFERED = New System.Windows.Forms.RadioButton
        Me.CVS_OFFERED = New System.Windows.Forms.RadioButton
        Me.cboCVSBrand = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.TextBox73 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.CheckBox33 = New System.Windows.Forms.CheckBox
        Me.CheckBox32 = New System.Windows.Forms.CheckBox
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.CheckBox36 = New System.Windows.Forms.CheckBox
        Me.CheckBox35 = New System.Windows.Forms.CheckBox
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label132 = New System.Windows.Forms.Label
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.Label134 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label130 = New System.Windows.Forms.Label
        Me.TextBox71 = New System.Windows.Forms.TextBox
        Me.Label133 = New System.Windows.Forms.Label
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.TextBox61 = New System.Windows.Forms.TextBox
        Me.TextBox62 = New System.Windows.Forms.TextBox
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.TextBox68 = New System.Windows.Forms.TextBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.TextBox69 = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.TextBox70 = New System.Windows.Forms.TextBox
        Me.Label128 = New System.Windows.Forms.Label
        Me.TextBox63 = New System.Windows.Forms.TextBox
        Me.TextBox64 = New System.Windows.Forms.TextBox
        Me.txtVol = New System.Windows.Forms.TextBox
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me.ComboBox20 = New System.Windows.Forms.ComboBox
        Me.ComboBox21 = New System.Windows.Forms.ComboBox
        Me.ComboBox22 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New TorriVo.ComboDORVANEX
        Me.ComboBox6 = New TorriVo.ComboDORVANEX
        Me.ComboBox5 = New TorriVo.ComboDORVANEX
        Me.ComboBox10 = New TorriVo.ComboDORVANEX
        Me.ComboBox9 = New TorriVo.ComboDORVANEX
        Me.ComboBox8 = New TorriVo.ComboDORVANEX
        Me.ComboBox7 = New TorriVo.ComboDORVANEX
        Me.ComboBox4 = New TorriVo.ComboDORVANEX
        Me.ComboBox3 = New TorriVo.ComboDORVANEX
        Me.ComboBox15 = New TorriVo.ComboDORVANEX
        Me.ComboBox11 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX2 = New TorriVo.ComboDORVANEX
        Me.ComboBox13 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX5 = New TorriVo.ComboDORVANEX
        Me.ComboBox18 = New TorriVo.ComboDORVANEX
        Me.ComboBox19 = New TorriVo.ComboDORVANEX
        Me.ComboBox16 = New TorriVo.ComboDORVANEX
        Me.ComboBox17 = New TorriVo.ComboDORVANEX
        Me.ComboBox37 = New TorriVo.ComboDORVANEX
        Me.ComboBox38 = New TorriVo.ComboDORVANEX
        Me.ComboBox35 = New TorriVo.ComboDORVANEX
        Me.ComboBox36 = New TorriVo.ComboDORVANEX
        Me.ComboBox33 = New TorriVo.ComboDORVANEX
        Me.ComboBox34 = New TorriVo.ComboDORVANEX
        Me.ComboBox31 = New TorriVo.ComboDORVANEX
        Me.ComboBox32 = New TorriVo.ComboDORVANEX
        Me.ComboBox30 = New TorriVo.ComboDORVANEX
        Me.ComboBox29 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX4 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX3 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX13 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX12 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX11 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX10 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX9 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX8 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX7 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX6 = New TorriVo.ComboDORVANEX
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save, Me.ErrorCheck, Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(655, 27)
        Me.MenuStrip1.TabIndex = 424
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Save
        '
        Me.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Save.Image = CType(resources.GetObject("Save.Image"), System.Drawing.Image)
        Me.Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(23, 20)
        Me.Save.Text = "Guardar"
        Me.Save.ToolTipText = "Grabar"
        '
        'ErrorCheck
        '
        Me.ErrorCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ErrorCheck.Image = CType(resources.GetObject("ErrorCheck.Image"), System.Drawing.Image)
        Me.ErrorCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ErrorCheck.Name = "ErrorCheck"
        Me.ErrorCheck.Size = New System.Drawing.Size(23, 20)
        Me.ErrorCheck.Text = "ToolStripButton3"
        Me.ErrorCheck.ToolTipText = "Verficar Errores"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.PPControlToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 23)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "PrintPreview"
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PageSetupToolStripMenuItem.Text = "PageSetup"
        '
        'PPControlToolStripMenuItem
        '
        Me.PPControlToolStripMenuItem.Name = "PPControlToolStripMenuItem"
        Me.PPControlToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PPControlToolStripMenuItem.Text = "PPControl"
        Me.PPControlToolStripMenuItem.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(8, 544)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(645, 87)
        Me.DataGridView1.TabIndex = 428
        '
        'butDORVANEXPrevious
        '
        Me.butDORVANEXPrevious.Location = New System.Drawing.Point(88, 2)
        Me.butDORVANEXPrevious.Name = "butDORVANEXPrevious"
        Me.butDORVANEXPrevious.Size = New System.Drawing.Size(75, 23)
        Me.butDORVANEXPrevious.TabIndex = 439
        Me.butDORVANEXPrevious.Text = "Previous"
        Me.butDORVANEXPrevious.UseVisualStyleBackColor = True
        '
        'butDORVANEXNext
        '
        Me.butDORVANEXNext.Location = New System.Drawing.Point(169, 2)
        Me.butDORVANEXNext.Name = "butDORVANEXNext"
        Me.butDORVANEXNext.Size = New System.Drawing.Size(75, 23)
        Me.butDORVANEXNext.TabIndex = 440
        Me.butDORVANEXNext.Text = "Next"
        Me.butDORVANEXNext.UseVisualStyleBackColor = True
        '
        'Form_Header
        '
        Me.Form_Header.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Form_Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Form_Header.Location = New System.Drawing.Point(169, 7)
        Me.Form_Header.Name = "Form_Header"
        Me.Form_Header.Size = New System.Drawing.Size(484, 19)
        Me.Form_Header.TabIndex = 442
        Me.Form_Header.Text = "STORE ATRIBUTES"
        Me.Form_Header.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(5, 32)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(649, 512)
        Me.TabControl1.TabIndex = 443
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Controls.Add(Me.GroupBox15)
        Me.TabPage1.Controls.Add(Me.TextBox73)
        Me.TabPage1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(641, 486)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Location-traffic"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox21)
        Me.GroupBox1.Controls.Add(Me.ComboBox22)
        Me.GroupBox1.Controls.Add(Me.ComboBox14)
        Me.GroupBox1.Controls.Add(Me.ComboBox20)
        Me.GroupBox1.Controls.Add(Me.ComboBox12)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.Label76)
        Me.GroupBox1.Controls.Add(Me.txtOUTL_ID)
        Me.GroupBox1.Controls.Add(Me.cboEX_KANJI_BRAND)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.ComboBox6)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.ComboBox5)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.SUPER_OFFERED)
        Me.GroupBox1.Controls.Add(Me.NONE_OFFERED)
        Me.GroupBox1.Controls.Add(Me.CVS_OFFERED)
        Me.GroupBox1.Controls.Add(Me.cboCVSBrand)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label113)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(623, 192)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(490, 47)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(125, 20)
        Me.TextBox5.TabIndex = 5
        Me.TextBox5.Tag = "#CLNT_OUTL_ID"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label76
        '
        Me.Label76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label76.Location = New System.Drawing.Point(3, 48)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(63, 20)
        Me.Label76.TabIndex = 208
        Me.Label76.Text = "Store ID"
        '
        'txtOUTL_ID
        '
        Me.txtOUTL_ID.BackColor = System.Drawing.Color.White
        Me.txtOUTL_ID.Location = New System.Drawing.Point(67, 47)
        Me.txtOUTL_ID.Name = "txtOUTL_ID"
        Me.txtOUTL_ID.ReadOnly = True
        Me.txtOUTL_ID.Size = New System.Drawing.Size(70, 20)
        Me.txtOUTL_ID.TabIndex = 4
        Me.txtOUTL_ID.Tag = "#OUTL_ID"
        '
        'cboEX_KANJI_BRAND
        '
        Me.cboEX_KANJI_BRAND.BackColor = System.Drawing.Color.LightSalmon
        Me.cboEX_KANJI_BRAND.FormattingEnabled = True
        Me.cboEX_KANJI_BRAND.Location = New System.Drawing.Point(469, 11)
        Me.cboEX_KANJI_BRAND.Name = "cboEX_KANJI_BRAND"
        Me.cboEX_KANJI_BRAND.Size = New System.Drawing.Size(147, 21)
        Me.cboEX_KANJI_BRAND.TabIndex = 3
        Me.cboEX_KANJI_BRAND.Tag = "EX_KANJI_BRAND"
        '
        'Label10
        '
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(175, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 20)
        Me.Label10.TabIndex = 207
        Me.Label10.Text = "T. Business"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.LightGray
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(381, 78)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(92, 13)
        Me.Label46.TabIndex = 205
        Me.Label46.Text = "1. Type Operation"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(11, 165)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 13)
        Me.Label21.TabIndex = 203
        Me.Label21.Text = "Region Name"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(256, 165)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(69, 13)
        Me.Label20.TabIndex = 201
        Me.Label20.Text = "Region Code"
        '
        'Label16
        '
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(258, 135)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 24)
        Me.Label16.TabIndex = 200
        Me.Label16.Text = "Shukei Code"
        '
        'Label15
        '
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(11, 133)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 23)
        Me.Label15.TabIndex = 198
        Me.Label15.Text = "Shukei Name"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(430, 107)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(62, 13)
        Me.Label41.TabIndex = 168
        Me.Label41.Text = "Street Type"
        '
        'Label14
        '
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(377, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 20)
        Me.Label14.TabIndex = 191
        Me.Label14.Text = "Japanese Brand"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.LightSalmon
        Me.TextBox6.Location = New System.Drawing.Point(301, 15)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(75, 20)
        Me.TextBox6.TabIndex = 2
        Me.TextBox6.Tag = "EX_BRAND_CODE"
        '
        'Label13
        '
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(230, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 16)
        Me.Label13.TabIndex = 190
        Me.Label13.Text = "Brand Code"
        '
        'SUPER_OFFERED
        '
        Me.SUPER_OFFERED.AutoSize = True
        Me.SUPER_OFFERED.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SUPER_OFFERED.Location = New System.Drawing.Point(112, 76)
        Me.SUPER_OFFERED.Name = "SUPER_OFFERED"
        Me.SUPER_OFFERED.Size = New System.Drawing.Size(53, 17)
        Me.SUPER_OFFERED.TabIndex = 8
        Me.SUPER_OFFERED.TabStop = True
        Me.SUPER_OFFERED.Tag = "P2_OFFR_ANS"
        Me.SUPER_OFFERED.Text = "Super"
        Me.SUPER_OFFERED.UseVisualStyleBackColor = True
        '
        'NONE_OFFERED
        '
        Me.NONE_OFFERED.AutoSize = True
        Me.NONE_OFFERED.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.NONE_OFFERED.Location = New System.Drawing.Point(7, 76)
        Me.NONE_OFFERED.Name = "NONE_OFFERED"
        Me.NONE_OFFERED.Size = New System.Drawing.Size(51, 17)
        Me.NONE_OFFERED.TabIndex = 6
        Me.NONE_OFFERED.TabStop = True
        Me.NONE_OFFERED.Tag = ""
        Me.NONE_OFFERED.Text = "None"
        Me.NONE_OFFERED.UseVisualStyleBackColor = True
        '
        'CVS_OFFERED
        '
        Me.CVS_OFFERED.AutoSize = True
        Me.CVS_OFFERED.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CVS_OFFERED.Location = New System.Drawing.Point(62, 76)
        Me.CVS_OFFERED.Name = "CVS_OFFERED"
        Me.CVS_OFFERED.Size = New System.Drawing.Size(46, 17)
        Me.CVS_OFFERED.TabIndex = 7
        Me.CVS_OFFERED.TabStop = True
        Me.CVS_OFFERED.Tag = "P1_OFFR_ANS"
        Me.CVS_OFFERED.Text = "CVS"
        Me.CVS_OFFERED.UseVisualStyleBackColor = True
        '
        'cboCVSBrand
        '
        Me.cboCVSBrand.BackColor = System.Drawing.Color.LightSalmon
        Me.cboCVSBrand.FormattingEnabled = True
        Me.cboCVSBrand.Location = New System.Drawing.Point(67, 15)
        Me.cboCVSBrand.Name = "cboCVSBrand"
        Me.cboCVSBrand.Size = New System.Drawing.Size(159, 21)
        Me.cboCVSBrand.TabIndex = 1
        Me.cboCVSBrand.Tag = "P1_BR_NAME"
        '
        'Label9
        '
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(409, 137)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 14)
        Me.Label9.TabIndex = 174
        Me.Label9.Text = "Suburb"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label113.Location = New System.Drawing.Point(4, 28)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(35, 13)
        Me.Label113.TabIndex = 166
        Me.Label113.Text = "Outlet"
        Me.Label113.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox3.Location = New System.Drawing.Point(518, 47)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(93, 20)
        Me.TextBox3.TabIndex = 0
        Me.TextBox3.Tag = "#LONX_NUM"
        Me.TextBox3.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox2.Location = New System.Drawing.Point(518, 47)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(94, 20)
        Me.TextBox2.TabIndex = 0
        Me.TextBox2.Tag = "#LATY_NUM"
        Me.TextBox2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(4, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CVS Brand" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(211, 47)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(200, 20)
        Me.TextBox7.TabIndex = 4
        Me.TextBox7.Tag = "OUTL_NAME"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(413, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Latitude"
        Me.Label2.Visible = False
        '
        'Label8
        '
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(147, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 20)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Store Name"
        '
        'Label6
        '
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(418, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 16)
        Me.Label6.TabIndex = 172
        Me.Label6.Text = "Company ID"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(6, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Tag = "Address"
        Me.Label4.Text = "Address"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox4.Location = New System.Drawing.Point(57, 103)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(319, 20)
        Me.TextBox4.TabIndex = 11
        Me.TextBox4.Tag = "ADDRESS"
        '
        'Label5
        '
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(410, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 16)
        Me.Label5.TabIndex = 170
        Me.Label5.Text = "Suburb Code"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ComboBox10)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.ComboBox9)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 183)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(213, 98)
        Me.GroupBox6.TabIndex = 20
        Me.GroupBox6.TabStop = False
        '
        'Label24
        '
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(9, 69)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(71, 13)
        Me.Label24.TabIndex = 171
        Me.Label24.Text = "Depth"
        '
        'Label22
        '
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(11, 42)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(69, 18)
        Me.Label22.TabIndex = 170
        Me.Label22.Text = "Front"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.LightGray
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(4, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 168
        Me.Label19.Text = "2. Lot Size"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.ComboBox8)
        Me.GroupBox2.Controls.Add(Me.Label118)
        Me.GroupBox2.Controls.Add(Me.ComboBox7)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.ComboBox4)
        Me.GroupBox2.Controls.Add(Me.ComboBox3)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Location = New System.Drawing.Point(216, 184)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(414, 97)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        '
        'Label12
        '
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(228, 69)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 201
        Me.Label12.Text = "Side"
        '
        'Label11
        '
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(226, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 200
        Me.Label11.Text = "Front"
        '
        'Label17
        '
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(11, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 13)
        Me.Label17.TabIndex = 179
        Me.Label17.Text = "Primary"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.BackColor = System.Drawing.Color.LightGray
        Me.Label118.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label118.Location = New System.Drawing.Point(284, 15)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(100, 13)
        Me.Label118.TabIndex = 198
        Me.Label118.Text = "4. Number of Lanes"
        '
        'Label18
        '
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(11, 72)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 13)
        Me.Label18.TabIndex = 181
        Me.Label18.Text = "Secondary"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.LightGray
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(11, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(106, 13)
        Me.Label23.TabIndex = 187
        Me.Label23.Text = "3. Daily Traffic Count"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBox5)
        Me.GroupBox5.Controls.Add(Me.CheckBox4)
        Me.GroupBox5.Controls.Add(Me.CheckBox3)
        Me.GroupBox5.Controls.Add(Me.CheckBox2)
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 274)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(622, 45)
        Me.GroupBox5.TabIndex = 26
        Me.GroupBox5.TabStop = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(466, 22)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox5.TabIndex = 30
        Me.CheckBox5.Tag = "LOCATION_RESIDENTIAL"
        Me.CheckBox5.Text = "Residential"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox4.Location = New System.Drawing.Point(366, 22)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox4.TabIndex = 29
        Me.CheckBox4.Tag = "LOCATION_SHOPPING"
        Me.CheckBox4.Text = "Shopping"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(290, 22)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(57, 17)
        Me.CheckBox3.TabIndex = 28
        Me.CheckBox3.Tag = "LOCATION_CORNER"
        Me.CheckBox3.Text = "Corner"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(178, 22)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(91, 17)
        Me.CheckBox2.TabIndex = 27
        Me.CheckBox2.Tag = "LOCATION_T_INT"
        Me.CheckBox2.Text = "T-Intersection"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(76, 22)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox1.TabIndex = 26
        Me.CheckBox1.Tag = "LOCATION_INSIDE_OTHER"
        Me.CheckBox1.Text = "Inside/Other"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.LightGray
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(3, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 188
        Me.Label7.Text = "5. Location"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.Label66)
        Me.GroupBox3.Controls.Add(Me.Label63)
        Me.GroupBox3.Controls.Add(Me.ComboBox15)
        Me.GroupBox3.Controls.Add(Me.ComboBox11)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 312)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(185, 120)
        Me.GroupBox3.TabIndex = 31
        Me.GroupBox3.TabStop = False
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label70.Location = New System.Drawing.Point(10, 89)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(66, 13)
        Me.Label70.TabIndex = 212
        Me.Label70.Text = "Access Side"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(7, 52)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(69, 13)
        Me.Label66.TabIndex = 211
        Me.Label66.Text = "Access Front"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.LightGray
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(6, 14)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(98, 13)
        Me.Label63.TabIndex = 210
        Me.Label63.Text = "12. Entrance to Lot"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.TextBox30)
        Me.GroupBox11.Controls.Add(Me.Label50)
        Me.GroupBox11.Location = New System.Drawing.Point(190, 312)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(122, 120)
        Me.GroupBox11.TabIndex = 33
        Me.GroupBox11.TabStop = False
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.Color.Khaki
        Me.TextBox30.Location = New System.Drawing.Point(22, 45)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(80, 20)
        Me.TextBox30.TabIndex = 33
        Me.TextBox30.Tag = "#SALES_AREA_SIZE"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.LightGray
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(6, 14)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(107, 13)
        Me.Label50.TabIndex = 188
        Me.Label50.Text = "11. Sales Area (sq m)"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.ComboDORVANEX2)
        Me.GroupBox15.Controls.Add(Me.Label136)
        Me.GroupBox15.Controls.Add(Me.Label135)
        Me.GroupBox15.Controls.Add(Me.Label69)
        Me.GroupBox15.Controls.Add(Me.ComboBox13)
        Me.GroupBox15.Controls.Add(Me.Label68)
        Me.GroupBox15.Controls.Add(Me.TextBox42)
        Me.GroupBox15.Controls.Add(Me.TextBox43)
        Me.GroupBox15.Controls.Add(Me.Label64)
        Me.GroupBox15.Controls.Add(Me.Label65)
        Me.GroupBox15.Controls.Add(Me.Label67)
        Me.GroupBox15.Location = New System.Drawing.Point(312, 312)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(319, 120)
        Me.GroupBox15.TabIndex = 34
        Me.GroupBox15.TabStop = False
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label136.Location = New System.Drawing.Point(14, 88)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(43, 13)
        Me.Label136.TabIndex = 209
        Me.Label136.Text = "Spaces"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label135.Location = New System.Drawing.Point(13, 50)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(55, 13)
        Me.Label135.TabIndex = 208
        Me.Label135.Text = "to Parking"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label69.Location = New System.Drawing.Point(163, 61)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(109, 13)
        Me.Label69.TabIndex = 204
        Me.Label69.Text = "11. On-Street Parking"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.LightGray
        Me.Label68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label68.Location = New System.Drawing.Point(161, 14)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(127, 13)
        Me.Label68.TabIndex = 202
        Me.Label68.Text = "15. Parking Convenience"
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.Color.Khaki
        Me.TextBox42.Location = New System.Drawing.Point(105, 76)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(45, 20)
        Me.TextBox42.TabIndex = 35
        Me.TextBox42.Tag = "#DEDICATED_PARKING_CNT"
        Me.TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.Color.Khaki
        Me.TextBox43.Location = New System.Drawing.Point(105, 43)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(43, 20)
        Me.TextBox43.TabIndex = 34
        Me.TextBox43.Tag = "#PARKING_ENTRANCES_CNT"
        Me.TextBox43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(13, 75)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(84, 13)
        Me.Label64.TabIndex = 196
        Me.Label64.Text = "9. No of Parking"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(13, 35)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(87, 13)
        Me.Label65.TabIndex = 195
        Me.Label65.Text = "8. No. Entrances"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(3, 14)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(98, 13)
        Me.Label67.TabIndex = 188
        Me.Label67.Text = "Parking Information"
        '
        'TextBox73
        '
        Me.TextBox73.Location = New System.Drawing.Point(8, 438)
        Me.TextBox73.Multiline = True
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(623, 44)
        Me.TextBox73.TabIndex = 0
        Me.TextBox73.Tag = "COMMENT_TXT"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox13)
        Me.TabPage2.Controls.Add(Me.GroupBox14)
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox16)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(641, 486)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Hours-Facilities-Price-Parking"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ComboDORVANEX5)
        Me.GroupBox7.Controls.Add(Me.TextBox15)
        Me.GroupBox7.Controls.Add(Me.TextBox14)
        Me.GroupBox7.Controls.Add(Me.TextBox13)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 11)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(158, 244)
        Me.GroupBox7.TabIndex = 41
        Me.GroupBox7.TabStop = False
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.Color.Plum
        Me.TextBox15.Location = New System.Drawing.Point(107, 107)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(45, 20)
        Me.TextBox15.TabIndex = 44
        Me.TextBox15.Tag = "#SUN_HOURS"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.Plum
        Me.TextBox14.Location = New System.Drawing.Point(107, 74)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(45, 20)
        Me.TextBox14.TabIndex = 43
        Me.TextBox14.Tag = "#SAT_HOURS"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.Plum
        Me.TextBox13.Location = New System.Drawing.Point(107, 41)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(45, 20)
        Me.TextBox13.TabIndex = 42
        Me.TextBox13.Tag = "#MON_FRI_HOURS"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(7, 110)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(90, 13)
        Me.Label29.TabIndex = 197
        Me.Label29.Text = "Sunday"
        '
        'Label28
        '
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(7, 77)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 13)
        Me.Label28.TabIndex = 196
        Me.Label28.Text = "Saturday"
        '
        'Label25
        '
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(6, 44)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 13)
        Me.Label25.TabIndex = 195
        Me.Label25.Text = "Mon - Fri"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(41, 144)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(61, 13)
        Me.Label26.TabIndex = 194
        Me.Label26.Text = "Day Closed"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightGray
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(3, 14)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(149, 13)
        Me.Label27.TabIndex = 188
        Me.Label27.Text = "7. Hours Open"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TextBox17)
        Me.GroupBox8.Controls.Add(Me.Label31)
        Me.GroupBox8.Controls.Add(Me.TextBox18)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.GroupBox8.Location = New System.Drawing.Point(164, 11)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(134, 116)
        Me.GroupBox8.TabIndex = 46
        Me.GroupBox8.TabStop = False
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.Plum
        Me.TextBox17.Location = New System.Drawing.Point(78, 61)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(43, 20)
        Me.TextBox17.TabIndex = 48
        Me.TextBox17.Tag = "#EXPRESS_REGISTER_CNT"
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(9, 64)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(60, 15)
        Me.Label31.TabIndex = 237
        Me.Label31.Text = "Express"
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.Plum
        Me.TextBox18.Location = New System.Drawing.Point(78, 38)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(43, 20)
        Me.TextBox18.TabIndex = 47
        Me.TextBox18.Tag = "#REGULAR_REGISTER_CNT"
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(7, 44)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(62, 15)
        Me.Label32.TabIndex = 195
        Me.Label32.Text = "Regular"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.LightGray
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(3, 14)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(126, 13)
        Me.Label34.TabIndex = 188
        Me.Label34.Text = "8. No. of Registers"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.TextBox29)
        Me.GroupBox12.Controls.Add(Me.TextBox31)
        Me.GroupBox12.Controls.Add(Me.TextBox32)
        Me.GroupBox12.Controls.Add(Me.Label48)
        Me.GroupBox12.Controls.Add(Me.Label49)
        Me.GroupBox12.Controls.Add(Me.Label51)
        Me.GroupBox12.Controls.Add(Me.Label53)
        Me.GroupBox12.Location = New System.Drawing.Point(298, 11)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(175, 116)
        Me.GroupBox12.TabIndex = 54
        Me.GroupBox12.TabStop = False
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.Color.Khaki
        Me.TextBox29.Location = New System.Drawing.Point(124, 79)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(41, 20)
        Me.TextBox29.TabIndex = 57
        Me.TextBox29.Tag = "#OPEN_CASE_WIDTH"
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.Color.Khaki
        Me.TextBox31.Location = New System.Drawing.Point(124, 56)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(41, 20)
        Me.TextBox31.TabIndex = 56
        Me.TextBox31.Tag = "#REFRIGERATOR_DOOR_CNT"
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.Color.Khaki
        Me.TextBox32.Location = New System.Drawing.Point(124, 30)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(41, 20)
        Me.TextBox32.TabIndex = 55
        Me.TextBox32.Tag = "#FREEZER_DOOR_CNT"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(3, 86)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(115, 13)
        Me.Label48.TabIndex = 197
        Me.Label48.Text = "Open Case Width"
        '
        'Label49
        '
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(3, 60)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(115, 13)
        Me.Label49.TabIndex = 196
        Me.Label49.Text = "No. of Cooler Doors"
        '
        'Label51
        '
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(3, 35)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(115, 13)
        Me.Label51.TabIndex = 195
        Me.Label51.Text = "No. of Freezer Doors"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.LightGray
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(3, 14)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(166, 13)
        Me.Label53.TabIndex = 188
        Me.Label53.Text = "13. Special Fixtures "
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.CheckBox33)
        Me.GroupBox9.Controls.Add(Me.CheckBox32)
        Me.GroupBox9.Controls.Add(Me.CheckBox31)
        Me.GroupBox9.Controls.Add(Me.CheckBox30)
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.Label33)
        Me.GroupBox9.Controls.Add(Me.Label35)
        Me.GroupBox9.Controls.Add(Me.Label37)
        Me.GroupBox9.Location = New System.Drawing.Point(164, 120)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(134, 132)
        Me.GroupBox9.TabIndex = 49
        Me.GroupBox9.TabStop = False
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.BackColor = System.Drawing.Color.Plum
        Me.CheckBox33.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox33.Location = New System.Drawing.Point(108, 106)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox33.TabIndex = 53
        Me.CheckBox33.Tag = "MAILBOX_OFFR"
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.BackColor = System.Drawing.Color.Plum
        Me.CheckBox32.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox32.Location = New System.Drawing.Point(108, 83)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox32.TabIndex = 52
        Me.CheckBox32.Tag = "ATM_OFFR"
        Me.CheckBox32.UseVisualStyleBackColor = False
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.BackColor = System.Drawing.Color.Plum
        Me.CheckBox31.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox31.Location = New System.Drawing.Point(108, 60)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox31.TabIndex = 51
        Me.CheckBox31.Tag = "UTILITY_PMT_OFFR"
        Me.CheckBox31.UseVisualStyleBackColor = False
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.BackColor = System.Drawing.Color.Plum
        Me.CheckBox30.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox30.Location = New System.Drawing.Point(108, 38)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox30.TabIndex = 50
        Me.CheckBox30.Tag = "MULTIMEDIA_STATION_OFFR"
        Me.CheckBox30.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(16, 107)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(43, 13)
        Me.Label36.TabIndex = 201
        Me.Label36.Text = "Mailbox"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(16, 86)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(30, 13)
        Me.Label30.TabIndex = 197
        Me.Label30.Text = "ATM"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(16, 61)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(76, 13)
        Me.Label33.TabIndex = 196
        Me.Label33.Text = "Utility Payment"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(16, 38)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(93, 13)
        Me.Label35.TabIndex = 195
        Me.Label35.Text = "Multimedia Station"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.LightGray
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(3, 17)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(126, 13)
        Me.Label37.TabIndex = 188
        Me.Label37.Text = "9. Special Services"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.CheckBox36)
        Me.GroupBox13.Controls.Add(Me.CheckBox35)
        Me.GroupBox13.Controls.Add(Me.CheckBox34)
        Me.GroupBox13.Controls.Add(Me.Label52)
        Me.GroupBox13.Controls.Add(Me.Label54)
        Me.GroupBox13.Controls.Add(Me.Label55)
        Me.GroupBox13.Controls.Add(Me.Label57)
        Me.GroupBox13.Location = New System.Drawing.Point(299, 120)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(174, 132)
        Me.GroupBox13.TabIndex = 58
        Me.GroupBox13.TabStop = False
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.BackColor = System.Drawing.Color.Plum
        Me.CheckBox36.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox36.Location = New System.Drawing.Point(96, 82)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox36.TabIndex = 61
        Me.CheckBox36.Tag = "LICENSE_LIQUOR"
        Me.CheckBox36.UseVisualStyleBackColor = False
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.BackColor = System.Drawing.Color.Plum
        Me.CheckBox35.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox35.Location = New System.Drawing.Point(96, 60)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox35.TabIndex = 60
        Me.CheckBox35.Tag = "LICENSE_TOBACCO"
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.BackColor = System.Drawing.Color.Plum
        Me.CheckBox34.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox34.Location = New System.Drawing.Point(96, 39)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox34.TabIndex = 59
        Me.CheckBox34.Tag = "LICENSE_RICE"
        Me.CheckBox34.UseVisualStyleBackColor = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(26, 83)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(36, 13)
        Me.Label52.TabIndex = 197
        Me.Label52.Text = "Liquor"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(26, 60)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(50, 13)
        Me.Label54.TabIndex = 196
        Me.Label54.Text = "Tobacco"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(26, 39)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(29, 13)
        Me.Label55.TabIndex = 195
        Me.Label55.Text = "Rice"
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.LightGray
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(6, 18)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(151, 13)
        Me.Label57.TabIndex = 188
        Me.Label57.Text = "14. License for Required Items"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TextBox40)
        Me.GroupBox14.Controls.Add(Me.TextBox39)
        Me.GroupBox14.Controls.Add(Me.Label62)
        Me.GroupBox14.Controls.Add(Me.TextBox36)
        Me.GroupBox14.Controls.Add(Me.Label61)
        Me.GroupBox14.Controls.Add(Me.TextBox37)
        Me.GroupBox14.Controls.Add(Me.TextBox38)
        Me.GroupBox14.Controls.Add(Me.Label56)
        Me.GroupBox14.Controls.Add(Me.Label58)
        Me.GroupBox14.Controls.Add(Me.Label59)
        Me.GroupBox14.Controls.Add(Me.Label60)
        Me.GroupBox14.Location = New System.Drawing.Point(472, 11)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(161, 162)
        Me.GroupBox14.TabIndex = 62
        Me.GroupBox14.TabStop = False
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.Color.Orange
        Me.TextBox40.Location = New System.Drawing.Point(96, 134)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(39, 20)
        Me.TextBox40.TabIndex = 67
        Me.TextBox40.Tag = "#PRICE_RICE"
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.Color.Orange
        Me.TextBox39.Location = New System.Drawing.Point(96, 109)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(39, 20)
        Me.TextBox39.TabIndex = 66
        Me.TextBox39.Tag = "#PRICE_HAPPO_SHU"
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(12, 133)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(85, 13)
        Me.Label62.TabIndex = 201
        Me.Label62.Text = "Rice"
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.Color.Orange
        Me.TextBox36.Location = New System.Drawing.Point(96, 86)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(39, 20)
        Me.TextBox36.TabIndex = 65
        Me.TextBox36.Tag = "#PRICE_BREAD"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(12, 112)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(85, 13)
        Me.Label61.TabIndex = 201
        Me.Label61.Text = "Happo-Shu"
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.Color.Orange
        Me.TextBox37.Location = New System.Drawing.Point(96, 61)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(39, 20)
        Me.TextBox37.TabIndex = 64
        Me.TextBox37.Tag = "#PRICE_MILK"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.Color.Orange
        Me.TextBox38.Location = New System.Drawing.Point(96, 35)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(39, 20)
        Me.TextBox38.TabIndex = 63
        Me.TextBox38.Tag = "#PRICE_EGG"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(9, 86)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(85, 13)
        Me.Label56.TabIndex = 197
        Me.Label56.Text = "Bread"
        '
        'Label58
        '
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(9, 60)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(85, 13)
        Me.Label58.TabIndex = 196
        Me.Label58.Text = "Milk"
        '
        'Label59
        '
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(9, 35)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(85, 13)
        Me.Label59.TabIndex = 195
        Me.Label59.Text = "Egg"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.LightGray
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(7, 14)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(148, 13)
        Me.Label60.TabIndex = 188
        Me.Label60.Text = "16. Product Lowest Prices"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label132)
        Me.GroupBox10.Controls.Add(Me.TextBox16)
        Me.GroupBox10.Controls.Add(Me.Label47)
        Me.GroupBox10.Controls.Add(Me.CheckBox29)
        Me.GroupBox10.Controls.Add(Me.Label134)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 247)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(158, 208)
        Me.GroupBox10.TabIndex = 73
        Me.GroupBox10.TabStop = False
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.Color.LightGray
        Me.Label132.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label132.Location = New System.Drawing.Point(5, 25)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(148, 13)
        Me.Label132.TabIndex = 234
        Me.Label132.Text = "9. Hot Chef - Seicomart Only"
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.Plum
        Me.TextBox16.Location = New System.Drawing.Point(89, 99)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(43, 20)
        Me.TextBox16.TabIndex = 75
        Me.TextBox16.Tag = "#HOTCHEF_SALES"
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(4, 58)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(84, 26)
        Me.Label47.TabIndex = 232
        Me.Label47.Text = "Hot Chef" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Seicomart Only)"
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.BackColor = System.Drawing.Color.Violet
        Me.CheckBox29.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox29.Location = New System.Drawing.Point(92, 65)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox29.TabIndex = 74
        Me.CheckBox29.Tag = "FF_HOTCHEF"
        Me.CheckBox29.UseVisualStyleBackColor = False
        '
        'Label134
        '
        Me.Label134.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label134.Location = New System.Drawing.Point(22, 101)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(60, 15)
        Me.Label134.TabIndex = 239
        Me.Label134.Text = "Sales"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckBox28)
        Me.GroupBox4.Controls.Add(Me.CheckBox27)
        Me.GroupBox4.Controls.Add(Me.CheckBox26)
        Me.GroupBox4.Controls.Add(Me.CheckBox25)
        Me.GroupBox4.Controls.Add(Me.CheckBox24)
        Me.GroupBox4.Controls.Add(Me.CheckBox23)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Location = New System.Drawing.Point(164, 245)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(309, 210)
        Me.GroupBox4.TabIndex = 76
        Me.GroupBox4.TabStop = False
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.BackColor = System.Drawing.Color.Violet
        Me.CheckBox28.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox28.Location = New System.Drawing.Point(181, 180)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox28.TabIndex = 82
        Me.CheckBox28.Tag = "FF_OTHER"
        Me.CheckBox28.UseVisualStyleBackColor = False
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.BackColor = System.Drawing.Color.Violet
        Me.CheckBox27.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox27.Location = New System.Drawing.Point(181, 153)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox27.TabIndex = 81
        Me.CheckBox27.Tag = "FF_NOODLES"
        Me.CheckBox27.UseVisualStyleBackColor = False
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.BackColor = System.Drawing.Color.Violet
        Me.CheckBox26.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox26.Location = New System.Drawing.Point(181, 128)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox26.TabIndex = 80
        Me.CheckBox26.Tag = "FF_FRIED_CHICKEN"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.BackColor = System.Drawing.Color.Violet
        Me.CheckBox25.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox25.Location = New System.Drawing.Point(181, 101)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox25.TabIndex = 79
        Me.CheckBox25.Tag = "FF_HAMBURGER"
        Me.CheckBox25.UseVisualStyleBackColor = False
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.BackColor = System.Drawing.Color.Violet
        Me.CheckBox24.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox24.Location = New System.Drawing.Point(181, 76)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox24.TabIndex = 78
        Me.CheckBox24.Tag = "FF_ODEN"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.BackColor = System.Drawing.Color.Violet
        Me.CheckBox23.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox23.Location = New System.Drawing.Point(181, 50)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox23.TabIndex = 77
        Me.CheckBox23.Tag = "FF_MUSHI_MANJU"
        Me.CheckBox23.UseVisualStyleBackColor = False
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.LightGray
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(56, 24)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(140, 13)
        Me.Label43.TabIndex = 188
        Me.Label43.Text = "10. Fast Food ( CVS Only)"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(58, 180)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(33, 13)
        Me.Label45.TabIndex = 199
        Me.Label45.Text = "Other"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(64, 50)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(67, 13)
        Me.Label42.TabIndex = 195
        Me.Label42.Text = "Mushi-Manju"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(58, 154)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(86, 13)
        Me.Label44.TabIndex = 199
        Me.Label44.Text = "Cooked Noodles"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(64, 76)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(33, 13)
        Me.Label40.TabIndex = 196
        Me.Label40.Text = "Oden"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(61, 128)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(100, 13)
        Me.Label38.TabIndex = 201
        Me.Label38.Text = "Fried Chicken, Fries"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(61, 102)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(111, 13)
        Me.Label39.TabIndex = 197
        Me.Label39.Text = "Hamburgers/HotDogs"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label72)
        Me.GroupBox16.Controls.Add(Me.ComboBox18)
        Me.GroupBox16.Controls.Add(Me.ComboBox19)
        Me.GroupBox16.Controls.Add(Me.Label75)
        Me.GroupBox16.Controls.Add(Me.Label71)
        Me.GroupBox16.Controls.Add(Me.Label74)
        Me.GroupBox16.Controls.Add(Me.ComboBox16)
        Me.GroupBox16.Controls.Add(Me.ComboBox17)
        Me.GroupBox16.Controls.Add(Me.Label73)
        Me.GroupBox16.Location = New System.Drawing.Point(472, 166)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(161, 289)
        Me.GroupBox16.TabIndex = 68
        Me.GroupBox16.TabStop = False
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(18, 143)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(110, 13)
        Me.Label72.TabIndex = 215
        Me.Label72.Text = "Major Parking Facility "
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(18, 186)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(33, 13)
        Me.Label75.TabIndex = 217
        Me.Label75.Text = "Other"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.LightGray
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(7, 22)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(148, 13)
        Me.Label71.TabIndex = 213
        Me.Label71.Text = "17. Outlet Proximity To: "
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(18, 47)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(129, 13)
        Me.Label74.TabIndex = 209
        Me.Label74.Text = "Subway / Jr / Private Rail"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label73.Location = New System.Drawing.Point(18, 92)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(121, 13)
        Me.Label73.TabIndex = 211
        Me.Label73.Text = "School ( not Elem / Mid)"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox20)
        Me.TabPage3.Controls.Add(Me.GroupBox19)
        Me.TabPage3.Controls.Add(Me.GroupBox18)
        Me.TabPage3.Controls.Add(Me.GroupBox17)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(641, 486)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Rating-Products-Overrides-Volumes"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.ComboBox37)
        Me.GroupBox20.Controls.Add(Me.ComboBox38)
        Me.GroupBox20.Controls.Add(Me.Label112)
        Me.GroupBox20.Controls.Add(Me.Label114)
        Me.GroupBox20.Controls.Add(Me.ComboBox35)
        Me.GroupBox20.Controls.Add(Me.ComboBox36)
        Me.GroupBox20.Controls.Add(Me.Label110)
        Me.GroupBox20.Controls.Add(Me.Label111)
        Me.GroupBox20.Controls.Add(Me.ComboBox33)
        Me.GroupBox20.Controls.Add(Me.ComboBox34)
        Me.GroupBox20.Controls.Add(Me.Label107)
        Me.GroupBox20.Controls.Add(Me.Label109)
        Me.GroupBox20.Controls.Add(Me.ComboBox31)
        Me.GroupBox20.Controls.Add(Me.ComboBox32)
        Me.GroupBox20.Controls.Add(Me.Label105)
        Me.GroupBox20.Controls.Add(Me.Label106)
        Me.GroupBox20.Controls.Add(Me.ComboBox30)
        Me.GroupBox20.Controls.Add(Me.ComboBox29)
        Me.GroupBox20.Controls.Add(Me.Label103)
        Me.GroupBox20.Controls.Add(Me.Label104)
        Me.GroupBox20.Controls.Add(Me.Label108)
        Me.GroupBox20.Location = New System.Drawing.Point(11, 311)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(406, 172)
        Me.GroupBox20.TabIndex = 150
        Me.GroupBox20.TabStop = False
        '
        'Label112
        '
        Me.Label112.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label112.Location = New System.Drawing.Point(190, 120)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(67, 13)
        Me.Label112.TabIndex = 245
        Me.Label112.Text = "Out of Stock"
        '
        'Label114
        '
        Me.Label114.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label114.Location = New System.Drawing.Point(190, 142)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(96, 13)
        Me.Label114.TabIndex = 246
        Me.Label114.Text = "Inside Promotion / "
        '
        'Label110
        '
        Me.Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label110.Location = New System.Drawing.Point(4, 144)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(55, 13)
        Me.Label110.TabIndex = 243
        Me.Label110.Text = "Apparatus"
        '
        'Label111
        '
        Me.Label111.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label111.Location = New System.Drawing.Point(190, 98)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(87, 13)
        Me.Label111.TabIndex = 244
        Me.Label111.Text = "Neatness of Item"
        '
        'Label107
        '
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(190, 51)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(104, 13)
        Me.Label107.TabIndex = 241
        Me.Label107.Text = "Clerk Service Rating"
        '
        'Label109
        '
        Me.Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label109.Location = New System.Drawing.Point(190, 73)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(93, 13)
        Me.Label109.TabIndex = 242
        Me.Label109.Text = "Price Card Display"
        '
        'Label105
        '
        Me.Label105.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label105.Location = New System.Drawing.Point(4, 97)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(64, 18)
        Me.Label105.TabIndex = 229
        Me.Label105.Text = "Build App."
        '
        'Label106
        '
        Me.Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label106.Location = New System.Drawing.Point(4, 123)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(51, 13)
        Me.Label106.TabIndex = 230
        Me.Label106.Text = "Cleannes"
        '
        'Label103
        '
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(4, 76)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(43, 13)
        Me.Label103.TabIndex = 228
        Me.Label103.Text = "Visibility"
        '
        'Label104
        '
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(4, 55)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(64, 13)
        Me.Label104.TabIndex = 227
        Me.Label104.Text = "Accessibility"
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.LightGray
        Me.Label108.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label108.Location = New System.Drawing.Point(12, 15)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(385, 15)
        Me.Label108.TabIndex = 214
        Me.Label108.Text = "20. Store Ratings"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label130)
        Me.GroupBox19.Controls.Add(Me.ComboDORVANEX4)
        Me.GroupBox19.Controls.Add(Me.TextBox71)
        Me.GroupBox19.Controls.Add(Me.ComboDORVANEX3)
        Me.GroupBox19.Controls.Add(Me.Label133)
        Me.GroupBox19.Controls.Add(Me.TextBox57)
        Me.GroupBox19.Controls.Add(Me.TextBox61)
        Me.GroupBox19.Controls.Add(Me.TextBox62)
        Me.GroupBox19.Controls.Add(Me.Label115)
        Me.GroupBox19.Controls.Add(Me.Label116)
        Me.GroupBox19.Controls.Add(Me.Label129)
        Me.GroupBox19.Controls.Add(Me.Label128)
        Me.GroupBox19.Controls.Add(Me.Label117)
        Me.GroupBox19.Controls.Add(Me.TextBox70)
        Me.GroupBox19.Controls.Add(Me.Label119)
        Me.GroupBox19.Controls.Add(Me.Label127)
        Me.GroupBox19.Controls.Add(Me.TextBox63)
        Me.GroupBox19.Controls.Add(Me.TextBox69)
        Me.GroupBox19.Controls.Add(Me.TextBox64)
        Me.GroupBox19.Controls.Add(Me.Label126)
        Me.GroupBox19.Controls.Add(Me.txtVol)
        Me.GroupBox19.Controls.Add(Me.TextBox68)
        Me.GroupBox19.Controls.Add(Me.Label120)
        Me.GroupBox19.Controls.Add(Me.TextBox26)
        Me.GroupBox19.Controls.Add(Me.Label121)
        Me.GroupBox19.Controls.Add(Me.Label125)
        Me.GroupBox19.Controls.Add(Me.Label122)
        Me.GroupBox19.Controls.Add(Me.Label123)
        Me.GroupBox19.Controls.Add(Me.Label124)
        Me.GroupBox19.Location = New System.Drawing.Point(417, 2)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(214, 482)
        Me.GroupBox19.TabIndex = 129
        Me.GroupBox19.TabStop = False
        '
        'Label130
        '
        Me.Label130.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label130.Location = New System.Drawing.Point(26, 483)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(88, 20)
        Me.Label130.TabIndex = 244
        Me.Label130.Text = "Decay curve"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(102, 278)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(89, 20)
        Me.TextBox71.TabIndex = 142
        Me.TextBox71.Tag = "SRVY_DATE"
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label133.Location = New System.Drawing.Point(22, 281)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(66, 13)
        Me.Label133.TabIndex = 239
        Me.Label133.Text = "Survey Date"
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(102, 250)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(89, 20)
        Me.TextBox57.TabIndex = 141
        Me.TextBox57.Tag = "EX_DATE_CLOSED_TXT"
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(102, 223)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(89, 20)
        Me.TextBox61.TabIndex = 140
        Me.TextBox61.Tag = "EX_DATE_REHAB_TXT"
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(102, 197)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(89, 20)
        Me.TextBox62.TabIndex = 139
        Me.TextBox62.Tag = "EX_DATE_OPENED_TXT"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label115.Location = New System.Drawing.Point(22, 257)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(65, 13)
        Me.Label115.TabIndex = 235
        Me.Label115.Text = "Date Closed"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label116.Location = New System.Drawing.Point(22, 230)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(65, 13)
        Me.Label116.TabIndex = 234
        Me.Label116.Text = "Date Rehab"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label117.Location = New System.Drawing.Point(22, 202)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(71, 13)
        Me.Label117.TabIndex = 233
        Me.Label117.Text = "Date Opened"
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.Color.LightGray
        Me.Label119.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label119.Location = New System.Drawing.Point(8, 142)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(182, 17)
        Me.Label119.TabIndex = 230
        Me.Label119.Text = "22. Newbuild / Alter / Close"
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.LightGray
        Me.Label129.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label129.Location = New System.Drawing.Point(15, 314)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(183, 18)
        Me.Label129.TabIndex = 229
        Me.Label129.Text = "21. Variable Score Overrides"
        Me.Label129.Visible = False
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.Color.LightSalmon
        Me.TextBox26.Location = New System.Drawing.Point(144, 419)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(40, 20)
        Me.TextBox26.TabIndex = 133
        Me.TextBox26.Tag = "#P1_GM_OVRD"
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox26.Visible = False
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label123.Location = New System.Drawing.Point(37, 444)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(119, 13)
        Me.Label123.TabIndex = 227
        Me.Label123.Text = "( BC Range 0.7 to 2.0 ) "
        Me.Label123.Visible = False
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label125.Location = New System.Drawing.Point(37, 422)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(78, 13)
        Me.Label125.TabIndex = 226
        Me.Label125.Text = "Brand Concept"
        Me.Label125.Visible = False
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox68.Location = New System.Drawing.Point(144, 366)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(40, 20)
        Me.TextBox68.TabIndex = 131
        Me.TextBox68.Tag = "#P1_A_OVRD"
        Me.TextBox68.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox68.Visible = False
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label126.Location = New System.Drawing.Point(37, 371)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(60, 13)
        Me.Label126.TabIndex = 224
        Me.Label126.Text = "Area Score"
        Me.Label126.Visible = False
        '
        'TextBox69
        '
        Me.TextBox69.BackColor = System.Drawing.Color.LightSalmon
        Me.TextBox69.Location = New System.Drawing.Point(144, 392)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(40, 20)
        Me.TextBox69.TabIndex = 132
        Me.TextBox69.Tag = "#P1_GM_OVRD"
        Me.TextBox69.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox69.Visible = False
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label127.Location = New System.Drawing.Point(37, 397)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(96, 13)
        Me.Label127.TabIndex = 222
        Me.Label127.Text = "Brand Acceptance"
        Me.Label127.Visible = False
        '
        'TextBox70
        '
        Me.TextBox70.BackColor = System.Drawing.SystemColors.GrayText
        Me.TextBox70.ForeColor = System.Drawing.Color.White
        Me.TextBox70.Location = New System.Drawing.Point(144, 342)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(40, 20)
        Me.TextBox70.TabIndex = 130
        Me.TextBox70.Tag = "#P1_O_OVRD"
        Me.TextBox70.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox70.Visible = False
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label128.Location = New System.Drawing.Point(37, 344)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(58, 13)
        Me.Label128.TabIndex = 220
        Me.Label128.Text = "Operations"
        Me.Label128.Visible = False
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(117, 100)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.ReadOnly = True
        Me.TextBox63.Size = New System.Drawing.Size(87, 20)
        Me.TextBox63.TabIndex = 137
        Me.TextBox63.Tag = "#SALES_TWO_YEARS_AGO"
        Me.TextBox63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(117, 68)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.ReadOnly = True
        Me.TextBox64.Size = New System.Drawing.Size(87, 20)
        Me.TextBox64.TabIndex = 136
        Me.TextBox64.Tag = "#SALES_LAST_YEAR"
        Me.TextBox64.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVol
        '
        Me.txtVol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtVol.Location = New System.Drawing.Point(117, 39)
        Me.txtVol.Name = "txtVol"
        Me.txtVol.ReadOnly = True
        Me.txtVol.Size = New System.Drawing.Size(87, 20)
        Me.txtVol.TabIndex = 135
        Me.txtVol.Tag = "#P1_VOL"
        Me.txtVol.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label120.Location = New System.Drawing.Point(20, 104)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(80, 13)
        Me.Label120.TabIndex = 216
        Me.Label120.Text = "Two Years Ago"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label121.Location = New System.Drawing.Point(20, 75)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(52, 13)
        Me.Label121.TabIndex = 215
        Me.Label121.Text = "Last Year"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label122.Location = New System.Drawing.Point(20, 46)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(97, 13)
        Me.Label122.TabIndex = 214
        Me.Label122.Text = "Annual CVS ( 000 )"
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.LightGray
        Me.Label124.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label124.Location = New System.Drawing.Point(8, 17)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(193, 15)
        Me.Label124.TabIndex = 213
        Me.Label124.Text = "21. Annual Sales Estimate ( 1000 Yens)"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX13)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX12)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX11)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX10)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX9)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX8)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX7)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX6)
        Me.GroupBox18.Controls.Add(Me.Label131)
        Me.GroupBox18.Controls.Add(Me.Label99)
        Me.GroupBox18.Controls.Add(Me.Label100)
        Me.GroupBox18.Controls.Add(Me.Label101)
        Me.GroupBox18.Controls.Add(Me.Label102)
        Me.GroupBox18.Controls.Add(Me.Label91)
        Me.GroupBox18.Controls.Add(Me.Label95)
        Me.GroupBox18.Controls.Add(Me.Label96)
        Me.GroupBox18.Controls.Add(Me.Label97)
        Me.GroupBox18.Controls.Add(Me.Label98)
        Me.GroupBox18.Location = New System.Drawing.Point(193, 1)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(224, 315)
        Me.GroupBox18.TabIndex = 110
        Me.GroupBox18.TabStop = False
        '
        'Label131
        '
        Me.Label131.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label131.Location = New System.Drawing.Point(8, 347)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(110, 13)
        Me.Label131.TabIndex = 237
        Me.Label131.Text = "Merchandising Rating"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label99.Location = New System.Drawing.Point(8, 249)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(76, 13)
        Me.Label99.TabIndex = 223
        Me.Label99.Text = "Dairy Products"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label100.Location = New System.Drawing.Point(7, 285)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(25, 13)
        Me.Label100.TabIndex = 225
        Me.Label100.Text = "Deli"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label101.Location = New System.Drawing.Point(8, 179)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(86, 13)
        Me.Label101.TabIndex = 219
        Me.Label101.Text = "Cooked Noodles"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label102.Location = New System.Drawing.Point(8, 214)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(35, 13)
        Me.Label102.TabIndex = 221
        Me.Label102.Text = "Bento"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label91.Location = New System.Drawing.Point(8, 109)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(55, 13)
        Me.Label91.TabIndex = 215
        Me.Label91.Text = "Fresh Fish"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label95.Location = New System.Drawing.Point(8, 144)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(60, 13)
        Me.Label95.TabIndex = 217
        Me.Label95.Text = "Fresh Meat"
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.LightGray
        Me.Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label96.Location = New System.Drawing.Point(3, 15)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(213, 15)
        Me.Label96.TabIndex = 213
        Me.Label96.Text = "19. Product Display Size"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label97.Location = New System.Drawing.Point(8, 39)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(102, 13)
        Me.Label97.TabIndex = 209
        Me.Label97.Text = "Room Temp Liquors"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(8, 74)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(47, 13)
        Me.Label98.TabIndex = 211
        Me.Label98.Text = "Produce"
        '
        'GroupBox17
        '
        Me.GroupBox17.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox17.Controls.Add(Me.CheckBox22)
        Me.GroupBox17.Controls.Add(Me.CheckBox21)
        Me.GroupBox17.Controls.Add(Me.CheckBox20)
        Me.GroupBox17.Controls.Add(Me.CheckBox19)
        Me.GroupBox17.Controls.Add(Me.CheckBox18)
        Me.GroupBox17.Controls.Add(Me.CheckBox17)
        Me.GroupBox17.Controls.Add(Me.CheckBox16)
        Me.GroupBox17.Controls.Add(Me.CheckBox15)
        Me.GroupBox17.Controls.Add(Me.CheckBox14)
        Me.GroupBox17.Controls.Add(Me.CheckBox13)
        Me.GroupBox17.Controls.Add(Me.CheckBox10)
        Me.GroupBox17.Controls.Add(Me.Label92)
        Me.GroupBox17.Controls.Add(Me.Label93)
        Me.GroupBox17.Controls.Add(Me.Label94)
        Me.GroupBox17.Controls.Add(Me.Label90)
        Me.GroupBox17.Controls.Add(Me.Label84)
        Me.GroupBox17.Controls.Add(Me.Label85)
        Me.GroupBox17.Controls.Add(Me.Label86)
        Me.GroupBox17.Controls.Add(Me.Label87)
        Me.GroupBox17.Controls.Add(Me.Label88)
        Me.GroupBox17.Controls.Add(Me.Label89)
        Me.GroupBox17.Controls.Add(Me.Label78)
        Me.GroupBox17.Controls.Add(Me.Label83)
        Me.GroupBox17.Location = New System.Drawing.Point(11, 1)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(182, 315)
        Me.GroupBox17.TabIndex = 90
        Me.GroupBox17.TabStop = False
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.BackColor = System.Drawing.Color.Plum
        Me.CheckBox22.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox22.Location = New System.Drawing.Point(140, 293)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22.TabIndex = 108
        Me.CheckBox22.Tag = "MISC_GOODS_OFFR"
        Me.CheckBox22.UseVisualStyleBackColor = False
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.BackColor = System.Drawing.Color.Plum
        Me.CheckBox21.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox21.Location = New System.Drawing.Point(140, 267)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21.TabIndex = 107
        Me.CheckBox21.Tag = "LUXURY_GOODS_OFFR"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.BackColor = System.Drawing.Color.Plum
        Me.CheckBox20.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox20.Location = New System.Drawing.Point(140, 241)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20.TabIndex = 106
        Me.CheckBox20.Tag = "SEAWEEDS_OFFR"
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.BackColor = System.Drawing.Color.Plum
        Me.CheckBox19.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(140, 216)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19.TabIndex = 105
        Me.CheckBox19.Tag = "SPICES_OFFR"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.BackColor = System.Drawing.Color.Plum
        Me.CheckBox18.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox18.Location = New System.Drawing.Point(140, 189)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18.TabIndex = 103
        Me.CheckBox18.Tag = "SWEETS_OFFR"
        Me.CheckBox18.UseVisualStyleBackColor = False
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.BackColor = System.Drawing.Color.Plum
        Me.CheckBox17.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox17.Location = New System.Drawing.Point(140, 163)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox17.TabIndex = 102
        Me.CheckBox17.Tag = "LIQUOR_OFFR"
        Me.CheckBox17.UseVisualStyleBackColor = False
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.BackColor = System.Drawing.Color.Plum
        Me.CheckBox16.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox16.Location = New System.Drawing.Point(140, 137)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox16.TabIndex = 101
        Me.CheckBox16.Tag = "BEVERAGES_OFFR"
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.BackColor = System.Drawing.Color.Plum
        Me.CheckBox15.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox15.Location = New System.Drawing.Point(140, 110)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox15.TabIndex = 100
        Me.CheckBox15.Tag = "ICECREAM_OFFR"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.BackColor = System.Drawing.Color.Plum
        Me.CheckBox14.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(140, 84)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox14.TabIndex = 99
        Me.CheckBox14.Tag = "FROZEN_OFFR"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.BackColor = System.Drawing.Color.Plum
        Me.CheckBox13.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(140, 59)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox13.TabIndex = 98
        Me.CheckBox13.Tag = "BREAD_OFFR"
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.BackColor = System.Drawing.Color.Plum
        Me.CheckBox10.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox10.Location = New System.Drawing.Point(140, 37)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox10.TabIndex = 95
        Me.CheckBox10.Tag = "RAW_NOODLES_OFFR"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(17, 294)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(74, 13)
        Me.Label92.TabIndex = 218
        Me.Label92.Text = "Miscellaneous"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label93.Location = New System.Drawing.Point(17, 268)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(72, 13)
        Me.Label93.TabIndex = 222
        Me.Label93.Text = "Luxury Goods"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label94.Location = New System.Drawing.Point(17, 242)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(57, 13)
        Me.Label94.TabIndex = 217
        Me.Label94.Text = "Seaweeds"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(17, 190)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(42, 13)
        Me.Label90.TabIndex = 216
        Me.Label90.Text = "Sweets"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(17, 216)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(39, 13)
        Me.Label84.TabIndex = 209
        Me.Label84.Text = "Spices"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(16, 164)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(64, 13)
        Me.Label85.TabIndex = 208
        Me.Label85.Text = "Liquor, Beer"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label86.Location = New System.Drawing.Point(16, 138)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(93, 13)
        Me.Label86.TabIndex = 214
        Me.Label86.Text = "Beverages, Water"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label87.Location = New System.Drawing.Point(17, 112)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(55, 13)
        Me.Label87.TabIndex = 205
        Me.Label87.Text = "Ice Cream"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label88.Location = New System.Drawing.Point(17, 86)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(66, 13)
        Me.Label88.TabIndex = 204
        Me.Label88.Text = "Frozen Food"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(17, 60)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(35, 13)
        Me.Label89.TabIndex = 203
        Me.Label89.Text = "Bread"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label78.Location = New System.Drawing.Point(16, 39)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(71, 13)
        Me.Label78.TabIndex = 199
        Me.Label78.Text = "Raw Noodles"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.LightGray
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(9, 14)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(148, 15)
        Me.Label83.TabIndex = 188
        Me.Label83.Text = "18. Products Offered"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(96, 135)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(145, 21)
        Me.ComboBox1.TabIndex = 209
        Me.ComboBox1.Tag = "EX_SHUKEI_NAME_TXT"
        '
        'ComboBox12
        '
        Me.ComboBox12.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(96, 160)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(145, 21)
        Me.ComboBox12.TabIndex = 210
        Me.ComboBox12.Tag = "EX_REGION_NAME_TXT"
        '
        'ComboBox14
        '
        Me.ComboBox14.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(336, 158)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(65, 21)
        Me.ComboBox14.TabIndex = 212
        Me.ComboBox14.Tag = "REGION_CODE"
        '
        'ComboBox20
        '
        Me.ComboBox20.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(336, 133)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(65, 21)
        Me.ComboBox20.TabIndex = 211
        Me.ComboBox20.Tag = "SHUKEI_CODE"
        '
        'ComboBox21
        '
        Me.ComboBox21.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Location = New System.Drawing.Point(484, 158)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(133, 21)
        Me.ComboBox21.TabIndex = 214
        Me.ComboBox21.Tag = "EX_SUBURB_CODE"
        '
        'ComboBox22
        '
        Me.ComboBox22.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Location = New System.Drawing.Point(466, 133)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(151, 21)
        Me.ComboBox22.TabIndex = 213
        Me.ComboBox22.Tag = "SUBURB"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.ItemHeight = 13
        Me.ComboBox2.Location = New System.Drawing.Point(246, 74)
        Me.ComboBox2.LookUp = "TYPE_STORE"
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(128, 21)
        Me.ComboBox2.TabIndex = 9
        Me.ComboBox2.Tag = "TYPE_BUSINESS_LK"
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.ItemHeight = 13
        Me.ComboBox6.Location = New System.Drawing.Point(484, 74)
        Me.ComboBox6.LookUp = "OPTYP"
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(132, 21)
        Me.ComboBox6.TabIndex = 10
        Me.ComboBox6.Tag = "TYPE_OF_OPERATION"
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.ItemHeight = 13
        Me.ComboBox5.Location = New System.Drawing.Point(522, 103)
        Me.ComboBox5.LookUp = "STREET_TYPE_LK"
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(94, 21)
        Me.ComboBox5.TabIndex = 12
        Me.ComboBox5.Tag = "STREET_TYPE_LK"
        '
        'ComboBox10
        '
        Me.ComboBox10.BackColor = System.Drawing.Color.Khaki
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.ItemHeight = 13
        Me.ComboBox10.Location = New System.Drawing.Point(87, 66)
        Me.ComboBox10.LookUp = "LOT_SIZE_RANGE"
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(109, 21)
        Me.ComboBox10.TabIndex = 21
        Me.ComboBox10.Tag = "LOT_DEPTH_RANGE_LK"
        '
        'ComboBox9
        '
        Me.ComboBox9.BackColor = System.Drawing.Color.Khaki
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.ItemHeight = 13
        Me.ComboBox9.Location = New System.Drawing.Point(86, 39)
        Me.ComboBox9.LookUp = "LOT_SIZE_RANGE"
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(109, 21)
        Me.ComboBox9.TabIndex = 20
        Me.ComboBox9.Tag = "LOT_FRONT_RANGE_LK"
        '
        'ComboBox8
        '
        Me.ComboBox8.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.ItemHeight = 13
        Me.ComboBox8.Location = New System.Drawing.Point(287, 68)
        Me.ComboBox8.LookUp = "LANES_COUNT"
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(115, 21)
        Me.ComboBox8.TabIndex = 25
        Me.ComboBox8.Tag = "SIDE_STREET_LANE_CNT"
        '
        'ComboBox7
        '
        Me.ComboBox7.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.ItemHeight = 13
        Me.ComboBox7.Location = New System.Drawing.Point(288, 42)
        Me.ComboBox7.LookUp = "LANES_COUNT"
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(115, 21)
        Me.ComboBox7.TabIndex = 24
        Me.ComboBox7.Tag = "FRONT_STREET_LANE_CNT"
        '
        'ComboBox4
        '
        Me.ComboBox4.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.ItemHeight = 13
        Me.ComboBox4.Location = New System.Drawing.Point(89, 69)
        Me.ComboBox4.LookUp = "TRAFFIC_RANGE"
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(119, 21)
        Me.ComboBox4.TabIndex = 23
        Me.ComboBox4.Tag = "SEC_TRAF_LK"
        '
        'ComboBox3
        '
        Me.ComboBox3.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.ItemHeight = 13
        Me.ComboBox3.Location = New System.Drawing.Point(88, 44)
        Me.ComboBox3.LookUp = "TRAFFIC_RANGE"
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(119, 21)
        Me.ComboBox3.TabIndex = 22
        Me.ComboBox3.Tag = "PRI_TRAF_LK"
        '
        'ComboBox15
        '
        Me.ComboBox15.BackColor = System.Drawing.Color.Khaki
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.ItemHeight = 13
        Me.ComboBox15.Location = New System.Drawing.Point(97, 81)
        Me.ComboBox15.LookUp = "ENTERING_ACCESSIBILITY"
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(69, 21)
        Me.ComboBox15.TabIndex = 32
        Me.ComboBox15.Tag = "PARKING_ACCESS_SIDE_CODE"
        '
        'ComboBox11
        '
        Me.ComboBox11.BackColor = System.Drawing.Color.Khaki
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.ItemHeight = 13
        Me.ComboBox11.Location = New System.Drawing.Point(97, 44)
        Me.ComboBox11.LookUp = "ENTERING_ACCESSIBILITY"
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(69, 21)
        Me.ComboBox11.TabIndex = 31
        Me.ComboBox11.Tag = "PARKING_ACCESS_FRONT_CODE"
        '
        'ComboDORVANEX2
        '
        Me.ComboDORVANEX2.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX2.FormattingEnabled = True
        Me.ComboDORVANEX2.ItemHeight = 13
        Me.ComboDORVANEX2.Location = New System.Drawing.Point(164, 76)
        Me.ComboDORVANEX2.LookUp = "CURB_PARKING"
        Me.ComboDORVANEX2.Name = "ComboDORVANEX2"
        Me.ComboDORVANEX2.Size = New System.Drawing.Size(122, 21)
        Me.ComboDORVANEX2.TabIndex = 38
        Me.ComboDORVANEX2.Tag = "CURB_PARKING_RATE"
        '
        'ComboBox13
        '
        Me.ComboBox13.BackColor = System.Drawing.Color.Khaki
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.ItemHeight = 13
        Me.ComboBox13.Location = New System.Drawing.Point(164, 32)
        Me.ComboBox13.LookUp = "PARKING_CONV_RATE"
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(122, 21)
        Me.ComboBox13.TabIndex = 36
        Me.ComboBox13.Tag = "PARKING_CONVENIENCE_RATE"
        '
        'ComboDORVANEX5
        '
        Me.ComboDORVANEX5.BackColor = System.Drawing.Color.Plum
        Me.ComboDORVANEX5.FormattingEnabled = True
        Me.ComboDORVANEX5.ItemHeight = 13
        Me.ComboDORVANEX5.Location = New System.Drawing.Point(30, 166)
        Me.ComboDORVANEX5.LookUp = "DAY_CLOSED"
        Me.ComboDORVANEX5.Name = "ComboDORVANEX5"
        Me.ComboDORVANEX5.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX5.TabIndex = 45
        Me.ComboDORVANEX5.Tag = "DAY_CLOSED_PER_WEEK"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX5, "Decay Curve - Tactics only")
        '
        'ComboBox18
        '
        Me.ComboBox18.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.ItemHeight = 13
        Me.ComboBox18.Location = New System.Drawing.Point(18, 202)
        Me.ComboBox18.LookUp = "PROXIMITY_RATING"
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(122, 21)
        Me.ComboBox18.TabIndex = 72
        Me.ComboBox18.Tag = "PROXIMITY_OTHER_RATE"
        '
        'ComboBox19
        '
        Me.ComboBox19.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.ItemHeight = 13
        Me.ComboBox19.Location = New System.Drawing.Point(18, 157)
        Me.ComboBox19.LookUp = "PROXIMITY_RATING"
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(124, 21)
        Me.ComboBox19.TabIndex = 71
        Me.ComboBox19.Tag = "PROXIMITY_MAJOR_PARKING_RATE"
        '
        'ComboBox16
        '
        Me.ComboBox16.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.ItemHeight = 13
        Me.ComboBox16.Location = New System.Drawing.Point(18, 108)
        Me.ComboBox16.LookUp = "PROXIMITY_RATING"
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(122, 21)
        Me.ComboBox16.TabIndex = 70
        Me.ComboBox16.Tag = "PROXIMITY_SCHOOLS_RATE"
        '
        'ComboBox17
        '
        Me.ComboBox17.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.ItemHeight = 13
        Me.ComboBox17.Location = New System.Drawing.Point(18, 63)
        Me.ComboBox17.LookUp = "PROXIMITY_RATING"
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(122, 21)
        Me.ComboBox17.TabIndex = 69
        Me.ComboBox17.Tag = "PROX_SUBWAY_RAIL_RATE"
        '
        'ComboBox37
        '
        Me.ComboBox37.BackColor = System.Drawing.Color.Plum
        Me.ComboBox37.FormattingEnabled = True
        Me.ComboBox37.ItemHeight = 13
        Me.ComboBox37.Location = New System.Drawing.Point(299, 142)
        Me.ComboBox37.LookUp = "PRODUCT_RATING"
        Me.ComboBox37.Name = "ComboBox37"
        Me.ComboBox37.Size = New System.Drawing.Size(101, 21)
        Me.ComboBox37.TabIndex = 160
        Me.ComboBox37.Tag = "INSIDE_PROMO_MERCH_RATE"
        '
        'ComboBox38
        '
        Me.ComboBox38.BackColor = System.Drawing.Color.Plum
        Me.ComboBox38.FormattingEnabled = True
        Me.ComboBox38.ItemHeight = 13
        Me.ComboBox38.Location = New System.Drawing.Point(299, 118)
        Me.ComboBox38.LookUp = "PRODUCT_RATING"
        Me.ComboBox38.Name = "ComboBox38"
        Me.ComboBox38.Size = New System.Drawing.Size(101, 21)
        Me.ComboBox38.TabIndex = 159
        Me.ComboBox38.Tag = "OUT_OF_STOCK_RATING"
        '
        'ComboBox35
        '
        Me.ComboBox35.BackColor = System.Drawing.Color.Plum
        Me.ComboBox35.FormattingEnabled = True
        Me.ComboBox35.ItemHeight = 13
        Me.ComboBox35.Location = New System.Drawing.Point(299, 94)
        Me.ComboBox35.LookUp = "PRODUCT_RATING"
        Me.ComboBox35.Name = "ComboBox35"
        Me.ComboBox35.Size = New System.Drawing.Size(101, 21)
        Me.ComboBox35.TabIndex = 158
        Me.ComboBox35.Tag = "NEATNESS_OF_ITEM_DISPLAY_RATE"
        '
        'ComboBox36
        '
        Me.ComboBox36.BackColor = System.Drawing.Color.Plum
        Me.ComboBox36.FormattingEnabled = True
        Me.ComboBox36.ItemHeight = 13
        Me.ComboBox36.Location = New System.Drawing.Point(81, 142)
        Me.ComboBox36.LookUp = "PRODUCT_RATING"
        Me.ComboBox36.Name = "ComboBox36"
        Me.ComboBox36.Size = New System.Drawing.Size(101, 21)
        Me.ComboBox36.TabIndex = 155
        Me.ComboBox36.Tag = "APPARATUS_UTENSIL_RATE"
        '
        'ComboBox33
        '
        Me.ComboBox33.BackColor = System.Drawing.Color.Plum
        Me.ComboBox33.FormattingEnabled = True
        Me.ComboBox33.ItemHeight = 13
        Me.ComboBox33.Location = New System.Drawing.Point(299, 70)
        Me.ComboBox33.LookUp = "PRODUCT_RATING"
        Me.ComboBox33.Name = "ComboBox33"
        Me.ComboBox33.Size = New System.Drawing.Size(101, 21)
        Me.ComboBox33.TabIndex = 157
        Me.ComboBox33.Tag = "PRICE_CARD_DISPLAY_RATE"
        '
        'ComboBox34
        '
        Me.ComboBox34.BackColor = System.Drawing.Color.Plum
        Me.ComboBox34.FormattingEnabled = True
        Me.ComboBox34.ItemHeight = 13
        Me.ComboBox34.Location = New System.Drawing.Point(299, 46)
        Me.ComboBox34.LookUp = "PRODUCT_RATING"
        Me.ComboBox34.Name = "ComboBox34"
        Me.ComboBox34.Size = New System.Drawing.Size(101, 21)
        Me.ComboBox34.TabIndex = 156
        Me.ComboBox34.Tag = "CLERK_SERVICE_RATE"
        '
        'ComboBox31
        '
        Me.ComboBox31.BackColor = System.Drawing.Color.Khaki
        Me.ComboBox31.FormattingEnabled = True
        Me.ComboBox31.ItemHeight = 13
        Me.ComboBox31.Location = New System.Drawing.Point(81, 118)
        Me.ComboBox31.LookUp = "PRODUCT_RATING"
        Me.ComboBox31.Name = "ComboBox31"
        Me.ComboBox31.Size = New System.Drawing.Size(101, 21)
        Me.ComboBox31.TabIndex = 154
        Me.ComboBox31.Tag = "CLEANNESS_RATE"
        '
        'ComboBox32
        '
        Me.ComboBox32.BackColor = System.Drawing.Color.Khaki
        Me.ComboBox32.FormattingEnabled = True
        Me.ComboBox32.ItemHeight = 13
        Me.ComboBox32.Location = New System.Drawing.Point(81, 94)
        Me.ComboBox32.LookUp = "PRODUCT_RATING"
        Me.ComboBox32.Name = "ComboBox32"
        Me.ComboBox32.Size = New System.Drawing.Size(101, 21)
        Me.ComboBox32.TabIndex = 153
        Me.ComboBox32.Tag = "BUILDING_APPEARANCE_RATE"
        '
        'ComboBox30
        '
        Me.ComboBox30.BackColor = System.Drawing.Color.Khaki
        Me.ComboBox30.FormattingEnabled = True
        Me.ComboBox30.ItemHeight = 13
        Me.ComboBox30.Location = New System.Drawing.Point(81, 70)
        Me.ComboBox30.LookUp = "PRODUCT_RATING"
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Size = New System.Drawing.Size(101, 21)
        Me.ComboBox30.TabIndex = 152
        Me.ComboBox30.Tag = "VIS_RATE"
        '
        'ComboBox29
        '
        Me.ComboBox29.BackColor = System.Drawing.Color.Khaki
        Me.ComboBox29.FormattingEnabled = True
        Me.ComboBox29.ItemHeight = 13
        Me.ComboBox29.Location = New System.Drawing.Point(81, 46)
        Me.ComboBox29.LookUp = "PRODUCT_RATING"
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Size = New System.Drawing.Size(101, 21)
        Me.ComboBox29.TabIndex = 151
        Me.ComboBox29.Tag = "ACC_RATE"
        '
        'ComboDORVANEX4
        '
        Me.ComboDORVANEX4.BackColor = System.Drawing.Color.Gainsboro
        Me.ComboDORVANEX4.FormattingEnabled = True
        Me.ComboDORVANEX4.ItemHeight = 13
        Me.ComboDORVANEX4.Location = New System.Drawing.Point(23, 168)
        Me.ComboDORVANEX4.LookUp = "NEW_ALTER_CLOSE"
        Me.ComboDORVANEX4.Name = "ComboDORVANEX4"
        Me.ComboDORVANEX4.Size = New System.Drawing.Size(166, 21)
        Me.ComboDORVANEX4.TabIndex = 138
        Me.ComboDORVANEX4.Tag = "NEW_ALTER_CLOSE_LK"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX4, "Decay Curve - Tactics only")
        '
        'ComboDORVANEX3
        '
        Me.ComboDORVANEX3.BackColor = System.Drawing.Color.Gainsboro
        Me.ComboDORVANEX3.FormattingEnabled = True
        Me.ComboDORVANEX3.ItemHeight = 13
        Me.ComboDORVANEX3.Location = New System.Drawing.Point(110, 483)
        Me.ComboDORVANEX3.LookUp = "CI_CURVE"
        Me.ComboDORVANEX3.Name = "ComboDORVANEX3"
        Me.ComboDORVANEX3.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX3.TabIndex = 134
        Me.ComboDORVANEX3.Tag = "CI_CURVE"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX3, "Decay Curve - Tactics only")
        '
        'ComboDORVANEX13
        '
        Me.ComboDORVANEX13.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX13.FormattingEnabled = True
        Me.ComboDORVANEX13.ItemHeight = 13
        Me.ComboDORVANEX13.Location = New System.Drawing.Point(114, 279)
        Me.ComboDORVANEX13.LookUp = "PROD_DELI"
        Me.ComboDORVANEX13.Name = "ComboDORVANEX13"
        Me.ComboDORVANEX13.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX13.TabIndex = 118
        Me.ComboDORVANEX13.Tag = "GONDOLA_SIZE_DELI"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX13, "Deli Gondola Size")
        '
        'ComboDORVANEX12
        '
        Me.ComboDORVANEX12.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX12.FormattingEnabled = True
        Me.ComboDORVANEX12.ItemHeight = 13
        Me.ComboDORVANEX12.Location = New System.Drawing.Point(114, 244)
        Me.ComboDORVANEX12.LookUp = "PROD_DAIRY"
        Me.ComboDORVANEX12.Name = "ComboDORVANEX12"
        Me.ComboDORVANEX12.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX12.TabIndex = 117
        Me.ComboDORVANEX12.Tag = "GONDOLA_SIZE_DAIRY"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX12, "Dairy Gondola Size")
        '
        'ComboDORVANEX11
        '
        Me.ComboDORVANEX11.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX11.FormattingEnabled = True
        Me.ComboDORVANEX11.ItemHeight = 13
        Me.ComboDORVANEX11.Location = New System.Drawing.Point(114, 209)
        Me.ComboDORVANEX11.LookUp = "PROD_BENTO"
        Me.ComboDORVANEX11.Name = "ComboDORVANEX11"
        Me.ComboDORVANEX11.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX11.TabIndex = 116
        Me.ComboDORVANEX11.Tag = "GONDOLA_SIZE_BENTO"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX11, "Bento Gondola Size")
        '
        'ComboDORVANEX10
        '
        Me.ComboDORVANEX10.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX10.FormattingEnabled = True
        Me.ComboDORVANEX10.ItemHeight = 13
        Me.ComboDORVANEX10.Location = New System.Drawing.Point(114, 174)
        Me.ComboDORVANEX10.LookUp = "PROD_NOODLES"
        Me.ComboDORVANEX10.Name = "ComboDORVANEX10"
        Me.ComboDORVANEX10.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX10.TabIndex = 115
        Me.ComboDORVANEX10.Tag = "GONDOLA_SIZE_COOKED_NOODLES"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX10, "Cooked Noodles Gondola Size")
        '
        'ComboDORVANEX9
        '
        Me.ComboDORVANEX9.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX9.FormattingEnabled = True
        Me.ComboDORVANEX9.ItemHeight = 13
        Me.ComboDORVANEX9.Location = New System.Drawing.Point(114, 139)
        Me.ComboDORVANEX9.LookUp = "PROD_MEAT"
        Me.ComboDORVANEX9.Name = "ComboDORVANEX9"
        Me.ComboDORVANEX9.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX9.TabIndex = 114
        Me.ComboDORVANEX9.Tag = "GONDOLA_SIZE_FRESH_MEAT"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX9, "Fresh Meat Gondola Size")
        '
        'ComboDORVANEX8
        '
        Me.ComboDORVANEX8.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX8.FormattingEnabled = True
        Me.ComboDORVANEX8.ItemHeight = 13
        Me.ComboDORVANEX8.Location = New System.Drawing.Point(114, 104)
        Me.ComboDORVANEX8.LookUp = "PROD_FISH"
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8"
        Me.ComboDORVANEX8.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX8.TabIndex = 113
        Me.ComboDORVANEX8.Tag = "GONDOLA_SIZE_FRESH_FISH"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX8, "Fresh Fish Gondola Size")
        '
        'ComboDORVANEX7
        '
        Me.ComboDORVANEX7.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX7.FormattingEnabled = True
        Me.ComboDORVANEX7.ItemHeight = 13
        Me.ComboDORVANEX7.Location = New System.Drawing.Point(114, 69)
        Me.ComboDORVANEX7.LookUp = "PROD_PRODUCE"
        Me.ComboDORVANEX7.Name = "ComboDORVANEX7"
        Me.ComboDORVANEX7.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX7.TabIndex = 112
        Me.ComboDORVANEX7.Tag = "GONDOLA_SIZE_PRODUCE"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX7, "Produce Gondola Size")
        '
        'ComboDORVANEX6
        '
        Me.ComboDORVANEX6.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX6.FormattingEnabled = True
        Me.ComboDORVANEX6.ItemHeight = 13
        Me.ComboDORVANEX6.Location = New System.Drawing.Point(114, 34)
        Me.ComboDORVANEX6.LookUp = "PROD_LIQUOR"
        Me.ComboDORVANEX6.Name = "ComboDORVANEX6"
        Me.ComboDORVANEX6.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX6.TabIndex = 111
        Me.ComboDORVANEX6.Tag = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX6, "Room Temp Gondolas Liquor")
        '
        'frmOnePAGER_JP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(655, 631)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.butDORVANEXNext)
        Me.Controls.Add(Me.Form_Header)
        Me.Controls.Add(Me.butDORVANEXPrevious)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmOnePAGER_JP"
        Me.Text = "ROForm"
        Me.TopMost = False
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboCVSBrand As System.Windows.Forms.ComboBox
    Friend WithEvents cboEX_KANJI_BRAND As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox11 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox13 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox15 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox2 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox3 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox4 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox5 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox6 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox7 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox8 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboBox9 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX2 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX5 As TorriVo.ComboDORVANEX
    Private components As System.ComponentModel.IContainer
    Friend WithEvents CVS_OFFERED As System.Windows.Forms.RadioButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents NONE_OFFERED As System.Windows.Forms.RadioButton
    Friend WithEvents PPControlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SUPER_OFFERED As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ErrorCheck As System.Windows.Forms.ToolStripButton
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Save As System.Windows.Forms.ToolStripButton
End Class
