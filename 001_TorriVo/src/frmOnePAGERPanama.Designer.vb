Partial Class frmOnePAGERPanama
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOnePAGERPanama))
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PPControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintAllASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintAllEmptyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label73 = New System.Windows.Forms.Label
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog2 = New System.Windows.Forms.PrintDialog
        Me.PageSetupDialog2 = New System.Windows.Forms.PageSetupDialog
        Me.PrintPreviewDialog2 = New System.Windows.Forms.PrintPreviewDialog
        Me.Frente = New System.Windows.Forms.GroupBox
        Me.RadioButtonDORVANEX43 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX27 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX28 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX29 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX33 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX34 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX35 = New TorriVo.RadioButtonDORVANEX
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.RadioButtonDORVANEX79 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX72 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX80 = New TorriVo.RadioButtonDORVANEX
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.RadioButtonDORVANEX73 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX74 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX75 = New TorriVo.RadioButtonDORVANEX
        Me.Label21 = New System.Windows.Forms.Label
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.TextBox53 = New System.Windows.Forms.TextBox
        Me.TextBox54 = New System.Windows.Forms.TextBox
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.CheckBox47 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox77 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.TextBox75 = New System.Windows.Forms.TextBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.TextBox76 = New System.Windows.Forms.TextBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.TextBox78 = New System.Windows.Forms.TextBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.TextBox83 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.CheckBox32 = New System.Windows.Forms.CheckBox
        Me.CheckBox33 = New System.Windows.Forms.CheckBox
        Me.TextBox63 = New System.Windows.Forms.TextBox
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.TextBox62 = New System.Windows.Forms.TextBox
        Me.CheckBox35 = New System.Windows.Forms.CheckBox
        Me.CheckBox36 = New System.Windows.Forms.CheckBox
        Me.CheckBox37 = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.CheckBox38 = New System.Windows.Forms.CheckBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.CheckBox39 = New System.Windows.Forms.CheckBox
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.CheckBox40 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.TextBox64 = New System.Windows.Forms.TextBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.TextBox61 = New System.Windows.Forms.TextBox
        Me.TextBox65 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.TextBox58 = New System.Windows.Forms.TextBox
        Me.TextBox67 = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.TextBox68 = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.TextBox69 = New System.Windows.Forms.TextBox
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.TextBox70 = New System.Windows.Forms.TextBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.TextBox71 = New System.Windows.Forms.TextBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.TextBox56 = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox84 = New System.Windows.Forms.TextBox
        Me.TextBox86 = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.TextBox73 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.TextBox79 = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.RadioButtonDORVANEX30 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX31 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX32 = New TorriVo.RadioButtonDORVANEX
        Me.TextBox88 = New System.Windows.Forms.TextBox
        Me.TextBox89 = New System.Windows.Forms.TextBox
        Me.TextBox91 = New System.Windows.Forms.TextBox
        Me.TextBox92 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.RadioButtonDORVANEX62 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX63 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX64 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX65 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX66 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX67 = New TorriVo.RadioButtonDORVANEX
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.RadioButtonDORVANEX68 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX69 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX70 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX71 = New TorriVo.RadioButtonDORVANEX
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.RadioButtonDORVANEX77 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX76 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX78 = New TorriVo.RadioButtonDORVANEX
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.RadioButtonDORVANEX42 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX36 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX37 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX38 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX39 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX40 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX41 = New TorriVo.RadioButtonDORVANEX
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.RadioButtonDORVANEX53 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX81 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX82 = New TorriVo.RadioButtonDORVANEX
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label129 = New System.Windows.Forms.Label
        Me.TextBox99 = New System.Windows.Forms.TextBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.TextBox100 = New System.Windows.Forms.TextBox
        Me.Label124 = New System.Windows.Forms.Label
        Me.TextBox101 = New System.Windows.Forms.TextBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.TextBox102 = New System.Windows.Forms.TextBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.TextBox103 = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.TextBox98 = New System.Windows.Forms.TextBox
        Me.Label122 = New System.Windows.Forms.Label
        Me.TextBox97 = New System.Windows.Forms.TextBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.TextBox96 = New System.Windows.Forms.TextBox
        Me.Label120 = New System.Windows.Forms.Label
        Me.TextBox95 = New System.Windows.Forms.TextBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.TextBox94 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButtonDORVANEX9 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX8 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX7 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX4 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX5 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX6 = New TorriVo.RadioButtonDORVANEX
        Me.Label15 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButtonDORVANEX1 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX2 = New TorriVo.RadioButtonDORVANEX
        Me.RadioButtonDORVANEX3 = New TorriVo.RadioButtonDORVANEX
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape8 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape6 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape7 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.Frente.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(816, 24)
        Me.MenuStrip1.TabIndex = 424
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.PPControlToolStripMenuItem, Me.CopyClipboardToolStripMenuItem, Me.PrintAllToolStripMenuItem, Me.PrintAllASToolStripMenuItem, Me.PrintAllEmptyToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "PrintPreview"
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PageSetupToolStripMenuItem.Text = "PageSetup"
        '
        'PPControlToolStripMenuItem
        '
        Me.PPControlToolStripMenuItem.Name = "PPControlToolStripMenuItem"
        Me.PPControlToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PPControlToolStripMenuItem.Text = "PPControl"
        Me.PPControlToolStripMenuItem.Visible = False
        '
        'CopyClipboardToolStripMenuItem
        '
        Me.CopyClipboardToolStripMenuItem.Name = "CopyClipboardToolStripMenuItem"
        Me.CopyClipboardToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyClipboardToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CopyClipboardToolStripMenuItem.Text = "Copy Clipboard"
        '
        'PrintAllToolStripMenuItem
        '
        Me.PrintAllToolStripMenuItem.Name = "PrintAllToolStripMenuItem"
        Me.PrintAllToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PrintAllToolStripMenuItem.Text = "Print All "
        '
        'PrintAllASToolStripMenuItem
        '
        Me.PrintAllASToolStripMenuItem.Name = "PrintAllASToolStripMenuItem"
        Me.PrintAllASToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PrintAllASToolStripMenuItem.Text = "Print All AS"
        '
        'PrintAllEmptyToolStripMenuItem
        '
        Me.PrintAllEmptyToolStripMenuItem.Name = "PrintAllEmptyToolStripMenuItem"
        Me.PrintAllEmptyToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PrintAllEmptyToolStripMenuItem.Text = "Print All empty"
        '
        'Label73
        '
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label73.Location = New System.Drawing.Point(344, 860)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(68, 18)
        Me.Label73.TabIndex = 339
        Me.Label73.Text = "#Lav/Mes"
        Me.ToolTip1.SetToolTip(Me.Label73, "# Lavados Mensuales")
        '
        'PrintDialog2
        '
        Me.PrintDialog2.UseEXDialog = True
        '
        'PrintPreviewDialog2
        '
        Me.PrintPreviewDialog2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog2.Document = Me.PrintDocument1
        Me.PrintPreviewDialog2.Enabled = True
        Me.PrintPreviewDialog2.Icon = CType(resources.GetObject("PrintPreviewDialog2.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog2.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog2.Visible = False
        '
        'Frente
        '
        Me.Frente.Controls.Add(Me.RadioButtonDORVANEX43)
        Me.Frente.Controls.Add(Me.RadioButtonDORVANEX27)
        Me.Frente.Controls.Add(Me.RadioButtonDORVANEX28)
        Me.Frente.Controls.Add(Me.RadioButtonDORVANEX29)
        Me.Frente.Controls.Add(Me.RadioButtonDORVANEX33)
        Me.Frente.Controls.Add(Me.RadioButtonDORVANEX34)
        Me.Frente.Controls.Add(Me.RadioButtonDORVANEX35)
        Me.Frente.Location = New System.Drawing.Point(630, 106)
        Me.Frente.Name = "Frente"
        Me.Frente.Size = New System.Drawing.Size(27, 138)
        Me.Frente.TabIndex = 523
        Me.Frente.TabStop = False
        '
        'RadioButtonDORVANEX43
        '
        Me.RadioButtonDORVANEX43.AutoSize = True
        Me.RadioButtonDORVANEX43.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX43.Location = New System.Drawing.Point(9, 122)
        Me.RadioButtonDORVANEX43.Name = "RadioButtonDORVANEX43"
        Me.RadioButtonDORVANEX43.Size = New System.Drawing.Size(28, 17)
        Me.RadioButtonDORVANEX43.TabIndex = 484
        Me.RadioButtonDORVANEX43.Tag = "6"
        Me.RadioButtonDORVANEX43.Text = " "
        Me.RadioButtonDORVANEX43.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX27
        '
        Me.RadioButtonDORVANEX27.AutoSize = True
        Me.RadioButtonDORVANEX27.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX27.Location = New System.Drawing.Point(9, 103)
        Me.RadioButtonDORVANEX27.Name = "RadioButtonDORVANEX27"
        Me.RadioButtonDORVANEX27.Size = New System.Drawing.Size(28, 17)
        Me.RadioButtonDORVANEX27.TabIndex = 483
        Me.RadioButtonDORVANEX27.TabStop = True
        Me.RadioButtonDORVANEX27.Tag = "5"
        Me.RadioButtonDORVANEX27.Text = " "
        Me.RadioButtonDORVANEX27.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX28
        '
        Me.RadioButtonDORVANEX28.AutoSize = True
        Me.RadioButtonDORVANEX28.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX28.Location = New System.Drawing.Point(9, 84)
        Me.RadioButtonDORVANEX28.Name = "RadioButtonDORVANEX28"
        Me.RadioButtonDORVANEX28.Size = New System.Drawing.Size(28, 17)
        Me.RadioButtonDORVANEX28.TabIndex = 482
        Me.RadioButtonDORVANEX28.TabStop = True
        Me.RadioButtonDORVANEX28.Tag = "4"
        Me.RadioButtonDORVANEX28.Text = " "
        Me.RadioButtonDORVANEX28.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX29
        '
        Me.RadioButtonDORVANEX29.AutoSize = True
        Me.RadioButtonDORVANEX29.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX29.Location = New System.Drawing.Point(9, 65)
        Me.RadioButtonDORVANEX29.Name = "RadioButtonDORVANEX29"
        Me.RadioButtonDORVANEX29.Size = New System.Drawing.Size(28, 17)
        Me.RadioButtonDORVANEX29.TabIndex = 481
        Me.RadioButtonDORVANEX29.TabStop = True
        Me.RadioButtonDORVANEX29.Tag = "3"
        Me.RadioButtonDORVANEX29.Text = " "
        Me.RadioButtonDORVANEX29.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX33
        '
        Me.RadioButtonDORVANEX33.AutoSize = True
        Me.RadioButtonDORVANEX33.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX33.Location = New System.Drawing.Point(9, 46)
        Me.RadioButtonDORVANEX33.Name = "RadioButtonDORVANEX33"
        Me.RadioButtonDORVANEX33.Size = New System.Drawing.Size(28, 17)
        Me.RadioButtonDORVANEX33.TabIndex = 480
        Me.RadioButtonDORVANEX33.TabStop = True
        Me.RadioButtonDORVANEX33.Tag = "2"
        Me.RadioButtonDORVANEX33.Text = " "
        Me.RadioButtonDORVANEX33.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX34
        '
        Me.RadioButtonDORVANEX34.AutoSize = True
        Me.RadioButtonDORVANEX34.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX34.Location = New System.Drawing.Point(9, 27)
        Me.RadioButtonDORVANEX34.Name = "RadioButtonDORVANEX34"
        Me.RadioButtonDORVANEX34.Size = New System.Drawing.Size(28, 17)
        Me.RadioButtonDORVANEX34.TabIndex = 479
        Me.RadioButtonDORVANEX34.TabStop = True
        Me.RadioButtonDORVANEX34.Tag = "1"
        Me.RadioButtonDORVANEX34.Text = " "
        Me.RadioButtonDORVANEX34.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX35
        '
        Me.RadioButtonDORVANEX35.AutoSize = True
        Me.RadioButtonDORVANEX35.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX35.Location = New System.Drawing.Point(9, 8)
        Me.RadioButtonDORVANEX35.Name = "RadioButtonDORVANEX35"
        Me.RadioButtonDORVANEX35.Size = New System.Drawing.Size(28, 17)
        Me.RadioButtonDORVANEX35.TabIndex = 478
        Me.RadioButtonDORVANEX35.TabStop = True
        Me.RadioButtonDORVANEX35.Tag = "0"
        Me.RadioButtonDORVANEX35.Text = " "
        Me.RadioButtonDORVANEX35.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.RadioButtonDORVANEX79)
        Me.GroupBox15.Controls.Add(Me.RadioButtonDORVANEX72)
        Me.GroupBox15.Controls.Add(Me.RadioButtonDORVANEX80)
        Me.GroupBox15.Location = New System.Drawing.Point(278, 94)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(164, 33)
        Me.GroupBox15.TabIndex = 492
        Me.GroupBox15.TabStop = False
        '
        'RadioButtonDORVANEX79
        '
        Me.RadioButtonDORVANEX79.AutoSize = True
        Me.RadioButtonDORVANEX79.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX79.Location = New System.Drawing.Point(107, 11)
        Me.RadioButtonDORVANEX79.Name = "RadioButtonDORVANEX79"
        Me.RadioButtonDORVANEX79.Size = New System.Drawing.Size(49, 17)
        Me.RadioButtonDORVANEX79.TabIndex = 479
        Me.RadioButtonDORVANEX79.TabStop = True
        Me.RadioButtonDORVANEX79.Tag = "1"
        Me.RadioButtonDORVANEX79.Text = "Total"
        Me.RadioButtonDORVANEX79.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX72
        '
        Me.RadioButtonDORVANEX72.AutoSize = True
        Me.RadioButtonDORVANEX72.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX72.Location = New System.Drawing.Point(46, 11)
        Me.RadioButtonDORVANEX72.Name = "RadioButtonDORVANEX72"
        Me.RadioButtonDORVANEX72.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX72.TabIndex = 480
        Me.RadioButtonDORVANEX72.TabStop = True
        Me.RadioButtonDORVANEX72.Tag = "2"
        Me.RadioButtonDORVANEX72.Text = "Parcial"
        Me.RadioButtonDORVANEX72.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX80
        '
        Me.RadioButtonDORVANEX80.AutoSize = True
        Me.RadioButtonDORVANEX80.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX80.Location = New System.Drawing.Point(3, 11)
        Me.RadioButtonDORVANEX80.Name = "RadioButtonDORVANEX80"
        Me.RadioButtonDORVANEX80.Size = New System.Drawing.Size(40, 17)
        Me.RadioButtonDORVANEX80.TabIndex = 478
        Me.RadioButtonDORVANEX80.TabStop = True
        Me.RadioButtonDORVANEX80.Tag = "0"
        Me.RadioButtonDORVANEX80.Text = "Sin"
        Me.RadioButtonDORVANEX80.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.RadioButtonDORVANEX73)
        Me.GroupBox13.Controls.Add(Me.RadioButtonDORVANEX74)
        Me.GroupBox13.Controls.Add(Me.RadioButtonDORVANEX75)
        Me.GroupBox13.Location = New System.Drawing.Point(383, 770)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(83, 60)
        Me.GroupBox13.TabIndex = 491
        Me.GroupBox13.TabStop = False
        '
        'RadioButtonDORVANEX73
        '
        Me.RadioButtonDORVANEX73.AutoSize = True
        Me.RadioButtonDORVANEX73.BCGfield = "WSH_FAC_TYPE"
        Me.RadioButtonDORVANEX73.Location = New System.Drawing.Point(3, 43)
        Me.RadioButtonDORVANEX73.Name = "RadioButtonDORVANEX73"
        Me.RadioButtonDORVANEX73.Size = New System.Drawing.Size(78, 17)
        Me.RadioButtonDORVANEX73.TabIndex = 480
        Me.RadioButtonDORVANEX73.TabStop = True
        Me.RadioButtonDORVANEX73.Tag = "2"
        Me.RadioButtonDORVANEX73.Text = "Automatico"
        Me.RadioButtonDORVANEX73.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX74
        '
        Me.RadioButtonDORVANEX74.AutoSize = True
        Me.RadioButtonDORVANEX74.BCGfield = "WSH_FAC_TYPE"
        Me.RadioButtonDORVANEX74.Location = New System.Drawing.Point(4, 26)
        Me.RadioButtonDORVANEX74.Name = "RadioButtonDORVANEX74"
        Me.RadioButtonDORVANEX74.Size = New System.Drawing.Size(60, 17)
        Me.RadioButtonDORVANEX74.TabIndex = 479
        Me.RadioButtonDORVANEX74.TabStop = True
        Me.RadioButtonDORVANEX74.Tag = "1"
        Me.RadioButtonDORVANEX74.Text = "Manual"
        Me.RadioButtonDORVANEX74.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX75
        '
        Me.RadioButtonDORVANEX75.AutoSize = True
        Me.RadioButtonDORVANEX75.BCGfield = "WSH_FAC_TYPE"
        Me.RadioButtonDORVANEX75.Location = New System.Drawing.Point(5, 8)
        Me.RadioButtonDORVANEX75.Name = "RadioButtonDORVANEX75"
        Me.RadioButtonDORVANEX75.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX75.TabIndex = 478
        Me.RadioButtonDORVANEX75.TabStop = True
        Me.RadioButtonDORVANEX75.Tag = "0"
        Me.RadioButtonDORVANEX75.Text = "<N/A>"
        Me.RadioButtonDORVANEX75.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(438, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 34)
        Me.Label21.TabIndex = 274
        Me.Label21.Text = "# Carriles"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(490, 103)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 278
        Me.CheckBox3.Tag = "ADDRESS2_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox4.Location = New System.Drawing.Point(490, 72)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 281
        Me.CheckBox4.Tag = "ADDRESS1_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(528, 90)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox2.TabIndex = 247
        Me.CheckBox2.Tag = "ACCESS_2_PRIMARY_ST"
        Me.CheckBox2.Text = "2 Calles P"
        Me.CheckBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(5, 196)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 21)
        Me.Label23.TabIndex = 288
        Me.Label23.Text = "Evaluaciones"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Gainsboro
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(86, 129)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(327, 18)
        Me.Label62.TabIndex = 297
        Me.Label62.Text = "Evaluaciones de la Estación"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(228, 175)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 21)
        Me.Label13.TabIndex = 234
        Me.Label13.Text = "Visibilidad"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(295, 175)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(77, 21)
        Me.Label49.TabIndex = 229
        Me.Label49.Text = "Apariencia"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label87.Location = New System.Drawing.Point(156, 175)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(66, 21)
        Me.Label87.TabIndex = 303
        Me.Label87.Text = "Acc Dsl"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label88
        '
        Me.Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label88.Location = New System.Drawing.Point(87, 176)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(66, 21)
        Me.Label88.TabIndex = 304
        Me.Label88.Text = "Acc Gasol"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox52.Location = New System.Drawing.Point(409, 222)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(32, 20)
        Me.TextBox52.TabIndex = 387
        Me.TextBox52.Tag = "#HOURS_OPEN_MON_FRI"
        '
        'TextBox53
        '
        Me.TextBox53.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox53.Location = New System.Drawing.Point(484, 222)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(32, 20)
        Me.TextBox53.TabIndex = 389
        Me.TextBox53.Tag = "#HOURS_OPEN_SAT"
        '
        'TextBox54
        '
        Me.TextBox54.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox54.Location = New System.Drawing.Point(560, 222)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(33, 20)
        Me.TextBox54.TabIndex = 392
        Me.TextBox54.Tag = "#HOURS_OPEN_SUN"
        '
        'TextBox55
        '
        Me.TextBox55.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox55.Location = New System.Drawing.Point(87, 789)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(32, 20)
        Me.TextBox55.TabIndex = 394
        Me.TextBox55.Tag = "#HOURS_CST_NOT_OFRD"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Gainsboro
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(303, 223)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(68, 18)
        Me.Label41.TabIndex = 395
        Me.Label41.Text = "Horas Oper."
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label89
        '
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(379, 223)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(27, 18)
        Me.Label89.TabIndex = 397
        Me.Label89.Text = "L-V"
        '
        'Label90
        '
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(450, 223)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(30, 18)
        Me.Label90.TabIndex = 399
        Me.Label90.Text = "Sab"
        '
        'Label91
        '
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label91.Location = New System.Drawing.Point(526, 223)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(31, 18)
        Me.Label91.TabIndex = 401
        Me.Label91.Text = "Dom"
        '
        'Label92
        '
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(7, 791)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(77, 18)
        Me.Label92.TabIndex = 404
        Me.Label92.Text = "Horas Tienda"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(465, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 171
        Me.Label8.Text = "Nombre"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(509, 6)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(178, 20)
        Me.TextBox7.TabIndex = 172
        Me.TextBox7.Tag = "OUTL_NAME"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox6.Location = New System.Drawing.Point(451, 100)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(26, 20)
        Me.TextBox6.TabIndex = 193
        Me.TextBox6.Tag = "#ADDRESS2_THRU_LANES"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(622, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 18)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "Tamaño del Terreno"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox5.Location = New System.Drawing.Point(451, 69)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(25, 20)
        Me.TextBox5.TabIndex = 188
        Me.TextBox5.Tag = "#ADDRESS1_THRU_LANES"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(280, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 179
        Me.Label4.Text = "Barrio"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(64, 100)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(212, 20)
        Me.TextBox3.TabIndex = 176
        Me.TextBox3.Tag = "ADDRESS_SECONDARY"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(3, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 200
        Me.Label3.Text = "C. Secund."
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(63, 69)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(213, 20)
        Me.TextBox2.TabIndex = 173
        Me.TextBox2.Tag = "ADDRESS_PRIMARY"
        '
        'CheckBox47
        '
        Me.CheckBox47.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox47.Location = New System.Drawing.Point(528, 110)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox47.TabIndex = 419
        Me.CheckBox47.Tag = "ACCESS_TO_3RD_STREET"
        Me.CheckBox47.Text = "3ra Calle"
        Me.CheckBox47.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox47.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(3, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "C .Principal"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(197, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 165
        Me.Label1.Text = "Marca Gasolina"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(480, 38)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 31)
        Me.PictureBox1.TabIndex = 421
        Me.PictureBox1.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(280, 5)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(114, 20)
        Me.TextBox1.TabIndex = 167
        Me.TextBox1.Tag = "P1_BR_NAME"
        '
        'TextBox77
        '
        Me.TextBox77.AcceptsReturn = True
        Me.TextBox77.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox77.BackColor = System.Drawing.Color.White
        Me.TextBox77.Location = New System.Drawing.Point(8, 1032)
        Me.TextBox77.Multiline = True
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox77.Size = New System.Drawing.Size(764, 45)
        Me.TextBox77.TabIndex = 422
        Me.TextBox77.Tag = "Comments"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(458, 634)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(74, 20)
        Me.Label37.TabIndex = 314
        Me.Label37.Text = "DIESEL"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox48
        '
        Me.TextBox48.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox48.Location = New System.Drawing.Point(310, 651)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(32, 20)
        Me.TextBox48.TabIndex = 318
        Me.TextBox48.Tag = "#GAS_OCT1_SFP"
        Me.TextBox48.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(32, 714)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(57, 20)
        Me.Label32.TabIndex = 306
        Me.Label32.Text = "AutoServ."
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox49
        '
        Me.TextBox49.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox49.Location = New System.Drawing.Point(390, 650)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(32, 20)
        Me.TextBox49.TabIndex = 320
        Me.TextBox49.Tag = "#GAS_OCT2_SFP"
        Me.TextBox49.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(16, 634)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 20)
        Me.Label31.TabIndex = 302
        Me.Label31.Text = "Gasolina"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(196, 663)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(50, 20)
        Me.Label43.TabIndex = 346
        Me.Label43.Text = "Techo"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(247, 663)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(50, 20)
        Me.Label44.TabIndex = 348
        Me.Label44.Text = "S/Techo"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(385, 637)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(35, 13)
        Me.Label30.TabIndex = 276
        Me.Label30.Text = "Super"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(310, 636)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(44, 13)
        Me.Label28.TabIndex = 269
        Me.Label28.Text = "Regular"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox11.Location = New System.Drawing.Point(427, 720)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 256
        Me.CheckBox11.Tag = "GAS_SELF_OCT2_POST"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox8.Location = New System.Drawing.Point(356, 720)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 249
        Me.CheckBox8.Tag = "GAS_SELF_OCT1_POST"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox7.Location = New System.Drawing.Point(757, 693)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 246
        Me.CheckBox7.Tag = "DSL_ATTD_GRD1_PRICE_POST"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(757, 719)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 244
        Me.CheckBox6.Tag = "DSL_SELF_GRD1_PRICE_POST"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(427, 691)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 241
        Me.CheckBox5.Tag = "GAS_ATTD_OCT2_POSTED"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(356, 691)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 237
        Me.CheckBox1.Tag = "GAS_ATTD_OCT1_POSTED"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox36.Location = New System.Drawing.Point(706, 716)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(45, 20)
        Me.TextBox36.TabIndex = 230
        Me.TextBox36.Tag = "#DSL_SELF_GRD1_PRICE"
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox37.Location = New System.Drawing.Point(582, 716)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(32, 20)
        Me.TextBox37.TabIndex = 227
        Me.TextBox37.Tag = "#DSL_SELF_NOZ"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.Menu
        Me.TextBox38.Location = New System.Drawing.Point(669, 715)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(32, 20)
        Me.TextBox38.TabIndex = 226
        Me.TextBox38.Tag = "#DSL_SELF_NO_CANOPY_SFP"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.SystemColors.Menu
        Me.TextBox39.Location = New System.Drawing.Point(626, 716)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(32, 20)
        Me.TextBox39.TabIndex = 221
        Me.TextBox39.Tag = "#DSL_SELF_CANOPY_SFP"
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox40.Location = New System.Drawing.Point(533, 716)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(32, 20)
        Me.TextBox40.TabIndex = 219
        Me.TextBox40.Tag = "#DSL_SELF_PUMPS"
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(23, 688)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 20)
        Me.Label7.TabIndex = 376
        Me.Label7.Text = "Atendedor:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox29.Location = New System.Drawing.Point(706, 690)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(45, 20)
        Me.TextBox29.TabIndex = 213
        Me.TextBox29.Tag = "#DSL_ATTD_GRD1_PRICE"
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox30.Location = New System.Drawing.Point(581, 690)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(32, 20)
        Me.TextBox30.TabIndex = 211
        Me.TextBox30.Tag = "#DSL_ATTD_NOZ"
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.SystemColors.Menu
        Me.TextBox31.Location = New System.Drawing.Point(669, 689)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(32, 20)
        Me.TextBox31.TabIndex = 209
        Me.TextBox31.Tag = "#DSL_ATTD_NO_CANOPY_SFP"
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.SystemColors.Menu
        Me.TextBox32.Location = New System.Drawing.Point(626, 690)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(32, 20)
        Me.TextBox32.TabIndex = 206
        Me.TextBox32.Tag = "#DSL_ATTD_CANOPY_SFP"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox33.Location = New System.Drawing.Point(533, 690)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(32, 20)
        Me.TextBox33.TabIndex = 204
        Me.TextBox33.Tag = "#DSL_ATTD_PUMPS"
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox21.Location = New System.Drawing.Point(377, 714)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(45, 20)
        Me.TextBox21.TabIndex = 199
        Me.TextBox21.Tag = "#GAS_SELF_GRD2_PRICE"
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox22.Location = New System.Drawing.Point(305, 714)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(45, 20)
        Me.TextBox22.TabIndex = 198
        Me.TextBox22.Tag = "#GAS_SELF_GRD1_PRICE"
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox23.Location = New System.Drawing.Point(153, 714)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(32, 20)
        Me.TextBox23.TabIndex = 197
        Me.TextBox23.Tag = "#GAS_SELF_NOZZLES"
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.SystemColors.Menu
        Me.TextBox24.Location = New System.Drawing.Point(254, 713)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(32, 20)
        Me.TextBox24.TabIndex = 196
        Me.TextBox24.Tag = "#GAS_SELF_NO_CANOPY_FP"
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.SystemColors.Menu
        Me.TextBox25.Location = New System.Drawing.Point(207, 714)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(32, 20)
        Me.TextBox25.TabIndex = 194
        Me.TextBox25.Tag = "#GAS_SELF_CANOPY_FP"
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox26.Location = New System.Drawing.Point(108, 714)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(32, 20)
        Me.TextBox26.TabIndex = 192
        Me.TextBox26.Tag = "#GAS_SELF_PUMPS"
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(145, 663)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(49, 20)
        Me.Label26.TabIndex = 189
        Me.Label26.Text = "Manguer"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(99, 663)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(45, 20)
        Me.Label24.TabIndex = 183
        Me.Label24.Text = "Surtidor"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox18.Location = New System.Drawing.Point(377, 688)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(45, 20)
        Me.TextBox18.TabIndex = 177
        Me.TextBox18.Tag = "#GAS_ATTD_GRD2_PRICE"
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox17.Location = New System.Drawing.Point(305, 688)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(45, 20)
        Me.TextBox17.TabIndex = 175
        Me.TextBox17.Tag = "#GAS_ATTD_GRD1_PRICE"
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox16.Location = New System.Drawing.Point(153, 688)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(32, 20)
        Me.TextBox16.TabIndex = 174
        Me.TextBox16.Tag = "#GAS_ATTD_NOZZLES"
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.SystemColors.Menu
        Me.TextBox15.Location = New System.Drawing.Point(254, 687)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(30, 20)
        Me.TextBox15.TabIndex = 169
        Me.TextBox15.Tag = "#GAS_ATTD_NO_CANOPY_FP"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.SystemColors.Menu
        Me.TextBox14.Location = New System.Drawing.Point(207, 688)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(32, 20)
        Me.TextBox14.TabIndex = 168
        Me.TextBox14.Tag = "#GAS_ATTD_CANOPY_FP"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox13.Location = New System.Drawing.Point(108, 688)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(32, 20)
        Me.TextBox13.TabIndex = 166
        Me.TextBox13.Tag = "#GAS_ATTD_PUMPS"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox30
        '
        Me.CheckBox30.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox30.Location = New System.Drawing.Point(624, 901)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(84, 22)
        Me.CheckBox30.TabIndex = 375
        Me.CheckBox30.Tag = "SERV_RESTAURANT"
        Me.CheckBox30.Text = "Restaurante"
        Me.CheckBox30.UseVisualStyleBackColor = False
        '
        'CheckBox29
        '
        Me.CheckBox29.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox29.Location = New System.Drawing.Point(624, 921)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(70, 22)
        Me.CheckBox29.TabIndex = 374
        Me.CheckBox29.Tag = "SERV_LUNCH_BAR"
        Me.CheckBox29.Text = "Café/Bar"
        Me.CheckBox29.UseVisualStyleBackColor = False
        '
        'CheckBox28
        '
        Me.CheckBox28.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox28.Location = New System.Drawing.Point(709, 921)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(61, 46)
        Me.CheckBox28.TabIndex = 373
        Me.CheckBox28.Tag = "SERV_TBA"
        Me.CheckBox28.Text = "Llantas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Acces" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.CheckBox28.UseVisualStyleBackColor = False
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Gainsboro
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(617, 747)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(152, 18)
        Me.Label80.TabIndex = 377
        Me.Label80.Text = "Crédito"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox27
        '
        Me.CheckBox27.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox27.Location = New System.Drawing.Point(624, 943)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(86, 19)
        Me.CheckBox27.TabIndex = 372
        Me.CheckBox27.Tag = "SERV_TIRE_REPAIR"
        Me.CheckBox27.Text = "Rep Llantas"
        Me.CheckBox27.UseVisualStyleBackColor = False
        '
        'TextBox75
        '
        Me.TextBox75.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox75.Location = New System.Drawing.Point(671, 792)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(37, 20)
        Me.TextBox75.TabIndex = 378
        Me.TextBox75.Tag = "#GAS_CREDIT_PCT"
        Me.TextBox75.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox26
        '
        Me.CheckBox26.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox26.Location = New System.Drawing.Point(624, 962)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(97, 19)
        Me.CheckBox26.TabIndex = 371
        Me.CheckBox26.Tag = "SERV_TRUCK_OIL_CHG"
        Me.CheckBox26.Text = "C. A. Camion"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'TextBox76
        '
        Me.TextBox76.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox76.Location = New System.Drawing.Point(712, 792)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(37, 20)
        Me.TextBox76.TabIndex = 379
        Me.TextBox76.Tag = "#GAS_CREDIT_DAYS"
        Me.TextBox76.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox25
        '
        Me.CheckBox25.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox25.Location = New System.Drawing.Point(708, 899)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(64, 19)
        Me.CheckBox25.TabIndex = 370
        Me.CheckBox25.Tag = "SERV_OTHER"
        Me.CheckBox25.Text = "Otros"
        Me.CheckBox25.UseVisualStyleBackColor = False
        '
        'TextBox78
        '
        Me.TextBox78.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox78.Location = New System.Drawing.Point(671, 816)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(37, 20)
        Me.TextBox78.TabIndex = 380
        Me.TextBox78.Tag = "#DSL_BSNS_CREDIT_PCT"
        Me.TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox23
        '
        Me.CheckBox23.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox23.Location = New System.Drawing.Point(709, 879)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(58, 19)
        Me.CheckBox23.TabIndex = 369
        Me.CheckBox23.Tag = "SERV_ATM"
        Me.CheckBox23.Text = "ATM"
        Me.CheckBox23.UseVisualStyleBackColor = False
        '
        'Label81
        '
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(671, 772)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(37, 17)
        Me.Label81.TabIndex = 382
        Me.Label81.Text = "%"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox22
        '
        Me.CheckBox22.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox22.Location = New System.Drawing.Point(624, 879)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(65, 22)
        Me.CheckBox22.TabIndex = 368
        Me.CheckBox22.Tag = "SERV_KIOSK"
        Me.CheckBox22.Text = "Kiosko  "
        Me.CheckBox22.UseVisualStyleBackColor = False
        '
        'Label82
        '
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(712, 772)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(37, 17)
        Me.Label82.TabIndex = 383
        Me.Label82.Text = "Dias"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Gainsboro
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(621, 855)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(149, 20)
        Me.Label42.TabIndex = 367
        Me.Label42.Text = "Otros Servicios"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(628, 793)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(37, 18)
        Me.Label83.TabIndex = 384
        Me.Label83.Text = "GAS"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(628, 818)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(37, 18)
        Me.Label84.TabIndex = 385
        Me.Label84.Text = "DSL"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox21
        '
        Me.CheckBox21.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox21.Location = New System.Drawing.Point(663, 1006)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(69, 19)
        Me.CheckBox21.TabIndex = 354
        Me.CheckBox21.Tag = "CREDIT_CARD_BANK"
        Me.CheckBox21.Text = "Crédito"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'TextBox83
        '
        Me.TextBox83.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox83.Location = New System.Drawing.Point(712, 817)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(37, 20)
        Me.TextBox83.TabIndex = 381
        Me.TextBox83.Tag = "#DSL_BSNS_CREDIT_DAYS"
        Me.TextBox83.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Gainsboro
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(517, 129)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(87, 16)
        Me.Label39.TabIndex = 344
        Me.Label39.Text = "Tipo Surtidor"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox32
        '
        Me.CheckBox32.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox32.Location = New System.Drawing.Point(487, 973)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(75, 23)
        Me.CheckBox32.TabIndex = 307
        Me.CheckBox32.Tag = "QSR_BREAKFAST_SERVED"
        Me.CheckBox32.Text = "Desayuno"
        Me.CheckBox32.UseVisualStyleBackColor = False
        '
        'CheckBox33
        '
        Me.CheckBox33.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox33.Location = New System.Drawing.Point(487, 997)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox33.TabIndex = 309
        Me.CheckBox33.Tag = "QSR_LUNCH_SERVED"
        Me.CheckBox33.Text = "Almuer."
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(487, 793)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(120, 20)
        Me.TextBox63.TabIndex = 305
        Me.TextBox63.Tag = "QSR_CHAIN2"
        '
        'CheckBox34
        '
        Me.CheckBox34.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox34.Location = New System.Drawing.Point(559, 996)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox34.TabIndex = 312
        Me.CheckBox34.Tag = "QSR_DINNER_SERVED"
        Me.CheckBox34.Text = "Cena      "
        Me.CheckBox34.UseVisualStyleBackColor = False
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(487, 770)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(122, 20)
        Me.TextBox62.TabIndex = 301
        Me.TextBox62.Tag = "QSR_CHAIN1"
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox35.Location = New System.Drawing.Point(487, 886)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox35.TabIndex = 313
        Me.CheckBox35.Tag = "QSR_DONUTS"
        Me.CheckBox35.Text = "Donuts  "
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox36.Location = New System.Drawing.Point(487, 909)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox36.TabIndex = 315
        Me.CheckBox36.Tag = "QSR_HAMBURGER"
        Me.CheckBox36.Text = "Hambu."
        Me.CheckBox36.UseVisualStyleBackColor = False
        '
        'CheckBox37
        '
        Me.CheckBox37.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox37.Location = New System.Drawing.Point(487, 932)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(76, 22)
        Me.CheckBox37.TabIndex = 317
        Me.CheckBox37.Tag = "QSR_SANDWICH"
        Me.CheckBox37.Text = "Sandwich"
        Me.CheckBox37.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Gainsboro
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(487, 747)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(125, 18)
        Me.Label25.TabIndex = 296
        Me.Label25.Text = "Cadena(s) de C. Ráp."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox38.Location = New System.Drawing.Point(559, 886)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(52, 17)
        Me.CheckBox38.TabIndex = 319
        Me.CheckBox38.Tag = "QSR_CHICKEN"
        Me.CheckBox38.Text = "Pollo "
        Me.CheckBox38.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(344, 837)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(66, 18)
        Me.Label60.TabIndex = 292
        Me.Label60.Text = "# Lugares"
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox39.Location = New System.Drawing.Point(560, 908)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox39.TabIndex = 321
        Me.CheckBox39.Tag = "QSR_PIZZA"
        Me.CheckBox39.Text = "Pizza"
        Me.CheckBox39.UseVisualStyleBackColor = False
        '
        'CheckBox31
        '
        Me.CheckBox31.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox31.Location = New System.Drawing.Point(336, 888)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(78, 16)
        Me.CheckBox31.TabIndex = 290
        Me.CheckBox31.Tag = "WSH_BY_HAND"
        Me.CheckBox31.Text = "Manual"
        Me.CheckBox31.UseVisualStyleBackColor = False
        '
        'CheckBox40
        '
        Me.CheckBox40.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox40.Location = New System.Drawing.Point(561, 977)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(49, 17)
        Me.CheckBox40.TabIndex = 322
        Me.CheckBox40.Tag = "QSR_OTHER"
        Me.CheckBox40.Text = "Otro "
        Me.CheckBox40.UseVisualStyleBackColor = False
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox17.Location = New System.Drawing.Point(415, 886)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(68, 17)
        Me.CheckBox17.TabIndex = 286
        Me.CheckBox17.Tag = "WSH_BRUSH"
        Me.CheckBox17.Text = "Automát."
        Me.CheckBox17.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(487, 865)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(123, 18)
        Me.Label65.TabIndex = 324
        Me.Label65.Text = "Tipo de Comidas"
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox16.CausesValidation = False
        Me.CheckBox16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox16.Location = New System.Drawing.Point(336, 909)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox16.TabIndex = 284
        Me.CheckBox16.Tag = "WSH_DRYER"
        Me.CheckBox16.Text = "Secado Aut."
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'TextBox64
        '
        Me.TextBox64.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox64.Location = New System.Drawing.Point(551, 843)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(53, 20)
        Me.TextBox64.TabIndex = 325
        Me.TextBox64.Tag = "#QSR_INSIDE_SEATS"
        '
        'CheckBox10
        '
        Me.CheckBox10.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox10.Location = New System.Drawing.Point(417, 908)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(61, 16)
        Me.CheckBox10.TabIndex = 282
        Me.CheckBox10.Tag = "WSH_TRUCKS"
        Me.CheckBox10.Text = "Camion"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'Label67
        '
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(487, 843)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(58, 20)
        Me.Label67.TabIndex = 327
        Me.Label67.Text = "# Sillas"
        '
        'TextBox61
        '
        Me.TextBox61.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox61.Location = New System.Drawing.Point(421, 835)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(42, 20)
        Me.TextBox61.TabIndex = 279
        Me.TextBox61.Tag = "#WSH_BAYS"
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(157, 220)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(65, 20)
        Me.TextBox65.TabIndex = 330
        Me.TextBox65.Tag = "#P2_VOL"
        Me.TextBox65.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Gainsboro
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(334, 747)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(150, 18)
        Me.Label59.TabIndex = 272
        Me.Label59.Text = "Car Wash"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox58
        '
        Me.TextBox58.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox58.Location = New System.Drawing.Point(112, 858)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(34, 20)
        Me.TextBox58.TabIndex = 263
        Me.TextBox58.Tag = "#CST_PRICE_3"
        Me.TextBox58.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox67
        '
        Me.TextBox67.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox67.Location = New System.Drawing.Point(254, 769)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(57, 20)
        Me.TextBox67.TabIndex = 334
        Me.TextBox67.Tag = "#P3_VOL"
        '
        'Label71
        '
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(195, 770)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(56, 18)
        Me.Label71.TabIndex = 335
        Me.Label71.Text = "Ventas/M"
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.LightYellow
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(11, 836)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(93, 18)
        Me.Label57.TabIndex = 260
        Me.Label57.Text = "Peatones"
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox68.Location = New System.Drawing.Point(550, 817)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(54, 20)
        Me.TextBox68.TabIndex = 336
        Me.TextBox68.Tag = "#QSR_SALES"
        '
        'Label72
        '
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(487, 817)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(58, 18)
        Me.Label72.TabIndex = 337
        Me.Label72.Tag = " "
        Me.Label72.Text = "Ventas/M"
        '
        'TextBox69
        '
        Me.TextBox69.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox69.Location = New System.Drawing.Point(421, 859)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(44, 20)
        Me.TextBox69.TabIndex = 338
        Me.TextBox69.Tag = "#WSH_VOL"
        '
        'TextBox57
        '
        Me.TextBox57.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox57.Location = New System.Drawing.Point(121, 1009)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(30, 20)
        Me.TextBox57.TabIndex = 252
        Me.TextBox57.Tag = "#CST_GONDOLAS"
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label55
        '
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(8, 1009)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(106, 18)
        Me.Label55.TabIndex = 248
        Me.Label55.Text = "# Gondolas"
        '
        'TextBox70
        '
        Me.TextBox70.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox70.Location = New System.Drawing.Point(430, 999)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(31, 20)
        Me.TextBox70.TabIndex = 340
        Me.TextBox70.Tag = "#OIL_CHANGE_VOL"
        '
        'CheckBox14
        '
        Me.CheckBox14.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(149, 851)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(105, 17)
        Me.CheckBox14.TabIndex = 245
        Me.CheckBox14.Tag = "CST_HOT_DRINKS"
        Me.CheckBox14.Text = "Bebidas Caliente"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'Label74
        '
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(340, 999)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(77, 18)
        Me.Label74.TabIndex = 341
        Me.Label74.Text = "#Cambios/M"
        '
        'CheckBox13
        '
        Me.CheckBox13.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(149, 829)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(105, 17)
        Me.CheckBox13.TabIndex = 242
        Me.CheckBox13.Tag = "CST_FF_MODULE"
        Me.CheckBox13.Text = "Comidas Ráp."
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(87, 221)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(66, 20)
        Me.TextBox71.TabIndex = 342
        Me.TextBox71.Tag = "#P1_VOL"
        Me.TextBox71.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox9
        '
        Me.CheckBox9.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox9.Location = New System.Drawing.Point(149, 809)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(105, 17)
        Me.CheckBox9.TabIndex = 239
        Me.CheckBox9.Tag = "CST_WINE_LIQUOR"
        Me.CheckBox9.Text = "Licor / Vino        "
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.LightYellow
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(11, 814)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(93, 18)
        Me.Label54.TabIndex = 235
        Me.Label54.Text = "Apariencia"
        '
        'Label53
        '
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(157, 898)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(64, 18)
        Me.Label53.TabIndex = 231
        Me.Label53.Text = "# Cajas R."
        '
        'TextBox56
        '
        Me.TextBox56.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox56.Location = New System.Drawing.Point(223, 896)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(30, 20)
        Me.TextBox56.TabIndex = 228
        Me.TextBox56.Tag = "#NO_OF_REGISTERS"
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(8, 964)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(107, 20)
        Me.Label52.TabIndex = 225
        Me.Label52.Text = "# Puertas Neveras"
        '
        'Label77
        '
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label77.Location = New System.Drawing.Point(343, 975)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(72, 18)
        Me.Label77.TabIndex = 349
        Me.Label77.Text = "# Lugares"
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox34.Location = New System.Drawing.Point(121, 964)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(30, 20)
        Me.TextBox34.TabIndex = 222
        Me.TextBox34.Tag = "#CST_COOLER_DOORS"
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Gainsboro
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(5, 747)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(324, 18)
        Me.Label51.TabIndex = 218
        Me.Label51.Text = "Tienda de Conveniencia"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Gainsboro
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label79.Location = New System.Drawing.Point(339, 947)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(134, 18)
        Me.Label79.TabIndex = 352
        Me.Label79.Text = "Cambios Aceite"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(9, 987)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(106, 18)
        Me.Label50.TabIndex = 215
        Me.Label50.Text = "# Estacionamientos"
        '
        'Label85
        '
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(151, 790)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(109, 18)
        Me.Label85.TabIndex = 355
        Me.Label85.Text = "Productos vendidos"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox27.Location = New System.Drawing.Point(121, 987)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(30, 20)
        Me.TextBox27.TabIndex = 212
        Me.TextBox27.Tag = "#CST_DED_PARK_SPACES"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox84
        '
        Me.TextBox84.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox84.Location = New System.Drawing.Point(65, 768)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(120, 20)
        Me.TextBox84.TabIndex = 356
        Me.TextBox84.Tag = "P3_BR_NAME"
        '
        'TextBox86
        '
        Me.TextBox86.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox86.Location = New System.Drawing.Point(222, 925)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(30, 20)
        Me.TextBox86.TabIndex = 357
        Me.TextBox86.Tag = "#CST_SEATS"
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label66
        '
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(157, 925)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(63, 20)
        Me.Label66.TabIndex = 359
        Me.Label66.Text = "# Sillas"
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(6, 767)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 18)
        Me.Label11.TabIndex = 207
        Me.Label11.Text = "Marca"
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(339, 788)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(35, 18)
        Me.Label61.TabIndex = 293
        Me.Label61.Text = "Tipo"
        '
        'TextBox73
        '
        Me.TextBox73.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox73.Location = New System.Drawing.Point(430, 972)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(30, 20)
        Me.TextBox73.TabIndex = 429
        Me.TextBox73.Tag = "#NORMAL_OIL_CHANGE_BAYS"
        Me.TextBox73.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(5, 219)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 21)
        Me.Label27.TabIndex = 433
        Me.Label27.Text = "Vol (KG/M):"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Gainsboro
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(624, 983)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(142, 20)
        Me.Label36.TabIndex = 434
        Me.Label36.Text = "Tarjetas"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.LightYellow
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label68.Location = New System.Drawing.Point(11, 858)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(94, 18)
        Me.Label68.TabIndex = 439
        Me.Label68.Text = "Variedad Prod."
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label109.Location = New System.Drawing.Point(11, 42)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(52, 13)
        Me.Label109.TabIndex = 474
        Me.Label109.Text = "Direccion"
        '
        'TextBox79
        '
        Me.TextBox79.Location = New System.Drawing.Point(65, 38)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(209, 20)
        Me.TextBox79.TabIndex = 0
        Me.TextBox79.Tag = "ADDRESS"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label69)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX30)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX31)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX32)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(528, 31)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(236, 32)
        Me.GroupBox5.TabIndex = 488
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tipo Esquina"
        '
        'RadioButtonDORVANEX30
        '
        Me.RadioButtonDORVANEX30.AutoSize = True
        Me.RadioButtonDORVANEX30.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX30.Location = New System.Drawing.Point(164, 10)
        Me.RadioButtonDORVANEX30.Name = "RadioButtonDORVANEX30"
        Me.RadioButtonDORVANEX30.Size = New System.Drawing.Size(63, 17)
        Me.RadioButtonDORVANEX30.TabIndex = 480
        Me.RadioButtonDORVANEX30.TabStop = True
        Me.RadioButtonDORVANEX30.Tag = "2"
        Me.RadioButtonDORVANEX30.Text = "Lejana"
        Me.RadioButtonDORVANEX30.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX31
        '
        Me.RadioButtonDORVANEX31.AutoSize = True
        Me.RadioButtonDORVANEX31.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX31.Location = New System.Drawing.Point(77, 11)
        Me.RadioButtonDORVANEX31.Name = "RadioButtonDORVANEX31"
        Me.RadioButtonDORVANEX31.Size = New System.Drawing.Size(72, 17)
        Me.RadioButtonDORVANEX31.TabIndex = 479
        Me.RadioButtonDORVANEX31.TabStop = True
        Me.RadioButtonDORVANEX31.Tag = "1"
        Me.RadioButtonDORVANEX31.Text = "Cercana"
        Me.RadioButtonDORVANEX31.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX32
        '
        Me.RadioButtonDORVANEX32.AutoSize = True
        Me.RadioButtonDORVANEX32.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX32.Location = New System.Drawing.Point(5, 12)
        Me.RadioButtonDORVANEX32.Name = "RadioButtonDORVANEX32"
        Me.RadioButtonDORVANEX32.Size = New System.Drawing.Size(62, 17)
        Me.RadioButtonDORVANEX32.TabIndex = 478
        Me.RadioButtonDORVANEX32.TabStop = True
        Me.RadioButtonDORVANEX32.Tag = "0"
        Me.RadioButtonDORVANEX32.Text = "<N/A>"
        Me.RadioButtonDORVANEX32.UseVisualStyleBackColor = True
        '
        'TextBox88
        '
        Me.TextBox88.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox88.Location = New System.Drawing.Point(86, 198)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(67, 20)
        Me.TextBox88.TabIndex = 491
        Me.TextBox88.Tag = "#ACCESSIBILITY_RATING"
        Me.TextBox88.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox89
        '
        Me.TextBox89.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox89.Location = New System.Drawing.Point(157, 198)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(65, 20)
        Me.TextBox89.TabIndex = 492
        Me.TextBox89.Tag = "#DSL_ACCESS_RATE"
        Me.TextBox89.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox91
        '
        Me.TextBox91.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox91.Location = New System.Drawing.Point(228, 198)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(65, 20)
        Me.TextBox91.TabIndex = 494
        Me.TextBox91.Tag = "#VISIBILITY_RATING"
        Me.TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox92
        '
        Me.TextBox92.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox92.Location = New System.Drawing.Point(296, 198)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(75, 20)
        Me.TextBox92.TabIndex = 495
        Me.TextBox92.Tag = "#APPEARANCE_RATING"
        Me.TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(83, 151)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(330, 22)
        Me.Label9.TabIndex = 497
        Me.Label9.Text = "1 Inferior / 2 Debajo Prom / 3 Promedio / 4 Mejor Prom / 5 Superior"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(112, 836)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(34, 20)
        Me.TextBox9.TabIndex = 514
        Me.TextBox9.Tag = "#CST_PED_RATE"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(112, 814)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(34, 20)
        Me.TextBox8.TabIndex = 515
        Me.TextBox8.Tag = "#CST_INSIDE_APPEARANCE"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.LightYellow
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label102.Location = New System.Drawing.Point(238, 498)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(104, 28)
        Me.Label102.TabIndex = 516
        Me.Label102.Text = "0 <N/A>            1 Inferior" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 Debajo Prom  3 Promedio " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 Mejor Prom    5 Superior"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX62)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX63)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX64)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX65)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX66)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX67)
        Me.GroupBox11.Controls.Add(Me.ShapeContainer2)
        Me.GroupBox11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox11.Location = New System.Drawing.Point(253, 797)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(74, 151)
        Me.GroupBox11.TabIndex = 517
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Area M2"
        '
        'RadioButtonDORVANEX62
        '
        Me.RadioButtonDORVANEX62.AutoSize = True
        Me.RadioButtonDORVANEX62.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX62.Location = New System.Drawing.Point(7, 121)
        Me.RadioButtonDORVANEX62.Name = "RadioButtonDORVANEX62"
        Me.RadioButtonDORVANEX62.Size = New System.Drawing.Size(52, 17)
        Me.RadioButtonDORVANEX62.TabIndex = 483
        Me.RadioButtonDORVANEX62.TabStop = True
        Me.RadioButtonDORVANEX62.Tag = "5"
        Me.RadioButtonDORVANEX62.Text = "> 160"
        Me.RadioButtonDORVANEX62.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX63
        '
        Me.RadioButtonDORVANEX63.AutoSize = True
        Me.RadioButtonDORVANEX63.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX63.Location = New System.Drawing.Point(7, 100)
        Me.RadioButtonDORVANEX63.Name = "RadioButtonDORVANEX63"
        Me.RadioButtonDORVANEX63.Size = New System.Drawing.Size(64, 17)
        Me.RadioButtonDORVANEX63.TabIndex = 482
        Me.RadioButtonDORVANEX63.TabStop = True
        Me.RadioButtonDORVANEX63.Tag = "4"
        Me.RadioButtonDORVANEX63.Text = "121-160"
        Me.RadioButtonDORVANEX63.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX64
        '
        Me.RadioButtonDORVANEX64.AutoSize = True
        Me.RadioButtonDORVANEX64.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX64.Location = New System.Drawing.Point(7, 79)
        Me.RadioButtonDORVANEX64.Name = "RadioButtonDORVANEX64"
        Me.RadioButtonDORVANEX64.Size = New System.Drawing.Size(67, 17)
        Me.RadioButtonDORVANEX64.TabIndex = 481
        Me.RadioButtonDORVANEX64.TabStop = True
        Me.RadioButtonDORVANEX64.Tag = "3"
        Me.RadioButtonDORVANEX64.Text = "81-120M"
        Me.RadioButtonDORVANEX64.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX65
        '
        Me.RadioButtonDORVANEX65.AutoSize = True
        Me.RadioButtonDORVANEX65.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX65.Location = New System.Drawing.Point(7, 58)
        Me.RadioButtonDORVANEX65.Name = "RadioButtonDORVANEX65"
        Me.RadioButtonDORVANEX65.Size = New System.Drawing.Size(52, 17)
        Me.RadioButtonDORVANEX65.TabIndex = 480
        Me.RadioButtonDORVANEX65.TabStop = True
        Me.RadioButtonDORVANEX65.Tag = "2"
        Me.RadioButtonDORVANEX65.Text = "41-80"
        Me.RadioButtonDORVANEX65.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX66
        '
        Me.RadioButtonDORVANEX66.AutoSize = True
        Me.RadioButtonDORVANEX66.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX66.Location = New System.Drawing.Point(7, 37)
        Me.RadioButtonDORVANEX66.Name = "RadioButtonDORVANEX66"
        Me.RadioButtonDORVANEX66.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonDORVANEX66.TabIndex = 479
        Me.RadioButtonDORVANEX66.TabStop = True
        Me.RadioButtonDORVANEX66.Tag = "1"
        Me.RadioButtonDORVANEX66.Text = "< 40"
        Me.RadioButtonDORVANEX66.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX67
        '
        Me.RadioButtonDORVANEX67.AutoSize = True
        Me.RadioButtonDORVANEX67.BCGfield = "CST_SELLING_AREA"
        Me.RadioButtonDORVANEX67.Location = New System.Drawing.Point(7, 16)
        Me.RadioButtonDORVANEX67.Name = "RadioButtonDORVANEX67"
        Me.RadioButtonDORVANEX67.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX67.TabIndex = 478
        Me.RadioButtonDORVANEX67.TabStop = True
        Me.RadioButtonDORVANEX67.Tag = "0"
        Me.RadioButtonDORVANEX67.Text = "<N/A>"
        Me.RadioButtonDORVANEX67.UseVisualStyleBackColor = True
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(68, 132)
        Me.ShapeContainer2.TabIndex = 484
        Me.ShapeContainer2.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.Location = New System.Drawing.Point(-113, -164)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(311, 393)
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX68)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX69)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX70)
        Me.GroupBox12.Controls.Add(Me.RadioButtonDORVANEX71)
        Me.GroupBox12.Location = New System.Drawing.Point(162, 959)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(155, 69)
        Me.GroupBox12.TabIndex = 490
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Tamaño Gondolas"
        '
        'RadioButtonDORVANEX68
        '
        Me.RadioButtonDORVANEX68.AutoSize = True
        Me.RadioButtonDORVANEX68.BCGfield = "CST_GONDOLAS_SIZE"
        Me.RadioButtonDORVANEX68.Location = New System.Drawing.Point(74, 38)
        Me.RadioButtonDORVANEX68.Name = "RadioButtonDORVANEX68"
        Me.RadioButtonDORVANEX68.Size = New System.Drawing.Size(60, 17)
        Me.RadioButtonDORVANEX68.TabIndex = 481
        Me.RadioButtonDORVANEX68.TabStop = True
        Me.RadioButtonDORVANEX68.Tag = "3"
        Me.RadioButtonDORVANEX68.Text = "Grande"
        Me.RadioButtonDORVANEX68.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX69
        '
        Me.RadioButtonDORVANEX69.AutoSize = True
        Me.RadioButtonDORVANEX69.BCGfield = "CST_GONDOLAS_SIZE"
        Me.RadioButtonDORVANEX69.Location = New System.Drawing.Point(6, 40)
        Me.RadioButtonDORVANEX69.Name = "RadioButtonDORVANEX69"
        Me.RadioButtonDORVANEX69.Size = New System.Drawing.Size(66, 17)
        Me.RadioButtonDORVANEX69.TabIndex = 480
        Me.RadioButtonDORVANEX69.TabStop = True
        Me.RadioButtonDORVANEX69.Tag = "2"
        Me.RadioButtonDORVANEX69.Text = "Mediana"
        Me.RadioButtonDORVANEX69.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX70
        '
        Me.RadioButtonDORVANEX70.AutoSize = True
        Me.RadioButtonDORVANEX70.BCGfield = "CST_GONDOLAS_SIZE"
        Me.RadioButtonDORVANEX70.Location = New System.Drawing.Point(74, 15)
        Me.RadioButtonDORVANEX70.Name = "RadioButtonDORVANEX70"
        Me.RadioButtonDORVANEX70.Size = New System.Drawing.Size(68, 17)
        Me.RadioButtonDORVANEX70.TabIndex = 479
        Me.RadioButtonDORVANEX70.TabStop = True
        Me.RadioButtonDORVANEX70.Tag = "1"
        Me.RadioButtonDORVANEX70.Text = "Pequeña"
        Me.RadioButtonDORVANEX70.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX71
        '
        Me.RadioButtonDORVANEX71.AutoSize = True
        Me.RadioButtonDORVANEX71.BCGfield = "CST_GONDOLAS_SIZE"
        Me.RadioButtonDORVANEX71.Location = New System.Drawing.Point(5, 15)
        Me.RadioButtonDORVANEX71.Name = "RadioButtonDORVANEX71"
        Me.RadioButtonDORVANEX71.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX71.TabIndex = 478
        Me.RadioButtonDORVANEX71.TabStop = True
        Me.RadioButtonDORVANEX71.Tag = "0"
        Me.RadioButtonDORVANEX71.Text = "<N/A>"
        Me.RadioButtonDORVANEX71.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.RadioButtonDORVANEX77)
        Me.GroupBox14.Controls.Add(Me.RadioButtonDORVANEX76)
        Me.GroupBox14.Controls.Add(Me.RadioButtonDORVANEX78)
        Me.GroupBox14.Location = New System.Drawing.Point(278, 57)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(164, 42)
        Me.GroupBox14.TabIndex = 491
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Separador"
        '
        'RadioButtonDORVANEX77
        '
        Me.RadioButtonDORVANEX77.AutoSize = True
        Me.RadioButtonDORVANEX77.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX77.Location = New System.Drawing.Point(107, 17)
        Me.RadioButtonDORVANEX77.Name = "RadioButtonDORVANEX77"
        Me.RadioButtonDORVANEX77.Size = New System.Drawing.Size(49, 17)
        Me.RadioButtonDORVANEX77.TabIndex = 479
        Me.RadioButtonDORVANEX77.TabStop = True
        Me.RadioButtonDORVANEX77.Tag = "1"
        Me.RadioButtonDORVANEX77.Text = "Total"
        Me.RadioButtonDORVANEX77.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX76
        '
        Me.RadioButtonDORVANEX76.AutoSize = True
        Me.RadioButtonDORVANEX76.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX76.Location = New System.Drawing.Point(45, 17)
        Me.RadioButtonDORVANEX76.Name = "RadioButtonDORVANEX76"
        Me.RadioButtonDORVANEX76.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX76.TabIndex = 480
        Me.RadioButtonDORVANEX76.TabStop = True
        Me.RadioButtonDORVANEX76.Tag = "2"
        Me.RadioButtonDORVANEX76.Text = "Parcial"
        Me.RadioButtonDORVANEX76.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX78
        '
        Me.RadioButtonDORVANEX78.AutoSize = True
        Me.RadioButtonDORVANEX78.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX78.Location = New System.Drawing.Point(2, 17)
        Me.RadioButtonDORVANEX78.Name = "RadioButtonDORVANEX78"
        Me.RadioButtonDORVANEX78.Size = New System.Drawing.Size(40, 17)
        Me.RadioButtonDORVANEX78.TabIndex = 478
        Me.RadioButtonDORVANEX78.TabStop = True
        Me.RadioButtonDORVANEX78.Tag = "0"
        Me.RadioButtonDORVANEX78.Text = "Sin"
        Me.RadioButtonDORVANEX78.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(395, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 13)
        Me.Label5.TabIndex = 518
        Me.Label5.Text = "ID"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(413, 5)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(46, 20)
        Me.TextBox10.TabIndex = 519
        Me.TextBox10.Tag = "OUTL_ID"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(689, 7)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(32, 13)
        Me.Label48.TabIndex = 520
        Me.Label48.Text = "Zona"
        '
        'Label18
        '
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(667, 171)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 13)
        Me.Label18.TabIndex = 501
        Me.Label18.Text = "31-40M"
        '
        'Label17
        '
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(667, 153)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 500
        Me.Label17.Text = "21-30M"
        '
        'Label46
        '
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(667, 191)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(43, 13)
        Me.Label46.TabIndex = 502
        Me.Label46.Text = "41-60M"
        '
        'Label16
        '
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(667, 133)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 499
        Me.Label16.Text = "< 20M"
        '
        'Label47
        '
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(667, 210)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(43, 13)
        Me.Label47.TabIndex = 503
        Me.Label47.Text = "61-100M"
        '
        'Label10
        '
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(667, 114)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 498
        Me.Label10.Text = "<N/A>"
        '
        'Label56
        '
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(667, 228)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(43, 13)
        Me.Label56.TabIndex = 504
        Me.Label56.Text = "> 100M"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(722, 5)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(47, 20)
        Me.TextBox11.TabIndex = 521
        Me.TextBox11.Tag = "zona_ID"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX42)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX36)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX37)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX38)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX39)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX40)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX41)
        Me.GroupBox7.Location = New System.Drawing.Point(728, 106)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(27, 137)
        Me.GroupBox7.TabIndex = 489
        Me.GroupBox7.TabStop = False
        '
        'RadioButtonDORVANEX42
        '
        Me.RadioButtonDORVANEX42.AutoSize = True
        Me.RadioButtonDORVANEX42.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX42.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX42.Location = New System.Drawing.Point(-14, 120)
        Me.RadioButtonDORVANEX42.Name = "RadioButtonDORVANEX42"
        Me.RadioButtonDORVANEX42.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonDORVANEX42.TabIndex = 484
        Me.RadioButtonDORVANEX42.TabStop = True
        Me.RadioButtonDORVANEX42.Tag = "7"
        Me.RadioButtonDORVANEX42.Text = "  "
        Me.RadioButtonDORVANEX42.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX36
        '
        Me.RadioButtonDORVANEX36.AutoSize = True
        Me.RadioButtonDORVANEX36.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX36.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX36.Location = New System.Drawing.Point(-14, 103)
        Me.RadioButtonDORVANEX36.Name = "RadioButtonDORVANEX36"
        Me.RadioButtonDORVANEX36.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonDORVANEX36.TabIndex = 483
        Me.RadioButtonDORVANEX36.TabStop = True
        Me.RadioButtonDORVANEX36.Tag = "5"
        Me.RadioButtonDORVANEX36.Text = "  "
        Me.RadioButtonDORVANEX36.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX37
        '
        Me.RadioButtonDORVANEX37.AutoSize = True
        Me.RadioButtonDORVANEX37.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX37.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX37.Location = New System.Drawing.Point(-14, 84)
        Me.RadioButtonDORVANEX37.Name = "RadioButtonDORVANEX37"
        Me.RadioButtonDORVANEX37.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonDORVANEX37.TabIndex = 482
        Me.RadioButtonDORVANEX37.TabStop = True
        Me.RadioButtonDORVANEX37.Tag = "4"
        Me.RadioButtonDORVANEX37.Text = "  "
        Me.RadioButtonDORVANEX37.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX38
        '
        Me.RadioButtonDORVANEX38.AutoSize = True
        Me.RadioButtonDORVANEX38.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX38.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX38.Location = New System.Drawing.Point(-14, 65)
        Me.RadioButtonDORVANEX38.Name = "RadioButtonDORVANEX38"
        Me.RadioButtonDORVANEX38.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonDORVANEX38.TabIndex = 481
        Me.RadioButtonDORVANEX38.TabStop = True
        Me.RadioButtonDORVANEX38.Tag = "3"
        Me.RadioButtonDORVANEX38.Text = "  "
        Me.RadioButtonDORVANEX38.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX39
        '
        Me.RadioButtonDORVANEX39.AutoSize = True
        Me.RadioButtonDORVANEX39.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX39.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX39.Location = New System.Drawing.Point(-14, 46)
        Me.RadioButtonDORVANEX39.Name = "RadioButtonDORVANEX39"
        Me.RadioButtonDORVANEX39.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonDORVANEX39.TabIndex = 480
        Me.RadioButtonDORVANEX39.TabStop = True
        Me.RadioButtonDORVANEX39.Tag = "2"
        Me.RadioButtonDORVANEX39.Text = "  "
        Me.RadioButtonDORVANEX39.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX40
        '
        Me.RadioButtonDORVANEX40.AutoSize = True
        Me.RadioButtonDORVANEX40.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX40.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX40.Location = New System.Drawing.Point(-14, 27)
        Me.RadioButtonDORVANEX40.Name = "RadioButtonDORVANEX40"
        Me.RadioButtonDORVANEX40.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonDORVANEX40.TabIndex = 479
        Me.RadioButtonDORVANEX40.TabStop = True
        Me.RadioButtonDORVANEX40.Tag = "1"
        Me.RadioButtonDORVANEX40.Text = "  "
        Me.RadioButtonDORVANEX40.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX41
        '
        Me.RadioButtonDORVANEX41.AutoSize = True
        Me.RadioButtonDORVANEX41.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX41.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonDORVANEX41.Location = New System.Drawing.Point(-14, 8)
        Me.RadioButtonDORVANEX41.Name = "RadioButtonDORVANEX41"
        Me.RadioButtonDORVANEX41.Size = New System.Drawing.Size(31, 17)
        Me.RadioButtonDORVANEX41.TabIndex = 478
        Me.RadioButtonDORVANEX41.TabStop = True
        Me.RadioButtonDORVANEX41.Tag = "0"
        Me.RadioButtonDORVANEX41.Text = "  "
        Me.RadioButtonDORVANEX41.UseVisualStyleBackColor = True
        '
        'Label94
        '
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label94.Location = New System.Drawing.Point(487, 955)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(123, 18)
        Me.Label94.TabIndex = 528
        Me.Label94.Text = "Comidas Servidas"
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label95.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label95.Location = New System.Drawing.Point(200, 634)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(90, 32)
        Me.Label95.TabIndex = 529
        Me.Label95.Text = "Pos. Simultanea Abastecimiento"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(306, 674)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(42, 13)
        Me.Label104.TabIndex = 533
        Me.Label104.Text = "Precios"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(343, 649)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(42, 22)
        Me.Label107.TabIndex = 536
        Me.Label107.Text = "<-P.S.A.->"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label111.Location = New System.Drawing.Point(708, 673)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(42, 13)
        Me.Label111.TabIndex = 539
        Me.Label111.Text = "Precios"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label113
        '
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label113.Location = New System.Drawing.Point(2, 2)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(198, 24)
        Me.Label113.TabIndex = 541
        Me.Label113.Text = "Ficha Tecnica EDS"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label114.Location = New System.Drawing.Point(376, 674)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(42, 13)
        Me.Label114.TabIndex = 542
        Me.Label114.Text = "Precios"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = Global.TorriVo.My.Resources.Resources.DORVANEX_transp1
        Me.PictureBox2.Location = New System.Drawing.Point(0, 130)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(76, 63)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 557
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.WaitOnLoad = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(317, 37)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(119, 20)
        Me.TextBox4.TabIndex = 178
        Me.TextBox4.Tag = "SUBURB"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX53)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX81)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX82)
        Me.GroupBox16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox16.Location = New System.Drawing.Point(516, 146)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(91, 72)
        Me.GroupBox16.TabIndex = 489
        Me.GroupBox16.TabStop = False
        '
        'RadioButtonDORVANEX53
        '
        Me.RadioButtonDORVANEX53.AutoSize = True
        Me.RadioButtonDORVANEX53.BCGfield = "TYPE_OF_PUMP"
        Me.RadioButtonDORVANEX53.Location = New System.Drawing.Point(6, 48)
        Me.RadioButtonDORVANEX53.Name = "RadioButtonDORVANEX53"
        Me.RadioButtonDORVANEX53.Size = New System.Drawing.Size(49, 17)
        Me.RadioButtonDORVANEX53.TabIndex = 480
        Me.RadioButtonDORVANEX53.TabStop = True
        Me.RadioButtonDORVANEX53.Tag = "3"
        Me.RadioButtonDORVANEX53.Text = "MPD"
        Me.RadioButtonDORVANEX53.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX81
        '
        Me.RadioButtonDORVANEX81.AutoSize = True
        Me.RadioButtonDORVANEX81.BCGfield = "TYPE_OF_PUMP"
        Me.RadioButtonDORVANEX81.Location = New System.Drawing.Point(6, 28)
        Me.RadioButtonDORVANEX81.Name = "RadioButtonDORVANEX81"
        Me.RadioButtonDORVANEX81.Size = New System.Drawing.Size(78, 17)
        Me.RadioButtonDORVANEX81.TabIndex = 479
        Me.RadioButtonDORVANEX81.TabStop = True
        Me.RadioButtonDORVANEX81.Tag = "2"
        Me.RadioButtonDORVANEX81.Text = "Electronico"
        Me.RadioButtonDORVANEX81.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX82
        '
        Me.RadioButtonDORVANEX82.AutoSize = True
        Me.RadioButtonDORVANEX82.BCGfield = "TYPE_OF_PUMP"
        Me.RadioButtonDORVANEX82.Location = New System.Drawing.Point(7, 9)
        Me.RadioButtonDORVANEX82.Name = "RadioButtonDORVANEX82"
        Me.RadioButtonDORVANEX82.Size = New System.Drawing.Size(72, 17)
        Me.RadioButtonDORVANEX82.TabIndex = 478
        Me.RadioButtonDORVANEX82.TabStop = True
        Me.RadioButtonDORVANEX82.Tag = "1"
        Me.RadioButtonDORVANEX82.Text = "Mecanico"
        Me.RadioButtonDORVANEX82.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(149, 872)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(105, 17)
        Me.CheckBox19.TabIndex = 558
        Me.CheckBox19.Tag = "CST_CIGARRILLOS"
        Me.CheckBox19.Text = "Cigarrillos"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label78)
        Me.Panel1.Controls.Add(Me.Label76)
        Me.Panel1.Controls.Add(Me.Label70)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.TextBox35)
        Me.Panel1.Controls.Add(Me.TextBox41)
        Me.Panel1.Controls.Add(Me.TextBox28)
        Me.Panel1.Controls.Add(Me.TextBox20)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Label64)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.Label129)
        Me.Panel1.Controls.Add(Me.TextBox99)
        Me.Panel1.Controls.Add(Me.Label123)
        Me.Panel1.Controls.Add(Me.TextBox100)
        Me.Panel1.Controls.Add(Me.Label124)
        Me.Panel1.Controls.Add(Me.TextBox101)
        Me.Panel1.Controls.Add(Me.Label125)
        Me.Panel1.Controls.Add(Me.TextBox102)
        Me.Panel1.Controls.Add(Me.Label126)
        Me.Panel1.Controls.Add(Me.TextBox103)
        Me.Panel1.Controls.Add(Me.Label127)
        Me.Panel1.Controls.Add(Me.TextBox98)
        Me.Panel1.Controls.Add(Me.Label122)
        Me.Panel1.Controls.Add(Me.TextBox97)
        Me.Panel1.Controls.Add(Me.Label121)
        Me.Panel1.Controls.Add(Me.TextBox96)
        Me.Panel1.Controls.Add(Me.Label120)
        Me.Panel1.Controls.Add(Me.TextBox95)
        Me.Panel1.Controls.Add(Me.Label119)
        Me.Panel1.Controls.Add(Me.TextBox94)
        Me.Panel1.Controls.Add(Me.TextBox19)
        Me.Panel1.Controls.Add(Me.Label118)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label63)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.TextBox12)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.Label86)
        Me.Panel1.Controls.Add(Me.Label75)
        Me.Panel1.Controls.Add(Me.CheckBox19)
        Me.Panel1.Controls.Add(Me.GroupBox16)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.Label114)
        Me.Panel1.Controls.Add(Me.Label113)
        Me.Panel1.Controls.Add(Me.Label111)
        Me.Panel1.Controls.Add(Me.Label107)
        Me.Panel1.Controls.Add(Me.Label104)
        Me.Panel1.Controls.Add(Me.Label95)
        Me.Panel1.Controls.Add(Me.Label94)
        Me.Panel1.Controls.Add(Me.TextBox11)
        Me.Panel1.Controls.Add(Me.Label56)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.GroupBox14)
        Me.Panel1.Controls.Add(Me.GroupBox12)
        Me.Panel1.Controls.Add(Me.GroupBox11)
        Me.Panel1.Controls.Add(Me.Label102)
        Me.Panel1.Controls.Add(Me.TextBox8)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TextBox92)
        Me.Panel1.Controls.Add(Me.TextBox91)
        Me.Panel1.Controls.Add(Me.TextBox89)
        Me.Panel1.Controls.Add(Me.TextBox88)
        Me.Panel1.Controls.Add(Me.TextBox79)
        Me.Panel1.Controls.Add(Me.Label109)
        Me.Panel1.Controls.Add(Me.Label68)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.TextBox73)
        Me.Panel1.Controls.Add(Me.Label61)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label66)
        Me.Panel1.Controls.Add(Me.TextBox86)
        Me.Panel1.Controls.Add(Me.TextBox84)
        Me.Panel1.Controls.Add(Me.TextBox27)
        Me.Panel1.Controls.Add(Me.Label85)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.Label79)
        Me.Panel1.Controls.Add(Me.Label51)
        Me.Panel1.Controls.Add(Me.TextBox34)
        Me.Panel1.Controls.Add(Me.Label77)
        Me.Panel1.Controls.Add(Me.Label52)
        Me.Panel1.Controls.Add(Me.TextBox56)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.Label54)
        Me.Panel1.Controls.Add(Me.CheckBox9)
        Me.Panel1.Controls.Add(Me.TextBox71)
        Me.Panel1.Controls.Add(Me.CheckBox13)
        Me.Panel1.Controls.Add(Me.Label74)
        Me.Panel1.Controls.Add(Me.CheckBox14)
        Me.Panel1.Controls.Add(Me.TextBox70)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.Label73)
        Me.Panel1.Controls.Add(Me.TextBox57)
        Me.Panel1.Controls.Add(Me.TextBox69)
        Me.Panel1.Controls.Add(Me.Label72)
        Me.Panel1.Controls.Add(Me.TextBox68)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.Label71)
        Me.Panel1.Controls.Add(Me.TextBox67)
        Me.Panel1.Controls.Add(Me.TextBox58)
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Controls.Add(Me.TextBox65)
        Me.Panel1.Controls.Add(Me.TextBox61)
        Me.Panel1.Controls.Add(Me.Label67)
        Me.Panel1.Controls.Add(Me.CheckBox10)
        Me.Panel1.Controls.Add(Me.TextBox64)
        Me.Panel1.Controls.Add(Me.CheckBox16)
        Me.Panel1.Controls.Add(Me.Label65)
        Me.Panel1.Controls.Add(Me.CheckBox17)
        Me.Panel1.Controls.Add(Me.CheckBox40)
        Me.Panel1.Controls.Add(Me.CheckBox31)
        Me.Panel1.Controls.Add(Me.CheckBox39)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Controls.Add(Me.CheckBox38)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.CheckBox37)
        Me.Panel1.Controls.Add(Me.CheckBox36)
        Me.Panel1.Controls.Add(Me.CheckBox35)
        Me.Panel1.Controls.Add(Me.TextBox62)
        Me.Panel1.Controls.Add(Me.CheckBox34)
        Me.Panel1.Controls.Add(Me.TextBox63)
        Me.Panel1.Controls.Add(Me.CheckBox33)
        Me.Panel1.Controls.Add(Me.CheckBox32)
        Me.Panel1.Controls.Add(Me.TextBox83)
        Me.Panel1.Controls.Add(Me.CheckBox21)
        Me.Panel1.Controls.Add(Me.Label84)
        Me.Panel1.Controls.Add(Me.Label83)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label82)
        Me.Panel1.Controls.Add(Me.CheckBox22)
        Me.Panel1.Controls.Add(Me.Label81)
        Me.Panel1.Controls.Add(Me.CheckBox23)
        Me.Panel1.Controls.Add(Me.TextBox78)
        Me.Panel1.Controls.Add(Me.CheckBox25)
        Me.Panel1.Controls.Add(Me.TextBox76)
        Me.Panel1.Controls.Add(Me.CheckBox26)
        Me.Panel1.Controls.Add(Me.TextBox75)
        Me.Panel1.Controls.Add(Me.CheckBox27)
        Me.Panel1.Controls.Add(Me.Label80)
        Me.Panel1.Controls.Add(Me.CheckBox28)
        Me.Panel1.Controls.Add(Me.CheckBox29)
        Me.Panel1.Controls.Add(Me.CheckBox30)
        Me.Panel1.Controls.Add(Me.TextBox13)
        Me.Panel1.Controls.Add(Me.TextBox14)
        Me.Panel1.Controls.Add(Me.TextBox15)
        Me.Panel1.Controls.Add(Me.TextBox16)
        Me.Panel1.Controls.Add(Me.TextBox17)
        Me.Panel1.Controls.Add(Me.TextBox18)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.TextBox26)
        Me.Panel1.Controls.Add(Me.TextBox25)
        Me.Panel1.Controls.Add(Me.TextBox24)
        Me.Panel1.Controls.Add(Me.TextBox23)
        Me.Panel1.Controls.Add(Me.TextBox22)
        Me.Panel1.Controls.Add(Me.TextBox21)
        Me.Panel1.Controls.Add(Me.TextBox33)
        Me.Panel1.Controls.Add(Me.TextBox32)
        Me.Panel1.Controls.Add(Me.TextBox31)
        Me.Panel1.Controls.Add(Me.TextBox30)
        Me.Panel1.Controls.Add(Me.TextBox29)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TextBox40)
        Me.Panel1.Controls.Add(Me.TextBox39)
        Me.Panel1.Controls.Add(Me.TextBox38)
        Me.Panel1.Controls.Add(Me.TextBox37)
        Me.Panel1.Controls.Add(Me.TextBox36)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.CheckBox6)
        Me.Panel1.Controls.Add(Me.CheckBox7)
        Me.Panel1.Controls.Add(Me.CheckBox8)
        Me.Panel1.Controls.Add(Me.CheckBox11)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.TextBox49)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.TextBox48)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.TextBox77)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.CheckBox47)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.TextBox7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label92)
        Me.Panel1.Controls.Add(Me.Label91)
        Me.Panel1.Controls.Add(Me.Label90)
        Me.Panel1.Controls.Add(Me.Label89)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.TextBox55)
        Me.Panel1.Controls.Add(Me.TextBox54)
        Me.Panel1.Controls.Add(Me.TextBox53)
        Me.Panel1.Controls.Add(Me.TextBox52)
        Me.Panel1.Controls.Add(Me.Label88)
        Me.Panel1.Controls.Add(Me.Label87)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label62)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.GroupBox13)
        Me.Panel1.Controls.Add(Me.GroupBox15)
        Me.Panel1.Controls.Add(Me.ShapeContainer1)
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Controls.Add(Me.Frente)
        Me.Panel1.Location = New System.Drawing.Point(10, 27)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(774, 1140)
        Me.Panel1.TabIndex = 151
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(602, 302)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(28, 13)
        Me.Label64.TabIndex = 615
        Me.Label64.Text = "Lng:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(603, 284)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(25, 13)
        Me.Label35.TabIndex = 614
        Me.Label35.Text = "Lat:"
        '
        'Label129
        '
        Me.Label129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label129.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label129.Location = New System.Drawing.Point(396, 590)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(51, 33)
        Me.Label129.TabIndex = 613
        Me.Label129.Text = "Calle " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sec"
        '
        'TextBox99
        '
        Me.TextBox99.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox99.Location = New System.Drawing.Point(677, 610)
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(36, 20)
        Me.TextBox99.TabIndex = 612
        Me.TextBox99.Tag = ""
        Me.TextBox99.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label123
        '
        Me.Label123.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label123.Location = New System.Drawing.Point(614, 609)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(63, 20)
        Me.Label123.TabIndex = 611
        Me.Label123.Text = "Camperos:"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox100
        '
        Me.TextBox100.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox100.Location = New System.Drawing.Point(677, 587)
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(36, 20)
        Me.TextBox100.TabIndex = 610
        Me.TextBox100.Tag = ""
        Me.TextBox100.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label124
        '
        Me.Label124.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label124.Location = New System.Drawing.Point(622, 586)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(55, 20)
        Me.Label124.TabIndex = 609
        Me.Label124.Text = "Taxis:"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox101
        '
        Me.TextBox101.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox101.Location = New System.Drawing.Point(573, 612)
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.Size = New System.Drawing.Size(36, 20)
        Me.TextBox101.TabIndex = 608
        Me.TextBox101.Tag = ""
        Me.TextBox101.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label125
        '
        Me.Label125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label125.Location = New System.Drawing.Point(515, 611)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(53, 20)
        Me.Label125.TabIndex = 607
        Me.Label125.Text = "Diesel:"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox102
        '
        Me.TextBox102.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox102.Location = New System.Drawing.Point(572, 588)
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Size = New System.Drawing.Size(36, 20)
        Me.TextBox102.TabIndex = 606
        Me.TextBox102.Tag = ""
        Me.TextBox102.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label126
        '
        Me.Label126.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label126.Location = New System.Drawing.Point(514, 587)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(53, 20)
        Me.Label126.TabIndex = 605
        Me.Label126.Text = "Gasolina:"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox103
        '
        Me.TextBox103.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox103.Location = New System.Drawing.Point(451, 609)
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Size = New System.Drawing.Size(68, 20)
        Me.TextBox103.TabIndex = 604
        Me.TextBox103.Tag = ""
        Me.TextBox103.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label127
        '
        Me.Label127.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label127.Location = New System.Drawing.Point(454, 588)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(57, 20)
        Me.Label127.TabIndex = 602
        Me.Label127.Text = "Hora:"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox98
        '
        Me.TextBox98.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox98.Location = New System.Drawing.Point(356, 611)
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(36, 20)
        Me.TextBox98.TabIndex = 600
        Me.TextBox98.Tag = ""
        Me.TextBox98.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label122
        '
        Me.Label122.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label122.Location = New System.Drawing.Point(294, 610)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(56, 20)
        Me.Label122.TabIndex = 599
        Me.Label122.Text = "Camperos:"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox97
        '
        Me.TextBox97.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox97.Location = New System.Drawing.Point(356, 588)
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(36, 20)
        Me.TextBox97.TabIndex = 598
        Me.TextBox97.Tag = ""
        Me.TextBox97.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label121
        '
        Me.Label121.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label121.Location = New System.Drawing.Point(302, 587)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(48, 20)
        Me.Label121.TabIndex = 597
        Me.Label121.Text = "Taxis:"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox96
        '
        Me.TextBox96.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox96.Location = New System.Drawing.Point(253, 610)
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(36, 20)
        Me.TextBox96.TabIndex = 596
        Me.TextBox96.Tag = ""
        Me.TextBox96.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label120
        '
        Me.Label120.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label120.Location = New System.Drawing.Point(194, 610)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(54, 20)
        Me.Label120.TabIndex = 595
        Me.Label120.Text = "Diesel:"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox95
        '
        Me.TextBox95.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox95.Location = New System.Drawing.Point(253, 587)
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(36, 20)
        Me.TextBox95.TabIndex = 594
        Me.TextBox95.Tag = ""
        Me.TextBox95.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label119
        '
        Me.Label119.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label119.Location = New System.Drawing.Point(193, 588)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(54, 20)
        Me.Label119.TabIndex = 593
        Me.Label119.Text = "Gasolina:"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox94
        '
        Me.TextBox94.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox94.Location = New System.Drawing.Point(124, 610)
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(68, 20)
        Me.TextBox94.TabIndex = 592
        Me.TextBox94.Tag = ""
        Me.TextBox94.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox19
        '
        Me.TextBox19.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox19.Location = New System.Drawing.Point(124, 587)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(68, 20)
        Me.TextBox19.TabIndex = 591
        Me.TextBox19.Tag = ""
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label118
        '
        Me.Label118.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label118.Location = New System.Drawing.Point(68, 607)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(50, 20)
        Me.Label118.TabIndex = 590
        Me.Label118.Text = "Hora:"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(64, 586)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 20)
        Me.Label22.TabIndex = 589
        Me.Label22.Text = "Fecha:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(13, 590)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(51, 33)
        Me.Label63.TabIndex = 588
        Me.Label63.Text = "Calle " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Primaria"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Gainsboro
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(424, 130)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 16)
        Me.Label14.TabIndex = 490
        Me.Label14.Text = "Layout"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(627, 252)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(142, 20)
        Me.TextBox12.TabIndex = 570
        Me.TextBox12.Tag = "VENCIMIENTO_CONTRATO"
        Me.TextBox12.Text = "             /              /"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Gainsboro
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(533, 255)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 16)
        Me.Label20.TabIndex = 569
        Me.Label20.Text = "Venc. Contrato"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX9)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX8)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX7)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX4)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX5)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX6)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(85, 248)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(408, 25)
        Me.GroupBox3.TabIndex = 492
        Me.GroupBox3.TabStop = False
        '
        'RadioButtonDORVANEX9
        '
        Me.RadioButtonDORVANEX9.AutoSize = True
        Me.RadioButtonDORVANEX9.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX9.Location = New System.Drawing.Point(332, 7)
        Me.RadioButtonDORVANEX9.Name = "RadioButtonDORVANEX9"
        Me.RadioButtonDORVANEX9.Size = New System.Drawing.Size(73, 17)
        Me.RadioButtonDORVANEX9.TabIndex = 483
        Me.RadioButtonDORVANEX9.TabStop = True
        Me.RadioButtonDORVANEX9.Tag = "6"
        Me.RadioButtonDORVANEX9.Text = "CONSTR."
        Me.RadioButtonDORVANEX9.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX8
        '
        Me.RadioButtonDORVANEX8.AutoSize = True
        Me.RadioButtonDORVANEX8.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX8.Location = New System.Drawing.Point(250, 7)
        Me.RadioButtonDORVANEX8.Name = "RadioButtonDORVANEX8"
        Me.RadioButtonDORVANEX8.Size = New System.Drawing.Size(77, 17)
        Me.RadioButtonDORVANEX8.TabIndex = 482
        Me.RadioButtonDORVANEX8.TabStop = True
        Me.RadioButtonDORVANEX8.Tag = "5"
        Me.RadioButtonDORVANEX8.Text = "CERRADA"
        Me.RadioButtonDORVANEX8.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX7
        '
        Me.RadioButtonDORVANEX7.AutoSize = True
        Me.RadioButtonDORVANEX7.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX7.Location = New System.Drawing.Point(189, 7)
        Me.RadioButtonDORVANEX7.Name = "RadioButtonDORVANEX7"
        Me.RadioButtonDORVANEX7.Size = New System.Drawing.Size(56, 17)
        Me.RadioButtonDORVANEX7.TabIndex = 481
        Me.RadioButtonDORVANEX7.TabStop = True
        Me.RadioButtonDORVANEX7.Tag = "4"
        Me.RadioButtonDORVANEX7.Text = "OTRO"
        Me.RadioButtonDORVANEX7.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX4
        '
        Me.RadioButtonDORVANEX4.AutoSize = True
        Me.RadioButtonDORVANEX4.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX4.Location = New System.Drawing.Point(125, 7)
        Me.RadioButtonDORVANEX4.Name = "RadioButtonDORVANEX4"
        Me.RadioButtonDORVANEX4.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDORVANEX4.TabIndex = 480
        Me.RadioButtonDORVANEX4.TabStop = True
        Me.RadioButtonDORVANEX4.Tag = "3"
        Me.RadioButtonDORVANEX4.Text = "DODO"
        Me.RadioButtonDORVANEX4.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX5
        '
        Me.RadioButtonDORVANEX5.AutoSize = True
        Me.RadioButtonDORVANEX5.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX5.Location = New System.Drawing.Point(64, 7)
        Me.RadioButtonDORVANEX5.Name = "RadioButtonDORVANEX5"
        Me.RadioButtonDORVANEX5.Size = New System.Drawing.Size(55, 17)
        Me.RadioButtonDORVANEX5.TabIndex = 479
        Me.RadioButtonDORVANEX5.TabStop = True
        Me.RadioButtonDORVANEX5.Tag = "2"
        Me.RadioButtonDORVANEX5.Text = "COCO"
        Me.RadioButtonDORVANEX5.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX6
        '
        Me.RadioButtonDORVANEX6.AutoSize = True
        Me.RadioButtonDORVANEX6.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX6.Location = New System.Drawing.Point(7, 7)
        Me.RadioButtonDORVANEX6.Name = "RadioButtonDORVANEX6"
        Me.RadioButtonDORVANEX6.Size = New System.Drawing.Size(56, 17)
        Me.RadioButtonDORVANEX6.TabIndex = 478
        Me.RadioButtonDORVANEX6.TabStop = True
        Me.RadioButtonDORVANEX6.Tag = "1"
        Me.RadioButtonDORVANEX6.Text = "CODO"
        Me.RadioButtonDORVANEX6.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Gainsboro
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(9, 254)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 16)
        Me.Label15.TabIndex = 568
        Me.Label15.Text = "T. Oper"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX1)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX2)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX3)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(423, 147)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(91, 72)
        Me.GroupBox2.TabIndex = 491
        Me.GroupBox2.TabStop = False
        '
        'RadioButtonDORVANEX1
        '
        Me.RadioButtonDORVANEX1.AutoSize = True
        Me.RadioButtonDORVANEX1.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX1.Location = New System.Drawing.Point(6, 48)
        Me.RadioButtonDORVANEX1.Name = "RadioButtonDORVANEX1"
        Me.RadioButtonDORVANEX1.Size = New System.Drawing.Size(52, 17)
        Me.RadioButtonDORVANEX1.TabIndex = 480
        Me.RadioButtonDORVANEX1.TabStop = True
        Me.RadioButtonDORVANEX1.Tag = "3"
        Me.RadioButtonDORVANEX1.Text = "Peaje"
        Me.RadioButtonDORVANEX1.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX2
        '
        Me.RadioButtonDORVANEX2.AutoSize = True
        Me.RadioButtonDORVANEX2.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX2.Location = New System.Drawing.Point(6, 28)
        Me.RadioButtonDORVANEX2.Name = "RadioButtonDORVANEX2"
        Me.RadioButtonDORVANEX2.Size = New System.Drawing.Size(83, 17)
        Me.RadioButtonDORVANEX2.TabIndex = 479
        Me.RadioButtonDORVANEX2.TabStop = True
        Me.RadioButtonDORVANEX2.Tag = "2"
        Me.RadioButtonDORVANEX2.Text = "Four Square"
        Me.RadioButtonDORVANEX2.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX3
        '
        Me.RadioButtonDORVANEX3.AutoSize = True
        Me.RadioButtonDORVANEX3.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX3.Location = New System.Drawing.Point(7, 8)
        Me.RadioButtonDORVANEX3.Name = "RadioButtonDORVANEX3"
        Me.RadioButtonDORVANEX3.Size = New System.Drawing.Size(45, 17)
        Me.RadioButtonDORVANEX3.TabIndex = 478
        Me.RadioButtonDORVANEX3.TabStop = True
        Me.RadioButtonDORVANEX3.Tag = "1"
        Me.RadioButtonDORVANEX3.Text = "Otro"
        Me.RadioButtonDORVANEX3.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Gainsboro
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(523, 66)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(87, 19)
        Me.Label38.TabIndex = 566
        Me.Label38.Text = "Acceso a:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(621, 635)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(90, 32)
        Me.Label45.TabIndex = 565
        Me.Label45.Text = "Pos. Simultanea Abastecimiento"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(526, 666)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 20)
        Me.Label12.TabIndex = 561
        Me.Label12.Text = "Surtidor"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(572, 666)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(49, 20)
        Me.Label19.TabIndex = 562
        Me.Label19.Text = "Manguer"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(658, 666)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 20)
        Me.Label29.TabIndex = 564
        Me.Label29.Text = "S/Techo"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(621, 666)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(38, 20)
        Me.Label40.TabIndex = 563
        Me.Label40.Text = "Techo"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label86
        '
        Me.Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label86.Location = New System.Drawing.Point(719, 90)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(42, 19)
        Me.Label86.TabIndex = 560
        Me.Label86.Text = "Fondo"
        '
        'Label75
        '
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(624, 91)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(43, 21)
        Me.Label75.TabIndex = 559
        Me.Label75.Text = "Frente"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape5, Me.RectangleShape8, Me.RectangleShape6, Me.RectangleShape7, Me.RectangleShape4, Me.RectangleShape3, Me.RectangleShape2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(774, 1140)
        Me.ShapeContainer1.TabIndex = 531
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape5
        '
        Me.RectangleShape5.Location = New System.Drawing.Point(623, 84)
        Me.RectangleShape5.Name = "RectangleShape5"
        Me.RectangleShape5.Size = New System.Drawing.Size(147, 163)
        '
        'RectangleShape8
        '
        Me.RectangleShape8.Location = New System.Drawing.Point(297, 220)
        Me.RectangleShape8.Name = "RectangleShape8"
        Me.RectangleShape8.Size = New System.Drawing.Size(309, 25)
        '
        'RectangleShape6
        '
        Me.RectangleShape6.Location = New System.Drawing.Point(447, 632)
        Me.RectangleShape6.Name = "RectangleShape6"
        Me.RectangleShape6.Size = New System.Drawing.Size(326, 106)
        '
        'RectangleShape7
        '
        Me.RectangleShape7.Location = New System.Drawing.Point(6, 631)
        Me.RectangleShape7.Name = "RectangleShape7"
        Me.RectangleShape7.Size = New System.Drawing.Size(439, 108)
        '
        'RectangleShape4
        '
        Me.RectangleShape4.Location = New System.Drawing.Point(614, 747)
        Me.RectangleShape4.Name = "RectangleShape4"
        Me.RectangleShape4.Size = New System.Drawing.Size(157, 283)
        '
        'RectangleShape3
        '
        Me.RectangleShape3.Location = New System.Drawing.Point(485, 746)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(126, 283)
        '
        'RectangleShape2
        '
        Me.RectangleShape2.Location = New System.Drawing.Point(332, 746)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(151, 282)
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label69.Location = New System.Drawing.Point(4, -2)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(80, 13)
        Me.Label69.TabIndex = 616
        Me.Label69.Text = "Tipo esquina"
        '
        'Label33
        '
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(460, 689)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(67, 20)
        Me.Label33.TabIndex = 617
        Me.Label33.Text = "Atendedor:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(469, 715)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(57, 20)
        Me.Label34.TabIndex = 616
        Me.Label34.Text = "AutoServ."
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(90, 883)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(56, 18)
        Me.TextBox20.TabIndex = 618
        Me.TextBox20.Tag = "#CST_PRICE_1"
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(89, 924)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(56, 18)
        Me.TextBox28.TabIndex = 619
        Me.TextBox28.Tag = "#CST_PRICE_3"
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.Location = New System.Drawing.Point(89, 944)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(56, 18)
        Me.TextBox35.TabIndex = 621
        Me.TextBox35.Tag = "#CST_PRICE_3"
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.Location = New System.Drawing.Point(90, 904)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(56, 18)
        Me.TextBox41.TabIndex = 620
        Me.TextBox41.Tag = "#CST_PRICE_2"
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label58
        '
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(12, 884)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(76, 20)
        Me.Label58.TabIndex = 622
        Me.Label58.Text = "Coca cola"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label70.Location = New System.Drawing.Point(10, 904)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(76, 20)
        Me.Label70.TabIndex = 623
        Me.Label70.Text = "Golden lite"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label76
        '
        Me.Label76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label76.Location = New System.Drawing.Point(10, 924)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(76, 20)
        Me.Label76.TabIndex = 624
        Me.Label76.Text = "Cafe"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label78
        '
        Me.Label78.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label78.Location = New System.Drawing.Point(10, 942)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(76, 20)
        Me.Label78.TabIndex = 625
        Me.Label78.Text = "HotDog"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmOnePAGERPanama
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(833, 742)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmOnePAGERPanama"
        Me.Text = "Ficha Técnica"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Frente.ResumeLayout(False)
        Me.Frente.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
