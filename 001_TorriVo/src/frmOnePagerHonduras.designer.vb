<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOnePagerHonduras
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOnePagerHonduras))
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
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBoxclasificacion = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX3 = New TorriVo.ComboDORVANEX()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX7 = New TorriVo.ComboDORVANEX()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboDORVANEX6 = New TorriVo.ComboDORVANEX()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.butPlot = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.cboCVSBrand = New System.Windows.Forms.ComboBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.txtOUTL_ID = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ComboDORVANEX1 = New TorriVo.ComboDORVANEX()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX13 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX12 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX11 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX10 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX9 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX8 = New TorriVo.ComboDORVANEX()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ComboDORVANEX16 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX15 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX14 = New TorriVo.ComboDORVANEX()
        Me.Label20 = New System.Windows.Forms.Label()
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
        Me.GroupBoxAreaVenta = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX2 = New TorriVo.ComboDORVANEX()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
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
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.CheckBox51 = New System.Windows.Forms.CheckBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.CheckBox52 = New System.Windows.Forms.CheckBox()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.CheckBox58 = New System.Windows.Forms.CheckBox()
        Me.CheckBox59 = New System.Windows.Forms.CheckBox()
        Me.CheckBox60 = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboDORVANEX4 = New TorriVo.ComboDORVANEX()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ComboDORVANEX20 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX19 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX18 = New TorriVo.ComboDORVANEX()
        Me.ComboDORVANEX17 = New TorriVo.ComboDORVANEX()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.txtLon = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLat = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBoxclasificacion.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAreaVenta.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 30)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(820, 566)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 426
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBoxclasificacion)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox19)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBoxAreaVenta)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.GroupBox14)
        Me.TabPage1.Controls.Add(Me.GroupBox25)
        Me.TabPage1.Controls.Add(Me.GroupBox26)
        Me.TabPage1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(812, 540)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Pg 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBoxclasificacion
        '
        Me.GroupBoxclasificacion.Controls.Add(Me.ComboDORVANEX3)
        Me.GroupBoxclasificacion.Controls.Add(Me.Label9)
        Me.GroupBoxclasificacion.Location = New System.Drawing.Point(688, 2)
        Me.GroupBoxclasificacion.Name = "GroupBoxclasificacion"
        Me.GroupBoxclasificacion.Size = New System.Drawing.Size(121, 66)
        Me.GroupBoxclasificacion.TabIndex = 70
        Me.GroupBoxclasificacion.TabStop = False
        '
        'ComboDORVANEX3
        '
        Me.ComboDORVANEX3.FormattingEnabled = True
        Me.ComboDORVANEX3.Location = New System.Drawing.Point(6, 37)
        Me.ComboDORVANEX3.LookUp = "TYPE_BUSINESS"
        Me.ComboDORVANEX3.Name = "ComboDORVANEX3"
        Me.ComboDORVANEX3.Size = New System.Drawing.Size(107, 21)
        Me.ComboDORVANEX3.TabIndex = 230
        Me.ComboDORVANEX3.Tag = "TYPE_BUSINESS_LK"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(5, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 13)
        Me.Label9.TabIndex = 188
        Me.Label9.Text = "6. Clasificacion"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.ComboDORVANEX7)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.ComboDORVANEX6)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.butPlot)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label134)
        Me.GroupBox1.Controls.Add(Me.TextBox16)
        Me.GroupBox1.Controls.Add(Me.cboCVSBrand)
        Me.GroupBox1.Controls.Add(Me.Label113)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.txtOUTL_ID)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(563, 110)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(369, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "3. Accesos"
        '
        'ComboDORVANEX7
        '
        Me.ComboDORVANEX7.FormattingEnabled = True
        Me.ComboDORVANEX7.Location = New System.Drawing.Point(456, 86)
        Me.ComboDORVANEX7.LookUp = "ACCESS"
        Me.ComboDORVANEX7.Name = "ComboDORVANEX7"
        Me.ComboDORVANEX7.Size = New System.Drawing.Size(104, 21)
        Me.ComboDORVANEX7.TabIndex = 19
        Me.ComboDORVANEX7.Tag = "ACCESS_TYPE"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(471, 39)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 257
        Me.CheckBox1.Tag = "P1_OFFR_ANS"
        Me.CheckBox1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'ComboDORVANEX6
        '
        Me.ComboDORVANEX6.FormattingEnabled = True
        Me.ComboDORVANEX6.Location = New System.Drawing.Point(457, 59)
        Me.ComboDORVANEX6.LookUp = "TYPE_LOCATION"
        Me.ComboDORVANEX6.Name = "ComboDORVANEX6"
        Me.ComboDORVANEX6.Size = New System.Drawing.Size(103, 21)
        Me.ComboDORVANEX6.TabIndex = 18
        Me.ComboDORVANEX6.Tag = "TYPE_LOCATION"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(342, 38)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(110, 13)
        Me.Label34.TabIndex = 179
        Me.Label34.Text = "Tienda en Operación:"
        '
        'butPlot
        '
        Me.butPlot.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.butPlot.Location = New System.Drawing.Point(520, 9)
        Me.butPlot.Name = "butPlot"
        Me.butPlot.Size = New System.Drawing.Size(44, 22)
        Me.butPlot.TabIndex = 11
        Me.butPlot.Text = "Plot"
        Me.butPlot.UseVisualStyleBackColor = True
        Me.butPlot.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(364, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "2. Ubicacion"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(367, 11)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(148, 20)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.Tag = "COLONIA"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(322, 15)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(42, 13)
        Me.Label31.TabIndex = 178
        Me.Label31.Text = "Colonia"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label134.Location = New System.Drawing.Point(0, 62)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(43, 13)
        Me.Label134.TabIndex = 177
        Me.Label134.Text = "Calle P."
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox16.Location = New System.Drawing.Point(44, 59)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(302, 20)
        Me.TextBox16.TabIndex = 5
        Me.TextBox16.Tag = "ADDRESS1"
        '
        'cboCVSBrand
        '
        Me.cboCVSBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboCVSBrand.FormattingEnabled = True
        Me.cboCVSBrand.Location = New System.Drawing.Point(175, 13)
        Me.cboCVSBrand.Name = "cboCVSBrand"
        Me.cboCVSBrand.Size = New System.Drawing.Size(141, 21)
        Me.cboCVSBrand.TabIndex = 2
        Me.cboCVSBrand.Tag = "P1_BR_NAME"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label113.Location = New System.Drawing.Point(3, 15)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(50, 13)
        Me.Label113.TabIndex = 166
        Me.Label113.Text = "# Tienda"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(47, 34)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(286, 20)
        Me.txtName.TabIndex = 4
        Me.txtName.Tag = "OUTL_NAME"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(0, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Nombre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(133, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Marca"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(-1, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Calle S."
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox4.Location = New System.Drawing.Point(44, 83)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(302, 20)
        Me.TextBox4.TabIndex = 6
        Me.TextBox4.Tag = "ADDRESS2"
        '
        'txtOUTL_ID
        '
        Me.txtOUTL_ID.BackColor = System.Drawing.Color.White
        Me.txtOUTL_ID.Location = New System.Drawing.Point(58, 11)
        Me.txtOUTL_ID.Name = "txtOUTL_ID"
        Me.txtOUTL_ID.Size = New System.Drawing.Size(68, 20)
        Me.txtOUTL_ID.TabIndex = 1
        Me.txtOUTL_ID.Tag = "#OUTL_ID"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Controls.Add(Me.ComboDORVANEX1)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.TextBox26)
        Me.GroupBox3.Controls.Add(Me.TextBox24)
        Me.GroupBox3.Controls.Add(Me.TextBox18)
        Me.GroupBox3.Controls.Add(Me.TextBox17)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 106)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(566, 50)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(412, 22)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(43, 13)
        Me.Label52.TabIndex = 227
        Me.Label52.Text = "T. Oper"
        '
        'ComboDORVANEX1
        '
        Me.ComboDORVANEX1.FormattingEnabled = True
        Me.ComboDORVANEX1.Location = New System.Drawing.Point(461, 19)
        Me.ComboDORVANEX1.LookUp = "TYPE_OF_OPERATION"
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1"
        Me.ComboDORVANEX1.Size = New System.Drawing.Size(99, 21)
        Me.ComboDORVANEX1.TabIndex = 226
        Me.ComboDORVANEX1.Tag = "TYPE_OF_OPERATION"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(307, 22)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(48, 13)
        Me.Label51.TabIndex = 225
        Me.Label51.Text = "Brand A."
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.Color.Tomato
        Me.TextBox26.Location = New System.Drawing.Point(361, 20)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(38, 20)
        Me.TextBox26.TabIndex = 224
        Me.TextBox26.Tag = "#P1_PM_OVRD"
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.Color.Tomato
        Me.TextBox24.Location = New System.Drawing.Point(263, 20)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(38, 20)
        Me.TextBox24.TabIndex = 223
        Me.TextBox24.Tag = "#P1_GM_OVRD"
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox18.Location = New System.Drawing.Point(169, 20)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(38, 20)
        Me.TextBox18.TabIndex = 222
        Me.TextBox18.Tag = "#P1_A_OVRD"
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.Black
        Me.TextBox17.ForeColor = System.Drawing.SystemColors.Info
        Me.TextBox17.Location = New System.Drawing.Point(65, 20)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(38, 20)
        Me.TextBox17.TabIndex = 221
        Me.TextBox17.Tag = "#P1_O_OVRD"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(213, 22)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(48, 13)
        Me.Label49.TabIndex = 220
        Me.Label49.Text = "Brand C."
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(109, 22)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(54, 13)
        Me.Label48.TabIndex = 219
        Me.Label48.Text = "Area SCR"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(8, 22)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(56, 13)
        Me.Label37.TabIndex = 218
        Me.Label37.Text = "Operación"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.ComboDORVANEX13)
        Me.GroupBox19.Controls.Add(Me.ComboDORVANEX12)
        Me.GroupBox19.Controls.Add(Me.ComboDORVANEX11)
        Me.GroupBox19.Controls.Add(Me.ComboDORVANEX10)
        Me.GroupBox19.Controls.Add(Me.ComboDORVANEX9)
        Me.GroupBox19.Controls.Add(Me.ComboDORVANEX8)
        Me.GroupBox19.Controls.Add(Me.Label107)
        Me.GroupBox19.Controls.Add(Me.Label109)
        Me.GroupBox19.Controls.Add(Me.Label105)
        Me.GroupBox19.Controls.Add(Me.Label106)
        Me.GroupBox19.Controls.Add(Me.Label108)
        Me.GroupBox19.Controls.Add(Me.Label104)
        Me.GroupBox19.Controls.Add(Me.Label103)
        Me.GroupBox19.Location = New System.Drawing.Point(10, 151)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(564, 92)
        Me.GroupBox19.TabIndex = 12
        Me.GroupBox19.TabStop = False
        '
        'ComboDORVANEX13
        '
        Me.ComboDORVANEX13.BackColor = System.Drawing.Color.Plum
        Me.ComboDORVANEX13.FormattingEnabled = True
        Me.ComboDORVANEX13.Location = New System.Drawing.Point(453, 53)
        Me.ComboDORVANEX13.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX13.Name = "ComboDORVANEX13"
        Me.ComboDORVANEX13.Size = New System.Drawing.Size(92, 21)
        Me.ComboDORVANEX13.TabIndex = 232
        Me.ComboDORVANEX13.Tag = "PRODUCT_DIVERSITY"
        '
        'ComboDORVANEX12
        '
        Me.ComboDORVANEX12.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboDORVANEX12.FormattingEnabled = True
        Me.ComboDORVANEX12.Location = New System.Drawing.Point(263, 53)
        Me.ComboDORVANEX12.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX12.Name = "ComboDORVANEX12"
        Me.ComboDORVANEX12.Size = New System.Drawing.Size(92, 21)
        Me.ComboDORVANEX12.TabIndex = 231
        Me.ComboDORVANEX12.Tag = "PEDESTRIAN"
        '
        'ComboDORVANEX11
        '
        Me.ComboDORVANEX11.BackColor = System.Drawing.Color.Plum
        Me.ComboDORVANEX11.FormattingEnabled = True
        Me.ComboDORVANEX11.Location = New System.Drawing.Point(78, 53)
        Me.ComboDORVANEX11.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX11.Name = "ComboDORVANEX11"
        Me.ComboDORVANEX11.Size = New System.Drawing.Size(92, 21)
        Me.ComboDORVANEX11.TabIndex = 230
        Me.ComboDORVANEX11.Tag = "CLEANNESS"
        '
        'ComboDORVANEX10
        '
        Me.ComboDORVANEX10.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX10.FormattingEnabled = True
        Me.ComboDORVANEX10.Location = New System.Drawing.Point(453, 24)
        Me.ComboDORVANEX10.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX10.Name = "ComboDORVANEX10"
        Me.ComboDORVANEX10.Size = New System.Drawing.Size(92, 21)
        Me.ComboDORVANEX10.TabIndex = 229
        Me.ComboDORVANEX10.Tag = "EXTERNAL_APPEARANCE"
        '
        'ComboDORVANEX9
        '
        Me.ComboDORVANEX9.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX9.FormattingEnabled = True
        Me.ComboDORVANEX9.Location = New System.Drawing.Point(263, 24)
        Me.ComboDORVANEX9.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX9.Name = "ComboDORVANEX9"
        Me.ComboDORVANEX9.Size = New System.Drawing.Size(91, 21)
        Me.ComboDORVANEX9.TabIndex = 228
        Me.ComboDORVANEX9.Tag = "VISIBILITY"
        '
        'ComboDORVANEX8
        '
        Me.ComboDORVANEX8.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX8.FormattingEnabled = True
        Me.ComboDORVANEX8.Location = New System.Drawing.Point(80, 24)
        Me.ComboDORVANEX8.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8"
        Me.ComboDORVANEX8.Size = New System.Drawing.Size(92, 21)
        Me.ComboDORVANEX8.TabIndex = 227
        Me.ComboDORVANEX8.Tag = "ACCESSIBILITY"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(176, 57)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(85, 13)
        Me.Label107.TabIndex = 225
        Me.Label107.Text = "Trafico Peatonal"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label109.Location = New System.Drawing.Point(369, 57)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(85, 13)
        Me.Label109.TabIndex = 226
        Me.Label109.Text = "Diversidad Prod."
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label105.Location = New System.Drawing.Point(358, 28)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(96, 13)
        Me.Label105.TabIndex = 221
        Me.Label105.Text = "Apariencia Externa"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label106.Location = New System.Drawing.Point(29, 57)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(48, 13)
        Me.Label106.TabIndex = 222
        Me.Label106.Text = "Limpieza"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label108.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label108.Location = New System.Drawing.Point(3, 8)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(97, 13)
        Me.Label108.TabIndex = 213
        Me.Label108.Text = "4. Evaluaciones"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(8, 28)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(69, 13)
        Me.Label104.TabIndex = 217
        Me.Label104.Text = "Accesibilidad"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(208, 28)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(53, 13)
        Me.Label103.TabIndex = 218
        Me.Label103.Text = "Visibilidad"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.TextBox1)
        Me.GroupBox4.Controls.Add(Me.TextBox7)
        Me.GroupBox4.Controls.Add(Me.ComboDORVANEX16)
        Me.GroupBox4.Controls.Add(Me.ComboDORVANEX15)
        Me.GroupBox4.Controls.Add(Me.ComboDORVANEX14)
        Me.GroupBox4.Controls.Add(Me.Label20)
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
        Me.GroupBox4.Location = New System.Drawing.Point(8, 237)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(566, 93)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        '
        'Label36
        '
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
        Me.TextBox1.Location = New System.Drawing.Point(238, 64)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(33, 20)
        Me.TextBox1.TabIndex = 258
        Me.TextBox1.Tag = "#ADDRESS2_TRAFFIC"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox7.Location = New System.Drawing.Point(238, 38)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(33, 20)
        Me.TextBox7.TabIndex = 257
        Me.TextBox7.Tag = "#ADDRESS1_TRAFFIC"
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboDORVANEX16
        '
        Me.ComboDORVANEX16.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboDORVANEX16.FormattingEnabled = True
        Me.ComboDORVANEX16.Location = New System.Drawing.Point(398, 54)
        Me.ComboDORVANEX16.LookUp = "NEAR_FAR_CORNER"
        Me.ComboDORVANEX16.Name = "ComboDORVANEX16"
        Me.ComboDORVANEX16.Size = New System.Drawing.Size(127, 21)
        Me.ComboDORVANEX16.TabIndex = 256
        Me.ComboDORVANEX16.Tag = "NEAR_FAR_CORNER"
        '
        'ComboDORVANEX15
        '
        Me.ComboDORVANEX15.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboDORVANEX15.FormattingEnabled = True
        Me.ComboDORVANEX15.Location = New System.Drawing.Point(87, 65)
        Me.ComboDORVANEX15.LookUp = "ADDRESS_BARRIER"
        Me.ComboDORVANEX15.Name = "ComboDORVANEX15"
        Me.ComboDORVANEX15.Size = New System.Drawing.Size(134, 21)
        Me.ComboDORVANEX15.TabIndex = 255
        Me.ComboDORVANEX15.Tag = "ADDRESS2_BARRIER"
        '
        'ComboDORVANEX14
        '
        Me.ComboDORVANEX14.BackColor = System.Drawing.Color.YellowGreen
        Me.ComboDORVANEX14.FormattingEnabled = True
        Me.ComboDORVANEX14.Location = New System.Drawing.Point(87, 39)
        Me.ComboDORVANEX14.LookUp = "ADDRESS_BARRIER"
        Me.ComboDORVANEX14.Name = "ComboDORVANEX14"
        Me.ComboDORVANEX14.Size = New System.Drawing.Size(134, 21)
        Me.ComboDORVANEX14.TabIndex = 254
        Me.ComboDORVANEX14.Tag = "ADDRESS1_BARRIER"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(5, 17)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 13)
        Me.Label20.TabIndex = 253
        Me.Label20.Text = "7. Trafico"
        '
        'Label131
        '
        Me.Label131.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label131.Location = New System.Drawing.Point(15, 42)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(61, 13)
        Me.Label131.TabIndex = 231
        Me.Label131.Text = "Principal"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label114
        '
        Me.Label114.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label114.Location = New System.Drawing.Point(6, 67)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(78, 14)
        Me.Label114.TabIndex = 232
        Me.Label114.Text = "Secundaria"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox21.Location = New System.Drawing.Point(288, 64)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(33, 20)
        Me.TextBox21.TabIndex = 21
        Me.TextBox21.Tag = "#ADDRESS2_THRU_LANES"
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox22.Location = New System.Drawing.Point(288, 38)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(33, 20)
        Me.TextBox22.TabIndex = 20
        Me.TextBox22.Tag = "#ADDRESS1_THRU_LANES"
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(330, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 31)
        Me.PictureBox1.TabIndex = 252
        Me.PictureBox1.TabStop = False
        '
        'Label16
        '
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(416, 33)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 24)
        Me.Label16.TabIndex = 251
        Me.Label16.Text = "Tipo Esquina:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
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
        Me.CheckBox63.Location = New System.Drawing.Point(339, 67)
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
        Me.CheckBox62.Location = New System.Drawing.Point(339, 41)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox62.TabIndex = 22
        Me.CheckBox62.Tag = "ADDRESS1_SEMAFORO"
        Me.CheckBox62.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox62.UseVisualStyleBackColor = False
        '
        'GroupBoxAreaVenta
        '
        Me.GroupBoxAreaVenta.Controls.Add(Me.ComboDORVANEX2)
        Me.GroupBoxAreaVenta.Controls.Add(Me.Label50)
        Me.GroupBoxAreaVenta.Location = New System.Drawing.Point(573, 2)
        Me.GroupBoxAreaVenta.Name = "GroupBoxAreaVenta"
        Me.GroupBoxAreaVenta.Size = New System.Drawing.Size(121, 66)
        Me.GroupBoxAreaVenta.TabIndex = 69
        Me.GroupBoxAreaVenta.TabStop = False
        '
        'ComboDORVANEX2
        '
        Me.ComboDORVANEX2.FormattingEnabled = True
        Me.ComboDORVANEX2.Location = New System.Drawing.Point(6, 36)
        Me.ComboDORVANEX2.LookUp = "SELLING_AREA"
        Me.ComboDORVANEX2.Name = "ComboDORVANEX2"
        Me.ComboDORVANEX2.Size = New System.Drawing.Size(101, 21)
        Me.ComboDORVANEX2.TabIndex = 230
        Me.ComboDORVANEX2.Tag = "SELLING_AREA"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(5, 14)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(105, 13)
        Me.Label50.TabIndex = 188
        Me.Label50.Text = "5. Area Venta m2"
        '
        'GroupBox17
        '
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
        Me.GroupBox17.Location = New System.Drawing.Point(10, 322)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(151, 209)
        Me.GroupBox17.TabIndex = 25
        Me.GroupBox17.TabStop = False
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.BackColor = System.Drawing.Color.Plum
        Me.CheckBox13.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(117, 186)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox13.TabIndex = 32
        Me.CheckBox13.Tag = "ATM"
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.BackColor = System.Drawing.Color.Plum
        Me.CheckBox12.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox12.Location = New System.Drawing.Point(117, 164)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox12.TabIndex = 31
        Me.CheckBox12.Tag = "LOTTO"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.Color.Plum
        Me.CheckBox11.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox11.Location = New System.Drawing.Point(117, 143)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 30
        Me.CheckBox11.Tag = "PHONECARD"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.BackColor = System.Drawing.Color.Plum
        Me.CheckBox10.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox10.Location = New System.Drawing.Point(117, 122)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox10.TabIndex = 29
        Me.CheckBox10.Tag = "UTILITY_PAYMENT"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.BackColor = System.Drawing.Color.Plum
        Me.CheckBox9.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox9.Location = New System.Drawing.Point(117, 100)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox9.TabIndex = 28
        Me.CheckBox9.Tag = "PRODUCE"
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.Color.Plum
        Me.CheckBox8.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox8.Location = New System.Drawing.Point(117, 78)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 27
        Me.CheckBox8.Tag = "BEER"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.Color.Plum
        Me.CheckBox7.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox7.Location = New System.Drawing.Point(117, 55)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 26
        Me.CheckBox7.Tag = "CIGARRETES"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.Plum
        Me.CheckBox6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(117, 33)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 25
        Me.CheckBox6.Tag = "WINE_LIQUOR"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.BackColor = System.Drawing.Color.Plum
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(10, 187)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(85, 13)
        Me.Label89.TabIndex = 203
        Me.Label89.Text = "ATM-Cajero Aut."
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.Plum
        Me.Label76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label76.Location = New System.Drawing.Point(10, 165)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(31, 13)
        Me.Label76.TabIndex = 199
        Me.Label76.Text = "Lotto"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.Plum
        Me.Label77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label77.Location = New System.Drawing.Point(10, 143)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(91, 13)
        Me.Label77.TabIndex = 199
        Me.Label77.Text = "Recarga/tarj. Tel."
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.Plum
        Me.Label78.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label78.Location = New System.Drawing.Point(10, 121)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(82, 13)
        Me.Label78.TabIndex = 199
        Me.Label78.Text = "Pago Serv. Pub"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Plum
        Me.Label79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label79.Location = New System.Drawing.Point(10, 100)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(49, 13)
        Me.Label79.TabIndex = 201
        Me.Label79.Text = "Verduras"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Plum
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(10, 77)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(46, 13)
        Me.Label80.TabIndex = 197
        Me.Label80.Text = "Cerveza"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.Plum
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(10, 56)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(51, 13)
        Me.Label81.TabIndex = 196
        Me.Label81.Text = "Cigarrillos"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Plum
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(10, 34)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(56, 13)
        Me.Label82.TabIndex = 195
        Me.Label82.Text = "Vino/Licor"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(3, 14)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(57, 13)
        Me.Label83.TabIndex = 188
        Me.Label83.Text = "9. Oferta"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.CheckBox14)
        Me.GroupBox10.Controls.Add(Me.CheckBox15)
        Me.GroupBox10.Controls.Add(Me.CheckBox16)
        Me.GroupBox10.Controls.Add(Me.Label17)
        Me.GroupBox10.Controls.Add(Me.Label23)
        Me.GroupBox10.Controls.Add(Me.Label46)
        Me.GroupBox10.Controls.Add(Me.CheckBox29)
        Me.GroupBox10.Controls.Add(Me.CheckBox28)
        Me.GroupBox10.Controls.Add(Me.CheckBox27)
        Me.GroupBox10.Controls.Add(Me.CheckBox26)
        Me.GroupBox10.Controls.Add(Me.CheckBox25)
        Me.GroupBox10.Controls.Add(Me.CheckBox24)
        Me.GroupBox10.Controls.Add(Me.CheckBox23)
        Me.GroupBox10.Controls.Add(Me.Label47)
        Me.GroupBox10.Controls.Add(Me.Label45)
        Me.GroupBox10.Controls.Add(Me.Label44)
        Me.GroupBox10.Controls.Add(Me.Label38)
        Me.GroupBox10.Controls.Add(Me.Label39)
        Me.GroupBox10.Controls.Add(Me.Label40)
        Me.GroupBox10.Controls.Add(Me.Label42)
        Me.GroupBox10.Controls.Add(Me.Label43)
        Me.GroupBox10.Location = New System.Drawing.Point(161, 323)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(413, 135)
        Me.GroupBox10.TabIndex = 33
        Me.GroupBox10.TabStop = False
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.BackColor = System.Drawing.Color.Plum
        Me.CheckBox14.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(306, 111)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox14.TabIndex = 43
        Me.CheckBox14.Tag = "SANDWICH"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.BackColor = System.Drawing.Color.Plum
        Me.CheckBox15.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox15.Location = New System.Drawing.Point(306, 94)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox15.TabIndex = 42
        Me.CheckBox15.Tag = "HOTDOGS"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.BackColor = System.Drawing.Color.Plum
        Me.CheckBox16.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox16.Location = New System.Drawing.Point(306, 77)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox16.TabIndex = 40
        Me.CheckBox16.Tag = "CHICKEN"
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Plum
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(204, 111)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 13)
        Me.Label17.TabIndex = 232
        Me.Label17.Text = "Sandwich"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Plum
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(204, 94)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(52, 13)
        Me.Label23.TabIndex = 233
        Me.Label23.Text = "Hot Dogs"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Plum
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(204, 77)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(86, 13)
        Me.Label46.TabIndex = 234
        Me.Label46.Text = "Pollo Asado-Frito"
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.BackColor = System.Drawing.Color.Plum
        Me.CheckBox29.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox29.Location = New System.Drawing.Point(306, 60)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox29.TabIndex = 39
        Me.CheckBox29.Tag = "BEAN_BREAD"
        Me.CheckBox29.UseVisualStyleBackColor = False
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.BackColor = System.Drawing.Color.Plum
        Me.CheckBox28.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox28.Location = New System.Drawing.Point(306, 43)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox28.TabIndex = 38
        Me.CheckBox28.Tag = "ENCHILADAS"
        Me.CheckBox28.UseVisualStyleBackColor = False
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.BackColor = System.Drawing.Color.Plum
        Me.CheckBox27.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox27.Location = New System.Drawing.Point(139, 106)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox27.TabIndex = 37
        Me.CheckBox27.Tag = "TACOS"
        Me.CheckBox27.UseVisualStyleBackColor = False
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.BackColor = System.Drawing.Color.Plum
        Me.CheckBox26.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox26.Location = New System.Drawing.Point(139, 89)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox26.TabIndex = 36
        Me.CheckBox26.Tag = "BURRITAS"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.BackColor = System.Drawing.Color.Plum
        Me.CheckBox25.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox25.Location = New System.Drawing.Point(139, 72)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox25.TabIndex = 35
        Me.CheckBox25.Tag = "BALADAS"
        Me.CheckBox25.UseVisualStyleBackColor = False
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.BackColor = System.Drawing.Color.Plum
        Me.CheckBox24.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox24.Location = New System.Drawing.Point(139, 55)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox24.TabIndex = 34
        Me.CheckBox24.Tag = "HAMBURGER"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.BackColor = System.Drawing.Color.Plum
        Me.CheckBox23.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox23.Location = New System.Drawing.Point(139, 38)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox23.TabIndex = 33
        Me.CheckBox23.Tag = "PIZZA"
        Me.CheckBox23.UseVisualStyleBackColor = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Plum
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(204, 60)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(79, 13)
        Me.Label47.TabIndex = 199
        Me.Label47.Text = "Pan con frijoles"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Plum
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(204, 43)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(59, 13)
        Me.Label45.TabIndex = 199
        Me.Label45.Text = "Enchiladas"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Plum
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(37, 106)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(37, 13)
        Me.Label44.TabIndex = 199
        Me.Label44.Text = "Tacos"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Plum
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(37, 89)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(42, 13)
        Me.Label38.TabIndex = 201
        Me.Label38.Text = "Burritas"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Plum
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(37, 72)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(45, 13)
        Me.Label39.TabIndex = 197
        Me.Label39.Text = "Baladas"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Plum
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(37, 54)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(73, 13)
        Me.Label40.TabIndex = 196
        Me.Label40.Text = "Hamburguesa"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Plum
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(37, 38)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(32, 13)
        Me.Label42.TabIndex = 195
        Me.Label42.Text = "Pizza"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(15, 13)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(144, 13)
        Me.Label43.TabIndex = 188
        Me.Label43.Text = "10. Comidas Preparadas"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TextBox5)
        Me.GroupBox14.Controls.Add(Me.TextBox6)
        Me.GroupBox14.Controls.Add(Me.Label10)
        Me.GroupBox14.Controls.Add(Me.TextBox8)
        Me.GroupBox14.Controls.Add(Me.TextBox9)
        Me.GroupBox14.Controls.Add(Me.Label13)
        Me.GroupBox14.Controls.Add(Me.Label14)
        Me.GroupBox14.Controls.Add(Me.Label15)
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
        Me.GroupBox14.Location = New System.Drawing.Point(573, 61)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(234, 300)
        Me.GroupBox14.TabIndex = 75
        Me.GroupBox14.TabStop = False
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox5.Location = New System.Drawing.Point(116, 253)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(99, 20)
        Me.TextBox5.TabIndex = 83
        Me.TextBox5.Tag = "#PRICE_9"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox6.Location = New System.Drawing.Point(116, 226)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(99, 20)
        Me.TextBox6.TabIndex = 82
        Me.TextBox6.Tag = "#PRICE_8"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(42, 258)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 209
        Me.Label10.Text = "Gas (Chimbo)"
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox8.Location = New System.Drawing.Point(116, 199)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(99, 20)
        Me.TextBox8.TabIndex = 81
        Me.TextBox8.Tag = "#PRICE_7"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox9.Location = New System.Drawing.Point(116, 172)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(99, 20)
        Me.TextBox9.TabIndex = 80
        Me.TextBox9.Tag = "#PRICE_6"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(39, 230)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 13)
        Me.Label13.TabIndex = 205
        Me.Label13.Text = "Agua Botellon"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(63, 204)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 204
        Me.Label14.Text = "Arroz Lb."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(14, 177)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 13)
        Me.Label15.TabIndex = 203
        Me.Label15.Text = "Frijoles Congelados"
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox40.Location = New System.Drawing.Point(116, 145)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(99, 20)
        Me.TextBox40.TabIndex = 79
        Me.TextBox40.Tag = "#PRICE_5"
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox39.Location = New System.Drawing.Point(116, 118)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(99, 20)
        Me.TextBox39.TabIndex = 78
        Me.TextBox39.Tag = "#PRICE_4"
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(33, 150)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(79, 13)
        Me.Label62.TabIndex = 201
        Me.Label62.Text = "Snack-Zambos"
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox36.Location = New System.Drawing.Point(116, 91)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(99, 20)
        Me.TextBox36.TabIndex = 77
        Me.TextBox36.Tag = "#PRICE_3"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(50, 123)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(62, 13)
        Me.Label61.TabIndex = 201
        Me.Label61.Text = "Baterias AA"
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox37.Location = New System.Drawing.Point(116, 64)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(99, 20)
        Me.TextBox37.TabIndex = 76
        Me.TextBox37.Tag = "#PRICE_2"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox38.Location = New System.Drawing.Point(116, 37)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(99, 20)
        Me.TextBox38.TabIndex = 75
        Me.TextBox38.Tag = "#PRICE_1"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(65, 95)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(47, 13)
        Me.Label56.TabIndex = 197
        Me.Label56.Text = "Hot Dog"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(66, 69)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(46, 13)
        Me.Label58.TabIndex = 196
        Me.Label58.Text = "Cerveza"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(56, 41)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(56, 13)
        Me.Label59.TabIndex = 195
        Me.Label59.Text = "Coca Lata"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(11, 16)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(63, 13)
        Me.Label60.TabIndex = 188
        Me.Label60.Text = "8. Precios"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.Label35)
        Me.GroupBox25.Controls.Add(Me.Label30)
        Me.GroupBox25.Controls.Add(Me.CheckBox51)
        Me.GroupBox25.Controls.Add(Me.TextBox20)
        Me.GroupBox25.Location = New System.Drawing.Point(160, 450)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(413, 85)
        Me.GroupBox25.TabIndex = 84
        Me.GroupBox25.TabStop = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(18, 54)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 13)
        Me.Label35.TabIndex = 204
        Me.Label35.Text = "16. Atendedores"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(18, 16)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(172, 13)
        Me.Label30.TabIndex = 203
        Me.Label30.Text = "15. Acepta Tarjeta de Credito"
        '
        'CheckBox51
        '
        Me.CheckBox51.AutoSize = True
        Me.CheckBox51.BackColor = System.Drawing.Color.Plum
        Me.CheckBox51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox51.Location = New System.Drawing.Point(196, 15)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox51.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox51.TabIndex = 84
        Me.CheckBox51.Tag = "CREDIT_CARD"
        Me.CheckBox51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox51.UseVisualStyleBackColor = False
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.Color.Plum
        Me.TextBox20.Location = New System.Drawing.Point(137, 50)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(116, 20)
        Me.TextBox20.TabIndex = 54
        Me.TextBox20.Tag = "#CLERKS"
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.CheckBox52)
        Me.GroupBox26.Controls.Add(Me.CheckBox57)
        Me.GroupBox26.Controls.Add(Me.CheckBox58)
        Me.GroupBox26.Controls.Add(Me.CheckBox59)
        Me.GroupBox26.Controls.Add(Me.CheckBox60)
        Me.GroupBox26.Controls.Add(Me.Label18)
        Me.GroupBox26.Location = New System.Drawing.Point(572, 354)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(234, 181)
        Me.GroupBox26.TabIndex = 85
        Me.GroupBox26.TabStop = False
        '
        'CheckBox52
        '
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.BackColor = System.Drawing.Color.GreenYellow
        Me.CheckBox52.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox52.Location = New System.Drawing.Point(68, 141)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox52.Size = New System.Drawing.Size(102, 17)
        Me.CheckBox52.TabIndex = 89
        Me.CheckBox52.Tag = "PROX_SCHOOLS"
        Me.CheckBox52.Text = "Inst. Educativas"
        Me.CheckBox52.UseVisualStyleBackColor = False
        '
        'CheckBox57
        '
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.BackColor = System.Drawing.Color.GreenYellow
        Me.CheckBox57.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox57.Location = New System.Drawing.Point(68, 118)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox57.Size = New System.Drawing.Size(101, 17)
        Me.CheckBox57.TabIndex = 88
        Me.CheckBox57.Tag = "PROX_COMMERCIAL_SQUARE"
        Me.CheckBox57.Text = "Plaza Comercial"
        Me.CheckBox57.UseVisualStyleBackColor = False
        '
        'CheckBox58
        '
        Me.CheckBox58.AutoSize = True
        Me.CheckBox58.BackColor = System.Drawing.Color.GreenYellow
        Me.CheckBox58.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox58.Location = New System.Drawing.Point(68, 95)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox58.Size = New System.Drawing.Size(62, 17)
        Me.CheckBox58.TabIndex = 87
        Me.CheckBox58.Tag = "PROX_BANK"
        Me.CheckBox58.Text = "Bancos"
        Me.CheckBox58.UseVisualStyleBackColor = False
        '
        'CheckBox59
        '
        Me.CheckBox59.AutoSize = True
        Me.CheckBox59.BackColor = System.Drawing.Color.GreenYellow
        Me.CheckBox59.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox59.Location = New System.Drawing.Point(68, 72)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox59.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox59.TabIndex = 86
        Me.CheckBox59.Tag = "PROX_TAXI"
        Me.CheckBox59.Text = "Punto de Taxi"
        Me.CheckBox59.UseVisualStyleBackColor = False
        '
        'CheckBox60
        '
        Me.CheckBox60.AutoSize = True
        Me.CheckBox60.BackColor = System.Drawing.Color.GreenYellow
        Me.CheckBox60.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox60.Location = New System.Drawing.Point(68, 50)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox60.Size = New System.Drawing.Size(107, 17)
        Me.CheckBox60.TabIndex = 85
        Me.CheckBox60.Tag = "PROX_BUSS"
        Me.CheckBox60.Text = "Parada de Buses"
        Me.CheckBox60.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(11, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(160, 13)
        Me.Label18.TabIndex = 188
        Me.Label18.Text = "17. Generadores de Trafico"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ComboDORVANEX4)
        Me.TabPage2.Controls.Add(Me.Label116)
        Me.TabPage2.Controls.Add(Me.GroupBox27)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox18)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(812, 540)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Pg 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ComboDORVANEX4
        '
        Me.ComboDORVANEX4.FormattingEnabled = True
        Me.ComboDORVANEX4.Location = New System.Drawing.Point(45, 445)
        Me.ComboDORVANEX4.LookUp = "CI_CURVE"
        Me.ComboDORVANEX4.Name = "ComboDORVANEX4"
        Me.ComboDORVANEX4.Size = New System.Drawing.Size(74, 21)
        Me.ComboDORVANEX4.TabIndex = 502
        Me.ComboDORVANEX4.Tag = "CI_CURVE"
        '
        'Label116
        '
        Me.Label116.Location = New System.Drawing.Point(55, 424)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(58, 18)
        Me.Label116.TabIndex = 501
        Me.Label116.Text = "CI Curve"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.CheckBox19)
        Me.GroupBox27.Controls.Add(Me.CheckBox20)
        Me.GroupBox27.Controls.Add(Me.CheckBox21)
        Me.GroupBox27.Controls.Add(Me.Label84)
        Me.GroupBox27.Location = New System.Drawing.Point(10, 6)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(532, 66)
        Me.GroupBox27.TabIndex = 91
        Me.GroupBox27.TabStop = False
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.BackColor = System.Drawing.Color.Plum
        Me.CheckBox19.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(295, 37)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox19.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox19.TabIndex = 46
        Me.CheckBox19.Tag = "DINNER_SERVED"
        Me.CheckBox19.Text = "Cena"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.BackColor = System.Drawing.Color.Plum
        Me.CheckBox20.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox20.Location = New System.Drawing.Point(205, 37)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox20.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox20.TabIndex = 45
        Me.CheckBox20.Tag = "LUNCH_SERVED"
        Me.CheckBox20.Text = "Almuerzo"
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.BackColor = System.Drawing.Color.Plum
        Me.CheckBox21.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox21.Location = New System.Drawing.Point(107, 37)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox21.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox21.TabIndex = 44
        Me.CheckBox21.Tag = "BREAKFAST_SERVED"
        Me.CheckBox21.Text = "Desayuno"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(11, 15)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(129, 13)
        Me.Label84.TabIndex = 188
        Me.Label84.Text = "11. Comidas Servidas"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.TextBox11)
        Me.GroupBox7.Controls.Add(Me.TextBox10)
        Me.GroupBox7.Controls.Add(Me.TextBox15)
        Me.GroupBox7.Controls.Add(Me.TextBox14)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.TextBox13)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Location = New System.Drawing.Point(10, 60)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(532, 111)
        Me.GroupBox7.TabIndex = 92
        Me.GroupBox7.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(307, 76)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 13)
        Me.Label26.TabIndex = 231
        Me.Label26.Text = "En la Calle"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(306, 51)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 230
        Me.Label12.Text = "Internos"
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.Khaki
        Me.TextBox11.Location = New System.Drawing.Point(377, 47)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(33, 20)
        Me.TextBox11.TabIndex = 50
        Me.TextBox11.Tag = "#PARK_SPACES_INTERNAL"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.Khaki
        Me.TextBox10.Location = New System.Drawing.Point(378, 72)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(33, 20)
        Me.TextBox10.TabIndex = 51
        Me.TextBox10.Tag = "#PARK_SPACES_EXTERNAL"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.Color.Plum
        Me.TextBox15.Location = New System.Drawing.Point(125, 81)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(45, 20)
        Me.TextBox15.TabIndex = 49
        Me.TextBox15.Tag = "#HOURS_SUN"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.Plum
        Me.TextBox14.Location = New System.Drawing.Point(125, 58)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(45, 20)
        Me.TextBox14.TabIndex = 48
        Me.TextBox14.Tag = "#HOURS_SAT"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(284, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(93, 13)
        Me.Label11.TabIndex = 194
        Me.Label11.Text = "13. # Parqueos"
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.Plum
        Me.TextBox13.Location = New System.Drawing.Point(125, 35)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(45, 20)
        Me.TextBox13.TabIndex = 47
        Me.TextBox13.Tag = "#HOURS_MON_FRI"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(49, 84)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 13)
        Me.Label29.TabIndex = 197
        Me.Label29.Text = "Domingo"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(49, 60)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(44, 13)
        Me.Label28.TabIndex = 196
        Me.Label28.Text = "Sabado"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(48, 40)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 13)
        Me.Label25.TabIndex = 195
        Me.Label25.Text = "Lunes-Viernes"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(14, 21)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(122, 13)
        Me.Label27.TabIndex = 188
        Me.Label27.Text = "12. Horas Operacion"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ComboDORVANEX20)
        Me.GroupBox6.Controls.Add(Me.ComboDORVANEX19)
        Me.GroupBox6.Controls.Add(Me.ComboDORVANEX18)
        Me.GroupBox6.Controls.Add(Me.ComboDORVANEX17)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.TextBox3)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.Label110)
        Me.GroupBox6.Controls.Add(Me.Label93)
        Me.GroupBox6.Controls.Add(Me.Label94)
        Me.GroupBox6.Controls.Add(Me.TextBox28)
        Me.GroupBox6.Controls.Add(Me.Label90)
        Me.GroupBox6.Controls.Add(Me.Label92)
        Me.GroupBox6.Controls.Add(Me.TextBox27)
        Me.GroupBox6.Controls.Add(Me.Label87)
        Me.GroupBox6.Controls.Add(Me.Label88)
        Me.GroupBox6.Controls.Add(Me.TextBox25)
        Me.GroupBox6.Controls.Add(Me.Label85)
        Me.GroupBox6.Controls.Add(Me.TextBox23)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.TextBox12)
        Me.GroupBox6.Controls.Add(Me.TextBox19)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Location = New System.Drawing.Point(540, 7)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(256, 361)
        Me.GroupBox6.TabIndex = 93
        Me.GroupBox6.TabStop = False
        '
        'ComboDORVANEX20
        '
        Me.ComboDORVANEX20.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX20.FormattingEnabled = True
        Me.ComboDORVANEX20.Location = New System.Drawing.Point(122, 200)
        Me.ComboDORVANEX20.LookUp = "CST_DISPLAY_SIZE"
        Me.ComboDORVANEX20.Name = "ComboDORVANEX20"
        Me.ComboDORVANEX20.Size = New System.Drawing.Size(105, 21)
        Me.ComboDORVANEX20.TabIndex = 268
        Me.ComboDORVANEX20.Tag = "GONDOLAS_SIZE"
        '
        'ComboDORVANEX19
        '
        Me.ComboDORVANEX19.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX19.FormattingEnabled = True
        Me.ComboDORVANEX19.Location = New System.Drawing.Point(122, 147)
        Me.ComboDORVANEX19.LookUp = "SHELVES"
        Me.ComboDORVANEX19.Name = "ComboDORVANEX19"
        Me.ComboDORVANEX19.Size = New System.Drawing.Size(105, 21)
        Me.ComboDORVANEX19.TabIndex = 267
        Me.ComboDORVANEX19.Tag = "SHELVES"
        '
        'ComboDORVANEX18
        '
        Me.ComboDORVANEX18.BackColor = System.Drawing.Color.Khaki
        Me.ComboDORVANEX18.FormattingEnabled = True
        Me.ComboDORVANEX18.Location = New System.Drawing.Point(122, 324)
        Me.ComboDORVANEX18.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX18.Name = "ComboDORVANEX18"
        Me.ComboDORVANEX18.Size = New System.Drawing.Size(105, 21)
        Me.ComboDORVANEX18.TabIndex = 266
        Me.ComboDORVANEX18.Tag = "INSIDE_APPEARANCE"
        '
        'ComboDORVANEX17
        '
        Me.ComboDORVANEX17.BackColor = System.Drawing.Color.Plum
        Me.ComboDORVANEX17.FormattingEnabled = True
        Me.ComboDORVANEX17.Location = New System.Drawing.Point(122, 297)
        Me.ComboDORVANEX17.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX17.Name = "ComboDORVANEX17"
        Me.ComboDORVANEX17.Size = New System.Drawing.Size(105, 21)
        Me.ComboDORVANEX17.TabIndex = 265
        Me.ComboDORVANEX17.Tag = "PRODUCT_DISPLAY"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(60, 276)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(57, 13)
        Me.Label33.TabIndex = 262
        Me.Label33.Text = "# Asientos"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.Khaki
        Me.TextBox3.Location = New System.Drawing.Point(122, 272)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(33, 20)
        Me.TextBox3.TabIndex = 61
        Me.TextBox3.Tag = "#SEATS"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(168, 65)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(21, 13)
        Me.Label32.TabIndex = 260
        Me.Label32.Text = "m2"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label110.Location = New System.Drawing.Point(24, 329)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(93, 13)
        Me.Label110.TabIndex = 254
        Me.Label110.Text = "Apariencia Interna"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label93.Location = New System.Drawing.Point(23, 301)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(94, 13)
        Me.Label93.TabIndex = 252
        Me.Label93.Text = "# Display de Prod."
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label94.Location = New System.Drawing.Point(26, 251)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(91, 13)
        Me.Label94.TabIndex = 251
        Me.Label94.Text = "# Puertas Coolers"
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.Color.Khaki
        Me.TextBox28.Location = New System.Drawing.Point(122, 247)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(33, 20)
        Me.TextBox28.TabIndex = 60
        Me.TextBox28.Tag = "#COOLER_DOORS"
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(22, 227)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(95, 13)
        Me.Label90.TabIndex = 248
        Me.Label90.Text = "# Neveras Vertical"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(28, 202)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(89, 13)
        Me.Label92.TabIndex = 247
        Me.Label92.Text = "Tamano Gondola"
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.Color.Khaki
        Me.TextBox27.Location = New System.Drawing.Point(122, 223)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(33, 20)
        Me.TextBox27.TabIndex = 59
        Me.TextBox27.Tag = "#OPEN_CASE"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label87.Location = New System.Drawing.Point(55, 178)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(62, 13)
        Me.Label87.TabIndex = 244
        Me.Label87.Text = "# Gondolas"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label88.Location = New System.Drawing.Point(69, 151)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(48, 13)
        Me.Label88.TabIndex = 243
        Me.Label88.Text = "Estantes"
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.Color.Khaki
        Me.TextBox25.Location = New System.Drawing.Point(122, 174)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(33, 20)
        Me.TextBox25.TabIndex = 57
        Me.TextBox25.Tag = "#GONDOLAS"
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(35, 126)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(82, 13)
        Me.Label85.TabIndex = 240
        Me.Label85.Text = "# Cajas Registr."
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.Color.Khaki
        Me.TextBox23.Location = New System.Drawing.Point(122, 122)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(33, 20)
        Me.TextBox23.TabIndex = 55
        Me.TextBox23.Tag = "#NO_OF_REGISTERS"
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Underline)
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(33, 99)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(188, 13)
        Me.Label24.TabIndex = 236
        Me.Label24.Text = "Solo para negocios con acceso interno"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(29, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 13)
        Me.Label19.TabIndex = 235
        Me.Label19.Text = "Area de atencion"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(21, 40)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(96, 13)
        Me.Label22.TabIndex = 234
        Me.Label22.Text = "# Ventanas Atend."
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.Khaki
        Me.TextBox12.Location = New System.Drawing.Point(122, 36)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(33, 20)
        Me.TextBox12.TabIndex = 52
        Me.TextBox12.Tag = "#SERVICE_WINDOWS"
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox19
        '
        Me.TextBox19.BackColor = System.Drawing.Color.Khaki
        Me.TextBox19.Location = New System.Drawing.Point(122, 61)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(33, 20)
        Me.TextBox19.TabIndex = 53
        Me.TextBox19.Tag = "#EXTERNAL_SELLING_AREA"
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(11, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 195
        Me.Label7.Text = "14. Instalaciones"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox41)
        Me.GroupBox5.Controls.Add(Me.Label96)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 164)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(532, 68)
        Me.GroupBox5.TabIndex = 94
        Me.GroupBox5.TabStop = False
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(52, 34)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(99, 20)
        Me.TextBox41.TabIndex = 64
        Me.TextBox41.Tag = "#P1_VOL"
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label96.Location = New System.Drawing.Point(8, 14)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(142, 13)
        Me.Label96.TabIndex = 188
        Me.Label96.Text = "18. Promedio de Ventas"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.TextBox51)
        Me.GroupBox18.Controls.Add(Me.Label142)
        Me.GroupBox18.Controls.Add(Me.txtLon)
        Me.GroupBox18.Controls.Add(Me.Label2)
        Me.GroupBox18.Controls.Add(Me.Label3)
        Me.GroupBox18.Controls.Add(Me.txtLat)
        Me.GroupBox18.Location = New System.Drawing.Point(10, 224)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(532, 144)
        Me.GroupBox18.TabIndex = 95
        Me.GroupBox18.TabStop = False
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(6, 34)
        Me.TextBox51.Multiline = True
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(514, 103)
        Me.TextBox51.TabIndex = 91
        Me.TextBox51.Tag = "COMMENTS"
        '
        'Label142
        '
        Me.Label142.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label142.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label142.Location = New System.Drawing.Point(6, 14)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(142, 13)
        Me.Label142.TabIndex = 188
        Me.Label142.Text = "19 Observaciones:"
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtLon
        '
        Me.txtLon.BackColor = System.Drawing.Color.White
        Me.txtLon.Location = New System.Drawing.Point(269, 36)
        Me.txtLon.Name = "txtLon"
        Me.txtLon.Size = New System.Drawing.Size(78, 20)
        Me.txtLon.TabIndex = 10
        Me.txtLon.Tag = "#LONX_NUM"
        Me.txtLon.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(147, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Lat"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(247, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Lon"
        Me.Label3.Visible = False
        '
        'txtLat
        '
        Me.txtLat.BackColor = System.Drawing.Color.White
        Me.txtLat.Location = New System.Drawing.Point(169, 36)
        Me.txtLat.Name = "txtLat"
        Me.txtLat.Size = New System.Drawing.Size(79, 20)
        Me.txtLat.TabIndex = 9
        Me.txtLat.Tag = "#LATY_NUM"
        Me.txtLat.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(7, 596)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(814, 122)
        Me.DataGridView1.TabIndex = 427
        '
        'frmOnePagerHonduras
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(826, 719)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MaximumSize = New System.Drawing.Size(842, 1000)
        Me.Name = "frmOnePagerHonduras"
        Me.Text = "frmOnePagerHonduras"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBoxclasificacion.ResumeLayout(False)
        Me.GroupBoxclasificacion.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAreaVenta.ResumeLayout(False)
        Me.GroupBoxAreaVenta.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butPlot As System.Windows.Forms.Button
    Friend WithEvents cboCVSBrand As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox51 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox52 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox57 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox58 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox59 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox60 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox62 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox63 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboDORVANEX1 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX10 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX11 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX12 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX13 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX14 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX15 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX16 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX6 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX7 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX8 As TorriVo.ComboDORVANEX
    Friend WithEvents ComboDORVANEX9 As TorriVo.ComboDORVANEX
    Private components As System.ComponentModel.IContainer
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ErrorCheck As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxAreaVenta As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxclasificacion As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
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
    Friend WithEvents Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Tipo_Tactica As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtOUTL_ID As System.Windows.Forms.TextBox
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
