' Builds the CR rows that pair outlets with a distance for one tactic, then hands the tactic to
' Run_Simulation_2012. Create_CR_withoutProduct takes each Tac_Type 2 outlet that IS_It_Chained
' does not report. For each one it refills the LatLon_Reference table with distances from that
' outlet and copies nearby sites into CR in both directions. It then adds pairs among the tactic's
' own outlets using the Distance function. Straight-line distances under 5 can then be swapped for
' road distances and written back through BatchUpdate_CR. LatLon_Reference is cleared by every
' Populate call, so it must be read right after it is filled. The module fields carry tactic, form
' and row state into the RequestCompletedrouting callback.
Imports TorriVo.BD
Module Funciones_Distancia
    ''' <summary>
    ''' Query text shared by the methods below; each caller overwrites it before use.
    ''' </summary>
    Dim Sql_Strg As String
    ''' <summary>
    ''' Current outlet row, shared by both CR builders and reassigned on every loop pass.
    ''' </summary>
    Dim dr_dist As DataRow
    ''' <summary>
    ''' Index into tbCalcRoute of the pair being routed. The synchronous loop and
    ''' RequestCompletedrouting both advance it, and the progress text is computed from it.
    ''' </summary>
    Public i_address As Integer = 0
    ''' <summary>
    ''' These three copies of Create_CR_withoutProduct's arguments let RequestCompletedrouting call
    ''' Run_Simulation_2012 after its last reply, when the original call has already returned.
    ''' </summary>
    Dim MainFormNew As Form
    Dim tactic_IDNew As Integer
    Dim runManyNew As Boolean = False
    ''' <summary>
    ''' One row per pair that needs a road distance: origin fromID, lat1, lon1 and destination ToID,
    ''' LATY_NUM, LONX_NUM.
    ''' </summary>
    Public tbCalcRoute As DataTable
    ''' <summary>
    ''' The tactic's CR rows whose CONV_RATE is null, edited in memory by fr_outl_id/to_outl_id and
    ''' later written back with BatchUpdate_CR.
    ''' </summary>
    Public tbCalcRouteCR As DataTable


    ''' <summary>
    ''' Builds the CR rows (pairs of outlets and their distance) for the Tac_Type 2 outlets of one
    ''' tactic, optionally swaps short straight-line distances for road distances, then runs the
    ''' simulation. Every path that raises no exception ends in Run_Simulation_2012, unless the CR
    ''' upload fails.
    ''' </summary>
    Public Sub Create_CR_withoutProduct(ByVal mainForm As Form, ByVal tactic_ID As Integer, ByVal runMany As Boolean)
        ' Stored first, before any query runs, so the fields already match this call if the
        ' asynchronous callback path is used.
        runManyNew = runMany
        MainFormNew = mainForm
        tactic_IDNew = tactic_ID
        Sql_Strg = "Select * from OUTL_TAC Where Tac_Type=2 and Tactic_ID=" & tactic_ID
        Dim distance_max As Single
        Dim tbOutlets As New DataTable
        tbOutlets = queryDataTable(Sql_Strg)
        distance_max = 0
        If tbOutlets.Rows.Count > 0 Then
            For m As Integer = 0 To tbOutlets.Rows.Count - 1 Step 1
                dr_dist = tbOutlets.Rows(m)
                ' Outlets that already have CR rows for this tactic, or for tactic 0, are skipped
                ' here. They still take part in the pairwise loop further down.
                If (Not IS_It_Chained(dr_dist.Item("OUTL_ID"), tactic_ID)) Then
                    ' The radius is chosen per outlet. Models other than JPCST use 10, or 20 for
                    ' TYPE_LOCATION 6.
                    If Model = "JPCST" Then
                        ' Example: a JPCST outlet with CI_CURVE 3 gets 8; CI_CURVE 1 or any other
                        ' value gets 5.
                        If dr_dist.Item("CI_CURVE") = 2 Then
                            distance_max = 12
                        ElseIf dr_dist.Item("CI_CURVE") = 3 Then
                            distance_max = 8
                        Else
                            distance_max = 5
                        End If
                    Else
                        If dr_dist.Item("TYPE_LOCATION") = 6 Then
                            distance_max = 20
                        Else
                            distance_max = 10
                        End If

                    End If

                    ' Fills LatLon_Reference with every non-Tac_Type-2 outlet and its distance
                    ' from this outlet. The inserts below read that table, so they must follow
                    ' this call before the next outlet clears it.
                    Populate_Latlon_Reference_4_Tactica_without_prod(dr_dist.Item("OUTL_ID"), dr_dist.Item("LATY_NUM"), dr_dist.Item("LONX_NUM"), 0)

                    ' Copies each reference site within the radius as a pair from this outlet,
                    ' with the distance stored as Conv_Rate. Example: radius 10, site at 7.3 gives
                    ' a row with Conv_Rate 7.3, while a site at 12 gives none. INSERT IGNORE makes
                    ' MySQL skip rows that would break a unique key instead of failing the
                    ' statement.
                    BD.QueryUpdate("INSERT IGNORE  INTO CR (TACTIC_ID, to_outl_id, Conv_Rate, fr_outl_id) SELECT " & tactic_ID & " AS TACTIC_ID, SITE_ID as to_outl_id, Distance As Conv_Rate, " & dr_dist.Item("OUTL_ID") & " as fr_outl_id FROM LatLon_Reference Where Distance<=" & distance_max)
                    ' The same sites in the opposite direction, so each nearby pair exists both
                    ' ways.
                    BD.QueryUpdate("INSERT IGNORE  INTO CR (TACTIC_ID, fr_outl_id, Conv_Rate, to_outl_id) SELECT " & tactic_ID & " AS TACTIC_ID, SITE_ID as fr_outl_id, Distance As Conv_Rate, " & dr_dist.Item("OUTL_ID") & " as to_outl_id FROM LatLon_Reference  Where Distance<=" & distance_max)
                    ' The outlet paired with itself at distance 0; the later updates exclude these
                    ' rows through FR_OUTL_ID <> TO_OUTL_ID.
                    BD.QueryUpdate("insert IGNORE into CR (TACTIC_ID, fr_outl_id, to_outl_id, Conv_Rate) Values (" & tactic_ID & ", " & dr_dist.Item("OUTL_ID") & ", " & dr_dist.Item("OUTL_ID") & ", 0)")


                End If
            Next
            ' LatLon_Reference held only non-Tac_Type-2 sites, so pairs among the tactic's own
            ' outlets are built here. This needs at least two outlets.
            If (tbOutlets.Rows.Count > 1) Then
                Dim dr_dist_others As DataRow
                For i_other As Integer = 0 To tbOutlets.Rows.Count - 1 Step 1
                    dr_dist_others = tbOutlets.Rows(i_other)

                    ' Every ordered pair is visited, so A→B and B→A are tested separately. The
                    ' radius comes from the "from" row dr_dist. Example (JPCST): A has CI_CURVE 2
                    ' (12), B has CI_CURVE 1 (5), and they are 7 apart. A→B is inserted and B→A is
                    ' not.
                    For i As Integer = 0 To tbOutlets.Rows.Count - 1 Step 1
                        dr_dist = tbOutlets.Rows(i)
                        If dr_dist_others.Item("OUTL_ID") <> dr_dist.Item("OUTL_ID") Then
                            If Model = "JPCST" Then
                                If dr_dist.Item("CI_CURVE") = 2 Then
                                    distance_max = 12
                                ElseIf dr_dist.Item("CI_CURVE") = 3 Then
                                    distance_max = 8
                                Else
                                    distance_max = 5
                                End If
                            Else
                                ' Outside JPCST the pairwise radius is 5, not the 10 or 20 used
                                ' for reference sites above.
                                distance_max = 5
                            End If
                            ' Distance takes longitude before latitude. Despite its name, distr_km
                            ' holds Distance's result, which is scaled by 3963 into miles.
                            Dim distr_km As Double = Distance(Double.Parse(dr_dist.Item("LONX_NUM").ToString()), Double.Parse(dr_dist.Item("LATY_NUM").ToString()), Double.Parse(dr_dist_others.Item("LONX_NUM").ToString()), Double.Parse(dr_dist_others.Item("LATY_NUM").ToString))
                            If distr_km < distance_max Then
                                ' The invariant culture keeps a decimal point in the SQL text
                                ' whatever the machine's locale, so 7.25 is written as "7.25",
                                ' never "7,25".
                                BD.QueryInsert("insert IGNORE into CR (TACTIC_ID, fr_outl_id, to_outl_id, Conv_Rate) Values (" & _
                                               tactic_ID & ", " & _
                                               dr_dist.Item("OUTL_ID") & ", " & _
                                               dr_dist_others.Item("OUTL_ID") & ", " & _
                                               distr_km.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")")
                            End If
                        End If
                    Next
                Next i_other
            End If

        End If
        ' Reads the first SETTINGS row, so SETTINGS must hold at least one row. Road routing runs
        ' only when this value and My.Settings.ATCF are both 0.
        Dim DeviceInst As Boolean = QueryView("select AsTheCrowFlies from SETTINGS").Rows(0).Item(0)
        If tbOutlets.Rows.Count > 0 And DeviceInst = 0 And My.Settings.ATCF = 0 Then
            ' Saves the straight-line distance in ORIG_CR for every non-self row of the tactic.
            ' This includes rows from earlier runs, and it gives failed route requests a value to
            ' fall back to.
            BD.QueryUpdate("update CR set ORIG_CR= CONV_RATE where FR_OUTL_ID <> TO_OUTL_ID and TACTIC_ID= " & tactic_ID)

            ' Marks short pairs for routing by nulling CONV_RATE. Example: ORIG_CR 3.2 becomes
            ' null and is routed; 6.1 keeps its straight-line value.
            BD.QueryUpdate("update CR set CONV_RATE= null where ORIG_CR < 5 and FR_OUTL_ID <> TO_OUTL_ID " & _
                           "  and TACTIC_ID= " & tactic_ID)
            Dim Sql_str As String = "SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM " & _
                    "FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.TO_OUTL_ID " & _
                    "FROM OUTL_TAC as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.FR_OUTL_ID " & _
                    "where CONV_RATE is null and OUTL1.TACTIC_ID= " & tactic_ID & "  and   CR.TACTIC_ID= OUTL1.TACTIC_ID " & _
                   ") AS tab1 INNER JOIN OUTL AS EDS ON EDS.OUTL_ID=tab1.TO_OUTL_ID  " & _
                   "UNION SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.FR_OUTL_ID FROM OUTL as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.TO_OUTL_ID where CONV_RATE is null and CR.TACTIC_ID= " & tactic_ID & ")  " & _
                   "AS tab1 INNER JOIN OUTL_TAC AS EDS ON EDS.OUTL_ID=tab1.FR_OUTL_ID and EDS.TACTIC_ID= " & tactic_ID & "  UNION SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.FR_OUTL_ID FROM OUTL_TAC as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.TO_OUTL_ID where CONV_RATE is null and OUTL1.TACTIC_ID= " & tactic_ID & "  and   CR.TACTIC_ID= OUTL1.TACTIC_ID )  " & _
                    " AS tab1 INNER JOIN OUTL_TAC AS EDS ON EDS.OUTL_ID=tab1.FR_OUTL_ID and EDS.TACTIC_ID= " & tactic_ID & " "


            ' Four branches, joined by UNION, which drops duplicate rows. Each branch pairs a
            ' null-CONV_RATE CR row with coordinates for both ends, taking one end from OUTL_TAC
            ' and the other from OUTL. In the second and fourth branches OUTL1 joins on
            ' CR.TO_OUTL_ID, so fromID is that row's to-outlet. The lookup by fr_outl_id=fromID
            ' then finds the row of the opposite direction, if one exists.
            Sql_str = "SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM " & _
                    "FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.TO_OUTL_ID " & _
                    "FROM OUTL_TAC as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.FR_OUTL_ID " & _
                    "where CONV_RATE is null and OUTL1.TACTIC_ID=  " & tactic_ID & "  and   CR.TACTIC_ID= OUTL1.TACTIC_ID " & _
                   ") AS tab1 INNER JOIN OUTL AS EDS ON EDS.OUTL_ID=tab1.TO_OUTL_ID " & _
                   "UNION SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.FR_OUTL_ID FROM OUTL as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.TO_OUTL_ID where CONV_RATE is null and CR.TACTIC_ID=  " & tactic_ID & ")  " & _
                   "AS tab1 INNER JOIN OUTL_TAC AS EDS ON EDS.OUTL_ID=tab1.FR_OUTL_ID and EDS.TACTIC_ID=  " & tactic_ID & " UNION " & _
                   "SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM " & _
                    "FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.TO_OUTL_ID " & _
                    "FROM OUTL as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.FR_OUTL_ID " & _
                    "where CONV_RATE is null and CR.TACTIC_ID=  " & tactic_ID & ")  " & _
                    "AS tab1 INNER JOIN OUTL_TAC AS EDS ON EDS.OUTL_ID=tab1.TO_OUTL_ID and EDS.TACTIC_ID=  " & tactic_ID & " " & _
                    "UNION " & _
                    "SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM  " & _
                    "(SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.FR_OUTL_ID FROM OUTL_TAC as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.TO_OUTL_ID where CONV_RATE is null and OUTL1.TACTIC_ID=  " & tactic_ID & " " & _
                    " and   CR.TACTIC_ID= OUTL1.TACTIC_ID )   " & _
                    "AS tab1 INNER JOIN OUTL AS EDS ON EDS.OUTL_ID=tab1.FR_OUTL_ID "
            tbCalcRoute = BD.QueryView(Sql_str)

            Sql_str = "select TACTIC_ID,FR_OUTL_ID,TO_OUTL_ID,CONV_RATE,GM, ORIG_CR from CR " & _
             "where " & _
             "CONV_RATE is null  and TACTIC_ID= " & tactic_ID & " "
            ' These rows are the only ones edited and uploaded; matching uses the outlet pair
            ' only, since every row here has the same TACTIC_ID.
            tbCalcRouteCR = BD.QueryView(Sql_str)

            ' With nothing to route, the simulation still runs, and any rows nulled above keep a
            ' null CONV_RATE in the database.
            If tbCalcRoute.Rows.Count = 0 Then
                MsgBox("there is not CR to run with routing, this is probaly because there is not any OUTL/Store in 5 miles radius.")
                If Model = "LAGAS" Or Model = "NAGAS" Then
                    Modelo.Run_Simulation_2012(mainForm, tactic_ID, Utilities2.MyProgessBarTactic, Utilities2.mystatusStripTactic, runMany)
                Else
                    Modelo.Run_Simulation_2012(mainForm, tactic_ID, Utilities2.MyProgessBarTactic, Utilities2.mystatusStripTactic, runMany)
                End If
                Exit Sub
            End If
            i_address = 0
            ' i_address is the module field, so the progress text and the callback path see the
            ' same counter.
            For i_address = 0 To tbCalcRoute.Rows.Count - 1 Step 1
                ' PointLatLng takes latitude first, so lat1/lon1 form the origin and
                ' LATY_NUM/LONX_NUM the destination.
                Dim Origin As GMap.NET.PointLatLng = New GMap.NET.PointLatLng(tbCalcRoute.Rows(i_address).Item("lat1"), tbCalcRoute.Rows(i_address).Item("lon1"))
                Dim Destination As GMap.NET.PointLatLng = New GMap.NET.PointLatLng(tbCalcRoute.Rows(i_address).Item("LATY_NUM"), tbCalcRoute.Rows(i_address).Item("LONX_NUM"))
                Try
                    ' The route request is synchronous, one request per pair. Any exception in
                    ' this block is caught, and that pair falls back to its ORIG_CR value.
                    Dim R As GMap.NET.MapRoute = GMap.NET.MapProviders.GoogleMapProvider.Instance.GetRoute(Origin, Destination, False, False, 16)
                    ' If GetRoute returns Nothing, reading R.Points throws and the Catch below
                    ' restores ORIG_CR.
                    Dim R_Layer As GMap.NET.WindowsForms.GMapRoute = New GMap.NET.WindowsForms.GMapRoute(R.Points, "My route")
                    ' Only the first matching row is updated; when none matches, the routed
                    ' distance is dropped.
                    Dim res() As DataRow = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i_address).Item("fromID") & " and to_outl_id=" & tbCalcRoute.Rows(i_address).Item("ToID"))
                    If (res.Length > 0) Then
                        Dim r_row As DataRow = res(0)
                        ' The route length is in kilometres, and 0.621371192 converts it to miles.
                        ' Example: 8.0 km gives about 4.97, stored in both GM and CONV_RATE.
                        r_row.Item("GM") = R_Layer.Distance * 0.621371192
                        r_row.Item("CONV_RATE") = R_Layer.Distance * 0.621371192
                    Else
                        Dim stop_here As Integer = 0
                    End If
                Catch ex As Exception
                    Dim res_fail() As DataRow = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i_address).Item("fromID") & " and to_outl_id=" & tbCalcRoute.Rows(i_address).Item("ToID"))
                    If (res_fail.Length > 0) Then
                        ' Only CONV_RATE falls back to the straight-line value; GM stays null for
                        ' that pair.
                        res_fail(0).Item("CONV_RATE") = res_fail(0).Item("ORIG_CR")
                    End If
                End Try
                ' Computed before the counter advances, so with 4 rows the text shows 0, 25, 50
                ' and 75%, never 100%.
                Utilities2.mystatusStripTactic.Text = "Conv. Rate " & Math.Round((i_address / tbCalcRoute.Rows.Count) * 100, 1) & "%"
                ' Lets the window repaint and update the status text during the blocking route
                ' loop.
                Application.DoEvents()

            Next

            ' If the update fails, the simulation is not run.
            If Not BatchUpdate_CR(tbCalcRouteCR, 0) Then 'we run this code to upload first to avoid duplicating 
                MsgBox("CR upload failed, the simulation was not run.")
                Exit Sub
            End If
            Modelo.Run_Simulation_2012(mainForm, tactic_ID, Utilities2.MyProgessBarTactic, Utilities2.mystatusStripTactic, runMany)
        Else
            ' Routing is off or there are no outlets, so the simulation uses the straight-line CR
            ' values.
            Modelo.Run_Simulation_2012(mainForm, tactic_ID, Utilities2.MyProgessBarTactic, Utilities2.mystatusStripTactic, runMany)
        End If
    End Sub
    ''' <summary>
    ''' Callback for one asynchronous directions request. It handles the reply for row i_address,
    ''' then issues the request for the next row, so calls run one after another. After the last row
    ''' it uploads and, if that succeeds, runs the simulation with the stored module fields.
    ''' </summary>
    Private Sub RequestCompletedrouting(ByVal result As IAsyncResult)
        ' The state object is the HttpWebRequest passed to BeginGetResponse, so the callback can
        ' finish its own request.
        Dim requesrouting As System.Net.HttpWebRequest = result.AsyncState
        ' These lines run before the Try, so an exception from EndGetResponse or from loading the
        ' XML is not handled here and no further request is issued.
        Dim myHttpWebResponse As System.Net.HttpWebResponse = CType(requesrouting.EndGetResponse(result), System.Net.HttpWebResponse)
        Dim rezultatrouting As New System.Xml.XmlDocument()
        rezultatrouting.Load(myHttpWebResponse.GetResponseStream())
        Dim nodestatusrouting = rezultatrouting.SelectSingleNode("//status")
        Try
            ' Any exception inside this Try leaves i_address unchanged, so after the message box
            ' the same pair is requested again.
            If nodestatusrouting.innerText = "OK" Then
                Dim nodedistancerouting = rezultatrouting.SelectSingleNode("/DirectionsResponse/route/leg/distance/text")
                Dim nodedurationrouting = rezultatrouting.SelectSingleNode("/DirectionsResponse/route/leg/duration/text")
                Dim res() As DataRow = tbCalcRouteCR.Select("fr_outl_id=" & 123456789 & " and to_outl_id=" & 123456789 & "")
                If (res.Length > 0) Then
                    Dim r_row As DataRow = res(0)
                    ' Example: "8.0 km" becomes "8.0", is converted to Single and multiplied by
                    ' 0.621371192, giving about 4.97 miles.
                    If (nodedistancerouting.innerText.ToString.Contains("km")) Then
                        Dim miles As Single = nodedistancerouting.innerText.ToString.Replace(" km", "")
                        r_row.Item("GM") = miles * 0.621371192
                        r_row.Item("CONV_RATE") = miles * 0.621371192
                    ElseIf (nodedistancerouting.innerText.ToString.Contains(" mi")) Then
                        ' Values already in miles are stored as the remaining text, such as "3.1"
                        ' from "3.1 mi", and the DataRow converts it to the column's type.
                        r_row.Item("GM") = nodedistancerouting.innerText.ToString.Replace(" mi", "")
                        r_row.Item("CONV_RATE") = nodedistancerouting.innerText.ToString.Replace(" mi", "")
                    Else
                        Dim stop_here As Integer = 0
                        ' A unit text of any other kind leaves the row unchanged, and the counter
                        ' still advances.
                        MsgBox("we need to control this format:" & nodedistancerouting.innerText)
                    End If
                End If
                ' The counter advances only after a reply has been handled, so each pair gets
                ' exactly one answered request.
                i_address += 1
            ElseIf nodestatusrouting.innerText = "OVER_QUERY_LIMIT" Then
                '*****Delay 2.5 seconds 
                Dim MySecondsrouting As Double = 2.5
                Dim stoptimerouting As DateTime = Now.AddSeconds(MySecondsrouting)
                ' The counter is not advanced on this status, so the same pair is requested again
                ' after this wait plus the usual 0.3-second pause.
                Do While (Now <= stoptimerouting)
                    Application.DoEvents()
                Loop
            Else
                Dim res() As DataRow = tbCalcRouteCR.Select("fr_outl_id=" & 123456789 & " and to_outl_id=" & 123456789 & "")
                Dim theRequest As String = "http://maps.googleapis.com/maps/api/directions/xml?origin=" & tbCalcRoute.Rows(i_address).Item("lat1") & "," & tbCalcRoute.Rows(i_address).Item("lon1") & "&destination=" & tbCalcRoute.Rows(i_address).Item("LATY_NUM") & "," & tbCalcRoute.Rows(i_address).Item("LONX_NUM") & "&sensor=false"
                If (res.Length > 0) Then
                    Dim r_row As DataRow = res(0)
                    ' -1 marks a pair whose reply was neither OK nor a rate limit, so it can be
                    ' told apart from a real distance.
                    r_row.Item("GM") = -1
                    r_row.Item("CONV_RATE") = -1
                End If
                i_address += 1
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Utilities2.mystatusStripTactic.Visible = True
        ' Example: after 3 of 12 pairs the text reads " Calculating CR: 25 % ". Math.Round with no
        ' digits gives a whole number.
        Utilities2.mystatusStripTactic.Text = IIf(Language = "Spanish", " Calculando CR: ", " Calculating CR: ") & Math.Round((i_address * 100) / tbCalcRoute.Rows.Count).ToString & " % "
        Application.DoEvents()
        ' While rows remain, the next request is issued from inside this callback, so requests run
        ' strictly one at a time. The module fields must not be changed by another run until the
        ' chain ends.
        If i_address <= tbCalcRoute.Rows.Count - 1 Then
            Dim MySecondsrouting As Double = 0.3
            Dim stoptimerouting As DateTime = Now.AddSeconds(MySecondsrouting)
            Do While (Now <= stoptimerouting)
                Application.DoEvents()
            Loop
            Dim requesrouting2 As System.Net.HttpWebRequest = TryCast(System.Net.WebRequest.Create("http://maps.googleapis.com/maps/api/directions/xml?origin=" & tbCalcRoute.Rows(i_address).Item("lat1") & "," & tbCalcRoute.Rows(i_address).Item("lon1") & "&destination=" & tbCalcRoute.Rows(i_address).Item("LATY_NUM") & "," & tbCalcRoute.Rows(i_address).Item("LONX_NUM") & "&sensor=false"), System.Net.HttpWebRequest)
            requesrouting2.Timeout = 20000
            requesrouting2.Method = "GET"
            ' This method is its own callback, and the request travels as the state object read
            ' back at the top.
            Dim _asyncResult = requesrouting2.BeginGetResponse(New AsyncCallback(AddressOf RequestCompletedrouting), requesrouting2)
        Else
            Utilities2.mystatusStripTactic.Text = IIf(Language = "Spanish", " Subiendo Resultados del CR: ", " Uploading CR: ")
            Application.DoEvents()
            If BatchUpdate_CR(tbCalcRouteCR, 1) Then
                Modelo.Run_Simulation_2012(MainFormNew, tactic_IDNew, Utilities2.MyProgessBarTactic, Utilities2.mystatusStripTactic, runManyNew)
            Else
                MsgBox("CR upload failed, the simulation was not run.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes GM and CONV_RATE of the table's modified rows to CR, matching on TACTIC_ID,
    ''' FR_OUTL_ID and TO_OUTL_ID. The table must hold those five columns. Only an update command is
    ''' set, so an added or deleted row makes Update throw. Every exception is turned into False,
    ''' and callers use that to decide whether to run the simulation.
    ''' </summary>
    Public Function BatchUpdate_CR(ByVal dataTable As DataTable, ByVal batchSize As Integer) As Boolean
        Try
            Dim connectionString As String = getConnecionString()
            Using connection As New MySql.Data.MySqlClient.MySqlConnection(connectionString)
                Dim adapter As New MySql.Data.MySqlClient.MySqlDataAdapter()

                connection.Open()


                adapter.UpdateCommand = New MySql.Data.MySqlClient.MySqlCommand( _
                    "UPDATE CR SET GM=@GM,CONV_RATE=@CONV_RATE WHERE TACTIC_ID=@TACTIC_ID and FR_OUTL_ID=@FR_OUTL_ID and TO_OUTL_ID=@TO_OUTL_ID;", connection)

                ' Each parameter is bound to the source column of the same name, so each row's
                ' current values fill the statement.
                adapter.UpdateCommand.Parameters.Add("@FR_OUTL_ID", MySql.Data.MySqlClient.MySqlDbType.Int32, 11, "FR_OUTL_ID")
                adapter.UpdateCommand.Parameters.Add("@TO_OUTL_ID", MySql.Data.MySqlClient.MySqlDbType.Int32, 11, "TO_OUTL_ID")
                adapter.UpdateCommand.Parameters.Add("@TACTIC_ID", MySql.Data.MySqlClient.MySqlDbType.Int32, 11, "TACTIC_ID")
                adapter.UpdateCommand.Parameters.Add("@CONV_RATE", MySql.Data.MySqlClient.MySqlDbType.Double, 15, "CONV_RATE")
                adapter.UpdateCommand.Parameters.Add("@GM", MySql.Data.MySqlClient.MySqlDbType.Double, 15, "GM")
                ' Batched updates require None or OutputParameters; None also means nothing is
                ' read back into the rows.
                adapter.UpdateCommand.UpdatedRowSource = UpdateRowSource.None

                ' A batch size of 0 lets the provider send as many updates per round trip as it
                ' can.
                adapter.UpdateBatchSize = 0
                ' On success each row's changes are accepted, so a second call with the same table
                ' sends nothing.
                Dim i As Integer = adapter.Update(dataTable)

                connection.Close()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Per-product variant: it reads VVSR_PROCESSING rows of one ref_prod and uses a fixed 5.0
    ''' radius. It only fills CR and neither routes nor starts a simulation.
    ''' </summary>
    Public Sub Create_CR_OrinalCode(ByVal CRProd As Integer, ByVal tactic_ID As Integer)
        Sql_Strg = "Select * from VVSR_PROCESSING Where Tac_Type=2 and ref_prod=" & CRProd & ";"
        Dim tbOutlets As New DataTable
        tbOutlets = queryDataTable(Sql_Strg)

        If tbOutlets.Rows.Count > 0 Then
            For m As Integer = 0 To tbOutlets.Rows.Count - 1 Step 1
                dr_dist = tbOutlets.Rows(m)
                ' Debug.Print calls are dropped from release builds together with their arguments,
                ' so this extra query runs only in debug builds.
                Debug.Print(IS_It_Chained(dr_dist.Item("OUTL_ID"), tactic_ID))
                If (Not IS_It_Chained(dr_dist.Item("OUTL_ID"), tactic_ID)) Then
                    Populate_Latlon_Reference_4_Tactica(dr_dist.Item("OUTL_ID"), dr_dist.Item("LATY_NUM"), dr_dist.Item("LONX_NUM"), CRProd)
                    ' The reference table here holds every outlet of the product, including this
                    ' one, so SITE_ID<> keeps the outlet from pairing with itself at distance 0.
                    ' The explicit self row follows.
                    BD.QueryUpdate("INSERT INTO CR (TACTIC_ID, to_outl_id, Conv_Rate, fr_outl_id) " & _
                                                                                             "SELECT " & tactic_ID & " AS TACTIC_ID, " & _
                                                                                                             "SITE_ID as to_outl_id, " & _
                                                                                                             "Distance As Conv_Rate, " & _
                                                                                                             dr_dist.Item("OUTL_ID") & " as fr_outl_id " & _
                                                                                             "FROM LatLon_Reference " & _
                                                                                             "Where Distance<=5.0 and SITE_ID<>" & dr_dist.Item("OUTL_ID"))
                    BD.QueryUpdate("INSERT INTO CR (TACTIC_ID, fr_outl_id, Conv_Rate, to_outl_id) " & _
                                                                                             "SELECT " & tactic_ID & " AS TACTIC_ID, " & _
                                                                                                             "SITE_ID as fr_outl_id, " & _
                                                                                                             "Distance As Conv_Rate, " & _
                                                                                                             dr_dist.Item("OUTL_ID") & " as to_outl_id " & _
                                                                                             "FROM LatLon_Reference  Where Distance<=5.0 and SITE_ID<>" & dr_dist.Item("OUTL_ID"))
                    BD.QueryUpdate("insert into CR (TACTIC_ID, fr_outl_id, to_outl_id, Conv_Rate) " & _
                                                                        "Values (" & tactic_ID & ", " & _
                                                                        dr_dist.Item("OUTL_ID") & ", " & _
                                                                        dr_dist.Item("OUTL_ID") & ", " & _
                                                                        "0)")
                    Debug.Print("Calculating CR for: " & dr_dist.Item("OUTL_ID") & "Product: " & CRProd)
                End If
            Next
            If (tbOutlets.Rows.Count > 1) Then
                Dim dr_dist_others As DataRow
                For i_other As Integer = 0 To tbOutlets.Rows.Count - 1 Step 1
                    dr_dist_others = tbOutlets.Rows(i_other)

                    For i As Integer = 0 To tbOutlets.Rows.Count - 1 Step 1
                        dr_dist = tbOutlets.Rows(i)
                        If dr_dist_others.Item("OUTL_ID") <> dr_dist.Item("OUTL_ID") Then

                            Dim distr_km As Double = Distance(Double.Parse(dr_dist.Item("LONX_NUM").ToString()), Double.Parse(dr_dist.Item("LATY_NUM").ToString()), Double.Parse(dr_dist_others.Item("LONX_NUM").ToString()), Double.Parse(dr_dist_others.Item("LATY_NUM").ToString))
                            ' Same ordered-pair pass as in Create_CR_withoutProduct, but with one
                            ' radius for every outlet, so A→B and B→A are inserted together.
                            If distr_km < 5.0 Then
                                BD.QueryUpdate("insert into CR (TACTIC_ID, fr_outl_id, to_outl_id, Conv_Rate) Values (" & _
                                               tactic_ID & ", " & _
                                               dr_dist.Item("OUTL_ID") & ", " & _
                                               dr_dist_others.Item("OUTL_ID") & ", " & _
                                               distr_km & ")")
                            End If
                        End If
                    Next
                Next i_other
            End If

        End If
        tbOutlets.Dispose()
    End Sub
    ''' <summary>
    ''' Returns True when CR holds a row from EDS_num with OVR_CR null for this tactic or for tactic
    ''' 0. Example: a TACTIC_ID 0 row for the outlet makes it count as chained for every tactic.
    ''' Rows with OVR_CR set never count.
    ''' </summary>
    Private Function IS_It_Chained(ByVal EDS_num As Double, ByVal mytacticid As Integer)
        Dim outlets As New DataTable
        'We need to know if this site is already in the CR table for this tacticID in other cases it is not needed to run CR again
        outlets = BD.queryDataTable("Select  CR.FR_OUTL_ID, TACTIC_ID " & _
                                        " FROM CR   Where ((CR.FR_OUTL_ID=" & EDS_num & ") AND (TACTIC_ID=" & mytacticid & " OR TACTIC_ID=0) And (CR.OVR_CR is null)) " & _
                                            "GROUP BY CR.FR_OUTL_ID, TACTIC_ID;") '' changed this code because the outlets already chained are in the Cr and not in the outl_tacn
        If outlets.Rows.Count > 0 Then
            IS_It_Chained = True
        Else
            IS_It_Chained = False
        End If
        outlets.Dispose()
    End Function

    ''' <summary>
    ''' Rebuilds the shared LatLon_Reference table for one product. It clears the table, copies that
    ''' product's outlets, then sets each Distance through the database function GetDistance. The
    ''' centre is passed latitude first, in invariant-culture text.
    ''' </summary>
    Public Sub Populate_Latlon_Reference_4_Tactica(ByVal OutletNum As Double, _
                                          ByVal Latitud As Double, _
                                          ByVal Longitud As Double, _
                                          ByVal LatLonProd As Integer)

        BD.QueryUpdate("Delete  from LatLon_Reference;")
        BD.QueryUpdate("insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM)  " & _
                       "SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.LATY_NUM, VVSR_PROCESSING.LONX_NUM " & _
                       " FROM VVSR_PROCESSING  where ref_prod=" & LatLonProd & ";")
        BD.ExecuteQuerytAlter("Update LatLon_Reference Set Distance = GetDistance(" & Latitud.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                                                    "," & Longitud.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                                                    ",LATY_NUM,LONX_NUM)")

        ' A site whose Distance is still null gets 0.0, which passes every Distance<=radius filter
        ' in the callers.
        BD.QueryUpdate("UPDATE LatLon_Reference SET Distance = 0.0 where Distance is null")
    End Sub
    ''' <summary>
    ''' Same rebuild as Populate_Latlon_Reference_4_Tactica, but the source is every distinct outlet
    ''' whose Tac_Type is not 2, with no product filter.
    ''' </summary>
    Public Sub Populate_Latlon_Reference_4_Tactica_without_prod(ByVal OutletNum As Double, _
                                          ByVal Latitud As Double, _
                                          ByVal Longitud As Double, _
                                          ByVal LatLonProd As Integer)

        BD.QueryUpdate("Delete  from LatLon_Reference;")
        BD.QueryUpdate("insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM)  " & _
                       "SELECT distinct VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.LATY_NUM, VVSR_PROCESSING.LONX_NUM " & _
                       " FROM VVSR_PROCESSING  where Tac_Type<>2 ;")

        BD.ExecuteQuerytAlter("Update LatLon_Reference Set Distance = GetDistance(" & Latitud.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                                                    "," & Longitud.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                                                    ",LATY_NUM,LONX_NUM)")

        BD.QueryUpdate("UPDATE LatLon_Reference SET Distance = 0.0 where Distance is null")
    End Sub

    ''' <summary>
    ''' Rebuilds LatLon_Reference from VVSR for one product, computing Distance in SQL with the
    ''' spherical law of cosines.
    ''' </summary>
    Public Sub Populate_Latlon_Reference(ByVal OutletNum As Double, _
                                          ByVal Latitud As Double, _
                                          ByVal Longitud As Double, _
                                          ByVal LatLonProd As Integer)

        BD.QueryUpdate("Delete  from LatLon_Reference;")
        BD.QueryUpdate("insert into LatLon_Reference (SITE_ID, " & _
                                                "LATY_NUM, " & _
                                                "LONX_NUM) " & _
                                     "SELECT VVSR.OUTL_ID As SITE_ID, " & _
                                       "VVSR.LATY_NUM, " & _
                                       "VVSR.LONX_NUM  " & _
                                     "FROM VVSR " & _
                                     "where ref_prod=" & LatLonProd)
        ' ACOS gives the arc in degrees; times 60 nautical miles per degree and 1.1515 gives
        ' statute miles, so one degree of arc is about 69.09 miles.
        BD.QueryUpdate("Update LatLon_Reference  " & _
                        "set Distance = (ACOS(SIN(" & Latitud & "* PI() / 180) " & _
                        "* SIN(LATY_NUM * PI() / 180) + COS(" & Latitud & "* PI() / 180)  " & _
                        "* COS(LATY_NUM * PI() / 180) * COS((" & Longitud & "- LONX_NUM)* PI() / 180)) " & _
                        "* 180 / PI()) * 60 * 1.1515 " & _
                        "where SITE_ID<>" & OutletNum & ";")
        ' The centre outlet, and any row whose formula gave null, ends with Distance 0.0.
        BD.QueryUpdate("UPDATE LatLon_Reference SET Distance = 0.0 where Distance is null")
    End Sub
    ''' <summary>
    ''' Great-circle distance in miles between two points given as degrees, longitude before
    ''' latitude.
    ''' </summary>
    Public Function Distance(ByVal fr_lon As Double, ByVal fr_lat As Double, ByVal to_lon As Double, ByVal to_lat As Double) As Double
        ' Find the distance between two Lat/Lon points
        Dim d As Double = 0
        Dim y As Double = 0
        'Convert to radians
        Dim r As Double = 0.01745329252
        ' For identical points y could round just above 1, and Sqrt(1 - y * y) would then be NaN,
        ' so 0 is returned first.
        If fr_lon = to_lon And fr_lat = to_lat Then Return 0
        fr_lat *= r
        fr_lon *= r
        to_lat *= r
        to_lon *= r
        'Sine and Cosine
        y = Math.Sin(fr_lat) * Math.Sin(to_lat) + Math.Cos(fr_lat) * Math.Cos(to_lat) * Math.Cos(to_lon - fr_lon)
        ' Atan(Sqrt(1 - y²) / y) is the central angle when y is positive, and a negative angle
        ' when y is negative.
        d = Math.Atan(Math.Sqrt(1 - y * y) / y)
        ' For negative y, this term is 3.14 and moves the angle into the second quadrant; for
        ' positive y it is 0.
        d += 3.14 * (y - Math.Abs(y)) / (2 * y)
        'Find the distance in miles
        d *= 3963
        ' Rounded to 5 decimals, so callers compare and store at most 0.00001-mile precision.
        d = Math.Round(d, 5)
        'Return the value
        Return d
    End Function
End Module
