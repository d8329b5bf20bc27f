<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Outlet_ViewerLA
    Inherits TorriVo.frmParent

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Outlet_ViewerLA))
        Me.zg1 = New ZedGraph.ZedGraphControl
        Me.BrandCombo = New System.Windows.Forms.ComboBox
        Me.EDS_ID = New System.Windows.Forms.ComboBox
        Me.Producto = New System.Windows.Forms.ComboBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CopiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EntornoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GeneralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FotosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmPowerPoint = New System.Windows.Forms.ToolStripMenuItem
        Me.LA_SizeOld = New System.Windows.Forms.TextBox
        Me.VBPBNPrintDialog = New System.Windows.Forms.PrintDialog
        Me.VBPBNSaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.VBPBNPrintForm = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.WebBrowser3 = New System.Windows.Forms.WebBrowser
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.WebBrowser4 = New System.Windows.Forms.WebBrowser
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.WebBrowser5 = New System.Windows.Forms.WebBrowser
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.WebBrowser6 = New System.Windows.Forms.WebBrowser
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.WebBrowser7 = New System.Windows.Forms.WebBrowser
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.WebBrowser8 = New System.Windows.Forms.WebBrowser
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.LA_SIZE = New System.Windows.Forms.NumericUpDown
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Jefe_Zona = New System.Windows.Forms.RadioButton
        Me.Marca = New System.Windows.Forms.RadioButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DorvanexStyle1 = New DORVANEXStyle(Me.components)
        Me.lblMedida = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LA_SIZE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'zg1
        '
        Me.zg1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DorvanexStyle1.SetDescription(Me.zg1, "")
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(14, 90)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0
        Me.zg1.ScrollMaxX = 0
        Me.zg1.ScrollMaxY = 0
        Me.zg1.ScrollMaxY2 = 0
        Me.zg1.ScrollMinX = 0
        Me.zg1.ScrollMinY = 0
        Me.zg1.ScrollMinY2 = 0
        Me.zg1.Size = New System.Drawing.Size(630, 427)
        Me.zg1.TabIndex = 15
        '
        'BrandCombo
        '
        Me.BrandCombo.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.BrandCombo, "")
        Me.BrandCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.BrandCombo.FormattingEnabled = True
        Me.BrandCombo.Location = New System.Drawing.Point(257, 62)
        Me.BrandCombo.Name = "BrandCombo"
        Me.BrandCombo.Size = New System.Drawing.Size(183, 24)
        Me.BrandCombo.TabIndex = 16
        '
        'EDS_ID
        '
        Me.EDS_ID.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.EDS_ID, "")
        Me.EDS_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.EDS_ID.FormattingEnabled = True
        Me.EDS_ID.Location = New System.Drawing.Point(449, 62)
        Me.EDS_ID.Name = "EDS_ID"
        Me.EDS_ID.Size = New System.Drawing.Size(188, 24)
        Me.EDS_ID.TabIndex = 17
        '
        'Producto
        '
        Me.Producto.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.Producto, "")
        Me.Producto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Producto.FormattingEnabled = True
        Me.Producto.Location = New System.Drawing.Point(21, 59)
        Me.Producto.Name = "Producto"
        Me.Producto.Size = New System.Drawing.Size(69, 24)
        Me.Producto.TabIndex = 18
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.MenuStrip1, "")
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EntornoToolStripMenuItem, Me.RefreshToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(50, 37)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(207, 24)
        Me.MenuStrip1.TabIndex = 19
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.FileToolStripMenuItem, "")
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator, Me.toolStripSeparator1, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.toolStripSeparator2, Me.CopiarToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.FileToolStripMenuItem.Text = "Archivo"
        '
        'toolStripSeparator
        '
        Me.DorvanexStyle1.SetDescription(Me.toolStripSeparator, "")
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(158, 6)
        '
        'toolStripSeparator1
        '
        Me.DorvanexStyle1.SetDescription(Me.toolStripSeparator1, "")
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(158, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Checked = True
        Me.PrintToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DorvanexStyle1.SetDescription(Me.PrintToolStripMenuItem, "")
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.PrintToolStripMenuItem.Text = "&Imprimir"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.PrintPreviewToolStripMenuItem, "")
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'toolStripSeparator2
        '
        Me.DorvanexStyle1.SetDescription(Me.toolStripSeparator2, "")
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(158, 6)
        '
        'CopiarToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CopiarToolStripMenuItem, "")
        Me.CopiarToolStripMenuItem.Name = "CopiarToolStripMenuItem"
        Me.CopiarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopiarToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.CopiarToolStripMenuItem.Text = "Copiar"
        Me.CopiarToolStripMenuItem.ToolTipText = "Copy form to clipboard"
        '
        'ExitToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ExitToolStripMenuItem, "")
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ExitToolStripMenuItem.Text = "&Salir"
        '
        'EntornoToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.EntornoToolStripMenuItem, "")
        Me.EntornoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeneralToolStripMenuItem})
        Me.EntornoToolStripMenuItem.Name = "EntornoToolStripMenuItem"
        Me.EntornoToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.EntornoToolStripMenuItem.Text = "Area Infl."
        '
        'GeneralToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.GeneralToolStripMenuItem, "")
        Me.GeneralToolStripMenuItem.Name = "GeneralToolStripMenuItem"
        Me.GeneralToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.GeneralToolStripMenuItem.Text = "General"
        '
        'RefreshToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.RefreshToolStripMenuItem, "")
        Me.RefreshToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem1, Me.MapaToolStripMenuItem, Me.DatosToolStripMenuItem, Me.FotosToolStripMenuItem, Me.tsmPowerPoint})
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(73, 20)
        Me.RefreshToolStripMenuItem.Text = "Funciones"
        '
        'RefreshToolStripMenuItem1
        '
        Me.DorvanexStyle1.SetDescription(Me.RefreshToolStripMenuItem1, "")
        Me.RefreshToolStripMenuItem1.Name = "RefreshToolStripMenuItem1"
        Me.RefreshToolStripMenuItem1.Size = New System.Drawing.Size(135, 22)
        Me.RefreshToolStripMenuItem1.Text = "Refresh"
        '
        'MapaToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.MapaToolStripMenuItem, "")
        Me.MapaToolStripMenuItem.Name = "MapaToolStripMenuItem"
        Me.MapaToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.MapaToolStripMenuItem.Text = "Mapa"
        '
        'DatosToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.DatosToolStripMenuItem, "")
        Me.DatosToolStripMenuItem.Name = "DatosToolStripMenuItem"
        Me.DatosToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.DatosToolStripMenuItem.Text = "Datos"
        '
        'FotosToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.FotosToolStripMenuItem, "")
        Me.FotosToolStripMenuItem.Name = "FotosToolStripMenuItem"
        Me.FotosToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.FotosToolStripMenuItem.Text = "Fotos"
        '
        'tsmPowerPoint
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmPowerPoint, "")
        Me.tsmPowerPoint.Name = "tsmPowerPoint"
        Me.tsmPowerPoint.Size = New System.Drawing.Size(135, 22)
        Me.tsmPowerPoint.Text = "PowerPoint"
        '
        'LA_SizeOld
        '
        Me.DorvanexStyle1.SetDescription(Me.LA_SizeOld, "")
        Me.LA_SizeOld.Location = New System.Drawing.Point(416, 41)
        Me.LA_SizeOld.Name = "LA_SizeOld"
        Me.LA_SizeOld.Size = New System.Drawing.Size(32, 20)
        Me.LA_SizeOld.TabIndex = 20
        Me.LA_SizeOld.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LA_SizeOld.Visible = False
        '
        'VBPBNPrintDialog
        '
        Me.VBPBNPrintDialog.AllowCurrentPage = True
        Me.VBPBNPrintDialog.AllowSelection = True
        Me.VBPBNPrintDialog.AllowSomePages = True
        Me.DorvanexStyle1.SetDescription(Me.VBPBNPrintDialog, "")
        Me.VBPBNPrintDialog.ShowHelp = True
        '
        'VBPBNSaveFileDialog
        '
        Me.DorvanexStyle1.SetDescription(Me.VBPBNSaveFileDialog, "")
        '
        'VBPBNPrintForm
        '
        Me.DorvanexStyle1.SetDescription(Me.VBPBNPrintForm, "")
        Me.VBPBNPrintForm.DocumentName = "document"
        Me.VBPBNPrintForm.Form = Me
        Me.VBPBNPrintForm.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.VBPBNPrintForm.PrinterSettings = CType(resources.GetObject("VBPBNPrintForm.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.VBPBNPrintForm.PrintFileName = Nothing
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.DorvanexStyle1.SetDescription(Me.TabControl1, "")
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(25, 18)
        Me.TabControl1.Location = New System.Drawing.Point(645, 90)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(630, 428)
        Me.TabControl1.TabIndex = 24
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.WebBrowser1)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.DorvanexStyle1.SetDescription(Me.TabPage1, "")
        Me.TabPage1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.DarkRed
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(622, 402)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Img1"
        '
        'WebBrowser1
        '
        Me.DorvanexStyle1.SetDescription(Me.WebBrowser1, "")
        Me.WebBrowser1.Location = New System.Drawing.Point(6, 6)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(83, 41)
        Me.WebBrowser1.TabIndex = 17
        Me.WebBrowser1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.PictureBox1, "")
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(612, 392)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.WebBrowser2)
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.DorvanexStyle1.SetDescription(Me.TabPage2, "")
        Me.TabPage2.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.TabPage2.ForeColor = System.Drawing.Color.Blue
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(622, 402)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Img2"
        '
        'WebBrowser2
        '
        Me.DorvanexStyle1.SetDescription(Me.WebBrowser2, "")
        Me.WebBrowser2.Location = New System.Drawing.Point(6, 6)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.Size = New System.Drawing.Size(83, 41)
        Me.WebBrowser2.TabIndex = 17
        Me.WebBrowser2.Visible = False
        '
        'PictureBox2
        '
        Me.DorvanexStyle1.SetDescription(Me.PictureBox2, "")
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(616, 396)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.WebBrowser3)
        Me.TabPage3.Controls.Add(Me.PictureBox3)
        Me.DorvanexStyle1.SetDescription(Me.TabPage3, "")
        Me.TabPage3.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(622, 402)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Img3"
        '
        'WebBrowser3
        '
        Me.DorvanexStyle1.SetDescription(Me.WebBrowser3, "")
        Me.WebBrowser3.Location = New System.Drawing.Point(6, 6)
        Me.WebBrowser3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser3.Name = "WebBrowser3"
        Me.WebBrowser3.Size = New System.Drawing.Size(83, 41)
        Me.WebBrowser3.TabIndex = 17
        Me.WebBrowser3.Visible = False
        '
        'PictureBox3
        '
        Me.DorvanexStyle1.SetDescription(Me.PictureBox3, "")
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(616, 396)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.WebBrowser4)
        Me.TabPage4.Controls.Add(Me.PictureBox4)
        Me.DorvanexStyle1.SetDescription(Me.TabPage4, "")
        Me.TabPage4.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(622, 402)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Img4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'WebBrowser4
        '
        Me.DorvanexStyle1.SetDescription(Me.WebBrowser4, "")
        Me.WebBrowser4.Location = New System.Drawing.Point(6, 6)
        Me.WebBrowser4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser4.Name = "WebBrowser4"
        Me.WebBrowser4.Size = New System.Drawing.Size(83, 41)
        Me.WebBrowser4.TabIndex = 17
        Me.WebBrowser4.Visible = False
        '
        'PictureBox4
        '
        Me.DorvanexStyle1.SetDescription(Me.PictureBox4, "")
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox4.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(616, 396)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 2
        Me.PictureBox4.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.WebBrowser5)
        Me.TabPage5.Controls.Add(Me.PictureBox5)
        Me.DorvanexStyle1.SetDescription(Me.TabPage5, "")
        Me.TabPage5.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(622, 402)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Img5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'WebBrowser5
        '
        Me.DorvanexStyle1.SetDescription(Me.WebBrowser5, "")
        Me.WebBrowser5.Location = New System.Drawing.Point(6, 3)
        Me.WebBrowser5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser5.Name = "WebBrowser5"
        Me.WebBrowser5.Size = New System.Drawing.Size(83, 41)
        Me.WebBrowser5.TabIndex = 17
        Me.WebBrowser5.Visible = False
        '
        'PictureBox5
        '
        Me.DorvanexStyle1.SetDescription(Me.PictureBox5, "")
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox5.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(616, 396)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 2
        Me.PictureBox5.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.WebBrowser6)
        Me.TabPage6.Controls.Add(Me.PictureBox6)
        Me.DorvanexStyle1.SetDescription(Me.TabPage6, "")
        Me.TabPage6.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(622, 402)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Img6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'WebBrowser6
        '
        Me.DorvanexStyle1.SetDescription(Me.WebBrowser6, "")
        Me.WebBrowser6.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser6.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser6.Name = "WebBrowser6"
        Me.WebBrowser6.Size = New System.Drawing.Size(83, 41)
        Me.WebBrowser6.TabIndex = 17
        Me.WebBrowser6.Visible = False
        '
        'PictureBox6
        '
        Me.DorvanexStyle1.SetDescription(Me.PictureBox6, "")
        Me.PictureBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox6.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(616, 396)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 2
        Me.PictureBox6.TabStop = False
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.WebBrowser7)
        Me.TabPage7.Controls.Add(Me.PictureBox7)
        Me.DorvanexStyle1.SetDescription(Me.TabPage7, "")
        Me.TabPage7.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.TabPage7.ForeColor = System.Drawing.Color.Blue
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(622, 402)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Img7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'WebBrowser7
        '
        Me.DorvanexStyle1.SetDescription(Me.WebBrowser7, "")
        Me.WebBrowser7.Location = New System.Drawing.Point(6, 6)
        Me.WebBrowser7.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser7.Name = "WebBrowser7"
        Me.WebBrowser7.Size = New System.Drawing.Size(83, 41)
        Me.WebBrowser7.TabIndex = 17
        Me.WebBrowser7.Visible = False
        '
        'PictureBox7
        '
        Me.DorvanexStyle1.SetDescription(Me.PictureBox7, "")
        Me.PictureBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox7.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(616, 396)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 3
        Me.PictureBox7.TabStop = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.WebBrowser8)
        Me.TabPage8.Controls.Add(Me.PictureBox8)
        Me.DorvanexStyle1.SetDescription(Me.TabPage8, "")
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(622, 402)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Img L"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'WebBrowser8
        '
        Me.DorvanexStyle1.SetDescription(Me.WebBrowser8, "")
        Me.WebBrowser8.Location = New System.Drawing.Point(6, 6)
        Me.WebBrowser8.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser8.Name = "WebBrowser8"
        Me.WebBrowser8.Size = New System.Drawing.Size(83, 41)
        Me.WebBrowser8.TabIndex = 17
        Me.WebBrowser8.Visible = False
        '
        'PictureBox8
        '
        Me.DorvanexStyle1.SetDescription(Me.PictureBox8, "")
        Me.PictureBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox8.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(616, 396)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 4
        Me.PictureBox8.TabStop = False
        '
        'LA_SIZE
        '
        Me.DorvanexStyle1.SetDescription(Me.LA_SIZE, "")
        Me.LA_SIZE.Location = New System.Drawing.Point(643, 65)
        Me.LA_SIZE.Name = "LA_SIZE"
        Me.LA_SIZE.Size = New System.Drawing.Size(44, 20)
        Me.LA_SIZE.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.LA_SIZE, "Select Trade Area Distance")
        '
        'Timer1
        '
        Me.DorvanexStyle1.SetDescription(Me.Timer1, "")
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 3500
        '
        'ToolTip1
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolTip1, "")
        '
        'Timer2
        '
        Me.DorvanexStyle1.SetDescription(Me.Timer2, "")
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Jefe_Zona)
        Me.Panel1.Controls.Add(Me.Marca)
        Me.DorvanexStyle1.SetDescription(Me.Panel1, "")
        Me.Panel1.Location = New System.Drawing.Point(96, 59)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(155, 28)
        Me.Panel1.TabIndex = 27
        '
        'Jefe_Zona
        '
        Me.Jefe_Zona.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Jefe_Zona, "")
        Me.Jefe_Zona.Location = New System.Drawing.Point(81, 6)
        Me.Jefe_Zona.Name = "Jefe_Zona"
        Me.Jefe_Zona.Size = New System.Drawing.Size(41, 17)
        Me.Jefe_Zona.TabIndex = 2
        Me.Jefe_Zona.TabStop = True
        Me.Jefe_Zona.Text = "TM"
        Me.Jefe_Zona.UseVisualStyleBackColor = True
        '
        'Marca
        '
        Me.Marca.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Marca, "")
        Me.Marca.Location = New System.Drawing.Point(14, 6)
        Me.Marca.Name = "Marca"
        Me.Marca.Size = New System.Drawing.Size(55, 17)
        Me.Marca.TabIndex = 1
        Me.Marca.TabStop = True
        Me.Marca.Text = "Marca"
        Me.Marca.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DorvanexStyle1.SetDescription(Me.DataGridView1, "")
        Me.DataGridView1.Location = New System.Drawing.Point(15, 520)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1257, 156)
        Me.DataGridView1.TabIndex = 28
        '
        'DorvanexStyle1
        '
        Me.DorvanexStyle1.SetDescription(Me.DorvanexStyle1, "")
        '
        'lblMedida
        '
        Me.lblMedida.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.lblMedida, "")
        Me.lblMedida.Location = New System.Drawing.Point(692, 68)
        Me.lblMedida.Name = "lblMedida"
        Me.lblMedida.Size = New System.Drawing.Size(25, 13)
        Me.lblMedida.TabIndex = 29
        Me.lblMedida.Text = "Km."
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DorvanexStyle1.SetDescription(Me.Button1, "")
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(744, 54)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 37)
        Me.Button1.TabIndex = 30
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Button2.BackgroundImage = My.Resources.Resources.map
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DorvanexStyle1.SetDescription(Me.Button2, "")
        Me.Button2.Location = New System.Drawing.Point(790, 54)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 37)
        Me.Button2.TabIndex = 31
        Me.Button2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.RadioButton1, "")
        Me.RadioButton1.Location = New System.Drawing.Point(836, 62)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(64, 17)
        Me.RadioButton1.TabIndex = 32
        Me.RadioButton1.Text = "T.A. List"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.DorvanexStyle1.SetDescription(Me.RadioButton2, "")
        Me.RadioButton2.Location = New System.Drawing.Point(906, 62)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(80, 17)
        Me.RadioButton2.TabIndex = 33
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Comparison"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Outlet_ViewerLA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 687)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblMedida)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LA_SIZE)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.LA_SizeOld)
        Me.Controls.Add(Me.Producto)
        Me.Controls.Add(Me.EDS_ID)
        Me.Controls.Add(Me.BrandCombo)
        Me.Controls.Add(Me.zg1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Outlet_ViewerLA"
        Me.Tag = "sizable"
        Me.Text = "Outllet_Viewer"
        Me.Controls.SetChildIndex(Me.MenuStrip1, 0)
        Me.Controls.SetChildIndex(Me.zg1, 0)
        Me.Controls.SetChildIndex(Me.BrandCombo, 0)
        Me.Controls.SetChildIndex(Me.EDS_ID, 0)
        Me.Controls.SetChildIndex(Me.Producto, 0)
        Me.Controls.SetChildIndex(Me.LA_SizeOld, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.LA_SIZE, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        Me.Controls.SetChildIndex(Me.lblMedida, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.Button2, 0)
        Me.Controls.SetChildIndex(Me.RadioButton1, 0)
        Me.Controls.SetChildIndex(Me.RadioButton2, 0)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LA_SIZE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BrandCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer
    Friend WithEvents CopiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DorvanexStyle1 As DORVANEXStyle
    Friend WithEvents EDS_ID As System.Windows.Forms.ComboBox
    Friend WithEvents EntornoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FotosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Jefe_Zona As System.Windows.Forms.RadioButton
    Friend WithEvents LA_SIZE As System.Windows.Forms.NumericUpDown
    Friend WithEvents LA_SizeOld As System.Windows.Forms.TextBox
    Friend WithEvents lblMedida As System.Windows.Forms.Label
    Friend WithEvents MapaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Marca As System.Windows.Forms.RadioButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Producto As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tsmPowerPoint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VBPBNPrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents VBPBNPrintForm As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents VBPBNSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser3 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser4 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser5 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser6 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser7 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser8 As System.Windows.Forms.WebBrowser
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
End Class
