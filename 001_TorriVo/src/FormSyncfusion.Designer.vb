<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSyncfusion
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim chartSeries1 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries
        Dim chartSeries2 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries
        Me.cboBrand = New System.Windows.Forms.ComboBox
        Me.ChartControl1 = New Syncfusion.Windows.Forms.Chart.ChartControl
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.cboAction = New System.Windows.Forms.ComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CboVariable = New System.Windows.Forms.ComboBox
        Me.cboLabels = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.cboProducts = New TorriVo.ComboDORVANEX
        Me.SuspendLayout()
        '
        'cboBrand
        '
        Me.cboBrand.FormattingEnabled = True
        Me.cboBrand.Location = New System.Drawing.Point(12, 3)
        Me.cboBrand.Name = "cboBrand"
        Me.cboBrand.Size = New System.Drawing.Size(130, 21)
        Me.cboBrand.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cboBrand, "Brands")
        '
        'ChartControl1
        '
        Me.ChartControl1.AllowGradientPalette = True
        Me.ChartControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChartControl1.AutoHighlight = True
        Me.ChartControl1.BackInterior = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer)))
        Me.ChartControl1.BorderAppearance.BaseColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChartControl1.BorderAppearance.Interior.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ChartControl1.ChartArea.BackInterior = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.Transparent)
        Me.ChartControl1.ChartArea.CursorLocation = New System.Drawing.Point(0, 0)
        Me.ChartControl1.ChartArea.CursorReDraw = False
        Me.ChartControl1.ChartAreaShadow = True
        Me.ChartControl1.ChartInterior = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, System.Drawing.Color.LightBlue, System.Drawing.Color.LightBlue)
        Me.ChartControl1.CustomPalette = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(113, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(54, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(54, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(166, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(88, Byte), Integer))}
        Me.ChartControl1.EnableXZooming = True
        Me.ChartControl1.EnableYZooming = True
        Me.ChartControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartControl1.ForeColor = System.Drawing.Color.Black
        Me.ChartControl1.IsWindowLess = False
        Me.ChartControl1.KeyZoom = True
        Me.ChartControl1.Legend.Location = New System.Drawing.Point(882, 100)
        Me.ChartControl1.Localize = Nothing
        Me.ChartControl1.Location = New System.Drawing.Point(1, 30)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.Palette = Syncfusion.Windows.Forms.Chart.ChartColorPalette.Custom
        Me.ChartControl1.PrimaryXAxis.Crossing = System.Double.NaN
        Me.ChartControl1.PrimaryXAxis.GridLineType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartControl1.PrimaryXAxis.LineType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartControl1.PrimaryXAxis.Margin = True
        Me.ChartControl1.PrimaryXAxis.TickColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartControl1.PrimaryXAxis.TitleColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.ChartControl1.PrimaryYAxis.Crossing = System.Double.NaN
        Me.ChartControl1.PrimaryYAxis.GridLineType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartControl1.PrimaryYAxis.LineType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartControl1.PrimaryYAxis.Margin = True
        Me.ChartControl1.PrimaryYAxis.TickColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartControl1.PrimaryYAxis.TitleColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(132, Byte), Integer))
        chartSeries1.Name = "Default0"
        chartSeries1.Points.Add(1, 55)
        chartSeries1.Points.Add(2, 70)
        chartSeries1.Points.Add(3, 80)
        chartSeries1.Points.Add(4, 65)
        chartSeries1.Points.Add(5, 75)
        chartSeries1.Resolution = 0
        chartSeries1.StackingGroup = "Default Group"
        chartSeries1.Style.Font.Facename = "Microsoft Sans Serif"
        chartSeries1.Text = "Default0"
        chartSeries1.Type = Syncfusion.Windows.Forms.Chart.ChartSeriesType.Column
        chartSeries2.Name = "Default1"
        chartSeries2.Points.Add(1, 70)
        chartSeries2.Points.Add(2, 35)
        chartSeries2.Points.Add(3, 65)
        chartSeries2.Points.Add(4, 25)
        chartSeries2.Points.Add(5, 50)
        chartSeries2.Resolution = 0
        chartSeries2.StackingGroup = "Default Group"
        chartSeries2.Style.Font.Facename = "Microsoft Sans Serif"
        chartSeries2.Text = "Default1"
        chartSeries2.Type = Syncfusion.Windows.Forms.Chart.ChartSeriesType.Column
        Me.ChartControl1.Series.Add(chartSeries1)
        Me.ChartControl1.Series.Add(chartSeries2)
        Me.ChartControl1.Series3D = True
        Me.ChartControl1.Size = New System.Drawing.Size(1018, 466)
        Me.ChartControl1.Skins = Syncfusion.Windows.Forms.Chart.Skins.Skin3D
        Me.ChartControl1.Style3D = True
        Me.ChartControl1.TabIndex = 3
        Me.ChartControl1.Text = "ChartControl1"
        Me.ChartControl1.Title.Name = "Default"
        Me.ChartControl1.Titles.Add(Me.ChartControl1.Title)
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(260, 5)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "ToolBar"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'cboAction
        '
        Me.cboAction.FormattingEnabled = True
        Me.cboAction.Items.AddRange(New Object() {"None", "Data", "Picture"})
        Me.cboAction.Location = New System.Drawing.Point(376, 5)
        Me.cboAction.Name = "cboAction"
        Me.cboAction.Size = New System.Drawing.Size(111, 21)
        Me.cboAction.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cboAction, "Labels")
        '
        'CboVariable
        '
        Me.CboVariable.FormattingEnabled = True
        Me.CboVariable.Location = New System.Drawing.Point(523, 3)
        Me.CboVariable.Name = "CboVariable"
        Me.CboVariable.Size = New System.Drawing.Size(111, 21)
        Me.CboVariable.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.CboVariable, "Bubble Variable")
        '
        'cboLabels
        '
        Me.cboLabels.FormattingEnabled = True
        Me.cboLabels.Items.AddRange(New Object() {"None", "ID", "ID & Name", "Name"})
        Me.cboLabels.Location = New System.Drawing.Point(658, 3)
        Me.cboLabels.Name = "cboLabels"
        Me.cboLabels.Size = New System.Drawing.Size(149, 21)
        Me.cboLabels.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cboLabels, "Labels")
        '
        'Button1
        '
        Me.Button1.Image = Global.TorriVo.My.Resources.Resources.DORVANEX_transp1
        Me.Button1.Location = New System.Drawing.Point(846, -2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 32)
        Me.Button1.TabIndex = 7
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cboProducts
        '
        Me.cboProducts.FormattingEnabled = True
        Me.cboProducts.Location = New System.Drawing.Point(151, 3)
        Me.cboProducts.LookUp = ""
        Me.cboProducts.Name = "cboProducts"
        Me.cboProducts.Size = New System.Drawing.Size(88, 21)
        Me.cboProducts.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboProducts, "Product")
        '
        'FormSyncfusion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 496)
        Me.Controls.Add(Me.cboLabels)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CboVariable)
        Me.Controls.Add(Me.cboAction)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ChartControl1)
        Me.Controls.Add(Me.cboBrand)
        Me.Controls.Add(Me.cboProducts)
        Me.Name = "FormSyncfusion"
        Me.Text = "Form1DataVisualization"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboProducts As TorriVo.ComboDORVANEX
    Friend WithEvents cboBrand As System.Windows.Forms.ComboBox
    Friend WithEvents ChartControl1 As Syncfusion.Windows.Forms.Chart.ChartControl
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAction As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CboVariable As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cboLabels As System.Windows.Forms.ComboBox
End Class
