' Declares the BCGBrowser form's menu items, check boxes, combo boxes, buttons, timer, tooltip and
' status strip as fields, each Friend WithEvents. Because they are WithEvents, any handler with a
' Handles clause on one of these fields is attached when the field is assigned and detached when
' it is replaced or set to Nothing. Friend access lets any code in the same assembly reach these
' controls directly. Option Explicit On with Option Infer Off means every variable in this class
' must be declared with an explicit type.
Option Explicit On
Option Infer Off
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports ZedGraph

Imports System.Threading
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Office.Interop
Imports DgvFilterPopup

Imports Syncfusion.Chart.Windows

Partial Class BCGBrowser
    Inherits Form


    ''' <summary>
    ''' This is the only field whose type is not a standard Windows Forms control, so a Handles
    ''' clause on it can name only events that ComboIcon itself declares.
    ''' </summary>
    Friend WithEvents ComboIconOUTL As ComboIcon
    Friend WithEvents Labels As System.Windows.Forms.CheckBox
    Friend WithEvents OUTL As System.Windows.Forms.CheckBox
    Friend WithEvents MapView As System.Windows.Forms.ComboBox
    Friend WithEvents chbDistanceCalculator As System.Windows.Forms.CheckBox
    Friend WithEvents chbPTA As System.Windows.Forms.CheckBox
    Friend WithEvents chbLabelsBoth As System.Windows.Forms.CheckBox
    Friend WithEvents cboLabel As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The ToolStripMenuItem fields below raise Click when chosen. A parent item that has children
    ''' also opens its dropdown, so its own Click handler is optional.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents butOpen As System.Windows.Forms.Button
    Friend WithEvents tsmTA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSetPerimeter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmQuery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearTAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SQLQueryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chbThematichMarker As System.Windows.Forms.CheckBox
    Friend WithEvents tsmIsochrone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chbIsocrome As System.Windows.Forms.CheckBox
    Friend WithEvents tsmSavePlotPoly As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbPlotPoly As System.Windows.Forms.CheckBox
    Friend WithEvents LoadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents butOpenOldXLS As System.Windows.Forms.Button
    Friend WithEvents txtOpenOldXLSfile As System.Windows.Forms.TextBox
    Friend WithEvents tsmWindows As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a Tick handler can update these
    ''' controls without Invoke. It raises nothing until Enabled is set or Start is called.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' One ToolTip component can serve many controls, each given its text through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tsmSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoteContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboActions As System.Windows.Forms.ComboBox
    Friend WithEvents ZIPFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FTPUploadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckPhotosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The two status labels below are items hosted inside this strip. Setting their Text updates
    ''' the strip.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents butDistance As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents butBoundary As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tsmAnalyze As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutletReviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarketSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadAnalysisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarketReviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTactic As System.Windows.Forms.ToolStripMenuItem
End Class
