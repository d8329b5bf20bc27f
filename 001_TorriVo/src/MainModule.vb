''' <summary>
''' The program's globals: the market, the user's choices and the state that forms hand on to
''' each other. The start (ApplicationEvents) and DORVANEXBrowser_Load set the market values.
''' Model lives in QuabeRo.Utilitarios, which the engine reads; Model here reaches it.
''' </summary>
Public Module MainModule
    Public ApplicationName As String = "TorriVo"
    Public Language As String = "English"
    Public Version As Integer
    Public Market_Name As String = ""
    Public Country_Name As String = ""
    Public Survey_Date As String = ""
    Public Photos_Dir As String = ""
    Public Logos_Dir As String = ""
    Public PhotoListName() As String
    Public Nombre_Productos() As String
    Public ActiveProduct As Integer = 1
    Public nSubjectNum As Integer
    Public nSubjectOUTL As Integer
    Public Estacion As Integer
    Public New_EDS As Boolean
    Public Tactic_Counter As Integer
    Public Tipo_de_Tactica As Integer
    Public New_Tactic_File As Boolean
    Public New_Tactic_id As Integer
    Public Tactic_File_Name As String = ""
    Public NB_Cancel_Early As Boolean
    Public Called_From_ProcessTactic As Boolean
    Public Archivo_Source As String = ""
    Public gTacticCheckNodeWhere As String = ""
    Public WherePriceZones As String = ""
    Public AREAS_ID_MULTIPLES As String = ""
    Public gLat As Double
    Public gLong As Double

    Public Property Model As String
        Get
            Return QuabeRo.Utilitarios.Model
        End Get
        Set(value As String)
            QuabeRo.Utilitarios.Model = value
        End Set
    End Property

    ''' <summary>
    ''' Tip of the quad charts (ZedGraph PointValueEvent, shown with IsShowPointValues): the point's
    ''' curve and tag with its location and actual volume.
    ''' </summary>
    Public Function MyPointclickEvent(ByVal sender As ZedGraph.ZedGraphControl, ByVal pane As ZedGraph.GraphPane, ByVal curve As ZedGraph.CurveItem, ByVal iPt As Integer) As String
        Dim pt As ZedGraph.PointPair = curve(iPt)
        Return curve.Label.Text & " " & CStr(pt.Tag) & " - Loc: " & pt.X.ToString("#,##0") & " / Actual: " & pt.Y.ToString("#,##0")
    End Function
End Module
