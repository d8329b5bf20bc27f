Namespace MISAVEL.WebControlInWinforms
    ''' <summary>
    ''' The declaration of the interface that is called in JS script.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(True)>
    Public Interface IMapControlInteractable
        ''' <summary>
        ''' Use this Interface to Activate controls from Map
        ''' </summary>
        Sub ActivateControls(address As String)
        ''' <summary>
        ''' Use this Interface to Edit Outlet
        ''' </summary>
        Sub OUTL_Run_Action(OUTL_ID As Integer, name As String)
        Sub setWherePriceZones(OUTL_ID As Integer)
        Sub endWherePriceZones()
        Sub OUTL_Run_Action2(OUTL_ID As Integer, OUTL_ID2 As Integer, name As String)
        Sub Edit_Flujos(Id As Integer)
        ''' <summary>
        ''' Coordinates arrive as text, and the implementing form must convert them to numbers.
        ''' </summary>
        Sub addNewPoint(lat As String, lon As String)
        Sub SaveMarkerInPolygone(OUTL As String, Area_ID As Integer)
        ''' <summary>
        ''' Lat and Lon are Single here, unlike the String coordinates elsewhere, so the same
        ''' seven-digit limit applies.
        ''' </summary>
        Sub SavePolygone(Lat As Single, Lon As Single, Area_ID As Integer)
        Sub ShowMarkersTactic(Tac As Integer)
        Sub PriceShowSelected(selected As String, level As Integer, myOUTL As String)
        Sub setZoom(zoom As String)
        Sub MapCenter(LatLon As String)
        Sub SaveLatLongFromAddress(Id As Integer, lat As String, lon As String)
        Sub selectCombo(OUTL As String)
        Sub setNewNB(Y As String, x As String)
        Sub setNewNBsites(Y As String, x As String)
        ''' <summary>
        ''' Two south-west/north-east corner pairs arrive as Single, which keeps about seven
        ''' significant digits, so a latitude such as 40.416775 is held only to roughly five
        ''' decimals.
        ''' </summary>
        Sub getScreenBoundsMapa(southWestLat As Single, southWestLng As Single, northEastLat As Single, northEastLng As Single, southWestLat1 As Single, southWestLng1 As Single, northEastLat1 As Single, northEastLng1 As Single)
        Sub Save_Flujos_Moved(Id As Integer, lat As String, lon As String)
        Sub IsoSelected(selected As String)
        Sub TASelected(selected As String)
        Sub SaveCalRout(from As Integer, OutletTo As Integer, Dist As Double, tacID As Integer, runMany As Boolean)
        Sub SelectedHighwayPoints(I As Integer, lat As String, lon As String)
        Sub SelectedHighwayPointsIni(numPoints As Integer)
        Sub SelectedHighwayPointsFinish(arrayLat As Object(), arrayLon As Object())
    End Interface

    ''' <summary>
    ''' This interface is used by windows forms winforms for DORVANEX PLANNER beta
    ''' Should be implemented to interact with the map
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(True)>
    Public Interface IMapControlInteractable_Start
        ''' <summary>
        ''' Use this Interface to Edit Outlet
        ''' </summary>
        Sub OUTL_Run_Action(OUTL_ID As Integer, name As String)
        ''' <summary>
        ''' These members have the same signatures as in IMapControlInteractable, so one method
        ''' whose Implements clause names both interfaces can serve both.
        ''' </summary>
        Sub setZoom(zoom As String)
        Sub MapCenter(LatLon As String)

    End Interface
End Namespace
