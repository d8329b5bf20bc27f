Imports System.Windows.Forms
Imports System.Security.Permissions

Partial Class BCGBrowser
    Inherits System.Windows.Forms.Form

    Friend WithEvents CreateTypOpDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadByBrandToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chbTraffic As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chbDragTraffic As System.Windows.Forms.CheckBox
    Friend WithEvents BrowserContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PreviousViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents CompareTacticRptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FullMarketViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrevViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmVariableDetailByBrand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IEPatchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarMercadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPriceZones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_Create_PricinAreas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RoutingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CROverrideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindAddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListBox1 As TorriVo.ListBoxIcon
    Friend WithEvents MyGroupBox1 As TorriVo.myGroupBox
    Friend WithEvents tsmAutomaticTactic2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBCG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ROToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem


    Friend WithEvents GlobalQCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents tsmTemplates As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents CrossTableQueryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SingleAreaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MultipleAreasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnePagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnePagerPrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangePasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TranslationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ColorDmdAREASToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chbNewsites As System.Windows.Forms.CheckBox
    Friend WithEvents TrafficToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapFunctionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
