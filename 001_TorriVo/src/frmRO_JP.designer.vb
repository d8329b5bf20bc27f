Partial Class frmRO_JP
    Inherits TorriVo.frmParent

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRO_JP))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.RectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComboDORVANEX3 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX4 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX6 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX7 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX8 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX9 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX10 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX11 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX12 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX13 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX21 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX5 = New TorriVo.ComboDORVANEX
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Save = New System.Windows.Forms.ToolStripButton
        Me.Picture = New System.Windows.Forms.ToolStripButton
        Me.CENTERMAP = New System.Windows.Forms.ToolStripButton
        Me.ErrorCheck = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CreateTactic = New System.Windows.Forms.ToolStripButton
        Me.Tipo_Tactica = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.cbo_Templates = New System.Windows.Forms.ToolStripComboBox
        Me.TSB_TEMPLATE = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape8 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape9 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape10 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape11 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape12 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape13 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape6 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape7 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape14 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.DorvanexStyle1 = New TorriVo.DORVANEXStyle(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ComboDORVANEX1 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX15 = New TorriVo.ComboDORVANEX
        Me.ComboDORVANEX14 = New TorriVo.ComboDORVANEX
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.cboEX_KANJI_BRAND = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ComboBox2 = New TorriVo.ComboDORVANEX
        Me.Label46 = New System.Windows.Forms.Label
        Me.ComboBox6 = New TorriVo.ComboDORVANEX
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.ComboBox5 = New TorriVo.ComboDORVANEX
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboCVSBrand = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.txtStore = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.ComboBox10 = New TorriVo.ComboDORVANEX
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBox9 = New TorriVo.ComboDORVANEX
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label113 = New System.Windows.Forms.Label
        Me.ComboDORVANEX19 = New TorriVo.ComboDORVANEX
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBox8 = New TorriVo.ComboDORVANEX
        Me.Label118 = New System.Windows.Forms.Label
        Me.ComboBox7 = New TorriVo.ComboDORVANEX
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboBox4 = New TorriVo.ComboDORVANEX
        Me.ComboBox3 = New TorriVo.ComboDORVANEX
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
        Me.ComboBox15 = New TorriVo.ComboDORVANEX
        Me.ComboBox11 = New TorriVo.ComboDORVANEX
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.ComboDORVANEX2 = New TorriVo.ComboDORVANEX
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.ComboBox13 = New TorriVo.ComboDORVANEX
        Me.Label68 = New System.Windows.Forms.Label
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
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
        Me.chbLicenseRice = New System.Windows.Forms.CheckBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.lblLicenseRice = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label135 = New System.Windows.Forms.Label
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.ComboDORVANEX18 = New TorriVo.ComboDORVANEX
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label132 = New System.Windows.Forms.Label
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
        Me.ComboDORVANEX17 = New TorriVo.ComboDORVANEX
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.ComboBox18 = New TorriVo.ComboDORVANEX
        Me.ComboBox19 = New TorriVo.ComboDORVANEX
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.ComboBox16 = New TorriVo.ComboDORVANEX
        Me.ComboBox17 = New TorriVo.ComboDORVANEX
        Me.Label73 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.ComboDORVANEX16 = New TorriVo.ComboDORVANEX
        Me.Label67 = New System.Windows.Forms.Label
        Me.ComboBox37 = New TorriVo.ComboDORVANEX
        Me.ComboBox38 = New TorriVo.ComboDORVANEX
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.ComboBox35 = New TorriVo.ComboDORVANEX
        Me.ComboBox36 = New TorriVo.ComboDORVANEX
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.ComboBox33 = New TorriVo.ComboDORVANEX
        Me.ComboBox34 = New TorriVo.ComboDORVANEX
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.ComboBox31 = New TorriVo.ComboDORVANEX
        Me.ComboBox32 = New TorriVo.ComboDORVANEX
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.ComboBox30 = New TorriVo.ComboDORVANEX
        Me.ComboBox29 = New TorriVo.ComboDORVANEX
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.ComboDORVANEX20 = New TorriVo.ComboDORVANEX
        Me.Label131 = New System.Windows.Forms.Label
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
        Me.Label136 = New System.Windows.Forms.Label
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
        Me.CheckBox37 = New System.Windows.Forms.CheckBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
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
        'RectangleShape4
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape4, "")
        resources.ApplyResources(Me.RectangleShape4, "RectangleShape4")
        Me.RectangleShape4.Name = "RectangleShape4"
        '
        'RectangleShape3
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape3, "")
        resources.ApplyResources(Me.RectangleShape3, "RectangleShape3")
        Me.RectangleShape3.Name = "RectangleShape3"
        '
        'ToolTip1
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolTip1, "")
        '
        'ComboDORVANEX3
        '
        Me.ComboDORVANEX3.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX3, "")
        Me.ComboDORVANEX3.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX3, "ComboDORVANEX3")
        Me.ComboDORVANEX3.LookUp = "CI_CURVE"
        Me.ComboDORVANEX3.Name = "ComboDORVANEX3"
        Me.ComboDORVANEX3.Tag = "CI_CURVE"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX3, resources.GetString("ComboDORVANEX3.ToolTip"))
        '
        'ComboDORVANEX4
        '
        Me.ComboDORVANEX4.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX4, "")
        Me.ComboDORVANEX4.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX4, "ComboDORVANEX4")
        Me.ComboDORVANEX4.LookUp = "NEW_ALTER_CLOSE"
        Me.ComboDORVANEX4.Name = "ComboDORVANEX4"
        Me.ComboDORVANEX4.Tag = "NEW_ALTER_CLOSE_LK"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX4, resources.GetString("ComboDORVANEX4.ToolTip"))
        '
        'ComboDORVANEX6
        '
        Me.ComboDORVANEX6.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX6, "")
        Me.ComboDORVANEX6.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX6, "ComboDORVANEX6")
        Me.ComboDORVANEX6.LookUp = "PROD_LIQUOR"
        Me.ComboDORVANEX6.Name = "ComboDORVANEX6"
        Me.ComboDORVANEX6.Tag = "GONDOLA_SIZE_ROOM_TEMP_LIQUORS"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX6, resources.GetString("ComboDORVANEX6.ToolTip"))
        '
        'ComboDORVANEX7
        '
        Me.ComboDORVANEX7.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX7, "")
        Me.ComboDORVANEX7.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX7, "ComboDORVANEX7")
        Me.ComboDORVANEX7.LookUp = "PROD_PRODUCE"
        Me.ComboDORVANEX7.Name = "ComboDORVANEX7"
        Me.ComboDORVANEX7.Tag = "GONDOLA_SIZE_PRODUCE"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX7, resources.GetString("ComboDORVANEX7.ToolTip"))
        '
        'ComboDORVANEX8
        '
        Me.ComboDORVANEX8.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX8, "")
        Me.ComboDORVANEX8.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX8, "ComboDORVANEX8")
        Me.ComboDORVANEX8.LookUp = "PROD_FISH"
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8"
        Me.ComboDORVANEX8.Tag = "GONDOLA_SIZE_FRESH_FISH"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX8, resources.GetString("ComboDORVANEX8.ToolTip"))
        '
        'ComboDORVANEX9
        '
        Me.ComboDORVANEX9.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX9, "")
        Me.ComboDORVANEX9.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX9, "ComboDORVANEX9")
        Me.ComboDORVANEX9.LookUp = "PROD_MEAT"
        Me.ComboDORVANEX9.Name = "ComboDORVANEX9"
        Me.ComboDORVANEX9.Tag = "GONDOLA_SIZE_FRESH_MEAT"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX9, resources.GetString("ComboDORVANEX9.ToolTip"))
        '
        'ComboDORVANEX10
        '
        Me.ComboDORVANEX10.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX10, "")
        Me.ComboDORVANEX10.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX10, "ComboDORVANEX10")
        Me.ComboDORVANEX10.LookUp = "PROD_NOODLES"
        Me.ComboDORVANEX10.Name = "ComboDORVANEX10"
        Me.ComboDORVANEX10.Tag = "GONDOLA_SIZE_COOKED_NOODLES"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX10, resources.GetString("ComboDORVANEX10.ToolTip"))
        '
        'ComboDORVANEX11
        '
        Me.ComboDORVANEX11.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX11, "")
        Me.ComboDORVANEX11.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX11, "ComboDORVANEX11")
        Me.ComboDORVANEX11.LookUp = "PROD_BENTO"
        Me.ComboDORVANEX11.Name = "ComboDORVANEX11"
        Me.ComboDORVANEX11.Tag = "GONDOLA_SIZE_BENTO"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX11, resources.GetString("ComboDORVANEX11.ToolTip"))
        '
        'ComboDORVANEX12
        '
        Me.ComboDORVANEX12.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX12, "")
        Me.ComboDORVANEX12.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX12, "ComboDORVANEX12")
        Me.ComboDORVANEX12.LookUp = "PROD_DAIRY"
        Me.ComboDORVANEX12.Name = "ComboDORVANEX12"
        Me.ComboDORVANEX12.Tag = "GONDOLA_SIZE_DAIRY"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX12, resources.GetString("ComboDORVANEX12.ToolTip"))
        '
        'ComboDORVANEX13
        '
        Me.ComboDORVANEX13.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX13, "")
        Me.ComboDORVANEX13.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX13, "ComboDORVANEX13")
        Me.ComboDORVANEX13.LookUp = "PROD_DELI"
        Me.ComboDORVANEX13.Name = "ComboDORVANEX13"
        Me.ComboDORVANEX13.Tag = "GONDOLA_SIZE_DELI"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX13, resources.GetString("ComboDORVANEX13.ToolTip"))
        '
        'ComboDORVANEX21
        '
        Me.ComboDORVANEX21.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX21, "")
        Me.ComboDORVANEX21.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX21, "ComboDORVANEX21")
        Me.ComboDORVANEX21.LookUp = "PROD_BREAD"
        Me.ComboDORVANEX21.Name = "ComboDORVANEX21"
        Me.ComboDORVANEX21.Tag = "GONDOLA_SIZE_BREAD"
        Me.ToolTip1.SetToolTip(Me.ComboDORVANEX21, resources.GetString("ComboDORVANEX21.ToolTip"))
        '
        'ComboDORVANEX5
        '
        Me.ComboDORVANEX5.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX5, "")
        Me.ComboDORVANEX5.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX5, "ComboDORVANEX5")
        Me.ComboDORVANEX5.LookUp = "DAY_CLOSED"
        Me.ComboDORVANEX5.Name = "ComboDORVANEX5"
        Me.ComboDORVANEX5.Tag = "DAY_CLOSED_PER_WEEK"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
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
        Me.DorvanexStyle1.SetDescription(Me.DataGridView1, "")
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.ToolStrip1, "")
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(22, 23)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save, Me.Picture, Me.CENTERMAP, Me.ErrorCheck, Me.ToolStripSeparator2, Me.CreateTactic, Me.Tipo_Tactica, Me.ToolStripSeparator1, Me.cbo_Templates, Me.TSB_TEMPLATE, Me.ToolStripButton2})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'Save
        '
        Me.DorvanexStyle1.SetDescription(Me.Save, "")
        Me.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Save, "Save")
        Me.Save.Name = "Save"
        '
        'Picture
        '
        Me.DorvanexStyle1.SetDescription(Me.Picture, "")
        Me.Picture.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Picture, "Picture")
        Me.Picture.Name = "Picture"
        '
        'CENTERMAP
        '
        Me.DorvanexStyle1.SetDescription(Me.CENTERMAP, "")
        Me.CENTERMAP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.CENTERMAP, "CENTERMAP")
        Me.CENTERMAP.Name = "CENTERMAP"
        '
        'ErrorCheck
        '
        Me.DorvanexStyle1.SetDescription(Me.ErrorCheck, "")
        Me.ErrorCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ErrorCheck, "ErrorCheck")
        Me.ErrorCheck.Name = "ErrorCheck"
        '
        'ToolStripSeparator2
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolStripSeparator2, "")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'CreateTactic
        '
        Me.DorvanexStyle1.SetDescription(Me.CreateTactic, "")
        Me.CreateTactic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.CreateTactic, "CreateTactic")
        Me.CreateTactic.Name = "CreateTactic"
        '
        'Tipo_Tactica
        '
        resources.ApplyResources(Me.Tipo_Tactica, "Tipo_Tactica")
        Me.DorvanexStyle1.SetDescription(Me.Tipo_Tactica, "")
        Me.Tipo_Tactica.Name = "Tipo_Tactica"
        '
        'ToolStripSeparator1
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolStripSeparator1, "")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'cbo_Templates
        '
        resources.ApplyResources(Me.cbo_Templates, "cbo_Templates")
        Me.DorvanexStyle1.SetDescription(Me.cbo_Templates, "")
        Me.cbo_Templates.DropDownWidth = 70
        Me.cbo_Templates.Name = "cbo_Templates"
        '
        'TSB_TEMPLATE
        '
        Me.DorvanexStyle1.SetDescription(Me.TSB_TEMPLATE, "")
        Me.TSB_TEMPLATE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.TSB_TEMPLATE, "TSB_TEMPLATE")
        Me.TSB_TEMPLATE.Name = "TSB_TEMPLATE"
        '
        'ToolStripButton2
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolStripButton2, "")
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton2, "ToolStripButton2")
        Me.ToolStripButton2.Name = "ToolStripButton2"
        '
        'RectangleShape1
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape1, "")
        resources.ApplyResources(Me.RectangleShape1, "RectangleShape1")
        Me.RectangleShape1.Name = "RectangleShape1"
        '
        'RectangleShape2
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape2, "")
        resources.ApplyResources(Me.RectangleShape2, "RectangleShape2")
        Me.RectangleShape2.Name = "RectangleShape2"
        '
        'RectangleShape8
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape8, "")
        resources.ApplyResources(Me.RectangleShape8, "RectangleShape8")
        Me.RectangleShape8.Name = "RectangleShape8"
        '
        'RectangleShape9
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape9, "")
        resources.ApplyResources(Me.RectangleShape9, "RectangleShape9")
        Me.RectangleShape9.Name = "RectangleShape9"
        '
        'RectangleShape10
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape10, "")
        resources.ApplyResources(Me.RectangleShape10, "RectangleShape10")
        Me.RectangleShape10.Name = "RectangleShape10"
        '
        'RectangleShape11
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape11, "")
        resources.ApplyResources(Me.RectangleShape11, "RectangleShape11")
        Me.RectangleShape11.Name = "RectangleShape11"
        '
        'RectangleShape12
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape12, "")
        resources.ApplyResources(Me.RectangleShape12, "RectangleShape12")
        Me.RectangleShape12.Name = "RectangleShape12"
        '
        'RectangleShape13
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape13, "")
        resources.ApplyResources(Me.RectangleShape13, "RectangleShape13")
        Me.RectangleShape13.Name = "RectangleShape13"
        '
        'RectangleShape5
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape5, "")
        resources.ApplyResources(Me.RectangleShape5, "RectangleShape5")
        Me.RectangleShape5.Name = "RectangleShape5"
        '
        'RectangleShape6
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape6, "")
        resources.ApplyResources(Me.RectangleShape6, "RectangleShape6")
        Me.RectangleShape6.Name = "RectangleShape6"
        '
        'RectangleShape7
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape7, "")
        resources.ApplyResources(Me.RectangleShape7, "RectangleShape7")
        Me.RectangleShape7.Name = "RectangleShape7"
        '
        'RectangleShape14
        '
        Me.DorvanexStyle1.SetDescription(Me.RectangleShape14, "")
        resources.ApplyResources(Me.RectangleShape14, "RectangleShape14")
        Me.RectangleShape14.Name = "RectangleShape14"
        '
        'LineShape1
        '
        resources.ApplyResources(Me.LineShape1, "LineShape1")
        Me.DorvanexStyle1.SetDescription(Me.LineShape1, "")
        Me.LineShape1.Name = "LineShape1"
        '
        'ImageList1
        '
        Me.DorvanexStyle1.SetDescription(Me.ImageList1, "")
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "cerrado.png")
        Me.ImageList1.Images.SetKeyName(1, "ECOS.bmp")
        Me.ImageList1.Images.SetKeyName(2, "ESSO.bmp")
        Me.ImageList1.Images.SetKeyName(3, "gazel.bmp")
        Me.ImageList1.Images.SetKeyName(4, "MOBIL.BMP")
        Me.ImageList1.Images.SetKeyName(5, "PETROMIL.bmp")
        Me.ImageList1.Images.SetKeyName(6, "PUNTO GAS.bmp")
        Me.ImageList1.Images.SetKeyName(7, "SAVE.bmp")
        Me.ImageList1.Images.SetKeyName(8, "SHELL.bmp")
        Me.ImageList1.Images.SetKeyName(9, "TERPEL.BMP")
        Me.ImageList1.Images.SetKeyName(10, "TEXACO.bmp")
        Me.ImageList1.Images.SetKeyName(11, "PETROBRAS.bmp")
        Me.ImageList1.Images.SetKeyName(12, "BIOMAX.BMP")
        Me.ImageList1.Images.SetKeyName(13, "BRIO.BMP")
        Me.ImageList1.Images.SetKeyName(14, "CARREFOUR.BMP")
        Me.ImageList1.Images.SetKeyName(15, "GASV.bmp")
        Me.ImageList1.Images.SetKeyName(16, "INDEPENDIENTES.gif")
        Me.ImageList1.Images.SetKeyName(17, "SIN MARCA.gif")
        Me.ImageList1.Images.SetKeyName(18, "The-World.ico")
        Me.ImageList1.Images.SetKeyName(19, "EXITO.bmp")
        Me.ImageList1.Images.SetKeyName(20, "ECOSPetroleo.bmp")
        Me.ImageList1.Images.SetKeyName(21, "DORVANEX 1.jpg")
        '
        'ToolStripButton1
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolStripButton1, "")
        Me.ToolStripButton1.Name = "ToolStripButton1"
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        '
        'DorvanexStyle1
        '
        Me.DorvanexStyle1.SetDescription(Me.DorvanexStyle1, "")
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.DorvanexStyle1.SetDescription(Me.TabControl1, "")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Controls.Add(Me.GroupBox15)
        Me.TabPage1.Controls.Add(Me.TextBox73)
        Me.DorvanexStyle1.SetDescription(Me.TabPage1, "")
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.TextBox8)
        Me.GroupBox1.Controls.Add(Me.Label82)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.ComboDORVANEX1)
        Me.GroupBox1.Controls.Add(Me.ComboDORVANEX15)
        Me.GroupBox1.Controls.Add(Me.ComboDORVANEX14)
        Me.GroupBox1.Controls.Add(Me.CheckBox6)
        Me.GroupBox1.Controls.Add(Me.cboEX_KANJI_BRAND)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.ComboBox6)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.ComboBox5)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cboCVSBrand)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.txtStore)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox1, "")
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.TextBox8, "")
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Tag = "#Years_Store_open"
        '
        'Label82
        '
        Me.DorvanexStyle1.SetDescription(Me.Label82, "")
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label20, "")
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Name = "Label20"
        Me.Label20.Tag = "Address"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.LightGreen
        Me.DorvanexStyle1.SetDescription(Me.TextBox1, "")
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Tag = "ADDRESS_KANA"
        '
        'ComboDORVANEX1
        '
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX1, "")
        Me.ComboDORVANEX1.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX1, "ComboDORVANEX1")
        Me.ComboDORVANEX1.LookUp = "CITY_NAME"
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1"
        Me.ComboDORVANEX1.Tag = "CITY_CODE"
        '
        'ComboDORVANEX15
        '
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX15, "")
        Me.ComboDORVANEX15.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX15, "ComboDORVANEX15")
        Me.ComboDORVANEX15.LookUp = "REGION_CODE"
        Me.ComboDORVANEX15.Name = "ComboDORVANEX15"
        Me.ComboDORVANEX15.Tag = "REGION_CODE"
        '
        'ComboDORVANEX14
        '
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX14, "")
        Me.ComboDORVANEX14.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX14, "ComboDORVANEX14")
        Me.ComboDORVANEX14.LookUp = "SHUKEI_NAME"
        Me.ComboDORVANEX14.Name = "ComboDORVANEX14"
        Me.ComboDORVANEX14.Tag = "SHUKEI_CODE"
        '
        'CheckBox6
        '
        resources.ApplyResources(Me.CheckBox6, "CheckBox6")
        Me.DorvanexStyle1.SetDescription(Me.CheckBox6, "")
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Tag = "P1_OFFR_ANS"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'cboEX_KANJI_BRAND
        '
        Me.cboEX_KANJI_BRAND.BackColor = System.Drawing.Color.LightSalmon
        Me.DorvanexStyle1.SetDescription(Me.cboEX_KANJI_BRAND, "")
        Me.cboEX_KANJI_BRAND.FormattingEnabled = True
        resources.ApplyResources(Me.cboEX_KANJI_BRAND, "cboEX_KANJI_BRAND")
        Me.cboEX_KANJI_BRAND.Name = "cboEX_KANJI_BRAND"
        Me.cboEX_KANJI_BRAND.Tag = "EX_KANJI_BRAND"
        '
        'Label10
        '
        Me.DorvanexStyle1.SetDescription(Me.Label10, "")
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'ComboBox2
        '
        Me.DorvanexStyle1.SetDescription(Me.ComboBox2, "")
        Me.ComboBox2.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.LookUp = "TYPE_STORE"
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Tag = "TYPE_BUSINESS_LK"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label46, "")
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Name = "Label46"
        '
        'ComboBox6
        '
        Me.DorvanexStyle1.SetDescription(Me.ComboBox6, "")
        Me.ComboBox6.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox6, "ComboBox6")
        Me.ComboBox6.LookUp = "OPTYP"
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Tag = "TYPE_OF_OPERATION"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label21, "")
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Name = "Label21"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label15, "")
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Name = "Label15"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label41, "")
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Name = "Label41"
        '
        'ComboBox5
        '
        Me.DorvanexStyle1.SetDescription(Me.ComboBox5, "")
        Me.ComboBox5.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.LookUp = "STREET_TYPE_LK"
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Tag = "STREET_TYPE_LK"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label14, "")
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Name = "Label14"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.LightSalmon
        Me.DorvanexStyle1.SetDescription(Me.TextBox6, "")
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Tag = "EX_BRAND_CODE"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label13, "")
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Name = "Label13"
        '
        'cboCVSBrand
        '
        Me.cboCVSBrand.BackColor = System.Drawing.Color.LightSalmon
        Me.DorvanexStyle1.SetDescription(Me.cboCVSBrand, "")
        Me.cboCVSBrand.FormattingEnabled = True
        resources.ApplyResources(Me.cboCVSBrand, "cboCVSBrand")
        Me.cboCVSBrand.Name = "cboCVSBrand"
        Me.cboCVSBrand.Tag = "P1_BR_NAME"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label9, "")
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Name = "Label9"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.LightGreen
        Me.DorvanexStyle1.SetDescription(Me.TextBox3, "")
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Tag = "#LONX_NUM"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.LightGreen
        Me.DorvanexStyle1.SetDescription(Me.TextBox2, "")
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Tag = "#LATY_NUM"
        '
        'TextBox5
        '
        Me.DorvanexStyle1.SetDescription(Me.TextBox5, "")
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Tag = "CLNT_OUTL_ID"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label1, "")
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'TextBox7
        '
        Me.DorvanexStyle1.SetDescription(Me.TextBox7, "")
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Tag = "OUTL_NAME"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.DorvanexStyle1.SetDescription(Me.Label2, "")
        Me.Label2.Name = "Label2"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label8, "")
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Name = "Label8"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label6, "")
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label4, "")
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        Me.Label4.Tag = "Address"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.LightGreen
        Me.DorvanexStyle1.SetDescription(Me.TextBox4, "")
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Tag = "ADDRESS"
        '
        'txtStore
        '
        Me.txtStore.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.txtStore, "")
        resources.ApplyResources(Me.txtStore, "txtStore")
        Me.txtStore.Name = "txtStore"
        Me.txtStore.ReadOnly = True
        Me.txtStore.Tag = "#OUTL_ID"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox6.Controls.Add(Me.ComboBox10)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.ComboBox9)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox6, "")
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'ComboBox10
        '
        Me.ComboBox10.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboBox10, "")
        Me.ComboBox10.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox10, "ComboBox10")
        Me.ComboBox10.LookUp = "LOT_SIZE_RANGE"
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Tag = "LOT_DEPTH_RANGE_LK"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label24, "")
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Name = "Label24"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label22, "")
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Name = "Label22"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label19, "")
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Name = "Label19"
        '
        'ComboBox9
        '
        Me.ComboBox9.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboBox9, "")
        Me.ComboBox9.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox9, "ComboBox9")
        Me.ComboBox9.LookUp = "LOT_SIZE_RANGE"
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Tag = "LOT_FRONT_RANGE_LK"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Label113)
        Me.GroupBox2.Controls.Add(Me.ComboDORVANEX19)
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
        Me.DorvanexStyle1.SetDescription(Me.GroupBox2, "")
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label113, "")
        resources.ApplyResources(Me.Label113, "Label113")
        Me.Label113.ForeColor = System.Drawing.Color.Black
        Me.Label113.Name = "Label113"
        '
        'ComboDORVANEX19
        '
        Me.ComboDORVANEX19.BackColor = System.Drawing.Color.LightGreen
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX19, "")
        Me.ComboDORVANEX19.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX19, "ComboDORVANEX19")
        Me.ComboDORVANEX19.LookUp = "PEDESTRIAN_TRAFFIC"
        Me.ComboDORVANEX19.Name = "ComboDORVANEX19"
        Me.ComboDORVANEX19.Tag = "PEDESTRIAN_TRAFFIC"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label12, "")
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label11, "")
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Name = "Label11"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label17, "")
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Name = "Label17"
        '
        'ComboBox8
        '
        Me.ComboBox8.BackColor = System.Drawing.Color.LightGreen
        Me.DorvanexStyle1.SetDescription(Me.ComboBox8, "")
        Me.ComboBox8.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox8, "ComboBox8")
        Me.ComboBox8.LookUp = "LANES_COUNT"
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Tag = "SIDE_STREET_LANE_CNT"
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label118.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label118, "")
        resources.ApplyResources(Me.Label118, "Label118")
        Me.Label118.ForeColor = System.Drawing.Color.Black
        Me.Label118.Name = "Label118"
        '
        'ComboBox7
        '
        Me.ComboBox7.BackColor = System.Drawing.Color.LightGreen
        Me.DorvanexStyle1.SetDescription(Me.ComboBox7, "")
        Me.ComboBox7.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox7, "ComboBox7")
        Me.ComboBox7.LookUp = "LANES_COUNT"
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Tag = "FRONT_STREET_LANE_CNT"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label18, "")
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Name = "Label18"
        '
        'ComboBox4
        '
        Me.ComboBox4.BackColor = System.Drawing.Color.LightGreen
        Me.DorvanexStyle1.SetDescription(Me.ComboBox4, "")
        Me.ComboBox4.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.LookUp = "TRAFFIC_RANGE"
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Tag = "SEC_TRAF_LK"
        '
        'ComboBox3
        '
        Me.ComboBox3.BackColor = System.Drawing.Color.LightGreen
        Me.DorvanexStyle1.SetDescription(Me.ComboBox3, "")
        Me.ComboBox3.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.LookUp = "TRAFFIC_RANGE"
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Tag = "PRI_TRAF_LK"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label23, "")
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Name = "Label23"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox5.Controls.Add(Me.CheckBox5)
        Me.GroupBox5.Controls.Add(Me.CheckBox4)
        Me.GroupBox5.Controls.Add(Me.CheckBox3)
        Me.GroupBox5.Controls.Add(Me.CheckBox2)
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox5, "")
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'CheckBox5
        '
        resources.ApplyResources(Me.CheckBox5, "CheckBox5")
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.DorvanexStyle1.SetDescription(Me.CheckBox5, "")
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Tag = "LOCATION_RESIDENTIAL"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        resources.ApplyResources(Me.CheckBox4, "CheckBox4")
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.DorvanexStyle1.SetDescription(Me.CheckBox4, "")
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Tag = "LOCATION_SHOPPING"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.DorvanexStyle1.SetDescription(Me.CheckBox3, "")
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Tag = "LOCATION_CORNER"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.DorvanexStyle1.SetDescription(Me.CheckBox2, "")
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Tag = "LOCATION_T_INT"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.DorvanexStyle1.SetDescription(Me.CheckBox1, "")
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Tag = "LOCATION_INSIDE_OTHER"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label7, "")
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.Label66)
        Me.GroupBox3.Controls.Add(Me.Label63)
        Me.GroupBox3.Controls.Add(Me.ComboBox15)
        Me.GroupBox3.Controls.Add(Me.ComboBox11)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox3, "")
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label70, "")
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Name = "Label70"
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label66, "")
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Name = "Label66"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label63, "")
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Name = "Label63"
        '
        'ComboBox15
        '
        Me.ComboBox15.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboBox15, "")
        Me.ComboBox15.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox15, "ComboBox15")
        Me.ComboBox15.LookUp = "ENTERING_ACCESSIBILITY"
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Tag = "PARKING_ACCESS_SIDE_CODE"
        '
        'ComboBox11
        '
        Me.ComboBox11.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboBox11, "")
        Me.ComboBox11.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox11, "ComboBox11")
        Me.ComboBox11.LookUp = "ENTERING_ACCESSIBILITY"
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Tag = "PARKING_ACCESS_FRONT_CODE"
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox11.Controls.Add(Me.TextBox30)
        Me.GroupBox11.Controls.Add(Me.Label50)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox11, "")
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.TextBox30, "")
        resources.ApplyResources(Me.TextBox30, "TextBox30")
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Tag = "#SALES_AREA_SIZE"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label50, "")
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Name = "Label50"
        '
        'GroupBox15
        '
        Me.GroupBox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox15.Controls.Add(Me.Label16)
        Me.GroupBox15.Controls.Add(Me.Label5)
        Me.GroupBox15.Controls.Add(Me.Label65)
        Me.GroupBox15.Controls.Add(Me.ComboDORVANEX2)
        Me.GroupBox15.Controls.Add(Me.TextBox43)
        Me.GroupBox15.Controls.Add(Me.ComboBox13)
        Me.GroupBox15.Controls.Add(Me.Label68)
        Me.GroupBox15.Controls.Add(Me.TextBox42)
        Me.GroupBox15.Controls.Add(Me.Label64)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox15, "")
        resources.ApplyResources(Me.GroupBox15, "GroupBox15")
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.TabStop = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label16, "")
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Name = "Label16"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label5, "")
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label65, "")
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Name = "Label65"
        '
        'ComboDORVANEX2
        '
        Me.ComboDORVANEX2.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX2, "")
        Me.ComboDORVANEX2.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX2, "ComboDORVANEX2")
        Me.ComboDORVANEX2.LookUp = "CURB_PARKING"
        Me.ComboDORVANEX2.Name = "ComboDORVANEX2"
        Me.ComboDORVANEX2.Tag = "CURB_PARKING_RATE"
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.TextBox43, "")
        resources.ApplyResources(Me.TextBox43, "TextBox43")
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Tag = "#PARKING_ENTRANCES_CNT"
        '
        'ComboBox13
        '
        Me.ComboBox13.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboBox13, "")
        Me.ComboBox13.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox13, "ComboBox13")
        Me.ComboBox13.LookUp = "PARKING_CONV_RATE"
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Tag = "PARKING_CONVENIENCE_RATE"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label68, "")
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Name = "Label68"
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.TextBox42, "")
        resources.ApplyResources(Me.TextBox42, "TextBox42")
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Tag = "#DEDICATED_PARKING_CNT"
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label64, "")
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Name = "Label64"
        '
        'TextBox73
        '
        Me.TextBox73.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.TextBox73, "")
        resources.ApplyResources(Me.TextBox73, "TextBox73")
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Tag = "COMMENT_TXT"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox13)
        Me.TabPage2.Controls.Add(Me.GroupBox14)
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox16)
        Me.DorvanexStyle1.SetDescription(Me.TabPage2, "")
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox7.Controls.Add(Me.ComboDORVANEX5)
        Me.GroupBox7.Controls.Add(Me.TextBox15)
        Me.GroupBox7.Controls.Add(Me.TextBox14)
        Me.GroupBox7.Controls.Add(Me.TextBox13)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox7, "")
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.TextBox15, "")
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Tag = "#SUN_HOURS"
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.TextBox14, "")
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Tag = "#SAT_HOURS"
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.TextBox13, "")
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Tag = "#MON_FRI_HOURS"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label29, "")
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Name = "Label29"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label28, "")
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Name = "Label28"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label25, "")
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.DorvanexStyle1.SetDescription(Me.Label26, "")
        Me.Label26.Name = "Label26"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label27, "")
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Name = "Label27"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox8.Controls.Add(Me.TextBox17)
        Me.GroupBox8.Controls.Add(Me.Label31)
        Me.GroupBox8.Controls.Add(Me.TextBox18)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox8, "")
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.TextBox17, "")
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Tag = "#EXPRESS_REGISTER_CNT"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label31, "")
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Name = "Label31"
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.TextBox18, "")
        resources.ApplyResources(Me.TextBox18, "TextBox18")
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Tag = "#REGULAR_REGISTER_CNT"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label32, "")
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Name = "Label32"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label34, "")
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Name = "Label34"
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox12.Controls.Add(Me.TextBox29)
        Me.GroupBox12.Controls.Add(Me.TextBox31)
        Me.GroupBox12.Controls.Add(Me.TextBox32)
        Me.GroupBox12.Controls.Add(Me.Label48)
        Me.GroupBox12.Controls.Add(Me.Label49)
        Me.GroupBox12.Controls.Add(Me.Label51)
        Me.GroupBox12.Controls.Add(Me.Label53)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox12, "")
        resources.ApplyResources(Me.GroupBox12, "GroupBox12")
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.TabStop = False
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.TextBox29, "")
        resources.ApplyResources(Me.TextBox29, "TextBox29")
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Tag = "#OPEN_CASE_WIDTH"
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.TextBox31, "")
        resources.ApplyResources(Me.TextBox31, "TextBox31")
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Tag = "#REFRIGERATOR_DOOR_CNT"
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.TextBox32, "")
        resources.ApplyResources(Me.TextBox32, "TextBox32")
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Tag = "#FREEZER_DOOR_CNT"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label48, "")
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Name = "Label48"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label49, "")
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Name = "Label49"
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label51, "")
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Name = "Label51"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label53, "")
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Name = "Label53"
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox9.Controls.Add(Me.CheckBox33)
        Me.GroupBox9.Controls.Add(Me.CheckBox32)
        Me.GroupBox9.Controls.Add(Me.CheckBox31)
        Me.GroupBox9.Controls.Add(Me.CheckBox30)
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.Label33)
        Me.GroupBox9.Controls.Add(Me.Label35)
        Me.GroupBox9.Controls.Add(Me.Label37)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox9, "")
        resources.ApplyResources(Me.GroupBox9, "GroupBox9")
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabStop = False
        '
        'CheckBox33
        '
        resources.ApplyResources(Me.CheckBox33, "CheckBox33")
        Me.CheckBox33.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox33, "")
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Tag = "MAILBOX_OFFR"
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'CheckBox32
        '
        resources.ApplyResources(Me.CheckBox32, "CheckBox32")
        Me.CheckBox32.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox32, "")
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Tag = "ATM_OFFR"
        Me.CheckBox32.UseVisualStyleBackColor = False
        '
        'CheckBox31
        '
        resources.ApplyResources(Me.CheckBox31, "CheckBox31")
        Me.CheckBox31.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox31, "")
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Tag = "UTILITY_PMT_OFFR"
        Me.CheckBox31.UseVisualStyleBackColor = False
        '
        'CheckBox30
        '
        resources.ApplyResources(Me.CheckBox30, "CheckBox30")
        Me.CheckBox30.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox30, "")
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Tag = "MULTIMEDIA_STATION_OFFR"
        Me.CheckBox30.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label36, "")
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Name = "Label36"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label30, "")
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Name = "Label30"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label33, "")
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Name = "Label33"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label35, "")
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Name = "Label35"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label37, "")
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Name = "Label37"
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox13.Controls.Add(Me.CheckBox36)
        Me.GroupBox13.Controls.Add(Me.CheckBox35)
        Me.GroupBox13.Controls.Add(Me.chbLicenseRice)
        Me.GroupBox13.Controls.Add(Me.Label52)
        Me.GroupBox13.Controls.Add(Me.Label54)
        Me.GroupBox13.Controls.Add(Me.lblLicenseRice)
        Me.GroupBox13.Controls.Add(Me.Label57)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox13, "")
        resources.ApplyResources(Me.GroupBox13, "GroupBox13")
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.TabStop = False
        '
        'CheckBox36
        '
        resources.ApplyResources(Me.CheckBox36, "CheckBox36")
        Me.CheckBox36.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox36, "")
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Tag = "LICENSE_LIQUOR"
        Me.CheckBox36.UseVisualStyleBackColor = False
        '
        'CheckBox35
        '
        resources.ApplyResources(Me.CheckBox35, "CheckBox35")
        Me.CheckBox35.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox35, "")
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Tag = "LICENSE_TOBACCO"
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'chbLicenseRice
        '
        resources.ApplyResources(Me.chbLicenseRice, "chbLicenseRice")
        Me.chbLicenseRice.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.chbLicenseRice, "")
        Me.chbLicenseRice.Name = "chbLicenseRice"
        Me.chbLicenseRice.Tag = "LICENSE_RICE"
        Me.chbLicenseRice.UseVisualStyleBackColor = False
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label52, "")
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Name = "Label52"
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label54, "")
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Name = "Label54"
        '
        'lblLicenseRice
        '
        resources.ApplyResources(Me.lblLicenseRice, "lblLicenseRice")
        Me.lblLicenseRice.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.lblLicenseRice, "")
        Me.lblLicenseRice.ForeColor = System.Drawing.Color.Black
        Me.lblLicenseRice.Name = "lblLicenseRice"
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label57, "")
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Name = "Label57"
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox14.Controls.Add(Me.TextBox40)
        Me.GroupBox14.Controls.Add(Me.Label62)
        Me.GroupBox14.Controls.Add(Me.TextBox36)
        Me.GroupBox14.Controls.Add(Me.TextBox37)
        Me.GroupBox14.Controls.Add(Me.TextBox38)
        Me.GroupBox14.Controls.Add(Me.Label56)
        Me.GroupBox14.Controls.Add(Me.Label58)
        Me.GroupBox14.Controls.Add(Me.Label59)
        Me.GroupBox14.Controls.Add(Me.Label60)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox14, "")
        resources.ApplyResources(Me.GroupBox14, "GroupBox14")
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.TabStop = False
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.Color.Orange
        Me.DorvanexStyle1.SetDescription(Me.TextBox40, "")
        resources.ApplyResources(Me.TextBox40, "TextBox40")
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Tag = "#PRICE_RICE"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label62, "")
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Name = "Label62"
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.Color.Orange
        Me.DorvanexStyle1.SetDescription(Me.TextBox36, "")
        resources.ApplyResources(Me.TextBox36, "TextBox36")
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Tag = "#PRICE_BREAD"
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.Color.Orange
        Me.DorvanexStyle1.SetDescription(Me.TextBox37, "")
        resources.ApplyResources(Me.TextBox37, "TextBox37")
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Tag = "#PRICE_MILK"
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.Color.Orange
        Me.DorvanexStyle1.SetDescription(Me.TextBox38, "")
        resources.ApplyResources(Me.TextBox38, "TextBox38")
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Tag = "#PRICE_EGG"
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label56, "")
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Name = "Label56"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label58, "")
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Name = "Label58"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label59, "")
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Name = "Label59"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label60, "")
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Name = "Label60"
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox10.Controls.Add(Me.TextBox9)
        Me.GroupBox10.Controls.Add(Me.Label135)
        Me.GroupBox10.Controls.Add(Me.CheckBox29)
        Me.GroupBox10.Controls.Add(Me.Label47)
        Me.GroupBox10.Controls.Add(Me.CheckBox34)
        Me.GroupBox10.Controls.Add(Me.Label89)
        Me.GroupBox10.Controls.Add(Me.CheckBox13)
        Me.GroupBox10.Controls.Add(Me.Label85)
        Me.GroupBox10.Controls.Add(Me.Label61)
        Me.GroupBox10.Controls.Add(Me.ComboDORVANEX18)
        Me.GroupBox10.Controls.Add(Me.CheckBox17)
        Me.GroupBox10.Controls.Add(Me.Label3)
        Me.GroupBox10.Controls.Add(Me.TextBox16)
        Me.GroupBox10.Controls.Add(Me.Label132)
        Me.GroupBox10.Controls.Add(Me.Label134)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox10, "")
        resources.ApplyResources(Me.GroupBox10, "GroupBox10")
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabStop = False
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.TextBox9, "")
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Tag = "#HOTCHEF_WIDTH"
        '
        'Label135
        '
        Me.Label135.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label135, "")
        resources.ApplyResources(Me.Label135, "Label135")
        Me.Label135.ForeColor = System.Drawing.Color.Black
        Me.Label135.Name = "Label135"
        '
        'CheckBox29
        '
        resources.ApplyResources(Me.CheckBox29, "CheckBox29")
        Me.CheckBox29.BackColor = System.Drawing.Color.Violet
        Me.DorvanexStyle1.SetDescription(Me.CheckBox29, "")
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Tag = "HOTCHEF_EAT_IN"
        Me.CheckBox29.UseVisualStyleBackColor = False
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label47, "")
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Name = "Label47"
        '
        'CheckBox34
        '
        resources.ApplyResources(Me.CheckBox34, "CheckBox34")
        Me.CheckBox34.BackColor = System.Drawing.Color.Violet
        Me.DorvanexStyle1.SetDescription(Me.CheckBox34, "")
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Tag = "HOTCHEF_FRESH_COFFEE"
        Me.CheckBox34.UseVisualStyleBackColor = False
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label89, "")
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Name = "Label89"
        '
        'CheckBox13
        '
        resources.ApplyResources(Me.CheckBox13, "CheckBox13")
        Me.CheckBox13.BackColor = System.Drawing.Color.Violet
        Me.DorvanexStyle1.SetDescription(Me.CheckBox13, "")
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Tag = "HOTCHEF_BAKERY"
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label85, "")
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.Name = "Label85"
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.DorvanexStyle1.SetDescription(Me.Label61, "")
        Me.Label61.Name = "Label61"
        '
        'ComboDORVANEX18
        '
        Me.ComboDORVANEX18.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX18, "")
        Me.ComboDORVANEX18.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX18, "ComboDORVANEX18")
        Me.ComboDORVANEX18.LookUp = "HOTCHEF_TYPE"
        Me.ComboDORVANEX18.Name = "ComboDORVANEX18"
        Me.ComboDORVANEX18.Tag = "HOTCHEF_TYPE"
        '
        'CheckBox17
        '
        resources.ApplyResources(Me.CheckBox17, "CheckBox17")
        Me.CheckBox17.BackColor = System.Drawing.Color.Violet
        Me.DorvanexStyle1.SetDescription(Me.CheckBox17, "")
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Tag = "HOTCHEF_DOOR"
        Me.CheckBox17.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label3, "")
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.TextBox16, "")
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Tag = "#HOTCHEF_SALES"
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label132.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label132, "")
        resources.ApplyResources(Me.Label132, "Label132")
        Me.Label132.ForeColor = System.Drawing.Color.Black
        Me.Label132.Name = "Label132"
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label134, "")
        resources.ApplyResources(Me.Label134, "Label134")
        Me.Label134.ForeColor = System.Drawing.Color.Black
        Me.Label134.Name = "Label134"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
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
        Me.DorvanexStyle1.SetDescription(Me.GroupBox4, "")
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'CheckBox28
        '
        resources.ApplyResources(Me.CheckBox28, "CheckBox28")
        Me.CheckBox28.BackColor = System.Drawing.Color.Violet
        Me.DorvanexStyle1.SetDescription(Me.CheckBox28, "")
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Tag = "FF_OTHER"
        Me.CheckBox28.UseVisualStyleBackColor = False
        '
        'CheckBox27
        '
        resources.ApplyResources(Me.CheckBox27, "CheckBox27")
        Me.CheckBox27.BackColor = System.Drawing.Color.Violet
        Me.DorvanexStyle1.SetDescription(Me.CheckBox27, "")
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Tag = "FF_NOODLES"
        Me.CheckBox27.UseVisualStyleBackColor = False
        '
        'CheckBox26
        '
        resources.ApplyResources(Me.CheckBox26, "CheckBox26")
        Me.CheckBox26.BackColor = System.Drawing.Color.Violet
        Me.DorvanexStyle1.SetDescription(Me.CheckBox26, "")
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Tag = "FF_FRIED_CHICKEN"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'CheckBox25
        '
        resources.ApplyResources(Me.CheckBox25, "CheckBox25")
        Me.CheckBox25.BackColor = System.Drawing.Color.Violet
        Me.DorvanexStyle1.SetDescription(Me.CheckBox25, "")
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Tag = "FF_HAMBURGER"
        Me.CheckBox25.UseVisualStyleBackColor = False
        '
        'CheckBox24
        '
        resources.ApplyResources(Me.CheckBox24, "CheckBox24")
        Me.CheckBox24.BackColor = System.Drawing.Color.Violet
        Me.DorvanexStyle1.SetDescription(Me.CheckBox24, "")
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Tag = "FF_ODEN"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'CheckBox23
        '
        resources.ApplyResources(Me.CheckBox23, "CheckBox23")
        Me.CheckBox23.BackColor = System.Drawing.Color.Violet
        Me.DorvanexStyle1.SetDescription(Me.CheckBox23, "")
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Tag = "FF_MUSHI_MANJU"
        Me.CheckBox23.UseVisualStyleBackColor = False
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label43, "")
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Name = "Label43"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label45, "")
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Name = "Label45"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label42, "")
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Name = "Label42"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label44, "")
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Name = "Label44"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label40, "")
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Name = "Label40"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label38, "")
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Name = "Label38"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label39, "")
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Name = "Label39"
        '
        'GroupBox16
        '
        Me.GroupBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox16.Controls.Add(Me.ComboDORVANEX17)
        Me.GroupBox16.Controls.Add(Me.Label55)
        Me.GroupBox16.Controls.Add(Me.Label72)
        Me.GroupBox16.Controls.Add(Me.ComboBox18)
        Me.GroupBox16.Controls.Add(Me.ComboBox19)
        Me.GroupBox16.Controls.Add(Me.Label75)
        Me.GroupBox16.Controls.Add(Me.Label71)
        Me.GroupBox16.Controls.Add(Me.Label74)
        Me.GroupBox16.Controls.Add(Me.ComboBox16)
        Me.GroupBox16.Controls.Add(Me.ComboBox17)
        Me.GroupBox16.Controls.Add(Me.Label73)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox16, "")
        resources.ApplyResources(Me.GroupBox16, "GroupBox16")
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.TabStop = False
        '
        'ComboDORVANEX17
        '
        Me.ComboDORVANEX17.BackColor = System.Drawing.Color.YellowGreen
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX17, "")
        Me.ComboDORVANEX17.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX17, "ComboDORVANEX17")
        Me.ComboDORVANEX17.LookUp = "PROXIMITY_RATING"
        Me.ComboDORVANEX17.Name = "ComboDORVANEX17"
        Me.ComboDORVANEX17.Tag = "PROX_HOSPITAL_RATE"
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label55, "")
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Name = "Label55"
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label72, "")
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Name = "Label72"
        '
        'ComboBox18
        '
        Me.ComboBox18.BackColor = System.Drawing.Color.YellowGreen
        Me.DorvanexStyle1.SetDescription(Me.ComboBox18, "")
        Me.ComboBox18.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox18, "ComboBox18")
        Me.ComboBox18.LookUp = "PROXIMITY_RATING"
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Tag = "PROXIMITY_OTHER_RATE"
        '
        'ComboBox19
        '
        Me.ComboBox19.BackColor = System.Drawing.Color.YellowGreen
        Me.DorvanexStyle1.SetDescription(Me.ComboBox19, "")
        Me.ComboBox19.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox19, "ComboBox19")
        Me.ComboBox19.LookUp = "PROXIMITY_RATING"
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Tag = "PROXIMITY_MAJOR_PARKING_RATE"
        '
        'Label75
        '
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label75, "")
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Name = "Label75"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label71, "")
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Name = "Label71"
        '
        'Label74
        '
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label74, "")
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Name = "Label74"
        '
        'ComboBox16
        '
        Me.ComboBox16.BackColor = System.Drawing.Color.YellowGreen
        Me.DorvanexStyle1.SetDescription(Me.ComboBox16, "")
        Me.ComboBox16.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox16, "ComboBox16")
        Me.ComboBox16.LookUp = "PROXIMITY_RATING"
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Tag = "PROXIMITY_SCHOOLS_RATE"
        '
        'ComboBox17
        '
        Me.ComboBox17.BackColor = System.Drawing.Color.YellowGreen
        Me.DorvanexStyle1.SetDescription(Me.ComboBox17, "")
        Me.ComboBox17.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox17, "ComboBox17")
        Me.ComboBox17.LookUp = "PROXIMITY_RATING"
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Tag = "PROX_SUBWAY_RAIL_RATE"
        '
        'Label73
        '
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label73, "")
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Name = "Label73"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.GroupBox20)
        Me.TabPage3.Controls.Add(Me.GroupBox19)
        Me.TabPage3.Controls.Add(Me.GroupBox18)
        Me.TabPage3.Controls.Add(Me.GroupBox17)
        Me.DorvanexStyle1.SetDescription(Me.TabPage3, "")
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        '
        'GroupBox20
        '
        Me.GroupBox20.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox20.Controls.Add(Me.ComboDORVANEX16)
        Me.GroupBox20.Controls.Add(Me.Label67)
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
        Me.DorvanexStyle1.SetDescription(Me.GroupBox20, "")
        resources.ApplyResources(Me.GroupBox20, "GroupBox20")
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.TabStop = False
        '
        'ComboDORVANEX16
        '
        Me.ComboDORVANEX16.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX16, "")
        Me.ComboDORVANEX16.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX16, "ComboDORVANEX16")
        Me.ComboDORVANEX16.LookUp = "PRODUCT_RATING"
        Me.ComboDORVANEX16.Name = "ComboDORVANEX16"
        Me.ComboDORVANEX16.Tag = "BREAD_PRODUCTS_RATE"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label67, "")
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.Name = "Label67"
        '
        'ComboBox37
        '
        Me.ComboBox37.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.ComboBox37, "")
        Me.ComboBox37.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox37, "ComboBox37")
        Me.ComboBox37.LookUp = "PRODUCT_RATING"
        Me.ComboBox37.Name = "ComboBox37"
        Me.ComboBox37.Tag = "INSIDE_PROMO_MERCH_RATE"
        '
        'ComboBox38
        '
        Me.ComboBox38.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.ComboBox38, "")
        Me.ComboBox38.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox38, "ComboBox38")
        Me.ComboBox38.LookUp = "PRODUCT_RATING"
        Me.ComboBox38.Name = "ComboBox38"
        Me.ComboBox38.Tag = "OUT_OF_STOCK_RATING"
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label112, "")
        resources.ApplyResources(Me.Label112, "Label112")
        Me.Label112.ForeColor = System.Drawing.Color.Black
        Me.Label112.Name = "Label112"
        '
        'Label114
        '
        Me.Label114.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label114, "")
        resources.ApplyResources(Me.Label114, "Label114")
        Me.Label114.ForeColor = System.Drawing.Color.Black
        Me.Label114.Name = "Label114"
        '
        'ComboBox35
        '
        Me.ComboBox35.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.ComboBox35, "")
        Me.ComboBox35.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox35, "ComboBox35")
        Me.ComboBox35.LookUp = "PRODUCT_RATING"
        Me.ComboBox35.Name = "ComboBox35"
        Me.ComboBox35.Tag = "NEATNESS_OF_ITEM_DISPLAY_RATE"
        '
        'ComboBox36
        '
        Me.ComboBox36.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.ComboBox36, "")
        Me.ComboBox36.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox36, "ComboBox36")
        Me.ComboBox36.LookUp = "PRODUCT_RATING"
        Me.ComboBox36.Name = "ComboBox36"
        Me.ComboBox36.Tag = "APPARATUS_UTENSIL_RATE"
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label110, "")
        resources.ApplyResources(Me.Label110, "Label110")
        Me.Label110.ForeColor = System.Drawing.Color.Black
        Me.Label110.Name = "Label110"
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label111, "")
        resources.ApplyResources(Me.Label111, "Label111")
        Me.Label111.ForeColor = System.Drawing.Color.Black
        Me.Label111.Name = "Label111"
        '
        'ComboBox33
        '
        Me.ComboBox33.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.ComboBox33, "")
        Me.ComboBox33.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox33, "ComboBox33")
        Me.ComboBox33.LookUp = "PRODUCT_RATING"
        Me.ComboBox33.Name = "ComboBox33"
        Me.ComboBox33.Tag = "PRICE_CARD_DISPLAY_RATE"
        '
        'ComboBox34
        '
        Me.ComboBox34.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.ComboBox34, "")
        Me.ComboBox34.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox34, "ComboBox34")
        Me.ComboBox34.LookUp = "PRODUCT_RATING"
        Me.ComboBox34.Name = "ComboBox34"
        Me.ComboBox34.Tag = "CLERK_SERVICE_RATE"
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label107, "")
        resources.ApplyResources(Me.Label107, "Label107")
        Me.Label107.ForeColor = System.Drawing.Color.Black
        Me.Label107.Name = "Label107"
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label109, "")
        resources.ApplyResources(Me.Label109, "Label109")
        Me.Label109.ForeColor = System.Drawing.Color.Black
        Me.Label109.Name = "Label109"
        '
        'ComboBox31
        '
        Me.ComboBox31.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboBox31, "")
        Me.ComboBox31.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox31, "ComboBox31")
        Me.ComboBox31.LookUp = "PRODUCT_RATING"
        Me.ComboBox31.Name = "ComboBox31"
        Me.ComboBox31.Tag = "CLEANNESS_RATE"
        '
        'ComboBox32
        '
        Me.ComboBox32.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboBox32, "")
        Me.ComboBox32.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox32, "ComboBox32")
        Me.ComboBox32.LookUp = "PRODUCT_RATING"
        Me.ComboBox32.Name = "ComboBox32"
        Me.ComboBox32.Tag = "BUILDING_APPEARANCE_RATE"
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label105, "")
        resources.ApplyResources(Me.Label105, "Label105")
        Me.Label105.ForeColor = System.Drawing.Color.Black
        Me.Label105.Name = "Label105"
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label106, "")
        resources.ApplyResources(Me.Label106, "Label106")
        Me.Label106.ForeColor = System.Drawing.Color.Black
        Me.Label106.Name = "Label106"
        '
        'ComboBox30
        '
        Me.ComboBox30.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboBox30, "")
        Me.ComboBox30.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox30, "ComboBox30")
        Me.ComboBox30.LookUp = "PRODUCT_RATING"
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Tag = "VIS_RATE"
        '
        'ComboBox29
        '
        Me.ComboBox29.BackColor = System.Drawing.Color.Khaki
        Me.DorvanexStyle1.SetDescription(Me.ComboBox29, "")
        Me.ComboBox29.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox29, "ComboBox29")
        Me.ComboBox29.LookUp = "PRODUCT_RATING"
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Tag = "ACC_RATE"
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label103, "")
        resources.ApplyResources(Me.Label103, "Label103")
        Me.Label103.ForeColor = System.Drawing.Color.Black
        Me.Label103.Name = "Label103"
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label104, "")
        resources.ApplyResources(Me.Label104, "Label104")
        Me.Label104.ForeColor = System.Drawing.Color.Black
        Me.Label104.Name = "Label104"
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label108.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label108, "")
        resources.ApplyResources(Me.Label108, "Label108")
        Me.Label108.ForeColor = System.Drawing.Color.Black
        Me.Label108.Name = "Label108"
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox19.Controls.Add(Me.ComboDORVANEX20)
        Me.GroupBox19.Controls.Add(Me.Label131)
        Me.GroupBox19.Controls.Add(Me.Label130)
        Me.GroupBox19.Controls.Add(Me.ComboDORVANEX3)
        Me.GroupBox19.Controls.Add(Me.ComboDORVANEX4)
        Me.GroupBox19.Controls.Add(Me.TextBox71)
        Me.GroupBox19.Controls.Add(Me.Label133)
        Me.GroupBox19.Controls.Add(Me.TextBox57)
        Me.GroupBox19.Controls.Add(Me.TextBox61)
        Me.GroupBox19.Controls.Add(Me.TextBox62)
        Me.GroupBox19.Controls.Add(Me.Label115)
        Me.GroupBox19.Controls.Add(Me.Label116)
        Me.GroupBox19.Controls.Add(Me.Label117)
        Me.GroupBox19.Controls.Add(Me.Label119)
        Me.GroupBox19.Controls.Add(Me.Label129)
        Me.GroupBox19.Controls.Add(Me.TextBox26)
        Me.GroupBox19.Controls.Add(Me.Label123)
        Me.GroupBox19.Controls.Add(Me.Label125)
        Me.GroupBox19.Controls.Add(Me.TextBox68)
        Me.GroupBox19.Controls.Add(Me.Label126)
        Me.GroupBox19.Controls.Add(Me.TextBox69)
        Me.GroupBox19.Controls.Add(Me.Label127)
        Me.GroupBox19.Controls.Add(Me.TextBox70)
        Me.GroupBox19.Controls.Add(Me.Label128)
        Me.GroupBox19.Controls.Add(Me.TextBox63)
        Me.GroupBox19.Controls.Add(Me.TextBox64)
        Me.GroupBox19.Controls.Add(Me.txtVol)
        Me.GroupBox19.Controls.Add(Me.Label120)
        Me.GroupBox19.Controls.Add(Me.Label121)
        Me.GroupBox19.Controls.Add(Me.Label122)
        Me.GroupBox19.Controls.Add(Me.Label124)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox19, "")
        resources.ApplyResources(Me.GroupBox19, "GroupBox19")
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.TabStop = False
        '
        'ComboDORVANEX20
        '
        Me.ComboDORVANEX20.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX20, "")
        Me.ComboDORVANEX20.FormattingEnabled = True
        resources.ApplyResources(Me.ComboDORVANEX20, "ComboDORVANEX20")
        Me.ComboDORVANEX20.LookUp = "CONV_RATE_CAT"
        Me.ComboDORVANEX20.Name = "ComboDORVANEX20"
        Me.ComboDORVANEX20.Tag = "CONV_RATE_CAT"
        '
        'Label131
        '
        Me.Label131.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label131, "")
        resources.ApplyResources(Me.Label131, "Label131")
        Me.Label131.ForeColor = System.Drawing.Color.Black
        Me.Label131.Name = "Label131"
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label130, "")
        resources.ApplyResources(Me.Label130, "Label130")
        Me.Label130.ForeColor = System.Drawing.Color.Black
        Me.Label130.Name = "Label130"
        '
        'TextBox71
        '
        Me.DorvanexStyle1.SetDescription(Me.TextBox71, "")
        resources.ApplyResources(Me.TextBox71, "TextBox71")
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Tag = "SRVY_DATE"
        '
        'Label133
        '
        resources.ApplyResources(Me.Label133, "Label133")
        Me.Label133.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label133, "")
        Me.Label133.ForeColor = System.Drawing.Color.Black
        Me.Label133.Name = "Label133"
        '
        'TextBox57
        '
        Me.DorvanexStyle1.SetDescription(Me.TextBox57, "")
        resources.ApplyResources(Me.TextBox57, "TextBox57")
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Tag = "DATE_CLOSED"
        '
        'TextBox61
        '
        Me.DorvanexStyle1.SetDescription(Me.TextBox61, "")
        resources.ApplyResources(Me.TextBox61, "TextBox61")
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Tag = "DATE_REHAB"
        '
        'TextBox62
        '
        Me.DorvanexStyle1.SetDescription(Me.TextBox62, "")
        resources.ApplyResources(Me.TextBox62, "TextBox62")
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Tag = "DATE_OPENED"
        '
        'Label115
        '
        resources.ApplyResources(Me.Label115, "Label115")
        Me.Label115.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label115, "")
        Me.Label115.ForeColor = System.Drawing.Color.Black
        Me.Label115.Name = "Label115"
        '
        'Label116
        '
        resources.ApplyResources(Me.Label116, "Label116")
        Me.Label116.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label116, "")
        Me.Label116.ForeColor = System.Drawing.Color.Black
        Me.Label116.Name = "Label116"
        '
        'Label117
        '
        resources.ApplyResources(Me.Label117, "Label117")
        Me.Label117.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label117, "")
        Me.Label117.ForeColor = System.Drawing.Color.Black
        Me.Label117.Name = "Label117"
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label119.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label119, "")
        resources.ApplyResources(Me.Label119, "Label119")
        Me.Label119.ForeColor = System.Drawing.Color.Black
        Me.Label119.Name = "Label119"
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label129.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label129, "")
        resources.ApplyResources(Me.Label129, "Label129")
        Me.Label129.ForeColor = System.Drawing.Color.Black
        Me.Label129.Name = "Label129"
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.Color.LightSalmon
        Me.DorvanexStyle1.SetDescription(Me.TextBox26, "")
        resources.ApplyResources(Me.TextBox26, "TextBox26")
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Tag = "#P1_GM_OVRD"
        '
        'Label123
        '
        resources.ApplyResources(Me.Label123, "Label123")
        Me.Label123.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label123, "")
        Me.Label123.ForeColor = System.Drawing.Color.Black
        Me.Label123.Name = "Label123"
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label125, "")
        resources.ApplyResources(Me.Label125, "Label125")
        Me.Label125.ForeColor = System.Drawing.Color.Black
        Me.Label125.Name = "Label125"
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.Color.LightSkyBlue
        Me.DorvanexStyle1.SetDescription(Me.TextBox68, "")
        resources.ApplyResources(Me.TextBox68, "TextBox68")
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Tag = "#P1_A_OVRD"
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label126, "")
        resources.ApplyResources(Me.Label126, "Label126")
        Me.Label126.ForeColor = System.Drawing.Color.Black
        Me.Label126.Name = "Label126"
        '
        'TextBox69
        '
        Me.TextBox69.BackColor = System.Drawing.Color.LightSalmon
        Me.DorvanexStyle1.SetDescription(Me.TextBox69, "")
        resources.ApplyResources(Me.TextBox69, "TextBox69")
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Tag = "#P1_PM_OVRD"
        '
        'Label127
        '
        Me.Label127.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label127, "")
        resources.ApplyResources(Me.Label127, "Label127")
        Me.Label127.ForeColor = System.Drawing.Color.Black
        Me.Label127.Name = "Label127"
        '
        'TextBox70
        '
        Me.TextBox70.BackColor = System.Drawing.SystemColors.GrayText
        Me.DorvanexStyle1.SetDescription(Me.TextBox70, "")
        Me.TextBox70.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TextBox70, "TextBox70")
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Tag = "#P1_O_OVRD"
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label128, "")
        resources.ApplyResources(Me.Label128, "Label128")
        Me.Label128.ForeColor = System.Drawing.Color.Black
        Me.Label128.Name = "Label128"
        '
        'TextBox63
        '
        Me.DorvanexStyle1.SetDescription(Me.TextBox63, "")
        resources.ApplyResources(Me.TextBox63, "TextBox63")
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.ReadOnly = True
        Me.TextBox63.Tag = "#SALES_TWO_YEARS_AGO"
        '
        'TextBox64
        '
        Me.DorvanexStyle1.SetDescription(Me.TextBox64, "")
        resources.ApplyResources(Me.TextBox64, "TextBox64")
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.ReadOnly = True
        Me.TextBox64.Tag = "#SALES_LAST_YEAR"
        '
        'txtVol
        '
        Me.DorvanexStyle1.SetDescription(Me.txtVol, "")
        resources.ApplyResources(Me.txtVol, "txtVol")
        Me.txtVol.Name = "txtVol"
        Me.txtVol.ReadOnly = True
        Me.txtVol.Tag = "#P1_VOL"
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label120, "")
        resources.ApplyResources(Me.Label120, "Label120")
        Me.Label120.ForeColor = System.Drawing.Color.Black
        Me.Label120.Name = "Label120"
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label121, "")
        resources.ApplyResources(Me.Label121, "Label121")
        Me.Label121.ForeColor = System.Drawing.Color.Black
        Me.Label121.Name = "Label121"
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label122, "")
        resources.ApplyResources(Me.Label122, "Label122")
        Me.Label122.ForeColor = System.Drawing.Color.Black
        Me.Label122.Name = "Label122"
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label124.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label124, "")
        resources.ApplyResources(Me.Label124, "Label124")
        Me.Label124.ForeColor = System.Drawing.Color.Black
        Me.Label124.Name = "Label124"
        '
        'GroupBox18
        '
        Me.GroupBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX21)
        Me.GroupBox18.Controls.Add(Me.Label136)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX13)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX12)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX11)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX10)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX9)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX8)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX7)
        Me.GroupBox18.Controls.Add(Me.ComboDORVANEX6)
        Me.GroupBox18.Controls.Add(Me.Label99)
        Me.GroupBox18.Controls.Add(Me.Label100)
        Me.GroupBox18.Controls.Add(Me.Label101)
        Me.GroupBox18.Controls.Add(Me.Label102)
        Me.GroupBox18.Controls.Add(Me.Label91)
        Me.GroupBox18.Controls.Add(Me.Label95)
        Me.GroupBox18.Controls.Add(Me.Label96)
        Me.GroupBox18.Controls.Add(Me.Label97)
        Me.GroupBox18.Controls.Add(Me.Label98)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox18, "")
        resources.ApplyResources(Me.GroupBox18, "GroupBox18")
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.TabStop = False
        '
        'Label136
        '
        Me.Label136.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label136, "")
        resources.ApplyResources(Me.Label136, "Label136")
        Me.Label136.ForeColor = System.Drawing.Color.Black
        Me.Label136.Name = "Label136"
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label99, "")
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.ForeColor = System.Drawing.Color.Black
        Me.Label99.Name = "Label99"
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label100, "")
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.Name = "Label100"
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label101, "")
        resources.ApplyResources(Me.Label101, "Label101")
        Me.Label101.ForeColor = System.Drawing.Color.Black
        Me.Label101.Name = "Label101"
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label102, "")
        resources.ApplyResources(Me.Label102, "Label102")
        Me.Label102.ForeColor = System.Drawing.Color.Black
        Me.Label102.Name = "Label102"
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label91, "")
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.ForeColor = System.Drawing.Color.Black
        Me.Label91.Name = "Label91"
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label95, "")
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.ForeColor = System.Drawing.Color.Black
        Me.Label95.Name = "Label95"
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label96.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label96, "")
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.Name = "Label96"
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label97, "")
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.ForeColor = System.Drawing.Color.Black
        Me.Label97.Name = "Label97"
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label98, "")
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.ForeColor = System.Drawing.Color.Black
        Me.Label98.Name = "Label98"
        '
        'GroupBox17
        '
        Me.GroupBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.GroupBox17.Controls.Add(Me.CheckBox37)
        Me.GroupBox17.Controls.Add(Me.Label80)
        Me.GroupBox17.Controls.Add(Me.CheckBox12)
        Me.GroupBox17.Controls.Add(Me.Label79)
        Me.GroupBox17.Controls.Add(Me.CheckBox11)
        Me.GroupBox17.Controls.Add(Me.Label77)
        Me.GroupBox17.Controls.Add(Me.CheckBox9)
        Me.GroupBox17.Controls.Add(Me.Label69)
        Me.GroupBox17.Controls.Add(Me.CheckBox8)
        Me.GroupBox17.Controls.Add(Me.Label76)
        Me.GroupBox17.Controls.Add(Me.CheckBox7)
        Me.GroupBox17.Controls.Add(Me.Label81)
        Me.GroupBox17.Controls.Add(Me.CheckBox22)
        Me.GroupBox17.Controls.Add(Me.CheckBox21)
        Me.GroupBox17.Controls.Add(Me.CheckBox20)
        Me.GroupBox17.Controls.Add(Me.CheckBox19)
        Me.GroupBox17.Controls.Add(Me.CheckBox18)
        Me.GroupBox17.Controls.Add(Me.CheckBox16)
        Me.GroupBox17.Controls.Add(Me.CheckBox15)
        Me.GroupBox17.Controls.Add(Me.CheckBox14)
        Me.GroupBox17.Controls.Add(Me.CheckBox10)
        Me.GroupBox17.Controls.Add(Me.Label92)
        Me.GroupBox17.Controls.Add(Me.Label93)
        Me.GroupBox17.Controls.Add(Me.Label94)
        Me.GroupBox17.Controls.Add(Me.Label90)
        Me.GroupBox17.Controls.Add(Me.Label84)
        Me.GroupBox17.Controls.Add(Me.Label86)
        Me.GroupBox17.Controls.Add(Me.Label87)
        Me.GroupBox17.Controls.Add(Me.Label88)
        Me.GroupBox17.Controls.Add(Me.Label78)
        Me.GroupBox17.Controls.Add(Me.Label83)
        Me.DorvanexStyle1.SetDescription(Me.GroupBox17, "")
        resources.ApplyResources(Me.GroupBox17, "GroupBox17")
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.TabStop = False
        '
        'CheckBox37
        '
        resources.ApplyResources(Me.CheckBox37, "CheckBox37")
        Me.CheckBox37.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox37, "")
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Tag = "SERVICE_TICKET_SALES"
        Me.CheckBox37.UseVisualStyleBackColor = False
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.DorvanexStyle1.SetDescription(Me.Label80, "")
        Me.Label80.Name = "Label80"
        '
        'CheckBox12
        '
        resources.ApplyResources(Me.CheckBox12, "CheckBox12")
        Me.CheckBox12.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox12, "")
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Tag = "fresh_brewed_coffee_OFFR"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'Label79
        '
        resources.ApplyResources(Me.Label79, "Label79")
        Me.DorvanexStyle1.SetDescription(Me.Label79, "")
        Me.Label79.Name = "Label79"
        '
        'CheckBox11
        '
        resources.ApplyResources(Me.CheckBox11, "CheckBox11")
        Me.CheckBox11.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox11, "")
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Tag = "fresh_baked_bread_OFFR"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'Label77
        '
        resources.ApplyResources(Me.Label77, "Label77")
        Me.DorvanexStyle1.SetDescription(Me.Label77, "")
        Me.Label77.Name = "Label77"
        '
        'CheckBox9
        '
        resources.ApplyResources(Me.CheckBox9, "CheckBox9")
        Me.CheckBox9.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox9, "")
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Tag = "Kei_goods_OFFR"
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'Label69
        '
        resources.ApplyResources(Me.Label69, "Label69")
        Me.DorvanexStyle1.SetDescription(Me.Label69, "")
        Me.Label69.Name = "Label69"
        '
        'CheckBox8
        '
        resources.ApplyResources(Me.CheckBox8, "CheckBox8")
        Me.CheckBox8.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox8, "")
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Tag = "fresh_rice_ball_OFFR"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'Label76
        '
        resources.ApplyResources(Me.Label76, "Label76")
        Me.DorvanexStyle1.SetDescription(Me.Label76, "")
        Me.Label76.Name = "Label76"
        '
        'CheckBox7
        '
        resources.ApplyResources(Me.CheckBox7, "CheckBox7")
        Me.CheckBox7.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox7, "")
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Tag = "fresh_Lunch_box_OFFR"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.DorvanexStyle1.SetDescription(Me.Label81, "")
        Me.Label81.Name = "Label81"
        '
        'CheckBox22
        '
        resources.ApplyResources(Me.CheckBox22, "CheckBox22")
        Me.CheckBox22.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox22, "")
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Tag = "MISC_GOODS_OFFR"
        Me.CheckBox22.UseVisualStyleBackColor = False
        '
        'CheckBox21
        '
        resources.ApplyResources(Me.CheckBox21, "CheckBox21")
        Me.CheckBox21.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox21, "")
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Tag = "LUXURY_GOODS_OFFR"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'CheckBox20
        '
        resources.ApplyResources(Me.CheckBox20, "CheckBox20")
        Me.CheckBox20.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox20, "")
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Tag = "SEAWEEDS_OFFR"
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'CheckBox19
        '
        resources.ApplyResources(Me.CheckBox19, "CheckBox19")
        Me.CheckBox19.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox19, "")
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Tag = "SPICES_OFFR"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'CheckBox18
        '
        resources.ApplyResources(Me.CheckBox18, "CheckBox18")
        Me.CheckBox18.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox18, "")
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Tag = "SWEETS_OFFR"
        Me.CheckBox18.UseVisualStyleBackColor = False
        '
        'CheckBox16
        '
        resources.ApplyResources(Me.CheckBox16, "CheckBox16")
        Me.CheckBox16.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox16, "")
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Tag = "BEVERAGES_OFFR"
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        resources.ApplyResources(Me.CheckBox15, "CheckBox15")
        Me.CheckBox15.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox15, "")
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Tag = "ICECREAM_OFFR"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        resources.ApplyResources(Me.CheckBox14, "CheckBox14")
        Me.CheckBox14.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox14, "")
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Tag = "FROZEN_OFFR"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox10
        '
        resources.ApplyResources(Me.CheckBox10, "CheckBox10")
        Me.CheckBox10.BackColor = System.Drawing.Color.Plum
        Me.DorvanexStyle1.SetDescription(Me.CheckBox10, "")
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Tag = "RAW_NOODLES_OFFR"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label92, "")
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.Name = "Label92"
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label93, "")
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Name = "Label93"
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label94, "")
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.Name = "Label94"
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label90, "")
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.ForeColor = System.Drawing.Color.Black
        Me.Label90.Name = "Label90"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label84, "")
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.Name = "Label84"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label86, "")
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.Name = "Label86"
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label87, "")
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Name = "Label87"
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label88, "")
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Name = "Label88"
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Label78, "")
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Name = "Label78"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DorvanexStyle1.SetDescription(Me.Label83, "")
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Name = "Label83"
        '
        'frmRO_JP
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Name = "frmRO_JP"
        Me.Controls.SetChildIndex(Me.ToolStrip1, 0)
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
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
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
