<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuadAllBrands
    Inherits TorriVo.frmParent

    'Form1 overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.cboProducts = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.chbInVersion = New System.Windows.Forms.CheckBox()
        Me.chbPracticaComercial = New System.Windows.Forms.CheckBox()
        Me.chbGerenciamiento = New System.Windows.Forms.CheckBox()
        Me.chbPrecio = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BcgStyle1 = New TorriVo.BCGStyle(Me.components)
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.Unselect = New System.Windows.Forms.Button()
        Me.Select_All = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboProducts
        '
        Me.cboProducts.BackColor = System.Drawing.Color.White
        Me.BcgStyle1.SetDescription(Me.cboProducts, "CombotBoxType1")
        Me.cboProducts.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboProducts.FormattingEnabled = True
        Me.cboProducts.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cboProducts.Location = New System.Drawing.Point(114, 41)
        Me.cboProducts.Name = "cboProducts"
        Me.cboProducts.Size = New System.Drawing.Size(121, 24)
        Me.cboProducts.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.BcgStyle1.SetDescription(Me.Label1, "")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(76, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(265, 18)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Low Potencial / High Performance"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.BcgStyle1.SetDescription(Me.Label2, "")
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(557, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(268, 18)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "High Potencial / High Performance"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.BcgStyle1.SetDescription(Me.Label3, "")
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(78, 430)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(262, 18)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Low Potencial / Low Performance"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.BcgStyle1.SetDescription(Me.Label4, "")
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(555, 432)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(265, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "High Potencial / Low Performance"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.BcgStyle1.SetDescription(Me.Label5, "LabelType1")
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(59, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Products"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BcgStyle1.SetDescription(Me.DataGridView1, "DataGridViewType1")
        Me.DataGridView1.Location = New System.Drawing.Point(30, 120)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(443, 292)
        Me.DataGridView1.TabIndex = 10
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView2.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BcgStyle1.SetDescription(Me.DataGridView2, "DataGridViewType1")
        Me.DataGridView2.Location = New System.Drawing.Point(500, 121)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.Size = New System.Drawing.Size(443, 292)
        Me.DataGridView2.TabIndex = 11
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView3.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridView3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BcgStyle1.SetDescription(Me.DataGridView3, "DataGridViewType1")
        Me.DataGridView3.Location = New System.Drawing.Point(26, 458)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.Size = New System.Drawing.Size(443, 292)
        Me.DataGridView3.TabIndex = 12
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView4.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridView4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BcgStyle1.SetDescription(Me.DataGridView4, "DataGridViewType1")
        Me.DataGridView4.Location = New System.Drawing.Point(499, 459)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.RowHeadersVisible = False
        Me.DataGridView4.Size = New System.Drawing.Size(443, 292)
        Me.DataGridView4.TabIndex = 13
        '
        'chbInVersion
        '
        Me.chbInVersion.AutoSize = True
        Me.chbInVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.BcgStyle1.SetDescription(Me.chbInVersion, "CheckBoxType1")
        Me.chbInVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbInVersion.ForeColor = System.Drawing.Color.Black
        Me.chbInVersion.Location = New System.Drawing.Point(528, 69)
        Me.chbInVersion.Name = "chbInVersion"
        Me.chbInVersion.Size = New System.Drawing.Size(44, 17)
        Me.chbInVersion.TabIndex = 14
        Me.chbInVersion.Text = "Fac"
        Me.chbInVersion.UseVisualStyleBackColor = False
        '
        'chbPracticaComercial
        '
        Me.chbPracticaComercial.AutoSize = True
        Me.chbPracticaComercial.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.BcgStyle1.SetDescription(Me.chbPracticaComercial, "CheckBoxType1")
        Me.chbPracticaComercial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbPracticaComercial.ForeColor = System.Drawing.Color.Black
        Me.chbPracticaComercial.Location = New System.Drawing.Point(579, 69)
        Me.chbPracticaComercial.Name = "chbPracticaComercial"
        Me.chbPracticaComercial.Size = New System.Drawing.Size(56, 17)
        Me.chbPracticaComercial.TabIndex = 15
        Me.chbPracticaComercial.Text = "Merch"
        Me.chbPracticaComercial.UseVisualStyleBackColor = False
        '
        'chbGerenciamiento
        '
        Me.chbGerenciamiento.AutoSize = True
        Me.chbGerenciamiento.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.BcgStyle1.SetDescription(Me.chbGerenciamiento, "CheckBoxType1")
        Me.chbGerenciamiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbGerenciamiento.ForeColor = System.Drawing.Color.Black
        Me.chbGerenciamiento.Location = New System.Drawing.Point(641, 69)
        Me.chbGerenciamiento.Name = "chbGerenciamiento"
        Me.chbGerenciamiento.Size = New System.Drawing.Size(45, 17)
        Me.chbGerenciamiento.TabIndex = 16
        Me.chbGerenciamiento.Text = "Ops"
        Me.chbGerenciamiento.UseVisualStyleBackColor = False
        '
        'chbPrecio
        '
        Me.chbPrecio.AutoSize = True
        Me.chbPrecio.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.BcgStyle1.SetDescription(Me.chbPrecio, "CheckBoxType1")
        Me.chbPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbPrecio.ForeColor = System.Drawing.Color.Black
        Me.chbPrecio.Location = New System.Drawing.Point(692, 69)
        Me.chbPrecio.Name = "chbPrecio"
        Me.chbPrecio.Size = New System.Drawing.Size(50, 17)
        Me.chbPrecio.TabIndex = 17
        Me.chbPrecio.Text = "Price"
        Me.chbPrecio.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.BcgStyle1.SetDescription(Me.TextBox1, "")
        Me.TextBox1.Location = New System.Drawing.Point(891, 415)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(84, 20)
        Me.TextBox1.TabIndex = 18
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.BcgStyle1.SetDescription(Me.Label6, "")
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(900, 438)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "AVG Loc Vol"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.BcgStyle1.SetDescription(Me.Label7, "")
        Me.Label7.Location = New System.Drawing.Point(446, 107)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "AVG Act Vol"
        '
        'TextBox2
        '
        Me.BcgStyle1.SetDescription(Me.TextBox2, "")
        Me.TextBox2.Location = New System.Drawing.Point(432, 85)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(89, 20)
        Me.TextBox2.TabIndex = 20
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.BcgStyle1.SetDescription(Me.Label8, "LabelType1")
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(267, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Brands"
        '
        'Button1
        '
        Me.BcgStyle1.SetDescription(Me.Button1, "ButtonType1")
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(38, 93)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(34, 24)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.BcgStyle1.SetDescription(Me.Button2, "ButtonType1")
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(520, 92)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(34, 24)
        Me.Button2.TabIndex = 26
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.BcgStyle1.SetDescription(Me.Button3, "ButtonType1")
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(38, 428)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(34, 24)
        Me.Button3.TabIndex = 27
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.BcgStyle1.SetDescription(Me.Button4, "ButtonType1")
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(514, 429)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(34, 24)
        Me.Button4.TabIndex = 28
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.BcgStyle1.SetDescription(Me.Label9, "LabelType1")
        Me.Label9.Location = New System.Drawing.Point(479, 125)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(9, 624)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "|"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.BcgStyle1.SetDescription(Me.Label10, "LabelType1")
        Me.Label10.Location = New System.Drawing.Point(25, 414)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(877, 13)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "_ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ " & _
            "_ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ " & _
            "_ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _"
        '
        'BcgStyle1
        '
        Me.BcgStyle1.SetDescription(Me.BcgStyle1, "")
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.BcgStyle1.SetDescription(Me.RadioButton1, "")
        Me.RadioButton1.Location = New System.Drawing.Point(317, 48)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton1.TabIndex = 77
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'CheckedListBox1
        '
        Me.BcgStyle1.SetDescription(Me.CheckedListBox1, "")
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(349, 41)
        Me.CheckedListBox1.MultiColumn = True
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(172, 199)
        Me.CheckedListBox1.TabIndex = 76
        Me.CheckedListBox1.Visible = False
        '
        'Unselect
        '
        Me.BcgStyle1.SetDescription(Me.Unselect, "ButtonType1")
        Me.Unselect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Unselect.ForeColor = System.Drawing.Color.Black
        Me.Unselect.Location = New System.Drawing.Point(528, 41)
        Me.Unselect.Name = "Unselect"
        Me.Unselect.Size = New System.Drawing.Size(64, 22)
        Me.Unselect.TabIndex = 80
        Me.Unselect.Text = "Unselect All"
        Me.Unselect.UseVisualStyleBackColor = True
        Me.Unselect.Visible = False
        '
        'Select_All
        '
        Me.BcgStyle1.SetDescription(Me.Select_All, "ButtonType1")
        Me.Select_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Select_All.ForeColor = System.Drawing.Color.Black
        Me.Select_All.Location = New System.Drawing.Point(595, 41)
        Me.Select_All.Name = "Select_All"
        Me.Select_All.Size = New System.Drawing.Size(64, 22)
        Me.Select_All.TabIndex = 79
        Me.Select_All.Text = "Select All"
        Me.Select_All.UseVisualStyleBackColor = True
        Me.Select_All.Visible = False
        '
        'Button5
        '
        Me.BcgStyle1.SetDescription(Me.Button5, "ButtonType1")
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(664, 41)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(59, 22)
        Me.Button5.TabIndex = 78
        Me.Button5.Text = "Refresh"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'frmQuadAllBrands
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(987, 763)
        Me.Controls.Add(Me.Unselect)
        Me.Controls.Add(Me.Select_All)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.chbPrecio)
        Me.Controls.Add(Me.chbGerenciamiento)
        Me.Controls.Add(Me.chbPracticaComercial)
        Me.Controls.Add(Me.chbInVersion)
        Me.Controls.Add(Me.DataGridView4)
        Me.Controls.Add(Me.DataGridView3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboProducts)
        Me.Controls.Add(Me.Label10)
        Me.BcgStyle1.SetDescription(Me, "")
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmQuadAllBrands"
        Me.Tag = ""
        Me.Text = "frmQuadAllBrands"
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.cboProducts, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.DataGridView3, 0)
        Me.Controls.SetChildIndex(Me.DataGridView4, 0)
        Me.Controls.SetChildIndex(Me.chbInVersion, 0)
        Me.Controls.SetChildIndex(Me.chbPracticaComercial, 0)
        Me.Controls.SetChildIndex(Me.chbGerenciamiento, 0)
        Me.Controls.SetChildIndex(Me.chbPrecio, 0)
        Me.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.TextBox2, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.Button2, 0)
        Me.Controls.SetChildIndex(Me.Button3, 0)
        Me.Controls.SetChildIndex(Me.Button4, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.DataGridView2, 0)
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        Me.Controls.SetChildIndex(Me.CheckedListBox1, 0)
        Me.Controls.SetChildIndex(Me.RadioButton1, 0)
        Me.Controls.SetChildIndex(Me.Button5, 0)
        Me.Controls.SetChildIndex(Me.Select_All, 0)
        Me.Controls.SetChildIndex(Me.Unselect, 0)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboProducts As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents chbInVersion As System.Windows.Forms.CheckBox
    Friend WithEvents chbPracticaComercial As System.Windows.Forms.CheckBox
    Friend WithEvents chbGerenciamiento As System.Windows.Forms.CheckBox
    Friend WithEvents chbPrecio As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BcgStyle1 As BCGStyle
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Unselect As System.Windows.Forms.Button
    Friend WithEvents Select_All As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button

End Class
