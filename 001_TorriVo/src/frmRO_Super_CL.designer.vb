<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRO_Super_CL
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRO_Super_CL))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Save = New System.Windows.Forms.ToolStripButton()
        Me.ErrorCheck = New System.Windows.Forms.ToolStripButton()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PPControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tipo_Tactica = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Create_Alter_Tac = New System.Windows.Forms.ToolStripButton()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComboDORVANEX8 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX9 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX11 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX10 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX21 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX22 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX23 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX24 = New TorriVo.ComboDORVANEX()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX4 = New TorriVo.ComboDORVANEX()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX1 = New TorriVo.ComboDORVANEX()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLon = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtLat = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX12 = New TorriVo.ComboDORVANEX()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ComboDORVANEX16 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX15 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX14 = New TorriVo.ComboDORVANEX()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CheckBox63 = New System.Windows.Forms.CheckBox()
        Me.CheckBox62 = New System.Windows.Forms.CheckBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX5 = New TorriVo.ComboDORVANEX()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX2 = New TorriVo.ComboDORVANEX()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX13 = New TorriVo.ComboDORVANEX()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX18 = New TorriVo.ComboDORVANEX()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.CboBox37 = New TorriVo.ComboDORVANEX()
        Me.CboBox38 = New TorriVo.ComboDORVANEX()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CboBox35 = New TorriVo.ComboDORVANEX()
        Me.CboBox36 = New TorriVo.ComboDORVANEX()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.CboBox33 = New TorriVo.ComboDORVANEX()
        Me.CboBox34 = New TorriVo.ComboDORVANEX()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.CboBox31 = New TorriVo.ComboDORVANEX()
        Me.CboBox32 = New TorriVo.ComboDORVANEX()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.CboBox30 = New TorriVo.ComboDORVANEX()
        Me.CboBox29 = New TorriVo.ComboDORVANEX()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.GroupBoxclasificacion = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX3 = New TorriVo.ComboDORVANEX()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX7 = New TorriVo.ComboDORVANEX()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboDORVANEX6 = New TorriVo.ComboDORVANEX()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.txtOUTL_ID = New System.Windows.Forms.TextBox()
        Me.GroupBoxAreaVenta = New System.Windows.Forms.GroupBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.cboCVSBrand = New System.Windows.Forms.ComboBox()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBoxclasificacion.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxAreaVenta.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save, Me.ErrorCheck, Me.FileToolStripMenuItem, Me.Tipo_Tactica, Me.ToolStripButton1, Me.Create_Alter_Tac})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(260, 27)
        Me.MenuStrip1.TabIndex = 425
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
        'Tipo_Tactica
        '
        Me.Tipo_Tactica.Name = "Tipo_Tactica"
        Me.Tipo_Tactica.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton1.Text = "ToolStripButton3"
        Me.ToolStripButton1.ToolTipText = "Verficar Errores"
        '
        'Create_Alter_Tac
        '
        Me.Create_Alter_Tac.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Create_Alter_Tac.Image = My.Resources.Resources.WRENCH1
        Me.Create_Alter_Tac.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Create_Alter_Tac.Name = "Create_Alter_Tac"
        Me.Create_Alter_Tac.Size = New System.Drawing.Size(23, 20)
        Me.Create_Alter_Tac.Text = "Guardar"
        Me.Create_Alter_Tac.ToolTipText = "Grabar"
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
        'ComboDORVANEX8
        '
        Me.ComboDORVANEX8.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX8.FormattingEnabled = True
        Me.ComboDORVANEX8.ItemHeight = 13
        Me.ComboDORVANEX8.Location = New System.Drawing.Point(115, 189)
        Me.ComboDORVANEX8.LookUp = "PROD_DELI"
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8"
        Me.ComboDORVANEX8.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX8.TabIndex = 118
        Me.ComboDORVANEX8.Tag = "GONDOLA_SIZE_FRESH_FISH"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX8, "Deli Gondola Size")
        '
        'ComboDORVANEX9
        '
        Me.ComboDORVANEX9.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX9.FormattingEnabled = True
        Me.ComboDORVANEX9.ItemHeight = 13
        Me.ComboDORVANEX9.Location = New System.Drawing.Point(115, 166)
        Me.ComboDORVANEX9.LookUp = "PROD_DAIRY"
        Me.ComboDORVANEX9.Name = "ComboDORVANEX9"
        Me.ComboDORVANEX9.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX9.TabIndex = 117
        Me.ComboDORVANEX9.Tag = "GONDOLA_SIZE_DAIRY"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX9, "Dairy Gondola Size")
        '
        'ComboDORVANEX11
        '
        Me.ComboDORVANEX11.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX11.FormattingEnabled = True
        Me.ComboDORVANEX11.ItemHeight = 13
        Me.ComboDORVANEX11.Location = New System.Drawing.Point(115, 143)
        Me.ComboDORVANEX11.LookUp = "PROD_BENTO"
        Me.ComboDORVANEX11.Name = "ComboDORVANEX11"
        Me.ComboDORVANEX11.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX11.TabIndex = 116
        Me.ComboDORVANEX11.Tag = "GONDOLA_SIZE_PRODUCE"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX11, "Bento Gondola Size")
        '
        'ComboDORVANEX10
        '
        Me.ComboDORVANEX10.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX10.FormattingEnabled = True
        Me.ComboDORVANEX10.ItemHeight = 13
        Me.ComboDORVANEX10.Location = New System.Drawing.Point(115, 120)
        Me.ComboDORVANEX10.LookUp = "PROD_NOODLES"
        Me.ComboDORVANEX10.Name = "ComboDORVANEX10"
        Me.ComboDORVANEX10.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX10.TabIndex = 115
        Me.ComboDORVANEX10.Tag = "GONDOLA_SIZE_DELI"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX10, "Cooked Noodles Gondola Size")
        '
        'ComboDORVANEX21
        '
        Me.ComboDORVANEX21.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX21.FormattingEnabled = True
        Me.ComboDORVANEX21.ItemHeight = 13
        Me.ComboDORVANEX21.Location = New System.Drawing.Point(115, 97)
        Me.ComboDORVANEX21.LookUp = "PROD_MEAT"
        Me.ComboDORVANEX21.Name = "ComboDORVANEX21"
        Me.ComboDORVANEX21.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX21.TabIndex = 114
        Me.ComboDORVANEX21.Tag = "GONDOLA_SIZE_BENTO"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX21, "Fresh Meat Gondola Size")
        '
        'ComboDORVANEX22
        '
        Me.ComboDORVANEX22.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX22.FormattingEnabled = True
        Me.ComboDORVANEX22.ItemHeight = 13
        Me.ComboDORVANEX22.Location = New System.Drawing.Point(115, 74)
        Me.ComboDORVANEX22.LookUp = "PROD_FISH"
        Me.ComboDORVANEX22.Name = "ComboDORVANEX22"
        Me.ComboDORVANEX22.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX22.TabIndex = 113
        Me.ComboDORVANEX22.Tag = "GONDOLA_SIZE_FRESH_MEAT"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX22, "Fresh Fish Gondola Size")
        '
        'ComboDORVANEX23
        '
        Me.ComboDORVANEX23.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX23.FormattingEnabled = True
        Me.ComboDORVANEX23.ItemHeight = 13
        Me.ComboDORVANEX23.Location = New System.Drawing.Point(115, 51)
        Me.ComboDORVANEX23.LookUp = "PROD_PRODUCE"
        Me.ComboDORVANEX23.Name = "ComboDORVANEX23"
        Me.ComboDORVANEX23.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX23.TabIndex = 112
        Me.ComboDORVANEX23.Tag = "GONDOLA_SIZE_COOKED_NOODLES"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX23, "Produce Gondola Size")
        '
        'ComboDORVANEX24
        '
        Me.ComboDORVANEX24.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX24.FormattingEnabled = True
        Me.ComboDORVANEX24.ItemHeight = 13
        Me.ComboDORVANEX24.Location = New System.Drawing.Point(115, 28)
        Me.ComboDORVANEX24.LookUp = "PROD_LIQUOR"
        Me.ComboDORVANEX24.Name = "ComboDORVANEX24"
        Me.ComboDORVANEX24.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX24.TabIndex = 111
        Me.ComboDORVANEX24.Tag = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX24, "Room Temp Gondolas Liquor")
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(7, 30)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(820, 696)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 426
        Me.TabControl1.Tag = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox20)
        Me.TabPage1.Controls.Add(Me.GroupBoxclasificacion)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBoxAreaVenta)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.GroupBox25)
        Me.TabPage1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(812, 670)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Pg 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(259, 531)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(544, 125)
        Me.TextBox3.TabIndex = 516
        Me.TextBox3.Tag = "COMMENTS"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox5.Controls.Add(Me.TextBox41)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(408, 129)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(159, 57)
        Me.GroupBox5.TabIndex = 515
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Venta estimada"
        '
        'TextBox41
        '
        Me.TextBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.Location = New System.Drawing.Point(32, 24)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(99, 20)
        Me.TextBox41.TabIndex = 64
        Me.TextBox41.Tag = "#P1_VOL"
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.Label116)
        Me.GroupBox3.Controls.Add(Me.ComboDORVANEX4)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.TextBox26)
        Me.GroupBox3.Controls.Add(Me.TextBox24)
        Me.GroupBox3.Controls.Add(Me.TextBox18)
        Me.GroupBox3.Controls.Add(Me.TextBox17)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(256, 419)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(314, 106)
        Me.GroupBox3.TabIndex = 514
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Overrides"
        '
        'Label116
        '
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(231, 30)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(58, 18)
        Me.Label116.TabIndex = 503
        Me.Label116.Text = "CI Curve"
        '
        'ComboDORVANEX4
        '
        Me.ComboDORVANEX4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX4.FormattingEnabled = True
        Me.ComboDORVANEX4.Location = New System.Drawing.Point(225, 52)
        Me.ComboDORVANEX4.LookUp = "CI_CURVE"
        Me.ComboDORVANEX4.Name = "ComboDORVANEX4"
        Me.ComboDORVANEX4.Size = New System.Drawing.Size(74, 21)
        Me.ComboDORVANEX4.TabIndex = 504
        Me.ComboDORVANEX4.Tag = "CI_CURVE"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(115, 55)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(48, 13)
        Me.Label51.TabIndex = 225
        Me.Label51.Text = "Brand A."
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.Color.Tomato
        Me.TextBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.Location = New System.Drawing.Point(169, 53)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(38, 20)
        Me.TextBox26.TabIndex = 224
        Me.TextBox26.Tag = "#P1_PM_OVRD"
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.Color.Tomato
        Me.TextBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(65, 53)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(38, 20)
        Me.TextBox24.TabIndex = 223
        Me.TextBox24.Tag = "#P1_GM_OVRD"
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(169, 27)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(38, 20)
        Me.TextBox18.TabIndex = 222
        Me.TextBox18.Tag = "#P1_A_OVRD"
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.Black
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.ForeColor = System.Drawing.SystemColors.Info
        Me.TextBox17.Location = New System.Drawing.Point(65, 27)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(38, 20)
        Me.TextBox17.TabIndex = 221
        Me.TextBox17.Tag = "#P1_O_OVRD"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(16, 55)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(48, 13)
        Me.Label49.TabIndex = 220
        Me.Label49.Text = "Brand C."
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(109, 29)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(54, 13)
        Me.Label48.TabIndex = 219
        Me.Label48.Text = "Area SCR"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(8, 29)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(56, 13)
        Me.Label37.TabIndex = 218
        Me.Label37.Text = "Operación"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX8)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX9)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX11)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX10)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX21)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX22)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX23)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX24)
        Me.GroupBox2.Controls.Add(Me.Label99)
        Me.GroupBox2.Controls.Add(Me.Label100)
        Me.GroupBox2.Controls.Add(Me.Label101)
        Me.GroupBox2.Controls.Add(Me.Label102)
        Me.GroupBox2.Controls.Add(Me.Label95)
        Me.GroupBox2.Controls.Add(Me.Label97)
        Me.GroupBox2.Controls.Add(Me.Label98)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(574, 298)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(229, 227)
        Me.GroupBox2.TabIndex = 513
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Product Display Size"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(6, 148)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 13)
        Me.Label10.TabIndex = 226
        Me.Label10.Text = "Verduras"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label99.ForeColor = System.Drawing.Color.Black
        Me.Label99.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label99.Location = New System.Drawing.Point(8, 172)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(102, 13)
        Me.Label99.TabIndex = 223
        Me.Label99.Text = "Dairy Products"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label100.Location = New System.Drawing.Point(6, 193)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(102, 13)
        Me.Label100.TabIndex = 225
        Me.Label100.Text = "Otro"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label101.ForeColor = System.Drawing.Color.Black
        Me.Label101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label101.Location = New System.Drawing.Point(6, 100)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(102, 13)
        Me.Label101.TabIndex = 219
        Me.Label101.Text = "Panadería"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label102.ForeColor = System.Drawing.Color.Black
        Me.Label102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label102.Location = New System.Drawing.Point(6, 124)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(102, 13)
        Me.Label102.TabIndex = 221
        Me.Label102.Text = "Deli"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label95.ForeColor = System.Drawing.Color.Black
        Me.Label95.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label95.Location = New System.Drawing.Point(8, 77)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(102, 13)
        Me.Label95.TabIndex = 217
        Me.Label95.Text = "Carnicería"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label97.ForeColor = System.Drawing.Color.Black
        Me.Label97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label97.Location = New System.Drawing.Point(8, 33)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(102, 13)
        Me.Label97.TabIndex = 209
        Me.Label97.Text = "Vinos / Licores"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label98.ForeColor = System.Drawing.Color.Black
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(8, 53)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(102, 13)
        Me.Label98.TabIndex = 211
        Me.Label98.Text = "Cerveza"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox8.Controls.Add(Me.ComboDORVANEX1)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(260, 131)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(147, 54)
        Me.GroupBox8.TabIndex = 512
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Tipo Operación"
        '
        'ComboDORVANEX1
        '
        Me.ComboDORVANEX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX1.FormattingEnabled = True
        Me.ComboDORVANEX1.Location = New System.Drawing.Point(11, 20)
        Me.ComboDORVANEX1.LookUp = "TYPE_OF_OPERATION"
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1"
        Me.ComboDORVANEX1.Size = New System.Drawing.Size(99, 21)
        Me.ComboDORVANEX1.TabIndex = 227
        Me.ComboDORVANEX1.Tag = "TYPE_OF_OPERATION"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.txtLon)
        Me.GroupBox7.Controls.Add(Me.TextBox15)
        Me.GroupBox7.Controls.Add(Me.TextBox14)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.TextBox13)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.txtLat)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(435, 298)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(136, 121)
        Me.GroupBox7.TabIndex = 507
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Horas Operacion"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(16, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 16)
        Me.Label3.TabIndex = 512
        Me.Label3.Text = "Lon"
        Me.Label3.Visible = False
        '
        'txtLon
        '
        Me.txtLon.BackColor = System.Drawing.Color.White
        Me.txtLon.Location = New System.Drawing.Point(55, 131)
        Me.txtLon.Name = "txtLon"
        Me.txtLon.Size = New System.Drawing.Size(78, 22)
        Me.txtLon.TabIndex = 510
        Me.txtLon.Tag = "#LONX_NUM"
        Me.txtLon.Visible = False
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.Color.Plum
        Me.TextBox15.Location = New System.Drawing.Point(85, 87)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(45, 22)
        Me.TextBox15.TabIndex = 49
        Me.TextBox15.Tag = "#HOURS_SUN"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.Plum
        Me.TextBox14.Location = New System.Drawing.Point(85, 64)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(45, 22)
        Me.TextBox14.TabIndex = 48
        Me.TextBox14.Tag = "#HOURS_SAT"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(24, 150)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 16)
        Me.Label2.TabIndex = 508
        Me.Label2.Text = "Lat"
        Me.Label2.Visible = False
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.Plum
        Me.TextBox13.Location = New System.Drawing.Point(85, 41)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(45, 22)
        Me.TextBox13.TabIndex = 47
        Me.TextBox13.Tag = "#HOURS_MON_FRI"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(9, 90)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(74, 13)
        Me.Label29.TabIndex = 197
        Me.Label29.Text = "Domingo"
        '
        'txtLat
        '
        Me.txtLat.BackColor = System.Drawing.Color.White
        Me.txtLat.Location = New System.Drawing.Point(63, 140)
        Me.txtLat.Name = "txtLat"
        Me.txtLat.Size = New System.Drawing.Size(79, 22)
        Me.txtLat.TabIndex = 509
        Me.txtLat.Tag = "#LATY_NUM"
        Me.txtLat.Visible = False
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(9, 66)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(74, 13)
        Me.Label28.TabIndex = 196
        Me.Label28.Text = "Sabado"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(8, 46)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 13)
        Me.Label25.TabIndex = 195
        Me.Label25.Text = "Lunes-Viernes"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.ComboDORVANEX12)
        Me.GroupBox4.Controls.Add(Me.Label107)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.TextBox1)
        Me.GroupBox4.Controls.Add(Me.TextBox7)
        Me.GroupBox4.Controls.Add(Me.ComboDORVANEX16)
        Me.GroupBox4.Controls.Add(Me.ComboDORVANEX15)
        Me.GroupBox4.Controls.Add(Me.ComboDORVANEX14)
        Me.GroupBox4.Controls.Add(Me.Label131)
        Me.GroupBox4.Controls.Add(Me.Label114)
        Me.GroupBox4.Controls.Add(Me.TextBox21)
        Me.GroupBox4.Controls.Add(Me.TextBox22)
        Me.GroupBox4.Controls.Add(Me.PictureBox1)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.CheckBox63)
        Me.GroupBox4.Controls.Add(Me.CheckBox62)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 192)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(562, 103)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Trafico"
        '
        'ComboDORVANEX12
        '
        Me.ComboDORVANEX12.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboDORVANEX12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX12.FormattingEnabled = True
        Me.ComboDORVANEX12.Location = New System.Drawing.Point(453, 64)
        Me.ComboDORVANEX12.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX12.Name = "ComboDORVANEX12"
        Me.ComboDORVANEX12.Size = New System.Drawing.Size(93, 21)
        Me.ComboDORVANEX12.TabIndex = 261
        Me.ComboDORVANEX12.Tag = "TRAFFIC_PEDESTRIAN"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(366, 64)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(85, 13)
        Me.Label107.TabIndex = 260
        Me.Label107.Text = "Trafico Peatonal"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(236, 20)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(41, 18)
        Me.Label36.TabIndex = 259
        Me.Label36.Text = "Flujos"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(229, 64)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(52, 20)
        Me.TextBox1.TabIndex = 258
        Me.TextBox1.Tag = "#TRAFFIC_SECONDARY"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(229, 38)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(52, 20)
        Me.TextBox7.TabIndex = 257
        Me.TextBox7.Tag = "#TRAFFIC_PRIMARY"
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboDORVANEX16
        '
        Me.ComboDORVANEX16.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboDORVANEX16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX16.FormattingEnabled = True
        Me.ComboDORVANEX16.Location = New System.Drawing.Point(453, 38)
        Me.ComboDORVANEX16.LookUp = "NEAR_FAR_CORNER"
        Me.ComboDORVANEX16.Name = "ComboDORVANEX16"
        Me.ComboDORVANEX16.Size = New System.Drawing.Size(94, 21)
        Me.ComboDORVANEX16.TabIndex = 256
        Me.ComboDORVANEX16.Tag = "NEAR_FAR_CORNER"
        '
        'ComboDORVANEX15
        '
        Me.ComboDORVANEX15.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboDORVANEX15.FormattingEnabled = True
        Me.ComboDORVANEX15.Location = New System.Drawing.Point(87, 64)
        Me.ComboDORVANEX15.LookUp = "ADDRESS_BARRIER"
        Me.ComboDORVANEX15.Name = "ComboDORVANEX15"
        Me.ComboDORVANEX15.Size = New System.Drawing.Size(134, 24)
        Me.ComboDORVANEX15.TabIndex = 255
        Me.ComboDORVANEX15.Tag = "BARRIER_SECONDARY"
        '
        'ComboDORVANEX14
        '
        Me.ComboDORVANEX14.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboDORVANEX14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX14.FormattingEnabled = True
        Me.ComboDORVANEX14.Location = New System.Drawing.Point(87, 38)
        Me.ComboDORVANEX14.LookUp = "ADDRESS_BARRIER"
        Me.ComboDORVANEX14.Name = "ComboDORVANEX14"
        Me.ComboDORVANEX14.Size = New System.Drawing.Size(134, 21)
        Me.ComboDORVANEX14.TabIndex = 254
        Me.ComboDORVANEX14.Tag = "BARRIER_PRIMARY"
        '
        'Label131
        '
        Me.Label131.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label131.Location = New System.Drawing.Point(10, 38)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(61, 13)
        Me.Label131.TabIndex = 231
        Me.Label131.Text = "Principal"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label114
        '
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label114.Location = New System.Drawing.Point(6, 64)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(78, 14)
        Me.Label114.TabIndex = 232
        Me.Label114.Text = "Secundaria"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(288, 64)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(33, 20)
        Me.TextBox21.TabIndex = 21
        Me.TextBox21.Tag = "#STREET_LANE_CNT_SIDE"
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(288, 38)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(33, 20)
        Me.TextBox22.TabIndex = 20
        Me.TextBox22.Tag = "#STREET_LANE_CNT_FRONT"
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(330, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 31)
        Me.PictureBox1.TabIndex = 252
        Me.PictureBox1.TabStop = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(372, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 24)
        Me.Label16.TabIndex = 251
        Me.Label16.Text = "Tipo Esquina:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(98, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(81, 16)
        Me.Label41.TabIndex = 243
        Me.Label41.Text = "Tipo Separador"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(283, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 26)
        Me.Label21.TabIndex = 244
        Me.Label21.Text = "# Carriles"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox63
        '
        Me.CheckBox63.AutoSize = True
        Me.CheckBox63.BackColor = System.Drawing.Color.YellowGreen
        Me.CheckBox63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox63.Location = New System.Drawing.Point(339, 69)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox63.TabIndex = 23
        Me.CheckBox63.Tag = "ADDRESS2_SEMAFORO"
        Me.CheckBox63.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox63.UseVisualStyleBackColor = False
        '
        'CheckBox62
        '
        Me.CheckBox62.AutoSize = True
        Me.CheckBox62.BackColor = System.Drawing.Color.YellowGreen
        Me.CheckBox62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox62.Location = New System.Drawing.Point(339, 43)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox62.TabIndex = 22
        Me.CheckBox62.Tag = "ADDRESS1_SEMAFORO"
        Me.CheckBox62.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox62.UseVisualStyleBackColor = False
        '
        'GroupBox20
        '
        Me.GroupBox20.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox20.Controls.Add(Me.ComboDORVANEX5)
        Me.GroupBox20.Controls.Add(Me.Label13)
        Me.GroupBox20.Controls.Add(Me.ComboDORVANEX2)
        Me.GroupBox20.Controls.Add(Me.Label11)
        Me.GroupBox20.Controls.Add(Me.ComboDORVANEX13)
        Me.GroupBox20.Controls.Add(Me.Label17)
        Me.GroupBox20.Controls.Add(Me.ComboDORVANEX18)
        Me.GroupBox20.Controls.Add(Me.Label110)
        Me.GroupBox20.Controls.Add(Me.CboBox37)
        Me.GroupBox20.Controls.Add(Me.CboBox38)
        Me.GroupBox20.Controls.Add(Me.Label112)
        Me.GroupBox20.Controls.Add(Me.Label26)
        Me.GroupBox20.Controls.Add(Me.CboBox35)
        Me.GroupBox20.Controls.Add(Me.CboBox36)
        Me.GroupBox20.Controls.Add(Me.Label53)
        Me.GroupBox20.Controls.Add(Me.Label111)
        Me.GroupBox20.Controls.Add(Me.CboBox33)
        Me.GroupBox20.Controls.Add(Me.CboBox34)
        Me.GroupBox20.Controls.Add(Me.Label54)
        Me.GroupBox20.Controls.Add(Me.Label55)
        Me.GroupBox20.Controls.Add(Me.CboBox31)
        Me.GroupBox20.Controls.Add(Me.CboBox32)
        Me.GroupBox20.Controls.Add(Me.Label57)
        Me.GroupBox20.Controls.Add(Me.Label63)
        Me.GroupBox20.Controls.Add(Me.CboBox30)
        Me.GroupBox20.Controls.Add(Me.CboBox29)
        Me.GroupBox20.Controls.Add(Me.Label66)
        Me.GroupBox20.Controls.Add(Me.Label67)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(10, 300)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(244, 363)
        Me.GroupBox20.TabIndex = 505
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Ratings"
        '
        'ComboDORVANEX5
        '
        Me.ComboDORVANEX5.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX5.FormattingEnabled = True
        Me.ComboDORVANEX5.ItemHeight = 13
        Me.ComboDORVANEX5.Location = New System.Drawing.Point(123, 191)
        Me.ComboDORVANEX5.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX5.Name = "ComboDORVANEX5"
        Me.ComboDORVANEX5.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX5.TabIndex = 273
        Me.ComboDORVANEX5.Tag = "RATING_AIRE_ACONDICIONADO"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(18, 187)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 13)
        Me.Label13.TabIndex = 274
        Me.Label13.Text = "Aire acondicionado"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboDORVANEX2
        '
        Me.ComboDORVANEX2.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX2.FormattingEnabled = True
        Me.ComboDORVANEX2.ItemHeight = 13
        Me.ComboDORVANEX2.Location = New System.Drawing.Point(123, 167)
        Me.ComboDORVANEX2.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX2.Name = "ComboDORVANEX2"
        Me.ComboDORVANEX2.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX2.TabIndex = 271
        Me.ComboDORVANEX2.Tag = "RATING_ILUMINACION"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(54, 164)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 13)
        Me.Label11.TabIndex = 272
        Me.Label11.Text = "Iluminación"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboDORVANEX13
        '
        Me.ComboDORVANEX13.BackColor = System.Drawing.Color.DarkOrange
        Me.ComboDORVANEX13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX13.FormattingEnabled = True
        Me.ComboDORVANEX13.ItemHeight = 13
        Me.ComboDORVANEX13.Location = New System.Drawing.Point(123, 335)
        Me.ComboDORVANEX13.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX13.Name = "ComboDORVANEX13"
        Me.ComboDORVANEX13.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX13.TabIndex = 269
        Me.ComboDORVANEX13.Tag = "RATING_PRICE_POSITION"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(11, 335)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 15)
        Me.Label17.TabIndex = 270
        Me.Label17.Text = "Price Position"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboDORVANEX18
        '
        Me.ComboDORVANEX18.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX18.FormattingEnabled = True
        Me.ComboDORVANEX18.Location = New System.Drawing.Point(123, 143)
        Me.ComboDORVANEX18.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX18.Name = "ComboDORVANEX18"
        Me.ComboDORVANEX18.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX18.TabIndex = 268
        Me.ComboDORVANEX18.Tag = "RATING_INSIDE_APPEARANCE"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label110.Location = New System.Drawing.Point(25, 141)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(93, 13)
        Me.Label110.TabIndex = 267
        Me.Label110.Text = "Apariencia Interna"
        '
        'CboBox37
        '
        Me.CboBox37.BackColor = System.Drawing.Color.Plum
        Me.CboBox37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboBox37.FormattingEnabled = True
        Me.CboBox37.ItemHeight = 13
        Me.CboBox37.Location = New System.Drawing.Point(123, 311)
        Me.CboBox37.LookUp = "PRODUCT_RATING"
        Me.CboBox37.Name = "CboBox37"
        Me.CboBox37.Size = New System.Drawing.Size(101, 21)
        Me.CboBox37.TabIndex = 160
        Me.CboBox37.Tag = "RATING_INSIDE_PROMO_MERCH"
        '
        'CboBox38
        '
        Me.CboBox38.BackColor = System.Drawing.Color.Plum
        Me.CboBox38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboBox38.FormattingEnabled = True
        Me.CboBox38.ItemHeight = 13
        Me.CboBox38.Location = New System.Drawing.Point(123, 287)
        Me.CboBox38.LookUp = "PRODUCT_RATING"
        Me.CboBox38.Name = "CboBox38"
        Me.CboBox38.Size = New System.Drawing.Size(101, 21)
        Me.CboBox38.TabIndex = 159
        Me.CboBox38.Tag = "RATING_OUT_OF_STOCK"
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label112.ForeColor = System.Drawing.Color.Black
        Me.Label112.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label112.Location = New System.Drawing.Point(11, 285)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(104, 15)
        Me.Label112.TabIndex = 245
        Me.Label112.Text = "Out of Stock"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(11, 310)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(104, 15)
        Me.Label26.TabIndex = 246
        Me.Label26.Text = "Promociones"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CboBox35
        '
        Me.CboBox35.BackColor = System.Drawing.Color.Plum
        Me.CboBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboBox35.FormattingEnabled = True
        Me.CboBox35.ItemHeight = 13
        Me.CboBox35.Location = New System.Drawing.Point(123, 263)
        Me.CboBox35.LookUp = "PRODUCT_RATING"
        Me.CboBox35.Name = "CboBox35"
        Me.CboBox35.Size = New System.Drawing.Size(101, 21)
        Me.CboBox35.TabIndex = 158
        Me.CboBox35.Tag = "RATING_NEATNESS_OF_ITEM_DISPLAY"
        '
        'CboBox36
        '
        Me.CboBox36.BackColor = System.Drawing.Color.Plum
        Me.CboBox36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboBox36.FormattingEnabled = True
        Me.CboBox36.ItemHeight = 13
        Me.CboBox36.Location = New System.Drawing.Point(123, 119)
        Me.CboBox36.LookUp = "PRODUCT_RATING"
        Me.CboBox36.Name = "CboBox36"
        Me.CboBox36.Size = New System.Drawing.Size(101, 21)
        Me.CboBox36.TabIndex = 155
        Me.CboBox36.Tag = "RATING_APPARATUS_UTENSIL"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(54, 118)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(61, 13)
        Me.Label53.TabIndex = 243
        Me.Label53.Text = "Equipment"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label111.ForeColor = System.Drawing.Color.Black
        Me.Label111.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label111.Location = New System.Drawing.Point(11, 260)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(104, 15)
        Me.Label111.TabIndex = 244
        Me.Label111.Text = "Neatness of Item"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CboBox33
        '
        Me.CboBox33.BackColor = System.Drawing.Color.Plum
        Me.CboBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboBox33.FormattingEnabled = True
        Me.CboBox33.ItemHeight = 13
        Me.CboBox33.Location = New System.Drawing.Point(123, 239)
        Me.CboBox33.LookUp = "PRODUCT_RATING"
        Me.CboBox33.Name = "CboBox33"
        Me.CboBox33.Size = New System.Drawing.Size(101, 21)
        Me.CboBox33.TabIndex = 157
        Me.CboBox33.Tag = "RATING_PRICE_CARD_DISPLAY"
        '
        'CboBox34
        '
        Me.CboBox34.BackColor = System.Drawing.Color.Plum
        Me.CboBox34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboBox34.FormattingEnabled = True
        Me.CboBox34.ItemHeight = 13
        Me.CboBox34.Location = New System.Drawing.Point(123, 215)
        Me.CboBox34.LookUp = "PRODUCT_RATING"
        Me.CboBox34.Name = "CboBox34"
        Me.CboBox34.Size = New System.Drawing.Size(101, 21)
        Me.CboBox34.TabIndex = 156
        Me.CboBox34.Tag = "RATING_CLERK_SERVICE"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(11, 210)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(104, 15)
        Me.Label54.TabIndex = 241
        Me.Label54.Text = "Clerk Service Rating"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(11, 235)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(104, 15)
        Me.Label55.TabIndex = 242
        Me.Label55.Text = "Price Card Display"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CboBox31
        '
        Me.CboBox31.BackColor = System.Drawing.Color.Khaki
        Me.CboBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboBox31.FormattingEnabled = True
        Me.CboBox31.ItemHeight = 13
        Me.CboBox31.Location = New System.Drawing.Point(123, 95)
        Me.CboBox31.LookUp = "PRODUCT_RATING"
        Me.CboBox31.Name = "CboBox31"
        Me.CboBox31.Size = New System.Drawing.Size(101, 21)
        Me.CboBox31.TabIndex = 154
        Me.CboBox31.Tag = "RATING_CLEANNESS"
        '
        'CboBox32
        '
        Me.CboBox32.BackColor = System.Drawing.Color.Khaki
        Me.CboBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboBox32.FormattingEnabled = True
        Me.CboBox32.ItemHeight = 13
        Me.CboBox32.Location = New System.Drawing.Point(123, 71)
        Me.CboBox32.LookUp = "PRODUCT_RATING"
        Me.CboBox32.Name = "CboBox32"
        Me.CboBox32.Size = New System.Drawing.Size(101, 21)
        Me.CboBox32.TabIndex = 153
        Me.CboBox32.Tag = "RATING_BUILDING_APPEARANCE"
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(54, 72)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(61, 13)
        Me.Label57.TabIndex = 229
        Me.Label57.Text = "Build App."
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(54, 95)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(61, 13)
        Me.Label63.TabIndex = 230
        Me.Label63.Text = "Cleannes"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CboBox30
        '
        Me.CboBox30.BackColor = System.Drawing.Color.Khaki
        Me.CboBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboBox30.FormattingEnabled = True
        Me.CboBox30.ItemHeight = 13
        Me.CboBox30.Location = New System.Drawing.Point(123, 47)
        Me.CboBox30.LookUp = "PRODUCT_RATING"
        Me.CboBox30.Name = "CboBox30"
        Me.CboBox30.Size = New System.Drawing.Size(101, 21)
        Me.CboBox30.TabIndex = 152
        Me.CboBox30.Tag = "RATING_VISIBILITY"
        '
        'CboBox29
        '
        Me.CboBox29.BackColor = System.Drawing.Color.Khaki
        Me.CboBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboBox29.FormattingEnabled = True
        Me.CboBox29.ItemHeight = 13
        Me.CboBox29.Location = New System.Drawing.Point(123, 23)
        Me.CboBox29.LookUp = "PRODUCT_RATING"
        Me.CboBox29.Name = "CboBox29"
        Me.CboBox29.Size = New System.Drawing.Size(101, 21)
        Me.CboBox29.TabIndex = 151
        Me.CboBox29.Tag = "RATING_ACC"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(54, 49)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(61, 13)
        Me.Label66.TabIndex = 228
        Me.Label66.Text = "Visibility"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(54, 26)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(61, 13)
        Me.Label67.TabIndex = 227
        Me.Label67.Text = "Accessibility"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxclasificacion
        '
        Me.GroupBoxclasificacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBoxclasificacion.Controls.Add(Me.ComboDORVANEX3)
        Me.GroupBoxclasificacion.Controls.Add(Me.Label9)
        Me.GroupBoxclasificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxclasificacion.Location = New System.Drawing.Point(133, 129)
        Me.GroupBoxclasificacion.Name = "GroupBoxclasificacion"
        Me.GroupBoxclasificacion.Size = New System.Drawing.Size(121, 55)
        Me.GroupBoxclasificacion.TabIndex = 70
        Me.GroupBoxclasificacion.TabStop = False
        Me.GroupBoxclasificacion.Text = "Clasificación"
        '
        'ComboDORVANEX3
        '
        Me.ComboDORVANEX3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX3.FormattingEnabled = True
        Me.ComboDORVANEX3.Location = New System.Drawing.Point(8, 22)
        Me.ComboDORVANEX3.LookUp = "TYPE_BUSINESS"
        Me.ComboDORVANEX3.Name = "ComboDORVANEX3"
        Me.ComboDORVANEX3.Size = New System.Drawing.Size(107, 21)
        Me.ComboDORVANEX3.TabIndex = 230
        Me.ComboDORVANEX3.Tag = "FORMAT"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(5, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 13)
        Me.Label9.TabIndex = 188
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.cboCVSBrand)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.ComboDORVANEX7)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.ComboDORVANEX6)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label134)
        Me.GroupBox1.Controls.Add(Me.TextBox16)
        Me.GroupBox1.Controls.Add(Me.Label113)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.txtOUTL_ID)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(563, 123)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos de Ubicación"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(369, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Accesos"
        '
        'ComboDORVANEX7
        '
        Me.ComboDORVANEX7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX7.FormattingEnabled = True
        Me.ComboDORVANEX7.Location = New System.Drawing.Point(456, 96)
        Me.ComboDORVANEX7.LookUp = "SITE_LOCATION"
        Me.ComboDORVANEX7.Name = "ComboDORVANEX7"
        Me.ComboDORVANEX7.Size = New System.Drawing.Size(104, 21)
        Me.ComboDORVANEX7.TabIndex = 19
        Me.ComboDORVANEX7.Tag = "SITE_LOCATION"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(471, 49)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 257
        Me.CheckBox1.Tag = "P1_OFFR_ANS"
        Me.CheckBox1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'ComboDORVANEX6
        '
        Me.ComboDORVANEX6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX6.FormattingEnabled = True
        Me.ComboDORVANEX6.Location = New System.Drawing.Point(457, 69)
        Me.ComboDORVANEX6.LookUp = "TYPE_LOCATION"
        Me.ComboDORVANEX6.Name = "ComboDORVANEX6"
        Me.ComboDORVANEX6.Size = New System.Drawing.Size(103, 21)
        Me.ComboDORVANEX6.TabIndex = 18
        Me.ComboDORVANEX6.Tag = "TYPE_LOCATION"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(353, 48)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(105, 13)
        Me.Label34.TabIndex = 179
        Me.Label34.Text = "Super en Operación:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(364, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Ubicacion"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(409, 18)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(148, 20)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.Tag = "COMUNA"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(354, 22)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(46, 13)
        Me.Label31.TabIndex = 178
        Me.Label31.Text = "Comuna"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label134.Location = New System.Drawing.Point(0, 72)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(43, 13)
        Me.Label134.TabIndex = 177
        Me.Label134.Text = "Calle P."
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(44, 69)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(302, 20)
        Me.TextBox16.TabIndex = 5
        Me.TextBox16.Tag = "ADDRESS1"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label113.Location = New System.Drawing.Point(3, 22)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(28, 13)
        Me.Label113.TabIndex = 166
        Me.Label113.Text = "ID #"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(47, 44)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(296, 20)
        Me.txtName.TabIndex = 4
        Me.txtName.Tag = "OUTL_NAME"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(0, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Nombre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(149, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Marca"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(-1, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Calle S."
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(44, 93)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(302, 20)
        Me.TextBox4.TabIndex = 6
        Me.TextBox4.Tag = "ADDRESS2"
        '
        'txtOUTL_ID
        '
        Me.txtOUTL_ID.BackColor = System.Drawing.Color.White
        Me.txtOUTL_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOUTL_ID.Location = New System.Drawing.Point(47, 18)
        Me.txtOUTL_ID.Name = "txtOUTL_ID"
        Me.txtOUTL_ID.Size = New System.Drawing.Size(68, 20)
        Me.txtOUTL_ID.TabIndex = 1
        Me.txtOUTL_ID.Tag = "#OUTL_ID"
        Me.txtOUTL_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxAreaVenta
        '
        Me.GroupBoxAreaVenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBoxAreaVenta.Controls.Add(Me.TextBox10)
        Me.GroupBoxAreaVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAreaVenta.Location = New System.Drawing.Point(12, 131)
        Me.GroupBoxAreaVenta.Name = "GroupBoxAreaVenta"
        Me.GroupBoxAreaVenta.Size = New System.Drawing.Size(121, 55)
        Me.GroupBoxAreaVenta.TabIndex = 69
        Me.GroupBoxAreaVenta.TabStop = False
        Me.GroupBoxAreaVenta.Text = "Area Venta m2"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.Khaki
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(20, 20)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(74, 20)
        Me.TextBox10.TabIndex = 36
        Me.TextBox10.Tag = "#SALES_AREA_SIZE"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox17
        '
        Me.GroupBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox17.Controls.Add(Me.CheckBox4)
        Me.GroupBox17.Controls.Add(Me.Label18)
        Me.GroupBox17.Controls.Add(Me.CheckBox3)
        Me.GroupBox17.Controls.Add(Me.Label12)
        Me.GroupBox17.Controls.Add(Me.CheckBox2)
        Me.GroupBox17.Controls.Add(Me.Label7)
        Me.GroupBox17.Controls.Add(Me.CheckBox13)
        Me.GroupBox17.Controls.Add(Me.CheckBox12)
        Me.GroupBox17.Controls.Add(Me.CheckBox11)
        Me.GroupBox17.Controls.Add(Me.CheckBox10)
        Me.GroupBox17.Controls.Add(Me.CheckBox9)
        Me.GroupBox17.Controls.Add(Me.CheckBox8)
        Me.GroupBox17.Controls.Add(Me.CheckBox7)
        Me.GroupBox17.Controls.Add(Me.CheckBox6)
        Me.GroupBox17.Controls.Add(Me.Label89)
        Me.GroupBox17.Controls.Add(Me.Label76)
        Me.GroupBox17.Controls.Add(Me.Label77)
        Me.GroupBox17.Controls.Add(Me.Label78)
        Me.GroupBox17.Controls.Add(Me.Label79)
        Me.GroupBox17.Controls.Add(Me.Label80)
        Me.GroupBox17.Controls.Add(Me.Label81)
        Me.GroupBox17.Controls.Add(Me.Label82)
        Me.GroupBox17.Controls.Add(Me.Label83)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(574, 7)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(233, 285)
        Me.GroupBox17.TabIndex = 25
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Servicios"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Plum
        Me.CheckBox4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox4.Location = New System.Drawing.Point(155, 237)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 208
        Me.CheckBox4.Tag = "PROD_OFFR_TOBBACO"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Plum
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(46, 238)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 13)
        Me.Label18.TabIndex = 209
        Me.Label18.Text = "Tabaquería"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Plum
        Me.CheckBox3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(155, 219)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 206
        Me.CheckBox3.Tag = "SERV_OFFR_TAXIS"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Plum
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(46, 220)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 13)
        Me.Label12.TabIndex = 207
        Me.Label12.Text = "Taxis"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Plum
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(155, 196)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 204
        Me.CheckBox2.Tag = "SERV_OFFR_LOTTO"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Plum
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(46, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.TabIndex = 205
        Me.Label7.Text = "Juegos de azar"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.BackColor = System.Drawing.Color.Plum
        Me.CheckBox13.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(155, 176)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox13.TabIndex = 32
        Me.CheckBox13.Tag = "SERV_OFFR_ATM"
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.BackColor = System.Drawing.Color.Plum
        Me.CheckBox12.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox12.Location = New System.Drawing.Point(155, 154)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox12.TabIndex = 31
        Me.CheckBox12.Tag = "SERV_OFFR_BANK"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.Color.Plum
        Me.CheckBox11.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox11.Location = New System.Drawing.Point(155, 133)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 30
        Me.CheckBox11.Tag = "SERV_OFFR_PHONECARD"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.BackColor = System.Drawing.Color.Plum
        Me.CheckBox10.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox10.Location = New System.Drawing.Point(155, 112)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox10.TabIndex = 29
        Me.CheckBox10.Tag = "SERV_OFFR_UTILITY_PMT"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.BackColor = System.Drawing.Color.Plum
        Me.CheckBox9.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox9.Location = New System.Drawing.Point(155, 90)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox9.TabIndex = 28
        Me.CheckBox9.Tag = "PROD_OFFR_OTHER"
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.Color.Plum
        Me.CheckBox8.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox8.Location = New System.Drawing.Point(155, 68)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 27
        Me.CheckBox8.Tag = "PROD_OFFR_PANADERIA"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.Color.Plum
        Me.CheckBox7.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox7.Location = New System.Drawing.Point(155, 45)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 26
        Me.CheckBox7.Tag = "PROD_OFFR_FARMACIA"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.Plum
        Me.CheckBox6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(155, 23)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 25
        Me.CheckBox6.Tag = "PROD_OFFR_WINE_LIQUOR"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Plum
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(46, 177)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(100, 13)
        Me.Label89.TabIndex = 203
        Me.Label89.Text = "Cajeros Automaticos"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Plum
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label76.Location = New System.Drawing.Point(46, 155)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(100, 13)
        Me.Label76.TabIndex = 199
        Me.Label76.Text = "Banco"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Plum
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label77.Location = New System.Drawing.Point(46, 133)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(100, 13)
        Me.Label77.TabIndex = 199
        Me.Label77.Text = "Serv telefonicos"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Plum
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label78.Location = New System.Drawing.Point(46, 111)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(100, 13)
        Me.Label78.TabIndex = 199
        Me.Label78.Text = "Servipago"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Plum
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label79.Location = New System.Drawing.Point(46, 90)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(100, 13)
        Me.Label79.TabIndex = 201
        Me.Label79.Text = "Otro"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Plum
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(46, 67)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(100, 13)
        Me.Label80.TabIndex = 197
        Me.Label80.Text = "Panadería"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Plum
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(46, 46)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(100, 13)
        Me.Label81.TabIndex = 196
        Me.Label81.Text = "Farmacia"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Plum
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(46, 24)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(100, 13)
        Me.Label82.TabIndex = 195
        Me.Label82.Text = "Vinos/ Licores"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(3, 14)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(0, 13)
        Me.Label83.TabIndex = 188
        '
        'GroupBox25
        '
        Me.GroupBox25.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox25.Controls.Add(Me.TextBox42)
        Me.GroupBox25.Controls.Add(Me.Label64)
        Me.GroupBox25.Controls.Add(Me.Label85)
        Me.GroupBox25.Controls.Add(Me.TextBox23)
        Me.GroupBox25.Controls.Add(Me.Label35)
        Me.GroupBox25.Controls.Add(Me.TextBox20)
        Me.GroupBox25.Location = New System.Drawing.Point(256, 298)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(177, 120)
        Me.GroupBox25.TabIndex = 84
        Me.GroupBox25.TabStop = False
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.Color.Khaki
        Me.TextBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.Location = New System.Drawing.Point(107, 72)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(53, 20)
        Me.TextBox42.TabIndex = 243
        Me.TextBox42.Tag = "#PARKING_DEDICATED_CNT"
        Me.TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(0, 79)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(103, 13)
        Me.Label64.TabIndex = 244
        Me.Label64.Text = "#  Estacionamientos"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(9, 22)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(82, 13)
        Me.Label85.TabIndex = 242
        Me.Label85.Text = "# Cajas Registr."
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.Color.Khaki
        Me.TextBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(107, 21)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(53, 20)
        Me.TextBox23.TabIndex = 241
        Me.TextBox23.Tag = "#REGISTER_CNT_REGULAR"
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(9, 46)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(89, 13)
        Me.Label35.TabIndex = 204
        Me.Label35.Text = "# Atendedores"
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.Color.Plum
        Me.TextBox20.Location = New System.Drawing.Point(107, 46)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(53, 20)
        Me.TextBox20.TabIndex = 54
        Me.TextBox20.Tag = "#No_CLERKS"
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.DataGridView1.Location = New System.Drawing.Point(7, 721)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.Size = New System.Drawing.Size(817, 27)
        Me.DataGridView1.TabIndex = 427
        '
        'cboCVSBrand
        '
        Me.cboCVSBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboCVSBrand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCVSBrand.FormattingEnabled = True
        Me.cboCVSBrand.Location = New System.Drawing.Point(187, 18)
        Me.cboCVSBrand.Name = "cboCVSBrand"
        Me.cboCVSBrand.Size = New System.Drawing.Size(150, 21)
        Me.cboCVSBrand.TabIndex = 258
        Me.cboCVSBrand.Tag = "P1_BR_NAME"
        '
        'frmRO_Super_CL
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(826, 749)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.MaximumSize = New System.Drawing.Size(842, 1000)
        Me.Name = "frmRO_Super_CL"
        Me.Text = "frmOnePagerSUPER"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBoxclasificacion.ResumeLayout(False)
        Me.GroupBoxclasificacion.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxAreaVenta.ResumeLayout(False)
        Me.GroupBoxAreaVenta.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox62 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox63 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboDORVANEX14 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX15 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX16 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX2 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX5 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX6 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX7 As TorriVo.ComboDORVANEX
    Private components As System.ComponentModel.IContainer
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxAreaVenta As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxclasificacion As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PPControlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents ErrorCheck As System.Windows.Forms.ToolStripButton
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
