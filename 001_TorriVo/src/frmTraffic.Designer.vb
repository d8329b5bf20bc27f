<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTraffic
    Inherits TorriVo.frmParent

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DorvanexStyle1 = New TorriVo.DORVANEXStyle(Me.components)
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GNVOld = New System.Windows.Forms.TextBox()
        Me.DSLOLD = New System.Windows.Forms.TextBox()
        Me.gasOld = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTerritorio = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtOrder = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtStreet = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.butsave = New System.Windows.Forms.Button()
        Me.txtGNV = New System.Windows.Forms.TextBox()
        Me.txtDSL = New System.Windows.Forms.TextBox()
        Me.txtGas = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboPrimSec3 = New System.Windows.Forms.ComboBox()
        Me.cboPrimSec2 = New System.Windows.Forms.ComboBox()
        Me.cboPrimSec1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboSite1 = New TorriVo.ComboIcon()
        Me.cboSite2 = New TorriVo.ComboIcon()
        Me.cboSite3 = New TorriVo.ComboIcon()
        Me.ComboDORVANEX1 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'DorvanexStyle1
        '
        Me.DorvanexStyle1.SetDescription(Me.DorvanexStyle1, "")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Label12, "")
        Me.Label12.Location = New System.Drawing.Point(50, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 105
        Me.Label12.Text = "Type"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Label11, "")
        Me.Label11.Location = New System.Drawing.Point(224, 166)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 13)
        Me.Label11.TabIndex = 104
        Me.Label11.Text = "Old"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Label10, "")
        Me.Label10.Location = New System.Drawing.Point(110, 166)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 103
        Me.Label10.Text = "Current"
        '
        'GNVOld
        '
        Me.DorvanexStyle1.SetDescription(Me.GNVOld, "")
        Me.GNVOld.Location = New System.Drawing.Point(194, 207)
        Me.GNVOld.Name = "GNVOld"
        Me.GNVOld.Size = New System.Drawing.Size(80, 20)
        Me.GNVOld.TabIndex = 101
        '
        'DSLOLD
        '
        Me.DorvanexStyle1.SetDescription(Me.DSLOLD, "")
        Me.DSLOLD.Location = New System.Drawing.Point(193, 235)
        Me.DSLOLD.Name = "DSLOLD"
        Me.DSLOLD.Size = New System.Drawing.Size(80, 20)
        Me.DSLOLD.TabIndex = 102
        '
        'gasOld
        '
        Me.DorvanexStyle1.SetDescription(Me.gasOld, "")
        Me.gasOld.Location = New System.Drawing.Point(194, 180)
        Me.gasOld.Name = "gasOld"
        Me.gasOld.Size = New System.Drawing.Size(80, 20)
        Me.gasOld.TabIndex = 100
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Label9, "")
        Me.Label9.Location = New System.Drawing.Point(38, 324)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 99
        Me.Label9.Text = "Territory"
        '
        'txtTerritorio
        '
        Me.DorvanexStyle1.SetDescription(Me.txtTerritorio, "")
        Me.txtTerritorio.Location = New System.Drawing.Point(86, 321)
        Me.txtTerritorio.Name = "txtTerritorio"
        Me.txtTerritorio.Size = New System.Drawing.Size(80, 20)
        Me.txtTerritorio.TabIndex = 98
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Label8, "")
        Me.Label8.Location = New System.Drawing.Point(51, 351)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 97
        Me.Label8.Text = "Order"
        '
        'txtOrder
        '
        Me.DorvanexStyle1.SetDescription(Me.txtOrder, "")
        Me.txtOrder.Location = New System.Drawing.Point(87, 348)
        Me.txtOrder.Name = "txtOrder"
        Me.txtOrder.Size = New System.Drawing.Size(80, 20)
        Me.txtOrder.TabIndex = 96
        '
        'Button2
        '
        Me.DorvanexStyle1.SetDescription(Me.Button2, "")
        Me.Button2.Location = New System.Drawing.Point(250, 348)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 95
        Me.Button2.Text = "Delete"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'txtStreet
        '
        Me.DorvanexStyle1.SetDescription(Me.txtStreet, "")
        Me.txtStreet.Location = New System.Drawing.Point(88, 133)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(281, 20)
        Me.txtStreet.TabIndex = 83
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Label7, "")
        Me.Label7.Location = New System.Drawing.Point(49, 137)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 94
        Me.Label7.Text = "Street"
        '
        'Button1
        '
        Me.DorvanexStyle1.SetDescription(Me.Button1, "")
        Me.Button1.Location = New System.Drawing.Point(172, 393)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 90
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'butsave
        '
        Me.DorvanexStyle1.SetDescription(Me.butsave, "")
        Me.butsave.Location = New System.Drawing.Point(331, 348)
        Me.butsave.Name = "butsave"
        Me.butsave.Size = New System.Drawing.Size(75, 23)
        Me.butsave.TabIndex = 89
        Me.butsave.Text = "Save"
        Me.butsave.UseVisualStyleBackColor = True
        Me.butsave.Visible = False
        '
        'txtGNV
        '
        Me.DorvanexStyle1.SetDescription(Me.txtGNV, "")
        Me.txtGNV.Location = New System.Drawing.Point(88, 207)
        Me.txtGNV.Name = "txtGNV"
        Me.txtGNV.Size = New System.Drawing.Size(80, 20)
        Me.txtGNV.TabIndex = 85
        '
        'txtDSL
        '
        Me.DorvanexStyle1.SetDescription(Me.txtDSL, "")
        Me.txtDSL.Location = New System.Drawing.Point(87, 235)
        Me.txtDSL.Name = "txtDSL"
        Me.txtDSL.Size = New System.Drawing.Size(80, 20)
        Me.txtDSL.TabIndex = 86
        '
        'txtGas
        '
        Me.DorvanexStyle1.SetDescription(Me.txtGas, "")
        Me.txtGas.Location = New System.Drawing.Point(88, 180)
        Me.txtGas.Name = "txtGas"
        Me.txtGas.Size = New System.Drawing.Size(80, 20)
        Me.txtGas.TabIndex = 84
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Label6, "")
        Me.Label6.Location = New System.Drawing.Point(54, 213)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 93
        Me.Label6.Text = "GNV"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Label5, "")
        Me.Label5.Location = New System.Drawing.Point(54, 238)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 92
        Me.Label5.Text = "DSL"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Label4, "")
        Me.Label4.Location = New System.Drawing.Point(55, 185)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 91
        Me.Label4.Text = "GAS"
        '
        'cboPrimSec3
        '
        Me.DorvanexStyle1.SetDescription(Me.cboPrimSec3, "")
        Me.cboPrimSec3.FormattingEnabled = True
        Me.cboPrimSec3.Items.AddRange(New Object() {"Prim.", "Sec."})
        Me.cboPrimSec3.Location = New System.Drawing.Point(298, 299)
        Me.cboPrimSec3.Name = "cboPrimSec3"
        Me.cboPrimSec3.Size = New System.Drawing.Size(71, 21)
        Me.cboPrimSec3.TabIndex = 88
        '
        'cboPrimSec2
        '
        Me.DorvanexStyle1.SetDescription(Me.cboPrimSec2, "")
        Me.cboPrimSec2.FormattingEnabled = True
        Me.cboPrimSec2.Items.AddRange(New Object() {"Prim.", "Sec."})
        Me.cboPrimSec2.Location = New System.Drawing.Point(298, 263)
        Me.cboPrimSec2.Name = "cboPrimSec2"
        Me.cboPrimSec2.Size = New System.Drawing.Size(71, 21)
        Me.cboPrimSec2.TabIndex = 87
        '
        'cboPrimSec1
        '
        Me.DorvanexStyle1.SetDescription(Me.cboPrimSec1, "")
        Me.cboPrimSec1.FormattingEnabled = True
        Me.cboPrimSec1.Items.AddRange(New Object() {"Prim.", "Sec."})
        Me.cboPrimSec1.Location = New System.Drawing.Point(298, 102)
        Me.cboPrimSec1.Name = "cboPrimSec1"
        Me.cboPrimSec1.Size = New System.Drawing.Size(71, 21)
        Me.cboPrimSec1.TabIndex = 81
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Label3, "")
        Me.Label3.Location = New System.Drawing.Point(50, 302)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Site 3"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Label2, "")
        Me.Label2.Location = New System.Drawing.Point(50, 271)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Site 2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.Label1, "")
        Me.Label1.Location = New System.Drawing.Point(50, 106)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "Site 1"
        '
        'cboSite1
        '
        Me.DorvanexStyle1.SetDescription(Me.cboSite1, "")
        Me.cboSite1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSite1.FormattingEnabled = True
        Me.cboSite1.Location = New System.Drawing.Point(87, 102)
        Me.cboSite1.Name = "cboSite1"
        Me.cboSite1.Size = New System.Drawing.Size(205, 21)
        Me.cboSite1.TabIndex = 107
        '
        'cboSite2
        '
        Me.DorvanexStyle1.SetDescription(Me.cboSite2, "")
        Me.cboSite2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSite2.FormattingEnabled = True
        Me.cboSite2.Location = New System.Drawing.Point(87, 265)
        Me.cboSite2.Name = "cboSite2"
        Me.cboSite2.Size = New System.Drawing.Size(205, 21)
        Me.cboSite2.TabIndex = 108
        '
        'cboSite3
        '
        Me.DorvanexStyle1.SetDescription(Me.cboSite3, "")
        Me.cboSite3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSite3.FormattingEnabled = True
        Me.cboSite3.Location = New System.Drawing.Point(88, 297)
        Me.cboSite3.Name = "cboSite3"
        Me.cboSite3.Size = New System.Drawing.Size(205, 21)
        Me.cboSite3.TabIndex = 109
        '
        'ComboDORVANEX1
        '
        Me.DorvanexStyle1.SetDescription(Me.ComboDORVANEX1, "")
        Me.ComboDORVANEX1.FormattingEnabled = True
        Me.ComboDORVANEX1.Items.AddRange(New Object() {"Prim.", "Sec."})
        Me.ComboDORVANEX1.Location = New System.Drawing.Point(86, 76)
        Me.ComboDORVANEX1.Name = "ComboDORVANEX1"
        Me.ComboDORVANEX1.Size = New System.Drawing.Size(283, 21)
        Me.ComboDORVANEX1.TabIndex = 110
        '
        'frmTraffic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 442)
        Me.Controls.Add(Me.ComboDORVANEX1)
        Me.Controls.Add(Me.cboSite3)
        Me.Controls.Add(Me.cboSite2)
        Me.Controls.Add(Me.cboSite1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.GNVOld)
        Me.Controls.Add(Me.DSLOLD)
        Me.Controls.Add(Me.gasOld)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTerritorio)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtOrder)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txtStreet)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.butsave)
        Me.Controls.Add(Me.txtGNV)
        Me.Controls.Add(Me.txtDSL)
        Me.Controls.Add(Me.txtGas)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboPrimSec3)
        Me.Controls.Add(Me.cboPrimSec2)
        Me.Controls.Add(Me.cboPrimSec1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmTraffic"
        Me.Tag = "sizable"
        Me.Text = "Entor_Gen1"
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.cboPrimSec1, 0)
        Me.Controls.SetChildIndex(Me.cboPrimSec2, 0)
        Me.Controls.SetChildIndex(Me.cboPrimSec3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.txtGas, 0)
        Me.Controls.SetChildIndex(Me.txtDSL, 0)
        Me.Controls.SetChildIndex(Me.txtGNV, 0)
        Me.Controls.SetChildIndex(Me.butsave, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.txtStreet, 0)
        Me.Controls.SetChildIndex(Me.Button2, 0)
        Me.Controls.SetChildIndex(Me.txtOrder, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.Controls.SetChildIndex(Me.txtTerritorio, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.gasOld, 0)
        Me.Controls.SetChildIndex(Me.DSLOLD, 0)
        Me.Controls.SetChildIndex(Me.GNVOld, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.Label11, 0)
        Me.Controls.SetChildIndex(Me.Label12, 0)
        Me.Controls.SetChildIndex(Me.cboSite1, 0)
        Me.Controls.SetChildIndex(Me.cboSite2, 0)
        Me.Controls.SetChildIndex(Me.cboSite3, 0)
        Me.Controls.SetChildIndex(Me.ComboDORVANEX1, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DorvanexStyle1 As TorriVo.DORVANEXStyle
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GNVOld As System.Windows.Forms.TextBox
    Friend WithEvents DSLOLD As System.Windows.Forms.TextBox
    Friend WithEvents gasOld As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTerritorio As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOrder As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents butsave As System.Windows.Forms.Button
    Friend WithEvents txtGNV As System.Windows.Forms.TextBox
    Friend WithEvents txtDSL As System.Windows.Forms.TextBox
    Friend WithEvents txtGas As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboPrimSec3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPrimSec2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPrimSec1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSite1 As ComboIcon
    Friend WithEvents cboSite2 As ComboIcon
    Friend WithEvents cboSite3 As ComboIcon
    Friend WithEvents ComboDORVANEX1 As System.Windows.Forms.ComboBox
End Class
