Partial Class DORVANEXBrowser
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DORVANEXBrowser))
        Me.MapView = New System.Windows.Forms.ComboBox()
        Me.chbDistanceCalculator = New System.Windows.Forms.CheckBox()
        Me.chbPTA = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarMercadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTA = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSavePlotPoly = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SingleAreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MultipleAreasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmIsochrone = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSetPerimeter = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearTAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmThemes = New System.Windows.Forms.ToolStripMenuItem()
        Me.DemandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncomeToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HHDensityToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutletToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualVolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocVolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LAyersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrafficToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmImageLayers = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetOpacityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmQuery = New System.Windows.Forms.ToolStripMenuItem()
        Me.SQLQueryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTactic = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearTacResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompareTacticRptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Importing20TacticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopulateFitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CROverrideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemplates = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAutomaticTactic2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnlockTacticToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAnalyze = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarketReviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutletReviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadAnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadAnalysisByTMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadByBrandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmVariableDetailByBrand = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarketSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataVisualizationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BubbleChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.TranslationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoteContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangePasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZIPFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FTPUploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckPhotosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckExistingPhotosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateTypOpDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IEPatchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoutingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CRTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmWindows = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPriceZones = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_Create_PricinAreas = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDORVANEX = New System.Windows.Forms.ToolStripMenuItem()
        Me.ROToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnePagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnePagerPrint2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnePagerPrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnePagerColombiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GlobalQCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrossTableQueryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorDmdAREASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapFunctionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateKMLWithOUTLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GMKMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateExcelWithVarTrafficToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestBatchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArmarImagenDelMapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculateBAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImagenesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpezarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArmarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MKTSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.butOpen = New System.Windows.Forms.Button()
        Me.chbIsocrome = New System.Windows.Forms.CheckBox()
        Me.cbPlotPoly = New System.Windows.Forms.CheckBox()
        Me.butOpenOldXLS = New System.Windows.Forms.Button()
        Me.txtOpenOldXLSfile = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoomMas = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom21 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom20 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom19 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom18 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom17 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom16 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom15 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom14 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom13 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom12 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom11 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom10 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom9 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom8 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom7 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom6 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom5 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom4 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom3 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom2 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoom1 = New System.Windows.Forms.ToolStripButton()
        Me.tsZoomMenos = New System.Windows.Forms.ToolStripButton()
        Me.chbRunNB = New System.Windows.Forms.CheckBox()
        Me.Map_Fnt = New System.Windows.Forms.Button()
        Me.cboLabel = New System.Windows.Forms.ComboBox()
        Me.cboActions = New System.Windows.Forms.ComboBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.tslCurrenProduct = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DDLProduct = New System.Windows.Forms.ToolStripDropDownButton()
        Me.GASToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GNVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tslCurrentView = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FullMarketViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrevViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.butDistance = New System.Windows.Forms.Button()
        Me.butBoundary = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chbDragTraffic = New System.Windows.Forms.CheckBox()
        Me.BrowserContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PreviousViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.chbTraffic = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.chbNewsites = New System.Windows.Forms.CheckBox()
        Me.ListBox1 = New TorriVo.ListBoxIcon(Me.components)
        Me.ComboIconOUTL = New TorriVo.ComboIcon()
        Me.MyGroupBox1 = New TorriVo.myGroupBox(Me.components)
        Me.chbLabelsBoth = New System.Windows.Forms.CheckBox()
        Me.Labels = New System.Windows.Forms.CheckBox()
        Me.chbThematichMarker = New System.Windows.Forms.CheckBox()
        Me.OUTL = New System.Windows.Forms.CheckBox()
        Me.DorvanexStyle1 = New TorriVo.DORVANEXStyle(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.BrowserContextMenu.SuspendLayout()
        Me.MyGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MapView
        '
        Me.MapView.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.MapView, "")
        Me.MapView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MapView.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.MapView.FormattingEnabled = True
        Me.MapView.Location = New System.Drawing.Point(971, 28)
        Me.MapView.Name = "MapView"
        Me.MapView.Size = New System.Drawing.Size(88, 24)
        Me.MapView.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.MapView, "Maps")
        '
        'chbDistanceCalculator
        '
        Me.chbDistanceCalculator.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.chbDistanceCalculator, "CheckBoxType1")
        Me.chbDistanceCalculator.Location = New System.Drawing.Point(774, 6)
        Me.chbDistanceCalculator.Name = "chbDistanceCalculator"
        Me.chbDistanceCalculator.Size = New System.Drawing.Size(118, 17)
        Me.chbDistanceCalculator.TabIndex = 61
        Me.chbDistanceCalculator.Text = "Distance Calculator"
        Me.chbDistanceCalculator.UseVisualStyleBackColor = True
        Me.chbDistanceCalculator.Visible = False
        '
        'chbPTA
        '
        Me.chbPTA.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.chbPTA, "")
        Me.chbPTA.Location = New System.Drawing.Point(974, 142)
        Me.chbPTA.Name = "chbPTA"
        Me.chbPTA.Size = New System.Drawing.Size(52, 17)
        Me.chbPTA.TabIndex = 64
        Me.chbPTA.Text = "PTAs"
        Me.chbPTA.UseVisualStyleBackColor = True
        Me.chbPTA.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.MenuStrip1, "toolStripType1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.tsmTA, Me.tsmThemes, Me.tsmQuery, Me.tsmTactic, Me.tsmAnalyze, Me.tsmSupport, Me.tsmWindows, Me.tsmPriceZones, Me.tsmDORVANEX})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(1126, 26)
        Me.MenuStrip1.Stretch = False
        Me.MenuStrip1.TabIndex = 69
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.FileToolStripMenuItem, "")
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmNew, Me.tsmPrint, Me.SettingsToolStripMenuItem, Me.CambiarMercadoToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(56, 22)
        Me.FileToolStripMenuItem.Text = "Market"
        Me.FileToolStripMenuItem.ToolTipText = "File"
        '
        'tsmNew
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmNew, "")
        Me.tsmNew.Name = "tsmNew"
        Me.tsmNew.Size = New System.Drawing.Size(149, 22)
        Me.tsmNew.Text = "New Outlet"
        Me.tsmNew.Visible = False
        '
        'tsmPrint
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmPrint, "")
        Me.tsmPrint.Name = "tsmPrint"
        Me.tsmPrint.Size = New System.Drawing.Size(149, 22)
        Me.tsmPrint.Text = "Print"
        Me.tsmPrint.Visible = False
        '
        'SettingsToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.SettingsToolStripMenuItem, "")
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'CambiarMercadoToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CambiarMercadoToolStripMenuItem, "")
        Me.CambiarMercadoToolStripMenuItem.Name = "CambiarMercadoToolStripMenuItem"
        Me.CambiarMercadoToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.CambiarMercadoToolStripMenuItem.Text = "Switch Market"
        '
        'CloseToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CloseToolStripMenuItem, "")
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'tsmTA
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmTA, "")
        Me.tsmTA.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSavePlotPoly, Me.LoadToolStripMenuItem, Me.tsmIsochrone, Me.tsmSetPerimeter, Me.ClearTAToolStripMenuItem})
        Me.tsmTA.Name = "tsmTA"
        Me.tsmTA.Size = New System.Drawing.Size(33, 22)
        Me.tsmTA.Text = "TA"
        Me.tsmTA.ToolTipText = "TA"
        '
        'tsmSavePlotPoly
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmSavePlotPoly, "")
        Me.tsmSavePlotPoly.Name = "tsmSavePlotPoly"
        Me.tsmSavePlotPoly.Size = New System.Drawing.Size(126, 22)
        Me.tsmSavePlotPoly.Text = "Save"
        Me.tsmSavePlotPoly.Visible = False
        '
        'LoadToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.LoadToolStripMenuItem, "")
        Me.LoadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SingleAreaToolStripMenuItem, Me.MultipleAreasToolStripMenuItem})
        Me.LoadToolStripMenuItem.Name = "LoadToolStripMenuItem"
        Me.LoadToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.LoadToolStripMenuItem.Text = "Load"
        '
        'SingleAreaToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.SingleAreaToolStripMenuItem, "")
        Me.SingleAreaToolStripMenuItem.Name = "SingleAreaToolStripMenuItem"
        Me.SingleAreaToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.SingleAreaToolStripMenuItem.Text = "Single Area"
        '
        'MultipleAreasToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.MultipleAreasToolStripMenuItem, "")
        Me.MultipleAreasToolStripMenuItem.Name = "MultipleAreasToolStripMenuItem"
        Me.MultipleAreasToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.MultipleAreasToolStripMenuItem.Text = "Multiple Areas"
        '
        'tsmIsochrone
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmIsochrone, "")
        Me.tsmIsochrone.Name = "tsmIsochrone"
        Me.tsmIsochrone.Size = New System.Drawing.Size(126, 22)
        Me.tsmIsochrone.Text = "Isochrone"
        '
        'tsmSetPerimeter
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmSetPerimeter, "")
        Me.tsmSetPerimeter.Name = "tsmSetPerimeter"
        Me.tsmSetPerimeter.Size = New System.Drawing.Size(126, 22)
        Me.tsmSetPerimeter.Text = "Settings"
        '
        'ClearTAToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ClearTAToolStripMenuItem, "")
        Me.ClearTAToolStripMenuItem.Name = "ClearTAToolStripMenuItem"
        Me.ClearTAToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ClearTAToolStripMenuItem.Text = "Clear"
        '
        'tsmThemes
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmThemes, "")
        Me.tsmThemes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DemandToolStripMenuItem, Me.OutletToolStripMenuItem, Me.LAyersToolStripMenuItem, Me.ClearToolStripMenuItem1, Me.TrafficToolStripMenuItem, Me.tsmImageLayers, Me.SetOpacityToolStripMenuItem})
        Me.tsmThemes.Name = "tsmThemes"
        Me.tsmThemes.Size = New System.Drawing.Size(61, 22)
        Me.tsmThemes.Text = "Themes"
        Me.tsmThemes.ToolTipText = "Themes"
        '
        'DemandToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.DemandToolStripMenuItem, "")
        Me.DemandToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncomeToolStripMenuItem2, Me.HHDensityToolStripMenuItem1})
        Me.DemandToolStripMenuItem.Name = "DemandToolStripMenuItem"
        Me.DemandToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.DemandToolStripMenuItem.Text = "Demand"
        '
        'IncomeToolStripMenuItem2
        '
        Me.DorvanexStyle1.SetDescription(Me.IncomeToolStripMenuItem2, "")
        Me.IncomeToolStripMenuItem2.Name = "IncomeToolStripMenuItem2"
        Me.IncomeToolStripMenuItem2.Size = New System.Drawing.Size(182, 22)
        Me.IncomeToolStripMenuItem2.Text = "Income/ HH Density"
        '
        'HHDensityToolStripMenuItem1
        '
        Me.DorvanexStyle1.SetDescription(Me.HHDensityToolStripMenuItem1, "")
        Me.HHDensityToolStripMenuItem1.Name = "HHDensityToolStripMenuItem1"
        Me.HHDensityToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.HHDensityToolStripMenuItem1.Text = "HH Density"
        Me.HHDensityToolStripMenuItem1.Visible = False
        '
        'OutletToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.OutletToolStripMenuItem, "")
        Me.OutletToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActualVolToolStripMenuItem, Me.LocVolToolStripMenuItem})
        Me.OutletToolStripMenuItem.Name = "OutletToolStripMenuItem"
        Me.OutletToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.OutletToolStripMenuItem.Text = "Outlet"
        Me.OutletToolStripMenuItem.Visible = False
        '
        'ActualVolToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ActualVolToolStripMenuItem, "")
        Me.ActualVolToolStripMenuItem.Name = "ActualVolToolStripMenuItem"
        Me.ActualVolToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.ActualVolToolStripMenuItem.Text = "Actual Vol"
        '
        'LocVolToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.LocVolToolStripMenuItem, "")
        Me.LocVolToolStripMenuItem.Name = "LocVolToolStripMenuItem"
        Me.LocVolToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.LocVolToolStripMenuItem.Text = "Loc Vol"
        '
        'LAyersToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.LAyersToolStripMenuItem, "")
        Me.LAyersToolStripMenuItem.Name = "LAyersToolStripMenuItem"
        Me.LAyersToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.LAyersToolStripMenuItem.Text = "Layers"
        '
        'ClearToolStripMenuItem1
        '
        Me.DorvanexStyle1.SetDescription(Me.ClearToolStripMenuItem1, "")
        Me.ClearToolStripMenuItem1.Name = "ClearToolStripMenuItem1"
        Me.ClearToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.ClearToolStripMenuItem1.Text = "Clear"
        '
        'TrafficToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.TrafficToolStripMenuItem, "")
        Me.TrafficToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowToolStripMenuItem1, Me.ClearToolStripMenuItem2})
        Me.TrafficToolStripMenuItem.Name = "TrafficToolStripMenuItem"
        Me.TrafficToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.TrafficToolStripMenuItem.Text = "Traffic"
        '
        'ShowToolStripMenuItem1
        '
        Me.DorvanexStyle1.SetDescription(Me.ShowToolStripMenuItem1, "")
        Me.ShowToolStripMenuItem1.Name = "ShowToolStripMenuItem1"
        Me.ShowToolStripMenuItem1.Size = New System.Drawing.Size(103, 22)
        Me.ShowToolStripMenuItem1.Text = "Show"
        '
        'ClearToolStripMenuItem2
        '
        Me.DorvanexStyle1.SetDescription(Me.ClearToolStripMenuItem2, "")
        Me.ClearToolStripMenuItem2.Name = "ClearToolStripMenuItem2"
        Me.ClearToolStripMenuItem2.Size = New System.Drawing.Size(103, 22)
        Me.ClearToolStripMenuItem2.Text = "clear"
        '
        'tsmImageLayers
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmImageLayers, "")
        Me.tsmImageLayers.Name = "tsmImageLayers"
        Me.tsmImageLayers.Size = New System.Drawing.Size(143, 22)
        Me.tsmImageLayers.Text = "Image Layers"
        '
        'SetOpacityToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.SetOpacityToolStripMenuItem, "")
        Me.SetOpacityToolStripMenuItem.Name = "SetOpacityToolStripMenuItem"
        Me.SetOpacityToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.SetOpacityToolStripMenuItem.Text = "set Opacity"
        '
        'tsmQuery
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmQuery, "")
        Me.tsmQuery.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SQLQueryToolStripMenuItem})
        Me.tsmQuery.Name = "tsmQuery"
        Me.tsmQuery.Size = New System.Drawing.Size(51, 22)
        Me.tsmQuery.Text = "Query"
        Me.tsmQuery.ToolTipText = "Query"
        '
        'SQLQueryToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.SQLQueryToolStripMenuItem, "")
        Me.SQLQueryToolStripMenuItem.Name = "SQLQueryToolStripMenuItem"
        Me.SQLQueryToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SQLQueryToolStripMenuItem.Text = "Query Builder"
        '
        'tsmTactic
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmTactic, "")
        Me.tsmTactic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProcessToolStripMenuItem, Me.ViewResultsToolStripMenuItem, Me.ClearTacResultsToolStripMenuItem, Me.CompareTacticRptToolStripMenuItem, Me.Importing20TacticsToolStripMenuItem, Me.PopulateFitToolStripMenuItem, Me.CROverrideToolStripMenuItem, Me.tsmTemplates, Me.tsmAutomaticTactic2, Me.UnlockTacticToolStripMenuItem1})
        Me.tsmTactic.Name = "tsmTactic"
        Me.tsmTactic.Size = New System.Drawing.Size(50, 22)
        Me.tsmTactic.Text = "Tactic"
        Me.tsmTactic.ToolTipText = "Tactic"
        '
        'ProcessToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ProcessToolStripMenuItem, "")
        Me.ProcessToolStripMenuItem.Name = "ProcessToolStripMenuItem"
        Me.ProcessToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ProcessToolStripMenuItem.Text = "Process"
        '
        'ViewResultsToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ViewResultsToolStripMenuItem, "")
        Me.ViewResultsToolStripMenuItem.Name = "ViewResultsToolStripMenuItem"
        Me.ViewResultsToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ViewResultsToolStripMenuItem.Text = "View Results"
        '
        'ClearTacResultsToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ClearTacResultsToolStripMenuItem, "")
        Me.ClearTacResultsToolStripMenuItem.Name = "ClearTacResultsToolStripMenuItem"
        Me.ClearTacResultsToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ClearTacResultsToolStripMenuItem.Text = "Clear Tac Results"
        '
        'CompareTacticRptToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CompareTacticRptToolStripMenuItem, "")
        Me.CompareTacticRptToolStripMenuItem.Name = "CompareTacticRptToolStripMenuItem"
        Me.CompareTacticRptToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CompareTacticRptToolStripMenuItem.Text = "Compare Tactics"
        '
        'Importing20TacticsToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.Importing20TacticsToolStripMenuItem, "")
        Me.Importing20TacticsToolStripMenuItem.Name = "Importing20TacticsToolStripMenuItem"
        Me.Importing20TacticsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys)
        Me.Importing20TacticsToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.Importing20TacticsToolStripMenuItem.Text = "Importing 2.0 Tactics"
        Me.Importing20TacticsToolStripMenuItem.Visible = False
        '
        'PopulateFitToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.PopulateFitToolStripMenuItem, "")
        Me.PopulateFitToolStripMenuItem.Name = "PopulateFitToolStripMenuItem"
        Me.PopulateFitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.PopulateFitToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.PopulateFitToolStripMenuItem.Text = "Populate Fit"
        Me.PopulateFitToolStripMenuItem.Visible = False
        '
        'CROverrideToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CROverrideToolStripMenuItem, "")
        Me.CROverrideToolStripMenuItem.Name = "CROverrideToolStripMenuItem"
        Me.CROverrideToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CROverrideToolStripMenuItem.Text = "CR Override"
        Me.CROverrideToolStripMenuItem.Visible = False
        '
        'tsmTemplates
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmTemplates, "")
        Me.tsmTemplates.Name = "tsmTemplates"
        Me.tsmTemplates.Size = New System.Drawing.Size(233, 22)
        Me.tsmTemplates.Text = "Alter Templates"
        '
        'tsmAutomaticTactic2
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmAutomaticTactic2, "")
        Me.tsmAutomaticTactic2.Name = "tsmAutomaticTactic2"
        Me.tsmAutomaticTactic2.Size = New System.Drawing.Size(233, 22)
        Me.tsmAutomaticTactic2.Text = "Automatic Tactics"
        '
        'UnlockTacticToolStripMenuItem1
        '
        Me.DorvanexStyle1.SetDescription(Me.UnlockTacticToolStripMenuItem1, "")
        Me.UnlockTacticToolStripMenuItem1.Name = "UnlockTacticToolStripMenuItem1"
        Me.UnlockTacticToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.UnlockTacticToolStripMenuItem1.Text = "Unlock Tactic"
        '
        'tsmAnalyze
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmAnalyze, "")
        Me.tsmAnalyze.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MarketReviewToolStripMenuItem, Me.OutletReviewToolStripMenuItem, Me.QuadAnalysisToolStripMenuItem, Me.QuadAnalysisByTMToolStripMenuItem, Me.QuadByBrandToolStripMenuItem, Me.tsmVariableDetailByBrand, Me.MarketSummaryToolStripMenuItem, Me.DataVisualizationToolStripMenuItem, Me.BubbleChartToolStripMenuItem, Me.TrendToolStripMenuItem})
        Me.tsmAnalyze.Name = "tsmAnalyze"
        Me.tsmAnalyze.Size = New System.Drawing.Size(60, 22)
        Me.tsmAnalyze.Text = "Analyze"
        Me.tsmAnalyze.ToolTipText = "Analyze"
        '
        'MarketReviewToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.MarketReviewToolStripMenuItem, "")
        Me.MarketReviewToolStripMenuItem.Name = "MarketReviewToolStripMenuItem"
        Me.MarketReviewToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.MarketReviewToolStripMenuItem.Text = "Market Review"
        '
        'OutletReviewToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.OutletReviewToolStripMenuItem, "")
        Me.OutletReviewToolStripMenuItem.Name = "OutletReviewToolStripMenuItem"
        Me.OutletReviewToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.OutletReviewToolStripMenuItem.Text = "Outlet Review"
        '
        'QuadAnalysisToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.QuadAnalysisToolStripMenuItem, "")
        Me.QuadAnalysisToolStripMenuItem.Name = "QuadAnalysisToolStripMenuItem"
        Me.QuadAnalysisToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.QuadAnalysisToolStripMenuItem.Text = "Quad Analysis"
        '
        'QuadAnalysisByTMToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.QuadAnalysisByTMToolStripMenuItem, "")
        Me.QuadAnalysisByTMToolStripMenuItem.Name = "QuadAnalysisByTMToolStripMenuItem"
        Me.QuadAnalysisByTMToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.QuadAnalysisByTMToolStripMenuItem.Text = "Quad Analysis by TM"
        '
        'QuadByBrandToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.QuadByBrandToolStripMenuItem, "")
        Me.QuadByBrandToolStripMenuItem.Name = "QuadByBrandToolStripMenuItem"
        Me.QuadByBrandToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.QuadByBrandToolStripMenuItem.Text = "Quad By Brand"
        '
        'tsmVariableDetailByBrand
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmVariableDetailByBrand, "")
        Me.tsmVariableDetailByBrand.Name = "tsmVariableDetailByBrand"
        Me.tsmVariableDetailByBrand.Size = New System.Drawing.Size(198, 22)
        Me.tsmVariableDetailByBrand.Text = "Variable Detail By Brand"
        '
        'MarketSummaryToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.MarketSummaryToolStripMenuItem, "")
        Me.MarketSummaryToolStripMenuItem.Name = "MarketSummaryToolStripMenuItem"
        Me.MarketSummaryToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.MarketSummaryToolStripMenuItem.Text = "Market Ex. Summary"
        '
        'DataVisualizationToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.DataVisualizationToolStripMenuItem, "")
        Me.DataVisualizationToolStripMenuItem.Name = "DataVisualizationToolStripMenuItem"
        Me.DataVisualizationToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.DataVisualizationToolStripMenuItem.Text = "Data Visualization"
        '
        'BubbleChartToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.BubbleChartToolStripMenuItem, "")
        Me.BubbleChartToolStripMenuItem.Name = "BubbleChartToolStripMenuItem"
        Me.BubbleChartToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.BubbleChartToolStripMenuItem.Text = "Bubble Chart"
        '
        'TrendToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.TrendToolStripMenuItem, "")
        Me.TrendToolStripMenuItem.Name = "TrendToolStripMenuItem"
        Me.TrendToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.TrendToolStripMenuItem.Text = "Trend"
        '
        'tsmSupport
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmSupport, "")
        Me.tsmSupport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TranslationsToolStripMenuItem, Me.RemoteContactToolStripMenuItem, Me.ChangePasswordToolStripMenuItem, Me.ZIPFilesToolStripMenuItem, Me.FTPUploadToolStripMenuItem, Me.CheckPhotosToolStripMenuItem, Me.CheckExistingPhotosToolStripMenuItem, Me.CreateTypOpDataToolStripMenuItem, Me.IEPatchToolStripMenuItem, Me.RoutingToolStripMenuItem, Me.FindAddressToolStripMenuItem, Me.CRTestToolStripMenuItem})
        Me.tsmSupport.Name = "tsmSupport"
        Me.tsmSupport.Size = New System.Drawing.Size(61, 22)
        Me.tsmSupport.Text = "Support"
        '
        'TranslationsToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.TranslationsToolStripMenuItem, "")
        Me.TranslationsToolStripMenuItem.Name = "TranslationsToolStripMenuItem"
        Me.TranslationsToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.TranslationsToolStripMenuItem.Text = "Translations"
        '
        'RemoteContactToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.RemoteContactToolStripMenuItem, "")
        Me.RemoteContactToolStripMenuItem.Name = "RemoteContactToolStripMenuItem"
        Me.RemoteContactToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.RemoteContactToolStripMenuItem.Text = "Remote Contact"
        '
        'ChangePasswordToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ChangePasswordToolStripMenuItem, "")
        Me.ChangePasswordToolStripMenuItem.Name = "ChangePasswordToolStripMenuItem"
        Me.ChangePasswordToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ChangePasswordToolStripMenuItem.Text = "Change Password"
        '
        'ZIPFilesToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ZIPFilesToolStripMenuItem, "")
        Me.ZIPFilesToolStripMenuItem.Name = "ZIPFilesToolStripMenuItem"
        Me.ZIPFilesToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ZIPFilesToolStripMenuItem.Text = "ZIP files"
        '
        'FTPUploadToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.FTPUploadToolStripMenuItem, "")
        Me.FTPUploadToolStripMenuItem.Name = "FTPUploadToolStripMenuItem"
        Me.FTPUploadToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.FTPUploadToolStripMenuItem.Text = "Load Photos/Files"
        '
        'CheckPhotosToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CheckPhotosToolStripMenuItem, "")
        Me.CheckPhotosToolStripMenuItem.Name = "CheckPhotosToolStripMenuItem"
        Me.CheckPhotosToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CheckPhotosToolStripMenuItem.Text = "Check Missing Photos"
        '
        'CheckExistingPhotosToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CheckExistingPhotosToolStripMenuItem, "")
        Me.CheckExistingPhotosToolStripMenuItem.Name = "CheckExistingPhotosToolStripMenuItem"
        Me.CheckExistingPhotosToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CheckExistingPhotosToolStripMenuItem.Text = "Check Existing Photos"
        '
        'CreateTypOpDataToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CreateTypOpDataToolStripMenuItem, "")
        Me.CreateTypOpDataToolStripMenuItem.Name = "CreateTypOpDataToolStripMenuItem"
        Me.CreateTypOpDataToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CreateTypOpDataToolStripMenuItem.Text = "Create TypOp Data"
        '
        'IEPatchToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.IEPatchToolStripMenuItem, "")
        Me.IEPatchToolStripMenuItem.Name = "IEPatchToolStripMenuItem"
        Me.IEPatchToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.IEPatchToolStripMenuItem.Text = "IE Patch"
        '
        'RoutingToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.RoutingToolStripMenuItem, "")
        Me.RoutingToolStripMenuItem.Name = "RoutingToolStripMenuItem"
        Me.RoutingToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.RoutingToolStripMenuItem.Text = "Routing"
        '
        'FindAddressToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.FindAddressToolStripMenuItem, "")
        Me.FindAddressToolStripMenuItem.Name = "FindAddressToolStripMenuItem"
        Me.FindAddressToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.FindAddressToolStripMenuItem.Text = "Find Address"
        '
        'CRTestToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CRTestToolStripMenuItem, "")
        Me.CRTestToolStripMenuItem.Name = "CRTestToolStripMenuItem"
        Me.CRTestToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CRTestToolStripMenuItem.Text = "CR Test"
        '
        'tsmWindows
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmWindows, "")
        Me.tsmWindows.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem, Me.SaveAsImageToolStripMenuItem, Me.SaveAsClipboardToolStripMenuItem})
        Me.tsmWindows.Name = "tsmWindows"
        Me.tsmWindows.Size = New System.Drawing.Size(63, 22)
        Me.tsmWindows.Text = "Window"
        Me.tsmWindows.ToolTipText = "Windows"
        '
        'HelpToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.HelpToolStripMenuItem, "")
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.AboutToolStripMenuItem, "")
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'SaveAsImageToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.SaveAsImageToolStripMenuItem, "")
        Me.SaveAsImageToolStripMenuItem.Name = "SaveAsImageToolStripMenuItem"
        Me.SaveAsImageToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.SaveAsImageToolStripMenuItem.Text = "Save as Image"
        '
        'SaveAsClipboardToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.SaveAsClipboardToolStripMenuItem, "")
        Me.SaveAsClipboardToolStripMenuItem.Name = "SaveAsClipboardToolStripMenuItem"
        Me.SaveAsClipboardToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.SaveAsClipboardToolStripMenuItem.Text = "Copy to Clipboard"
        '
        'tsmPriceZones
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmPriceZones, "")
        Me.tsmPriceZones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowToolStripMenuItem, Me.ClearToolStripMenuItem, Me.TSM_Create_PricinAreas})
        Me.tsmPriceZones.Name = "tsmPriceZones"
        Me.tsmPriceZones.Size = New System.Drawing.Size(80, 22)
        Me.tsmPriceZones.Text = "Price Zones"
        '
        'ShowToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ShowToolStripMenuItem, "")
        Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
        Me.ShowToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.ShowToolStripMenuItem.Text = "Show"
        '
        'ClearToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ClearToolStripMenuItem, "")
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.ClearToolStripMenuItem.Text = "Clear"
        '
        'TSM_Create_PricinAreas
        '
        Me.DorvanexStyle1.SetDescription(Me.TSM_Create_PricinAreas, "")
        Me.TSM_Create_PricinAreas.Name = "TSM_Create_PricinAreas"
        Me.TSM_Create_PricinAreas.Size = New System.Drawing.Size(108, 22)
        Me.TSM_Create_PricinAreas.Text = "Create"
        '
        'tsmDORVANEX
        '
        Me.DorvanexStyle1.SetDescription(Me.tsmDORVANEX, "")
        Me.tsmDORVANEX.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ROToolStripMenuItem, Me.OnePagerToolStripMenuItem, Me.OnePagerPrint2ToolStripMenuItem, Me.OnePagerPrintToolStripMenuItem, Me.OnePagerColombiaToolStripMenuItem, Me.GlobalQCToolStripMenuItem, Me.CrossTableQueryToolStripMenuItem, Me.ColorDmdAREASToolStripMenuItem, Me.MapFunctionsToolStripMenuItem, Me.CreateKMLWithOUTLToolStripMenuItem, Me.GMKMLToolStripMenuItem, Me.CreateExcelWithVarTrafficToolStripMenuItem, Me.TestBatchToolStripMenuItem, Me.ArmarImagenDelMapaToolStripMenuItem, Me.CalculateBAToolStripMenuItem, Me.ImagenesToolStripMenuItem, Me.MKTSettingsToolStripMenuItem})
        Me.tsmDORVANEX.Name = "tsmDORVANEX"
        Me.tsmDORVANEX.Size = New System.Drawing.Size(42, 22)
        Me.tsmDORVANEX.Text = "DORVANEX"
        '
        'ROToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ROToolStripMenuItem, "")
        Me.ROToolStripMenuItem.Name = "ROToolStripMenuItem"
        Me.ROToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ROToolStripMenuItem.Text = "RO Edit"
        '
        'OnePagerToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.OnePagerToolStripMenuItem, "")
        Me.OnePagerToolStripMenuItem.Name = "OnePagerToolStripMenuItem"
        Me.OnePagerToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.OnePagerToolStripMenuItem.Text = "One Pager"
        '
        'OnePagerPrint2ToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.OnePagerPrint2ToolStripMenuItem, "")
        Me.OnePagerPrint2ToolStripMenuItem.Name = "OnePagerPrint2ToolStripMenuItem"
        Me.OnePagerPrint2ToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.OnePagerPrint2ToolStripMenuItem.Text = "One Pager Print"
        '
        'OnePagerPrintToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.OnePagerPrintToolStripMenuItem, "")
        Me.OnePagerPrintToolStripMenuItem.Name = "OnePagerPrintToolStripMenuItem"
        Me.OnePagerPrintToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.OnePagerPrintToolStripMenuItem.Text = "One Pager Print Troncales"
        '
        'OnePagerColombiaToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.OnePagerColombiaToolStripMenuItem, "")
        Me.OnePagerColombiaToolStripMenuItem.Name = "OnePagerColombiaToolStripMenuItem"
        Me.OnePagerColombiaToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.OnePagerColombiaToolStripMenuItem.Text = "One Pager Colombia"
        '
        'GlobalQCToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.GlobalQCToolStripMenuItem, "")
        Me.GlobalQCToolStripMenuItem.Name = "GlobalQCToolStripMenuItem"
        Me.GlobalQCToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.GlobalQCToolStripMenuItem.Text = "Global QC"
        '
        'CrossTableQueryToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CrossTableQueryToolStripMenuItem, "")
        Me.CrossTableQueryToolStripMenuItem.Name = "CrossTableQueryToolStripMenuItem"
        Me.CrossTableQueryToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.CrossTableQueryToolStripMenuItem.Text = "cross table query"
        '
        'ColorDmdAREASToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ColorDmdAREASToolStripMenuItem, "")
        Me.ColorDmdAREASToolStripMenuItem.Name = "ColorDmdAREASToolStripMenuItem"
        Me.ColorDmdAREASToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ColorDmdAREASToolStripMenuItem.Text = "Color_Dmd_AREAS"
        '
        'MapFunctionsToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.MapFunctionsToolStripMenuItem, "")
        Me.MapFunctionsToolStripMenuItem.Name = "MapFunctionsToolStripMenuItem"
        Me.MapFunctionsToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.MapFunctionsToolStripMenuItem.Text = "Map Functions"
        '
        'CreateKMLWithOUTLToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CreateKMLWithOUTLToolStripMenuItem, "")
        Me.CreateKMLWithOUTLToolStripMenuItem.Name = "CreateKMLWithOUTLToolStripMenuItem"
        Me.CreateKMLWithOUTLToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.CreateKMLWithOUTLToolStripMenuItem.Text = "create KML with OUTL_POI"
        '
        'GMKMLToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.GMKMLToolStripMenuItem, "")
        Me.GMKMLToolStripMenuItem.Name = "GMKMLToolStripMenuItem"
        Me.GMKMLToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.GMKMLToolStripMenuItem.Text = "GM KML"
        '
        'CreateExcelWithVarTrafficToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CreateExcelWithVarTrafficToolStripMenuItem, "")
        Me.CreateExcelWithVarTrafficToolStripMenuItem.Name = "CreateExcelWithVarTrafficToolStripMenuItem"
        Me.CreateExcelWithVarTrafficToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.CreateExcelWithVarTrafficToolStripMenuItem.Text = "create excel with var traffic"
        '
        'TestBatchToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.TestBatchToolStripMenuItem, "")
        Me.TestBatchToolStripMenuItem.Name = "TestBatchToolStripMenuItem"
        Me.TestBatchToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.TestBatchToolStripMenuItem.Text = "test batch"
        '
        'ArmarImagenDelMapaToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ArmarImagenDelMapaToolStripMenuItem, "")
        Me.ArmarImagenDelMapaToolStripMenuItem.Name = "ArmarImagenDelMapaToolStripMenuItem"
        Me.ArmarImagenDelMapaToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ArmarImagenDelMapaToolStripMenuItem.Text = "armar Imagen del mapa"
        '
        'CalculateBAToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.CalculateBAToolStripMenuItem, "")
        Me.CalculateBAToolStripMenuItem.Name = "CalculateBAToolStripMenuItem"
        Me.CalculateBAToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.CalculateBAToolStripMenuItem.Text = "Calculate BA"
        '
        'ImagenesToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ImagenesToolStripMenuItem, "")
        Me.ImagenesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmpezarToolStripMenuItem, Me.ArmarToolStripMenuItem})
        Me.ImagenesToolStripMenuItem.Name = "ImagenesToolStripMenuItem"
        Me.ImagenesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ImagenesToolStripMenuItem.Text = "Imagenes"
        '
        'EmpezarToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.EmpezarToolStripMenuItem, "")
        Me.EmpezarToolStripMenuItem.Name = "EmpezarToolStripMenuItem"
        Me.EmpezarToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.EmpezarToolStripMenuItem.Text = "Empezar"
        '
        'ArmarToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.ArmarToolStripMenuItem, "")
        Me.ArmarToolStripMenuItem.Name = "ArmarToolStripMenuItem"
        Me.ArmarToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.ArmarToolStripMenuItem.Text = "Armar"
        '
        'MKTSettingsToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.MKTSettingsToolStripMenuItem, "")
        Me.MKTSettingsToolStripMenuItem.Name = "MKTSettingsToolStripMenuItem"
        Me.MKTSettingsToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.MKTSettingsToolStripMenuItem.Text = "MKT Settings"
        '
        'butOpen
        '
        Me.DorvanexStyle1.SetDescription(Me.butOpen, "")
        Me.butOpen.Location = New System.Drawing.Point(260, 28)
        Me.butOpen.Name = "butOpen"
        Me.butOpen.Size = New System.Drawing.Size(30, 23)
        Me.butOpen.TabIndex = 70
        Me.butOpen.Text = "..."
        Me.ToolTip1.SetToolTip(Me.butOpen, "Ejecutar ")
        Me.butOpen.UseVisualStyleBackColor = True
        '
        'chbIsocrome
        '
        Me.chbIsocrome.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.chbIsocrome, "")
        Me.chbIsocrome.Location = New System.Drawing.Point(792, 119)
        Me.chbIsocrome.Name = "chbIsocrome"
        Me.chbIsocrome.Size = New System.Drawing.Size(73, 17)
        Me.chbIsocrome.TabIndex = 73
        Me.chbIsocrome.Text = "Isochrone"
        Me.chbIsocrome.UseVisualStyleBackColor = True
        Me.chbIsocrome.Visible = False
        '
        'cbPlotPoly
        '
        Me.cbPlotPoly.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.cbPlotPoly, "CheckBoxType1")
        Me.cbPlotPoly.Location = New System.Drawing.Point(701, 6)
        Me.cbPlotPoly.Name = "cbPlotPoly"
        Me.cbPlotPoly.Size = New System.Drawing.Size(74, 17)
        Me.cbPlotPoly.TabIndex = 74
        Me.cbPlotPoly.Text = "Create TA"
        Me.cbPlotPoly.UseVisualStyleBackColor = True
        '
        'butOpenOldXLS
        '
        Me.DorvanexStyle1.SetDescription(Me.butOpenOldXLS, "")
        Me.butOpenOldXLS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.butOpenOldXLS.Location = New System.Drawing.Point(726, 74)
        Me.butOpenOldXLS.Name = "butOpenOldXLS"
        Me.butOpenOldXLS.Size = New System.Drawing.Size(21, 23)
        Me.butOpenOldXLS.TabIndex = 77
        Me.butOpenOldXLS.Text = "..."
        Me.ToolTip1.SetToolTip(Me.butOpenOldXLS, "Seleccione Archivo a Cargar")
        Me.butOpenOldXLS.UseVisualStyleBackColor = True
        Me.butOpenOldXLS.Visible = False
        '
        'txtOpenOldXLSfile
        '
        Me.DorvanexStyle1.SetDescription(Me.txtOpenOldXLSfile, "")
        Me.txtOpenOldXLSfile.Location = New System.Drawing.Point(753, 74)
        Me.txtOpenOldXLSfile.Name = "txtOpenOldXLSfile"
        Me.txtOpenOldXLSfile.Size = New System.Drawing.Size(207, 20)
        Me.txtOpenOldXLSfile.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.txtOpenOldXLSfile, "Cargar Precios (Hoja de Excel)")
        Me.txtOpenOldXLSfile.Visible = False
        '
        'Timer1
        '
        Me.DorvanexStyle1.SetDescription(Me.Timer1, "")
        Me.Timer1.Interval = 5000
        '
        'ToolTip1
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolTip1, "")
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.ToolStrip2, "")
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton1, Me.tsZoomMas, Me.tsZoom21, Me.tsZoom20, Me.tsZoom19, Me.tsZoom18, Me.tsZoom17, Me.tsZoom16, Me.tsZoom15, Me.tsZoom14, Me.tsZoom13, Me.tsZoom12, Me.tsZoom11, Me.tsZoom10, Me.tsZoom9, Me.tsZoom8, Me.tsZoom7, Me.tsZoom6, Me.tsZoom5, Me.tsZoom4, Me.tsZoom3, Me.tsZoom2, Me.tsZoom1, Me.tsZoomMenos})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 26)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip2.Size = New System.Drawing.Size(24, 593)
        Me.ToolStrip2.TabIndex = 92
        Me.ToolStrip2.Text = "ToolStrip2"
        Me.ToolTip1.SetToolTip(Me.ToolStrip2, "Choose desired zoom")
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.ToolStripButton2, "")
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Enabled = False
        Me.ToolStripButton2.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(22, 19)
        Me.ToolStripButton2.Tag = ""
        Me.ToolStripButton2.Text = " "
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.ToolStripButton1, "")
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Enabled = False
        Me.ToolStripButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(22, 19)
        Me.ToolStripButton1.Tag = ""
        Me.ToolStripButton1.Text = " "
        '
        'tsZoomMas
        '
        Me.tsZoomMas.BackColor = System.Drawing.SystemColors.Control
        Me.DorvanexStyle1.SetDescription(Me.tsZoomMas, "")
        Me.tsZoomMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsZoomMas.ForeColor = System.Drawing.Color.White
        Me.tsZoomMas.Image = CType(resources.GetObject("tsZoomMas.Image"), System.Drawing.Image)
        Me.tsZoomMas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoomMas.Name = "tsZoomMas"
        Me.tsZoomMas.Size = New System.Drawing.Size(22, 20)
        Me.tsZoomMas.Tag = "+"
        Me.tsZoomMas.Text = "+"
        Me.tsZoomMas.ToolTipText = "Zoom 21"
        '
        'tsZoom21
        '
        Me.tsZoom21.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom21, "")
        Me.tsZoom21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom21.ForeColor = System.Drawing.Color.White
        Me.tsZoom21.Image = CType(resources.GetObject("tsZoom21.Image"), System.Drawing.Image)
        Me.tsZoom21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom21.Name = "tsZoom21"
        Me.tsZoom21.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom21.Tag = "21"
        Me.tsZoom21.Text = "21"
        Me.tsZoom21.ToolTipText = "Zoom 21"
        '
        'tsZoom20
        '
        Me.tsZoom20.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom20, "")
        Me.tsZoom20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom20.ForeColor = System.Drawing.Color.White
        Me.tsZoom20.Image = CType(resources.GetObject("tsZoom20.Image"), System.Drawing.Image)
        Me.tsZoom20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom20.Name = "tsZoom20"
        Me.tsZoom20.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom20.Tag = "20"
        Me.tsZoom20.Text = "20"
        Me.tsZoom20.ToolTipText = "Zoom 20"
        '
        'tsZoom19
        '
        Me.tsZoom19.AutoSize = False
        Me.tsZoom19.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom19, "")
        Me.tsZoom19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom19.ForeColor = System.Drawing.Color.White
        Me.tsZoom19.Image = CType(resources.GetObject("tsZoom19.Image"), System.Drawing.Image)
        Me.tsZoom19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom19.Name = "tsZoom19"
        Me.tsZoom19.Size = New System.Drawing.Size(29, 19)
        Me.tsZoom19.Tag = "19"
        Me.tsZoom19.Text = "19"
        Me.tsZoom19.ToolTipText = "Zoom 19"
        '
        'tsZoom18
        '
        Me.tsZoom18.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom18, "")
        Me.tsZoom18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom18.ForeColor = System.Drawing.Color.White
        Me.tsZoom18.Image = CType(resources.GetObject("tsZoom18.Image"), System.Drawing.Image)
        Me.tsZoom18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom18.Name = "tsZoom18"
        Me.tsZoom18.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom18.Tag = "18"
        Me.tsZoom18.Text = "18"
        Me.tsZoom18.ToolTipText = "Zoom 18"
        '
        'tsZoom17
        '
        Me.tsZoom17.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom17, "")
        Me.tsZoom17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom17.ForeColor = System.Drawing.Color.White
        Me.tsZoom17.Image = CType(resources.GetObject("tsZoom17.Image"), System.Drawing.Image)
        Me.tsZoom17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom17.Name = "tsZoom17"
        Me.tsZoom17.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom17.Tag = "17"
        Me.tsZoom17.Text = "17"
        Me.tsZoom17.ToolTipText = "Zoom 17"
        '
        'tsZoom16
        '
        Me.tsZoom16.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom16, "")
        Me.tsZoom16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom16.ForeColor = System.Drawing.Color.White
        Me.tsZoom16.Image = CType(resources.GetObject("tsZoom16.Image"), System.Drawing.Image)
        Me.tsZoom16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom16.Name = "tsZoom16"
        Me.tsZoom16.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom16.Tag = "16"
        Me.tsZoom16.Text = "16"
        Me.tsZoom16.ToolTipText = "Zoom 16"
        '
        'tsZoom15
        '
        Me.tsZoom15.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom15, "")
        Me.tsZoom15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom15.ForeColor = System.Drawing.Color.White
        Me.tsZoom15.Image = CType(resources.GetObject("tsZoom15.Image"), System.Drawing.Image)
        Me.tsZoom15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom15.Name = "tsZoom15"
        Me.tsZoom15.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom15.Tag = "15"
        Me.tsZoom15.Text = "15"
        Me.tsZoom15.ToolTipText = "Zoom 15"
        '
        'tsZoom14
        '
        Me.tsZoom14.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom14, "")
        Me.tsZoom14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom14.ForeColor = System.Drawing.Color.White
        Me.tsZoom14.Image = CType(resources.GetObject("tsZoom14.Image"), System.Drawing.Image)
        Me.tsZoom14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom14.Name = "tsZoom14"
        Me.tsZoom14.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom14.Tag = "14"
        Me.tsZoom14.Text = "14"
        Me.tsZoom14.ToolTipText = "Zoom 14"
        '
        'tsZoom13
        '
        Me.tsZoom13.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom13, "")
        Me.tsZoom13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom13.ForeColor = System.Drawing.Color.White
        Me.tsZoom13.Image = CType(resources.GetObject("tsZoom13.Image"), System.Drawing.Image)
        Me.tsZoom13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom13.Name = "tsZoom13"
        Me.tsZoom13.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom13.Tag = "13"
        Me.tsZoom13.Text = "13"
        Me.tsZoom13.ToolTipText = "Zoom 13"
        '
        'tsZoom12
        '
        Me.tsZoom12.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom12, "")
        Me.tsZoom12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom12.ForeColor = System.Drawing.Color.White
        Me.tsZoom12.Image = CType(resources.GetObject("tsZoom12.Image"), System.Drawing.Image)
        Me.tsZoom12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom12.Name = "tsZoom12"
        Me.tsZoom12.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom12.Tag = "12"
        Me.tsZoom12.Text = "12"
        Me.tsZoom12.ToolTipText = "Zoom 12"
        '
        'tsZoom11
        '
        Me.tsZoom11.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom11, "")
        Me.tsZoom11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom11.ForeColor = System.Drawing.Color.White
        Me.tsZoom11.Image = CType(resources.GetObject("tsZoom11.Image"), System.Drawing.Image)
        Me.tsZoom11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom11.Name = "tsZoom11"
        Me.tsZoom11.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom11.Tag = "11"
        Me.tsZoom11.Text = "11"
        Me.tsZoom11.ToolTipText = "Zoom 11"
        '
        'tsZoom10
        '
        Me.tsZoom10.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom10, "")
        Me.tsZoom10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom10.ForeColor = System.Drawing.Color.White
        Me.tsZoom10.Image = CType(resources.GetObject("tsZoom10.Image"), System.Drawing.Image)
        Me.tsZoom10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom10.Name = "tsZoom10"
        Me.tsZoom10.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom10.Tag = "10"
        Me.tsZoom10.Text = "10"
        Me.tsZoom10.ToolTipText = "Zoom 10"
        '
        'tsZoom9
        '
        Me.tsZoom9.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom9, "")
        Me.tsZoom9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom9.ForeColor = System.Drawing.Color.White
        Me.tsZoom9.Image = CType(resources.GetObject("tsZoom9.Image"), System.Drawing.Image)
        Me.tsZoom9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom9.Name = "tsZoom9"
        Me.tsZoom9.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom9.Tag = "9"
        Me.tsZoom9.Text = "9"
        Me.tsZoom9.ToolTipText = "Zoom 9"
        '
        'tsZoom8
        '
        Me.tsZoom8.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom8, "")
        Me.tsZoom8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom8.ForeColor = System.Drawing.Color.White
        Me.tsZoom8.Image = CType(resources.GetObject("tsZoom8.Image"), System.Drawing.Image)
        Me.tsZoom8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom8.Name = "tsZoom8"
        Me.tsZoom8.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom8.Tag = "8"
        Me.tsZoom8.Text = "8"
        Me.tsZoom8.ToolTipText = "Zoom 8"
        '
        'tsZoom7
        '
        Me.tsZoom7.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom7, "")
        Me.tsZoom7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom7.ForeColor = System.Drawing.Color.White
        Me.tsZoom7.Image = CType(resources.GetObject("tsZoom7.Image"), System.Drawing.Image)
        Me.tsZoom7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom7.Name = "tsZoom7"
        Me.tsZoom7.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom7.Tag = "7"
        Me.tsZoom7.Text = "7"
        Me.tsZoom7.ToolTipText = "Zoom 7"
        '
        'tsZoom6
        '
        Me.tsZoom6.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom6, "")
        Me.tsZoom6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom6.ForeColor = System.Drawing.Color.White
        Me.tsZoom6.Image = CType(resources.GetObject("tsZoom6.Image"), System.Drawing.Image)
        Me.tsZoom6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom6.Name = "tsZoom6"
        Me.tsZoom6.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom6.Tag = "6"
        Me.tsZoom6.Text = "6"
        Me.tsZoom6.ToolTipText = "Zoom 6"
        '
        'tsZoom5
        '
        Me.tsZoom5.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom5, "")
        Me.tsZoom5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom5.ForeColor = System.Drawing.Color.White
        Me.tsZoom5.Image = CType(resources.GetObject("tsZoom5.Image"), System.Drawing.Image)
        Me.tsZoom5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom5.Name = "tsZoom5"
        Me.tsZoom5.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom5.Tag = "5"
        Me.tsZoom5.Text = "5"
        Me.tsZoom5.ToolTipText = "Zoom 5"
        '
        'tsZoom4
        '
        Me.tsZoom4.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom4, "")
        Me.tsZoom4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom4.ForeColor = System.Drawing.Color.White
        Me.tsZoom4.Image = CType(resources.GetObject("tsZoom4.Image"), System.Drawing.Image)
        Me.tsZoom4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom4.Name = "tsZoom4"
        Me.tsZoom4.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom4.Tag = "4"
        Me.tsZoom4.Text = "4"
        Me.tsZoom4.ToolTipText = "Zoom 4"
        '
        'tsZoom3
        '
        Me.tsZoom3.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom3, "")
        Me.tsZoom3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom3.ForeColor = System.Drawing.Color.White
        Me.tsZoom3.Image = CType(resources.GetObject("tsZoom3.Image"), System.Drawing.Image)
        Me.tsZoom3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom3.Name = "tsZoom3"
        Me.tsZoom3.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom3.Tag = "3"
        Me.tsZoom3.Text = "3"
        Me.tsZoom3.ToolTipText = "Zoom 3"
        '
        'tsZoom2
        '
        Me.tsZoom2.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom2, "")
        Me.tsZoom2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom2.ForeColor = System.Drawing.Color.White
        Me.tsZoom2.Image = CType(resources.GetObject("tsZoom2.Image"), System.Drawing.Image)
        Me.tsZoom2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom2.Name = "tsZoom2"
        Me.tsZoom2.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom2.Tag = "2"
        Me.tsZoom2.Text = "2"
        Me.tsZoom2.ToolTipText = "Zoom 2"
        '
        'tsZoom1
        '
        Me.tsZoom1.BackColor = System.Drawing.Color.RoyalBlue
        Me.DorvanexStyle1.SetDescription(Me.tsZoom1, "")
        Me.tsZoom1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsZoom1.ForeColor = System.Drawing.Color.White
        Me.tsZoom1.Image = CType(resources.GetObject("tsZoom1.Image"), System.Drawing.Image)
        Me.tsZoom1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoom1.Name = "tsZoom1"
        Me.tsZoom1.Size = New System.Drawing.Size(22, 19)
        Me.tsZoom1.Tag = "1"
        Me.tsZoom1.Text = "1"
        Me.tsZoom1.ToolTipText = "Zoom 1"
        '
        'tsZoomMenos
        '
        Me.tsZoomMenos.BackColor = System.Drawing.SystemColors.Control
        Me.DorvanexStyle1.SetDescription(Me.tsZoomMenos, "")
        Me.tsZoomMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsZoomMenos.ForeColor = System.Drawing.Color.White
        Me.tsZoomMenos.Image = CType(resources.GetObject("tsZoomMenos.Image"), System.Drawing.Image)
        Me.tsZoomMenos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsZoomMenos.Name = "tsZoomMenos"
        Me.tsZoomMenos.Size = New System.Drawing.Size(22, 20)
        Me.tsZoomMenos.Tag = "-"
        Me.tsZoomMenos.Text = "-"
        Me.tsZoomMenos.ToolTipText = "Zoom -"
        '
        'chbRunNB
        '
        Me.chbRunNB.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.chbRunNB, "CheckBoxType1")
        Me.chbRunNB.Location = New System.Drawing.Point(614, 6)
        Me.chbRunNB.Name = "chbRunNB"
        Me.chbRunNB.Size = New System.Drawing.Size(79, 17)
        Me.chbRunNB.TabIndex = 84
        Me.chbRunNB.Text = "New Outlet"
        Me.ToolTip1.SetToolTip(Me.chbRunNB, "New Outlet")
        Me.chbRunNB.UseVisualStyleBackColor = True
        '
        'Map_Fnt
        '
        Me.Map_Fnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DorvanexStyle1.SetDescription(Me.Map_Fnt, "")
        Me.Map_Fnt.Location = New System.Drawing.Point(1065, 29)
        Me.Map_Fnt.Name = "Map_Fnt"
        Me.Map_Fnt.Size = New System.Drawing.Size(29, 23)
        Me.Map_Fnt.TabIndex = 99
        Me.Map_Fnt.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.Map_Fnt, "Map functions")
        Me.Map_Fnt.UseVisualStyleBackColor = True
        '
        'cboLabel
        '
        Me.cboLabel.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.cboLabel, "")
        Me.cboLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboLabel.FormattingEnabled = True
        Me.cboLabel.Location = New System.Drawing.Point(181, 7)
        Me.cboLabel.Name = "cboLabel"
        Me.cboLabel.Size = New System.Drawing.Size(169, 24)
        Me.cboLabel.TabIndex = 65
        Me.ToolTip1.SetToolTip(Me.cboLabel, "Labels")
        '
        'cboActions
        '
        Me.cboActions.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.cboActions, "")
        Me.cboActions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboActions.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.cboActions.FormattingEnabled = True
        Me.cboActions.Location = New System.Drawing.Point(295, 29)
        Me.cboActions.Name = "cboActions"
        Me.cboActions.Size = New System.Drawing.Size(78, 24)
        Me.cboActions.TabIndex = 79
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.StatusStrip1, "")
        Me.StatusStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripSplitButton1, Me.tslCurrenProduct, Me.DDLProduct, Me.tslCurrentView, Me.ProgressBar1, Me.ToolStripDropDownButton1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 619)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1126, 22)
        Me.StatusStrip1.TabIndex = 80
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolStripStatusLabel1, "")
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolStripStatusLabel2, "")
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(12, 17)
        Me.ToolStripStatusLabel2.Text = "-"
        '
        'ToolStripSplitButton1
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolStripSplitButton1, "")
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(16, 20)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        '
        'tslCurrenProduct
        '
        Me.tslCurrenProduct.AutoSize = False
        Me.DorvanexStyle1.SetDescription(Me.tslCurrenProduct, "")
        Me.tslCurrenProduct.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tslCurrenProduct.Name = "tslCurrenProduct"
        Me.tslCurrenProduct.Size = New System.Drawing.Size(320, 17)
        Me.tslCurrenProduct.Text = "Current Product: GAS"
        Me.tslCurrenProduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tslCurrenProduct.ToolTipText = "Set Active Product"
        '
        'DDLProduct
        '
        Me.DorvanexStyle1.SetDescription(Me.DDLProduct, "")
        Me.DDLProduct.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DDLProduct.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GASToolStripMenuItem1, Me.GASToolStripMenuItem, Me.DSLToolStripMenuItem, Me.GNVToolStripMenuItem})
        Me.DDLProduct.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DDLProduct.Name = "DDLProduct"
        Me.DDLProduct.Size = New System.Drawing.Size(13, 20)
        Me.DDLProduct.Text = "ToolStripDropDownButton2"
        '
        'GASToolStripMenuItem1
        '
        Me.DorvanexStyle1.SetDescription(Me.GASToolStripMenuItem1, "")
        Me.GASToolStripMenuItem1.Name = "GASToolStripMenuItem1"
        Me.GASToolStripMenuItem1.Size = New System.Drawing.Size(98, 22)
        Me.GASToolStripMenuItem1.Text = "GAS"
        '
        'GASToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.GASToolStripMenuItem, "")
        Me.GASToolStripMenuItem.Name = "GASToolStripMenuItem"
        Me.GASToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.GASToolStripMenuItem.Text = "DSL"
        '
        'DSLToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.DSLToolStripMenuItem, "")
        Me.DSLToolStripMenuItem.Name = "DSLToolStripMenuItem"
        Me.DSLToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.DSLToolStripMenuItem.Text = "CST"
        '
        'GNVToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.GNVToolStripMenuItem, "")
        Me.GNVToolStripMenuItem.Name = "GNVToolStripMenuItem"
        Me.GNVToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.GNVToolStripMenuItem.Text = "GNV"
        '
        'tslCurrentView
        '
        Me.tslCurrentView.AutoSize = False
        Me.DorvanexStyle1.SetDescription(Me.tslCurrentView, "")
        Me.tslCurrentView.Name = "tslCurrentView"
        Me.tslCurrentView.Size = New System.Drawing.Size(350, 17)
        Me.tslCurrentView.Text = "          "
        Me.tslCurrentView.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProgressBar1
        '
        Me.DorvanexStyle1.SetDescription(Me.ProgressBar1, "")
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 16)
        Me.ProgressBar1.Visible = False
        '
        'ToolStripDropDownButton1
        '
        Me.DorvanexStyle1.SetDescription(Me.ToolStripDropDownButton1, "")
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FullMarketViewToolStripMenuItem, Me.PrevViewToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(88, 20)
        Me.ToolStripDropDownButton1.Text = "View Control"
        Me.ToolStripDropDownButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FullMarketViewToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.FullMarketViewToolStripMenuItem, "")
        Me.FullMarketViewToolStripMenuItem.Name = "FullMarketViewToolStripMenuItem"
        Me.FullMarketViewToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.FullMarketViewToolStripMenuItem.Text = "Full Market View"
        '
        'PrevViewToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.PrevViewToolStripMenuItem, "")
        Me.PrevViewToolStripMenuItem.Name = "PrevViewToolStripMenuItem"
        Me.PrevViewToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.PrevViewToolStripMenuItem.Text = "Prev View"
        '
        'butDistance
        '
        Me.DorvanexStyle1.SetDescription(Me.butDistance, "")
        Me.butDistance.Location = New System.Drawing.Point(974, 113)
        Me.butDistance.Name = "butDistance"
        Me.butDistance.Size = New System.Drawing.Size(75, 23)
        Me.butDistance.TabIndex = 81
        Me.butDistance.Text = "Distance"
        Me.butDistance.UseVisualStyleBackColor = True
        Me.butDistance.Visible = False
        '
        'butBoundary
        '
        Me.DorvanexStyle1.SetDescription(Me.butBoundary, "")
        Me.butBoundary.Location = New System.Drawing.Point(974, 84)
        Me.butBoundary.Name = "butBoundary"
        Me.butBoundary.Size = New System.Drawing.Size(113, 23)
        Me.butBoundary.TabIndex = 82
        Me.butBoundary.Text = "insert Boundaries"
        Me.butBoundary.UseVisualStyleBackColor = True
        Me.butBoundary.Visible = False
        '
        'Button1
        '
        Me.DorvanexStyle1.SetDescription(Me.Button1, "")
        Me.Button1.Location = New System.Drawing.Point(974, 55)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(99, 23)
        Me.Button1.TabIndex = 83
        Me.Button1.Text = "Load Boundaries"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Label1
        '
        Me.DorvanexStyle1.SetDescription(Me.Label1, "")
        Me.Label1.Location = New System.Drawing.Point(910, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "Map view:"
        '
        'chbDragTraffic
        '
        Me.chbDragTraffic.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.chbDragTraffic, "CheckBoxType1")
        Me.chbDragTraffic.Location = New System.Drawing.Point(895, 6)
        Me.chbDragTraffic.Name = "chbDragTraffic"
        Me.chbDragTraffic.Size = New System.Drawing.Size(82, 17)
        Me.chbDragTraffic.TabIndex = 94
        Me.chbDragTraffic.Tag = "DRAG TRAFFIC"
        Me.chbDragTraffic.Text = "Drag Traffic"
        Me.chbDragTraffic.UseVisualStyleBackColor = True
        Me.chbDragTraffic.Visible = False
        '
        'BrowserContextMenu
        '
        Me.DorvanexStyle1.SetDescription(Me.BrowserContextMenu, "")
        Me.BrowserContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviousViewToolStripMenuItem})
        Me.BrowserContextMenu.Name = "ContextMenuStrip1"
        Me.BrowserContextMenu.Size = New System.Drawing.Size(148, 26)
        '
        'PreviousViewToolStripMenuItem
        '
        Me.DorvanexStyle1.SetDescription(Me.PreviousViewToolStripMenuItem, "")
        Me.PreviousViewToolStripMenuItem.Name = "PreviousViewToolStripMenuItem"
        Me.PreviousViewToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.PreviousViewToolStripMenuItem.Text = "Previous View"
        '
        'chbTraffic
        '
        Me.chbTraffic.AutoSize = True
        Me.chbTraffic.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.chbTraffic, "CheckBoxType1")
        Me.chbTraffic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbTraffic.ForeColor = System.Drawing.Color.Black
        Me.chbTraffic.Location = New System.Drawing.Point(854, 30)
        Me.chbTraffic.Name = "chbTraffic"
        Me.chbTraffic.Size = New System.Drawing.Size(56, 17)
        Me.chbTraffic.TabIndex = 81
        Me.chbTraffic.Text = "Traffic"
        Me.chbTraffic.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.DorvanexStyle1.SetDescription(Me.Button2, "")
        Me.Button2.Location = New System.Drawing.Point(957, 165)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(116, 28)
        Me.Button2.TabIndex = 97
        Me.Button2.Text = "obtenerRutaDistance"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'chbNewsites
        '
        Me.chbNewsites.AutoSize = True
        Me.DorvanexStyle1.SetDescription(Me.chbNewsites, "")
        Me.chbNewsites.Location = New System.Drawing.Point(1022, 6)
        Me.chbNewsites.Name = "chbNewsites"
        Me.chbNewsites.Size = New System.Drawing.Size(118, 17)
        Me.chbNewsites.TabIndex = 98
        Me.chbNewsites.Text = "New Potential Sites"
        Me.chbNewsites.UseVisualStyleBackColor = True
        Me.chbNewsites.Visible = False
        '
        'ListBox1
        '
        Me.DorvanexStyle1.SetDescription(Me.ListBox1, "")
        Me.ListBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 19
        Me.ListBox1.Location = New System.Drawing.Point(24, 56)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(411, 23)
        Me.ListBox1.TabIndex = 95
        Me.ListBox1.Visible = False
        '
        'ComboIconOUTL
        '
        Me.ComboIconOUTL.BackColor = System.Drawing.Color.White
        Me.DorvanexStyle1.SetDescription(Me.ComboIconOUTL, "CombotBoxType1")
        Me.ComboIconOUTL.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboIconOUTL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ComboIconOUTL.FormattingEnabled = True
        Me.ComboIconOUTL.Location = New System.Drawing.Point(24, 29)
        Me.ComboIconOUTL.Name = "ComboIconOUTL"
        Me.ComboIconOUTL.Size = New System.Drawing.Size(232, 24)
        Me.ComboIconOUTL.TabIndex = 52
        '
        'MyGroupBox1
        '
        Me.MyGroupBox1.BackColor = System.Drawing.Color.Lavender
        Me.MyGroupBox1.BorderColor = System.Drawing.Color.Black
        Me.MyGroupBox1.Controls.Add(Me.chbLabelsBoth)
        Me.MyGroupBox1.Controls.Add(Me.Labels)
        Me.MyGroupBox1.Controls.Add(Me.chbThematichMarker)
        Me.MyGroupBox1.Controls.Add(Me.OUTL)
        Me.MyGroupBox1.Controls.Add(Me.cboLabel)
        Me.DorvanexStyle1.SetDescription(Me.MyGroupBox1, "")
        Me.MyGroupBox1.Location = New System.Drawing.Point(379, 19)
        Me.MyGroupBox1.Name = "MyGroupBox1"
        Me.MyGroupBox1.Size = New System.Drawing.Size(463, 34)
        Me.MyGroupBox1.TabIndex = 96
        Me.MyGroupBox1.TabStop = False
        '
        'chbLabelsBoth
        '
        Me.chbLabelsBoth.AutoSize = True
        Me.chbLabelsBoth.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.chbLabelsBoth, "CheckBoxType1")
        Me.chbLabelsBoth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbLabelsBoth.ForeColor = System.Drawing.Color.Black
        Me.chbLabelsBoth.Location = New System.Drawing.Point(8, 13)
        Me.chbLabelsBoth.Name = "chbLabelsBoth"
        Me.chbLabelsBoth.Size = New System.Drawing.Size(48, 17)
        Me.chbLabelsBoth.TabIndex = 61
        Me.chbLabelsBoth.Text = "Both"
        Me.chbLabelsBoth.UseVisualStyleBackColor = False
        '
        'Labels
        '
        Me.Labels.AutoSize = True
        Me.Labels.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.Labels, "CheckBoxType1")
        Me.Labels.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Labels.ForeColor = System.Drawing.Color.Black
        Me.Labels.Location = New System.Drawing.Point(122, 13)
        Me.Labels.Name = "Labels"
        Me.Labels.Size = New System.Drawing.Size(57, 17)
        Me.Labels.TabIndex = 60
        Me.Labels.Text = "Labels"
        Me.Labels.UseVisualStyleBackColor = False
        '
        'chbThematichMarker
        '
        Me.chbThematichMarker.AutoSize = True
        Me.chbThematichMarker.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.chbThematichMarker, "CheckBoxType1")
        Me.chbThematichMarker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chbThematichMarker.ForeColor = System.Drawing.Color.Black
        Me.chbThematichMarker.Location = New System.Drawing.Point(357, 14)
        Me.chbThematichMarker.Name = "chbThematichMarker"
        Me.chbThematichMarker.Size = New System.Drawing.Size(88, 17)
        Me.chbThematichMarker.TabIndex = 66
        Me.chbThematichMarker.Text = "Label Theme"
        Me.chbThematichMarker.UseVisualStyleBackColor = False
        '
        'OUTL
        '
        Me.OUTL.AutoSize = True
        Me.OUTL.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DorvanexStyle1.SetDescription(Me.OUTL, "CheckBoxType1")
        Me.OUTL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.OUTL.ForeColor = System.Drawing.Color.Black
        Me.OUTL.Location = New System.Drawing.Point(61, 13)
        Me.OUTL.Name = "OUTL"
        Me.OUTL.Size = New System.Drawing.Size(55, 17)
        Me.OUTL.TabIndex = 59
        Me.OUTL.Text = "Logos"
        Me.OUTL.UseVisualStyleBackColor = False
        '
        'DorvanexStyle1
        '
        Me.DorvanexStyle1.SetDescription(Me.DorvanexStyle1, "")
        '
        'DORVANEXBrowser
        '
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1126, 641)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.chbNewsites)
        Me.Controls.Add(Me.Map_Fnt)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.chbIsocrome)
        Me.Controls.Add(Me.chbTraffic)
        Me.Controls.Add(Me.cboActions)
        Me.Controls.Add(Me.butOpen)
        Me.Controls.Add(Me.chbDragTraffic)
        Me.Controls.Add(Me.chbRunNB)
        Me.Controls.Add(Me.chbDistanceCalculator)
        Me.Controls.Add(Me.cbPlotPoly)
        Me.Controls.Add(Me.MapView)
        Me.Controls.Add(Me.ComboIconOUTL)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.butBoundary)
        Me.Controls.Add(Me.butDistance)
        Me.Controls.Add(Me.chbPTA)
        Me.Controls.Add(Me.butOpenOldXLS)
        Me.Controls.Add(Me.txtOpenOldXLSfile)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MyGroupBox1)
        Me.DorvanexStyle1.SetDescription(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "DORVANEXBrowser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.BrowserContextMenu.ResumeLayout(False)
        Me.MyGroupBox1.ResumeLayout(False)
        Me.MyGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
