' Declares the controls and shared state of a Windows Forms window that implements
' IMapControlInteractable. Most fields are designer controls declared WithEvents, plus menu items
' for many separate commands. The public arrays and the Num_Outl and Num_Flujos counts hold
' per-outlet and per-flow data that other code can read and write directly. A few private fields
' keep map bounds, the last and previous positions, and references to child forms. A GDI BitBlt
' import with the SRCCOPY constant supports copying pixels between device contexts.
Imports System.ServiceModel
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports TorriVo.MISAVEL.WebControlInWinforms
Imports Microsoft.Office.Interop
Imports Syncfusion.Windows.Forms.Tools

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<System.Runtime.InteropServices.ComVisible(True)>
<System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)>
Partial Public Class DORVANEXBrowser
    Inherits System.Windows.Forms.Form
    Implements MISAVEL.WebControlInWinforms.IMapControlInteractable

    ''' <summary>
    ''' Standard designer container for non-visual components. It stays Nothing until a component is
    ''' added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, handler methods can attach with Handles
    ''' clauses. Assigning a new control to a field moves those handlers to the new instance and
    ''' unhooks the old one.
    ''' </summary>
    Friend WithEvents ComboIconOUTL As ComboIcon
    Friend WithEvents Labels As System.Windows.Forms.CheckBox
    Friend WithEvents OUTL As System.Windows.Forms.CheckBox
    Friend WithEvents MapView As System.Windows.Forms.ComboBox
    Friend WithEvents chbDistanceCalculator As System.Windows.Forms.CheckBox
    Friend WithEvents chbPTA As System.Windows.Forms.CheckBox
    Friend WithEvents chbLabelsBoth As System.Windows.Forms.CheckBox
    Friend WithEvents cboLabel As System.Windows.Forms.ComboBox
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
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tsmSupport As ToolStripMenuItem
    Friend WithEvents RemoteContactToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cboActions As ComboBox
    Friend WithEvents ZIPFilesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FTPUploadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckPhotosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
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
    Friend WithEvents CreateTypOpDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QuadByBrandToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents chbTraffic As CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chbDragTraffic As CheckBox
    Friend WithEvents BrowserContextMenu As ContextMenuStrip
    Friend WithEvents PreviousViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents CompareTacticRptToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FullMarketViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrevViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsmVariableDetailByBrand As ToolStripMenuItem
    Friend WithEvents IEPatchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CambiarMercadoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsmPriceZones As ToolStripMenuItem
    Friend WithEvents ShowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TSM_Create_PricinAreas As ToolStripMenuItem
    Friend WithEvents SaveAsClipboardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RoutingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CROverrideToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FindAddressToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' ListBoxIcon, myGroupBox, ComboIcon and DORVANEXStyle are custom control types rather than
    ''' stock WinForms ones, so their behaviour depends on their own definitions.
    ''' </summary>
    Friend WithEvents ListBox1 As ListBoxIcon
    Friend WithEvents MyGroupBox1 As myGroupBox
    Friend WithEvents tsmAutomaticTactic2 As ToolStripMenuItem
    Friend WithEvents tsmDORVANEX As ToolStripMenuItem
    Friend WithEvents ROToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GlobalQCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsmTemplates As ToolStripMenuItem
    Friend WithEvents CrossTableQueryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SingleAreaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MultipleAreasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OnePagerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OnePagerPrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChangePasswordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TranslationsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button2 As Button
    Friend WithEvents ColorDmdAREASToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents chbNewsites As CheckBox
    Friend WithEvents TrafficToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents MapFunctionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Map_Fnt As Button
    Friend WithEvents DorvanexStyle1 As DORVANEXStyle
    Friend WithEvents CreateKMLWithOUTLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GMKMLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CreateExcelWithVarTrafficToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OnePagerPrint2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TestBatchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckExistingPhotosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsmImageLayers As ToolStripMenuItem
    Friend WithEvents UnlockTacticToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ArmarImagenDelMapaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SetOpacityToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CalculateBAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImagenesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EmpezarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ArmarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LAyersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DataVisualizationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BubbleChartToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OnePagerColombiaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TrendToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QuadAnalysisByTMToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MKTSettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tslCurrentView As ToolStripStatusLabel
    Friend WithEvents CRTestToolStripMenuItem As ToolStripMenuItem

    Private cntl As Control
    Private path1 As String
    ''' <summary>
    ''' Public counts that sit next to the outlet and flow arrays. No code shown here keeps them in
    ''' step with the array lengths.
    ''' </summary>
    Public Num_Outl As Integer
    Public Num_Flujos As Integer
    ''' <summary>
    ''' These arrays are declared with no bounds, so each is Nothing until it is ReDim'd or
    ''' assigned. Indexing one before that throws a NullReferenceException.
    ''' </summary>
    Public Latitudes() As Double
    Public Longitudes() As Double
    Public Label() As String
    Public Label2() As String
    Public HTML_LABEL() As String
    Public Brand() As String
    Public OUTL_ID() As String
    Public TYPE_OF_BUSINESS() As String
    Public tactic_Type() As String

    ''' <summary>
    ''' Six numbered volume series and seven score series per outlet, all held as Double. Like the
    ''' arrays above, they are unallocated until sized.
    ''' </summary>
    Public P1_Vol() As Double
    Public P2_Vol() As Double
    Public P3_Vol() As Double
    Public P4_Vol() As Double
    Public P5_Vol() As Double
    Public P6_Vol() As Double
    Public DMD_SCR() As Double
    Public TRAF_SCR() As Double
    Public FAC_SCR() As Double
    Public MERCH_SCR() As Double
    Public OPER_SCR() As Double
    Public AREA_SCR() As Double
    Public PRICE_SCR() As Double

    ''' <summary>
    ''' This is the only private array among the per-item data, so only this form's own code can
    ''' fill or read it.
    ''' </summary>
    Private DIFF() As Integer

    ''' <summary>
    ''' Integer counter. It defaults to 0 until code sets it.
    ''' </summary>
    Private ChartLabelsCount As Integer

    ''' <summary>
    ''' Flow data split across separate arrays by attribute. Each one must be sized on its own
    ''' before use.
    ''' </summary>
    Public FlujosID() As Integer
    Public FlujosToolTip() As String
    Public Flujos() As String
    Public FlujosLatitudes() As Double
    Public FlujosLongitudes() As Double
    Public FlujosConteosPropios() As Integer

#Region "Definitions Market `n Outlet Layer"

#End Region

    ''' <summary>
    ''' The field is typed by the interface, so any implementation of IInactivityMonitor can be
    ''' plugged in. It stays Nothing until one is assigned.
    ''' </summary>
    Private inactivityMonitor As UserInactivityMonitoring.IInactivityMonitor


    ''' <summary>
    ''' GDI import. It copies an nWidth by nHeight block of pixels from (xSrc, ySrc) in the source
    ''' device context to (x, y) in the destination. dwRop picks the raster operation. It returns
    ''' zero on failure. The handles must be valid device contexts for the duration of the call.
    ''' </summary>
    Declare Function BitBlt Lib "gdi32" (ByVal hDestDC As System.IntPtr, ByVal x As Int32, ByVal y As Int32, ByVal nWidth As Int32, ByVal nHeight As Int32, ByVal hSrcDC As System.IntPtr, ByVal xSrc As Int32, ByVal ySrc As Int32, ByVal dwRop As Int32) As Int32

    ''' <summary>
    ''' Integer field. Like any class-level Integer, it starts at 0.
    ''' </summary>
    Private STORE As Integer

    ''' <summary>
    ''' The map bounds are stored as Single, which gives about 7 significant digits. For example,
    ''' between 32 and 64 the step between neighbouring values is 2^-18 ≈ 3.8e-6, so a longitude
    ''' such as -58.3812345 is kept only to about -58.38123.
    ''' </summary>
    Private limit_max_lon As Single
    Private limit_min_lon As Single
    Private limit_max_lat As Single
    Private limit_min_lat As Single

    ''' <summary>
    ''' There is no As clause, so the field is typed Object. Every member access through it is
    ''' late-bound and is resolved only at run time.
    ''' </summary>
    Private frmOpenForm
    ''' <summary>
    ''' The field reuses the type name frmThematic as its own name. Inside this class, the bare name
    ''' refers to the field, not the type.
    ''' </summary>
    Private frmThematic As frmThematic
    ''' <summary>
    ''' Integer zoom level. It defaults to 0.
    ''' </summary>
    Private markerZoom As Integer
    ''' <summary>
    ''' In VB.NET, one As clause after a comma list applies to every name, so both Last_Lat and
    ''' Last_Lon are Single. They carry the same precision limits as the bounds above.
    ''' </summary>
    Private Last_Lat, Last_Lon As Single
    ''' <summary>
    ''' Class-level DataTable reference. It is Nothing until assigned.
    ''' </summary>
    Private tb As DataTable
    Private frmEjecutarTactic As Ejecutar_Estrategia



    ''' <summary>
    ''' Holds a reference to a child form, so that form can be reused rather than created again each
    ''' time.
    ''' </summary>
    Private frmNewSites1 As frmNewPotentialSites

    ''' <summary>
    ''' SRCCOPY is the standard BitBlt raster operation that copies source pixels straight to the
    ''' destination. It is meant to be passed as dwRop.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020
    ''' <summary>
    ''' Unlike Last_Lat and Last_Lon, the previous position is kept as Double. Comparing the two
    ''' pairs therefore mixes precisions: a Single converted to Double will not generally equal the
    ''' original Double value.
    ''' </summary>
    Private previousLat As Double, previousLng As Double, previousZoom As Integer
    Private frmShowZones1 As frmShowZones

    ''' <summary>
    ''' This is a two-dimensional array with no element type, so it is an Object array and each
    ''' numeric entry is boxed. It is Nothing until ReDim gives it both dimensions.
    ''' </summary>
    Private arrayHighwayPoints(,)
    ''' <summary>
    ''' Dim at class level declares a Private field. The count starts at 0 and is independent of the
    ''' actual bounds of arrayHighwayPoints.
    ''' </summary>
    Dim arrayHighwayPointsCount As Integer

End Class
