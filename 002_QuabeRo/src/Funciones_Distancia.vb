' Builds and refines CR rows, which store a per-tactic distance between two outlets as CONV_RATE,
' for a tactic's type-2 outlets. Straight-line distances come from two sources: SQL over the
' LatLon_Reference scratch table, which one of the Populate_Latlon_Reference routines refills per
' outlet, and the in-code Distance function for pairs of type-2 outlets. Create_CR_withoutProduct
' can then replace short distances with road distances from Google Directions or OpenStreetMap,
' saving them through BatchUpdate_CR before the simulation runs. Module fields carry state between
' calls, so the scratch table and dr_dist reflect whichever outlet was handled last.
Imports MySql.Data.MySqlClient
Imports BCGbd

Public Module Funciones_Distancia
    Private Sql_Strg As String
    ''' <summary>
    ''' Current outlet row, shared by the loops of both CR builders. After a run it still holds the
    ''' last row visited, and Create_CR_withoutProduct reads it again when nothing needs routing.
    ''' </summary>
    Private dr_dist As DataRow
    ''' <summary>
    ''' Set on entry to Create_CR_withoutProduct and passed to Run_Simulation_2012 on every branch.
    ''' </summary>
    Private MainFormNew As Form
    Private tactic_IDNew As Integer

    ''' <summary>
    ''' Pairs awaiting routing, each with from and to coordinates. Filled only on the routing branch
    ''' and left in place after the call.
    ''' </summary>
    Public tbCalcRoute As DataTable
    ''' <summary>
    ''' In-memory copy of the CR rows whose CONV_RATE is null. The routing loop edits its GM and
    ''' CONV_RATE, and BatchUpdate_CR saves those edits.
    ''' </summary>
    Public tbCalcRouteCR As DataTable
    ''' <summary>
    ''' This builds CR rows for a tactic's type-2 outlets that have no rows yet. It optionally
    ''' refines short pairs with road distances. Every branch ends by running the simulation,
    ''' unless saving the routed rates fails.
    ''' </summary>
    Public Sub Create_CR_withoutProduct(mainForm As Form, pBar As ToolStripProgressBar, stBar As ToolStripLabel, tactic_ID As Integer, runMany As Boolean, atcf As Integer, Language As String)
        MainFormNew = mainForm
        tactic_IDNew = tactic_ID
        ' Only type-2 outlets of this tactic are selected here; other outlets take part only as
        ' far ends read from LatLon_Reference.
        Sql_Strg = "Select * from OUTL_TAC Where Tac_Type=2 and Tactic_ID=" & tactic_ID
        Dim Dt_Outlets As New DataTable
        Dt_Outlets = BD.queryDataTable(Sql_Strg)

        Dim Distance_Max As Single = 0
        Dim dr1 As DataRow
        Dim distance1 As Double


        If Dt_Outlets.Rows.Count > 0 Then
            For i As Integer = 0 To Dt_Outlets.Rows.Count - 1
                dr_dist = Dt_Outlets.Rows(i)
                ' Outlets that already appear as a CR source for this tactic or tactic 0 are
                ' skipped, so reruns don't rebuild them; the pairwise pass below still includes
                ' them.
                If Not IS_It_Chained(dr_dist("OUTL_ID"), tactic_ID) Then
                    ' JPCST sets the radius from CI_CURVE: 20 for 6, 8 for 7, otherwise 5. Other
                    ' models use 10, or 20 for TYPE_LOCATION 6.
                    If Model = "JPCST" Then
                        If dr_dist("CI_CURVE") = 6 Then
                            Distance_Max = 20
                        ElseIf dr_dist("CI_CURVE") = 7 Then
                            Distance_Max = 8
                        Else
                            Distance_Max = 5
                        End If
                    Else
                        Distance_Max = 10
                        If dr_dist("TYPE_LOCATION") = 6 Then
                            Distance_Max = 20
                        End If

                    End If
                    ' Refills the scratch table with non-type-2 sites and their distance to this
                    ' outlet. The inserts below must read it before the next outlet clears it.
                    Populate_Latlon_Reference_4_Tactica_without_prod(dr_dist("OUTL_ID"), dr_dist("LATY_NUM"), dr_dist("LONX_NUM"), 0)
                    ' Rows are written in both directions, with the straight-line distance as the
                    ' rate. INSERT IGNORE turns duplicate-key collisions into skipped rows, so
                    ' pairs already present keep their values.
                    BD.QueryUpdate("INSERT IGNORE  INTO CR (TACTIC_ID, to_outl_id, Conv_Rate, fr_outl_id) SELECT " & tactic_ID & " AS TACTIC_ID, SITE_ID as to_outl_id, Distance As Conv_Rate, " & dr_dist("OUTL_ID") & " as fr_outl_id FROM LatLon_Reference Where Distance<=" & Distance_Max)
                    BD.QueryUpdate("INSERT IGNORE  INTO CR (TACTIC_ID, fr_outl_id, Conv_Rate, to_outl_id) SELECT " & tactic_ID & " AS TACTIC_ID, SITE_ID as fr_outl_id, Distance As Conv_Rate, " & dr_dist("OUTL_ID") & " as to_outl_id FROM LatLon_Reference  Where Distance<=" & Distance_Max)
                    ' The zero-rate self pair gives the outlet a CR source row, which
                    ' IS_It_Chained finds on later runs.
                    BD.QueryUpdate("insert IGNORE into CR (TACTIC_ID, fr_outl_id, to_outl_id, Conv_Rate) Values (" & tactic_ID & ", " & dr_dist("OUTL_ID") & ", " & dr_dist("OUTL_ID") & ", 0)")
                End If

            Next i

            ' With two or more type-2 outlets, every ordered pair is tested, so both directions
            ' can get a row. The radius follows outlet j, which becomes fr_outl_id, and here uses
            ' CI_CURVE 2 and 3. Example under JPCST: if j has CI_CURVE 3 and the distance is 7.2,
            ' a row is written because 7.2 < 8; with CI_CURVE 4 the limit would be 5.
            If Dt_Outlets.Rows.Count > 1 Then
                For i As Integer = 0 To Dt_Outlets.Rows.Count - 1
                    dr1 = Dt_Outlets.Rows(i)


                    For j As Integer = 0 To Dt_Outlets.Rows.Count - 1
                        dr_dist = Dt_Outlets.Rows(j)
                        If dr1("OUTL_ID") <> dr_dist("OUTL_ID") Then
                            If Model = "JPCST" Then
                                If dr_dist("CI_CURVE") = 2 Then
                                    Distance_Max = 12
                                ElseIf dr_dist("CI_CURVE") = 3 Then
                                    Distance_Max = 8
                                Else
                                    Distance_Max = 5
                                End If
                            Else
                                Distance_Max = 10
                                If dr_dist("TYPE_LOCATION") = 6 Then
                                    Distance_Max = 20
                                End If
                            End If

                            ' Coordinates are parsed from text. The test below is strict (<),
                            ' unlike the <= in the SQL inserts.
                            distance1 = Distance(Double.Parse(dr_dist("LONX_NUM").ToString), Double.Parse(dr_dist("LATY_NUM").ToString), Double.Parse(dr1("LONX_NUM").ToString), Double.Parse(dr1("LATY_NUM").ToString))
                            If distance1 < Distance_Max Then
                                ' Invariant culture keeps a period as the decimal separator in the
                                ' SQL literal.
                                BD.QueryInsert("insert IGNORE into CR (TACTIC_ID, fr_outl_id, to_outl_id, Conv_Rate) Values (" & tactic_ID & ", " & dr_dist("OUTL_ID") & ", " & dr1("OUTL_ID") & ", " & distance1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")")
                            End If
                        End If


                    Next
                Next
            End If
        End If

        ' Routing runs only when there were outlets and both the SETTINGS flag and the atcf
        ' argument are 0; otherwise the straight-line rates stand.
        Dim atcfSetting As Boolean = BD.QueryView("select AsTheCrowFlies from SETTINGS").Rows(0)(0)
        Dim sqlRoute As String
        If Dt_Outlets.Rows.Count > 0 And atcfSetting = 0 And atcf = 0 Then
            ' Copies the straight-line rate into ATCF and ORIG_CR only once. The null test stops
            ' reruns from overwriting the original with a routed value.
            BD.QueryUpdate("update CR set ATCF=CONV_RATE,ORIG_CR= CONV_RATE where FR_OUTL_ID <> TO_OUTL_ID and ORIG_CR is null and TACTIC_ID= " & tactic_ID)
            ' Nulling marks the pairs to route: a pair with ORIG_CR 4.2 becomes null and is
            ' routed, while 12 keeps its straight-line rate. Self pairs are excluded and stay 0.
            BD.QueryUpdate("update CR set CONV_RATE= null where ORIG_CR < 10 and FR_OUTL_ID <> TO_OUTL_ID   and TACTIC_ID= " & tactic_ID)


            ' Four unioned branches collect the null-rate CR rows touching this tactic's outlets,
            ' whichever side the outlet is on and whether the other end is read from OUTL or
            ' OUTL_TAC. Each row carries fromID with lat1/lon1 and ToID with LATY_NUM/LONX_NUM,
            ' and UNION drops repeated rows.
            sqlRoute = "SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.TO_OUTL_ID FROM OUTL_TAC as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.FR_OUTL_ID where CONV_RATE is null and OUTL1.TACTIC_ID=  " & tactic_ID & "  and   CR.TACTIC_ID= OUTL1.TACTIC_ID ) AS tab1 INNER JOIN OUTL AS EDS ON EDS.OUTL_ID=tab1.TO_OUTL_ID UNION SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.FR_OUTL_ID FROM OUTL as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.TO_OUTL_ID where CONV_RATE is null and CR.TACTIC_ID=  " & tactic_ID & ")  AS tab1 INNER JOIN OUTL_TAC AS EDS ON EDS.OUTL_ID=tab1.FR_OUTL_ID and EDS.TACTIC_ID=  " & tactic_ID & " UNION SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.TO_OUTL_ID FROM OUTL as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.FR_OUTL_ID where CONV_RATE is null and CR.TACTIC_ID=  " & tactic_ID & ")  AS tab1 INNER JOIN OUTL_TAC AS EDS ON EDS.OUTL_ID=tab1.TO_OUTL_ID and EDS.TACTIC_ID=  " & tactic_ID & " UNION SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.FR_OUTL_ID FROM OUTL_TAC as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.TO_OUTL_ID where CONV_RATE is null and OUTL1.TACTIC_ID=  " & tactic_ID & "  and   CR.TACTIC_ID= OUTL1.TACTIC_ID )   AS tab1 INNER JOIN OUTL AS EDS ON EDS.OUTL_ID=tab1.FR_OUTL_ID "
            tbCalcRoute = BD.QueryView(sqlRoute)

            sqlRoute = "select TACTIC_ID,FR_OUTL_ID,TO_OUTL_ID,CONV_RATE,GM, ORIG_CR from CR where CONV_RATE is null  and TACTIC_ID= " & tactic_ID & " "
            ' This is the set that gets written back; each route row finds its entry here by
            ' fromID as fr_outl_id and ToID as to_outl_id.
            tbCalcRouteCR = BD.QueryView(sqlRoute)

            ' With nothing to route, the rates nulled above stay null in CR. The chained test
            ' reads dr_dist, the last row the earlier loops left.
            If tbCalcRoute.Rows.Count = 0 Then
                If Not IS_It_Chained(dr_dist("OUTL_ID"), tactic_ID) Then
                    MsgBox("there is not CR to run with routing, this is probaly because there is not any OUTL/Store in 5 miles radius.", MsgBoxStyle.OkOnly)
                End If
                If Model = "LAGAS" Or Model = "NAGAS" Then
                    Run_Simulation_2012(MainFormNew, tactic_ID, pBar, stBar, runMany, Language)
                Else
                    Run_Simulation_2012(MainFormNew, tactic_ID, pBar, stBar, runMany, Language)
                End If

            Else
                ' Each pair tries Google Directions first, then OpenStreetMap, and finally falls
                ' back to the saved straight-line value. Only the matching tbCalcRouteCR row is
                ' edited in memory.
                For i As Integer = 0 To tbCalcRoute.Rows.Count - 1
                    'indirect
                    Dim point1 As New GMap.NET.PointLatLng(tbCalcRoute.Rows(i)("lat1"), tbCalcRoute.Rows(i)("lon1"))
                    Dim point2 As New GMap.NET.PointLatLng(tbCalcRoute.Rows(i)("LATY_NUM"), tbCalcRoute.Rows(i)("LONX_NUM"))

                    Try
                        ' direct
                        Dim g1 As New GoogleDirections.LatLng(tbCalcRoute.Rows(i)("lat1"), tbCalcRoute.Rows(i)("lon1"))
                        Dim g2 As New GoogleDirections.LatLng(tbCalcRoute.Rows(i)("LATY_NUM"), tbCalcRoute.Rows(i)("LONX_NUM"))

                        Dim g As GoogleDirections.RouteDirections = New GoogleDirections.RouteDirections("YOUR_GOOGLE_API_KEY")
                        Dim r As GoogleDirections.Route = g.GetRoute(False, New GoogleDirections.Location() {New GoogleDirections.Location(g1), New GoogleDirections.Location(g2)})

                        ' Without a Google route, the OpenStreetMap road distance in km is
                        ' converted by 0.6214 into GM and CONV_RATE. If that also finds nothing,
                        ' CONV_RATE is restored from ORIG_CR through NZ, and GM is left unchanged.
                        If r Is Nothing = True Then
                            'indirect
                            Dim route As GMap.NET.MapRoute = GMap.NET.MapProviders.OpenStreetMapProvider.Instance.GetRoute(point1, point2, False, False, 16)
                            If route Is Nothing = False Then
                                Dim r1 As GMap.NET.WindowsForms.GMapRoute = New GMap.NET.WindowsForms.GMapRoute(route.Points, "My route")

                                Dim rows() As DataRow = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i)("fromID") & " and to_outl_id=" & tbCalcRoute.Rows(i)("ToID"))
                                If rows.Length > 0 Then
                                    Dim row As DataRow = rows(0)
                                    row("GM") = r1.Distance * 0.6214
                                    row("CONV_RATE") = r1.Distance * 0.6214
                                End If
                            Else
                                Dim rows() As DataRow = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i)("fromID") & " and to_outl_id=" & tbCalcRoute.Rows(i)("ToID"))
                                If rows.Length > 0 Then
                                    Dim row As DataRow = rows(0)
                                    row("CONV_RATE") = NZ(row("ORIG_CR"), 0)
                                End If

                            End If

                        Else
                            ' Keeps the shortest leg distance in metres, then converts it to
                            ' miles: a 5000 m leg gives 5000 × 0.000621371 = 3.106855. The first
                            ' leg seeds min so that a shorter later leg can replace it.
                            Dim min As Integer = 0
                            Dim countLegs As Integer = 0
                            For Each leg As GoogleDirections.RouteLeg In r.Legs

                                If countLegs = 0 Then
                                    min = leg.Distance
                                End If

                                If leg.Distance < min Then min = leg.Distance

                                countLegs = countLegs + 1
                            Next

                            Dim rows() As DataRow = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i)("fromID") & " and to_outl_id=" & tbCalcRoute.Rows(i)("ToID"))
                            If rows.Length > 0 Then
                                Dim row As DataRow = rows(0)
                                row("GM") = min * 0.000621371
                                row("CONV_RATE") = min * 0.000621371
                            End If
                        End If
                    Catch ex As Exception

                        'indirect
                        Dim rows() As DataRow = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i)("fromID") & " and to_outl_id=" & tbCalcRoute.Rows(i)("ToID"))
                        ' An error from either provider leaves the pair at its saved straight-line
                        ' rate.
                        If rows.Length > 0 Then
                            Dim row As DataRow = rows(0)
                            row("CONV_RATE") = NZ(row("ORIG_CR"), 0)
                        End If
                    End Try
                    ' Progress is computed before the row counts as done, so 3 rows show 0%, 33.3%
                    ' and 66.7%.
                    stBar.Text = "Conv. Rate " & Math.Round((i / tbCalcRoute.Rows.Count) * 100, 1) & "%"

                    ' Lets the form repaint and the status text update during the blocking network
                    ' calls.
                    Application.DoEvents()
                Next

                ' A failed save throws, so the simulation never runs on partly saved rates.
                If Not BatchUpdate_CR(tbCalcRouteCR, 0) Then Throw New Exception("The routed conversion rates could not be saved.")

                Run_Simulation_2012(MainFormNew, tactic_ID, pBar, stBar, runMany, Language)
            End If
        Else

            ' Straight-line path: the rates from the inserts above are used as they are.
            Run_Simulation_2012(MainFormNew, tactic_ID, pBar, stBar, runMany, Language)
        End If

    End Sub
    ''' <summary>
    ''' Writes GM and CONV_RATE from the table's rows back to CR, keyed on tactic and outlet pair.
    ''' Reports success as a Boolean instead of throwing.
    ''' </summary>
    Public Function BatchUpdate_CR(dataTable As DataTable, batchSize As Integer) As Boolean
        Try
            Dim connectionString As String = BD.getConnecionString
            Using connection As New MySqlConnection(connectionString)
                Dim adpater As New MySqlDataAdapter
                connection.Open()
                ' Each parameter is bound by source-column name to the DataTable column of the
                ' same name.
                adpater.UpdateCommand = New MySqlCommand("UPDATE CR SET GM=@GM,CONV_RATE=@CONV_RATE WHERE TACTIC_ID=@TACTIC_ID and FR_OUTL_ID=@FR_OUTL_ID and TO_OUTL_ID=@TO_OUTL_ID;", connection)
                adpater.UpdateCommand.Parameters.Add("@FR_OUTL_ID", MySqlDbType.Int32, 11, "FR_OUTL_ID")
                adpater.UpdateCommand.Parameters.Add("@TO_OUTL_ID", MySqlDbType.Int32, 11, "TO_OUTL_ID")
                adpater.UpdateCommand.Parameters.Add("@TACTIC_ID", MySqlDbType.Int32, 11, "TACTIC_ID")
                adpater.UpdateCommand.Parameters.Add("@CONV_RATE", MySqlDbType.Double, 15, "CONV_RATE")
                adpater.UpdateCommand.Parameters.Add("@GM", MySqlDbType.Double, 15, "GM")
                ' Nothing is read back into the rows, which lets the adapter send commands in
                ' batches.
                adpater.UpdateCommand.UpdatedRowSource = UpdateRowSource.None
                ' A batch size of 0 lets the adapter use the largest batch the provider supports.
                adpater.UpdateBatchSize = 0
                ' DbDataAdapter.Update issues the UPDATE only for rows in the Modified state. No
                ' insert or delete command is set, so Added or Deleted rows make it throw, and the
                ' Catch turns that into False.
                Dim rowsAffected = adpater.Update(dataTable)
                connection.Close()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Builds CR rows for one product's type-2 outlets from VVSR_PROCESSING with a fixed radius of
    ''' 5.0, and has no routing step or simulation run.
    ''' </summary>
    Public Sub Create_CR_OrinalCode(ByVal CRProd As Integer, ByVal tactic_ID As Integer)
        Sql_Strg = "Select * from VVSR_PROCESSING Where Tac_Type=2 and ref_prod=" & CRProd & ";"
        Dim Dt_Outlets As New DataTable
        Dt_Outlets = BD.queryDataTable(Sql_Strg)

        Dim dr1 As DataRow
        Dim distance1 As Double

        If Dt_Outlets.Rows.Count > 0 Then
            For i As Integer = 0 To Dt_Outlets.Rows.Count - 1
                dr_dist = Dt_Outlets.Rows(i)
                Debug.Print(IS_It_Chained(dr_dist("OUTL_ID"), tactic_ID))
                If Not IS_It_Chained(dr_dist("OUTL_ID"), tactic_ID) Then
                    Populate_Latlon_Reference_4_Tactica(dr_dist("OUTL_ID"), dr_dist("LATY_NUM"), dr_dist("LONX_NUM"), CRProd)
                    ' This reference table can contain the outlet itself, so SITE_ID<> leaves the
                    ' explicit zero self row as its only self pair.
                    BD.QueryUpdate("INSERT INTO CR (TACTIC_ID, to_outl_id, Conv_Rate, fr_outl_id) SELECT " & tactic_ID & " AS TACTIC_ID, SITE_ID as to_outl_id, Distance As Conv_Rate, " & dr_dist("OUTL_ID") & " as fr_outl_id FROM LatLon_Reference Where Distance<=5.0 and SITE_ID<>" & dr_dist("OUTL_ID"))
                    BD.QueryUpdate("INSERT INTO CR (TACTIC_ID, fr_outl_id, Conv_Rate, to_outl_id) SELECT " & tactic_ID & " AS TACTIC_ID, SITE_ID as fr_outl_id, Distance As Conv_Rate, " & dr_dist("OUTL_ID") & " as to_outl_id FROM LatLon_Reference  Where Distance<=5.0 and SITE_ID<>" & dr_dist("OUTL_ID"))
                    BD.QueryUpdate("insert into CR (TACTIC_ID, fr_outl_id, to_outl_id, Conv_Rate) Values (" & tactic_ID & ", " & dr_dist("OUTL_ID") & ", " & dr_dist("OUTL_ID") & ", 0)")
                    Debug.Print("Calculating CR for: " & dr_dist("OUTL_ID") & "Product: " & CRProd)
                End If

            Next

            If Dt_Outlets.Rows.Count > 1 Then
                For i As Integer = 0 To Dt_Outlets.Rows.Count - 1
                    dr1 = Dt_Outlets.Rows(i)


                    For j As Integer = 0 To Dt_Outlets.Rows.Count - 1
                        dr_dist = Dt_Outlets.Rows(j)
                        If dr1("OUTL_ID") <> dr_dist("OUTL_ID") Then

                            ' Same ordered-pair pass as above, but with one fixed strict limit for
                            ' every outlet.
                            distance1 = Distance(Double.Parse(dr_dist("LONX_NUM").ToString), Double.Parse(dr_dist("LATY_NUM").ToString), Double.Parse(dr1("LONX_NUM").ToString), Double.Parse(dr1("LATY_NUM").ToString))
                            If distance1 < 5.0 Then
                                BD.QueryUpdate("insert into CR (TACTIC_ID, fr_outl_id, to_outl_id, Conv_Rate) Values (" & tactic_ID & ", " & dr_dist("OUTL_ID") & ", " & dr1("OUTL_ID") & ", " & distance1 & ")")
                            End If
                        End If


                    Next
                Next
            End If
        End If

        ' The table is local to this call, so it is disposed once both passes finish.
        Dt_Outlets.Dispose()
    End Sub

    ''' <summary>
    ''' Returns True when CR holds any row from this outlet, for this tactic or tactic 0, whose
    ''' OVR_CR is null. The GROUP BY only collapses repeats, since any count above zero is enough.
    ''' </summary>
    Private Function IS_It_Chained(ByVal EDS_num As Double, ByVal mytacticid As Integer)
        Dim uscr As New DataTable
        Dim sSql As String
        sSql = "Select  CR.FR_OUTL_ID, TACTIC_ID  FROM CR   Where ((CR.FR_OUTL_ID=" & EDS_num & ") AND (TACTIC_ID=" & mytacticid & " OR TACTIC_ID=0) And (CR.OVR_CR is null)) GROUP BY CR.FR_OUTL_ID, TACTIC_ID;"
        uscr = BD.queryDataTable(sSql)
        If uscr.Rows.Count > 0 Then
            IS_It_Chained = True
        Else
            IS_It_Chained = False
        End If
        uscr.Dispose()
    End Function
    ''' <summary>
    ''' Clears the shared LatLon_Reference and refills it with the product's outlets and their
    ''' distance from the given point, using the database function GetDistance. Null distances
    ''' become 0.0, so later &lt;= filters include them.
    ''' </summary>
    Public Sub Populate_Latlon_Reference_4_Tactica(ByVal OutletNum As Double, ByVal Latitud As Double, ByVal Longitud As Double, ByVal LatLonProd As Integer)
        BD.QueryUpdate("Delete  from LatLon_Reference;")
        BD.QueryUpdate("insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM)  SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.LATY_NUM, VVSR_PROCESSING.LONX_NUM  FROM VVSR_PROCESSING  where ref_prod=" & LatLonProd & ";")
        BD.ExecuteQuerytAlter("Update LatLon_Reference Set Distance = GetDistance(" & Latitud.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Longitud.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",LATY_NUM,LONX_NUM)")
        BD.QueryUpdate("UPDATE LatLon_Reference SET Distance = 0.0 where Distance is null")
    End Sub
    ''' <summary>
    ''' Same as above, but the candidates are the distinct non-type-2 rows of VVSR_PROCESSING,
    ''' whatever their product.
    ''' </summary>
    Public Sub Populate_Latlon_Reference_4_Tactica_without_prod(ByVal OutletNum As Double, ByVal Latitud As Double, ByVal Longitud As Double, ByVal LatLonProd As Integer)
        BD.QueryUpdate("Delete  from LatLon_Reference;")
        BD.QueryUpdate("insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM)  SELECT distinct VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.LATY_NUM, VVSR_PROCESSING.LONX_NUM  FROM VVSR_PROCESSING  where Tac_Type<>2 ;")
        BD.ExecuteQuerytAlter("Update LatLon_Reference Set Distance = GetDistance(" & Latitud.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Longitud.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",LATY_NUM,LONX_NUM)")
        BD.QueryUpdate("UPDATE LatLon_Reference SET Distance = 0.0 where Distance is null")
    End Sub
    ''' <summary>
    ''' Computes distances in SQL with the spherical law of cosines: the arc in degrees × 60
    ''' nautical miles per degree × 1.1515. The site matching OutletNum is skipped, so it stays null
    ''' until the last update sets it to 0.0.
    ''' </summary>
    Public Sub Populate_Latlon_Reference(ByVal OutletNum As Double, ByVal Latitud As Double, ByVal Longitud As Double, ByVal LatLonProd As Integer)
        BD.QueryUpdate("Delete  from LatLon_Reference;")
        BD.QueryUpdate("insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM) SELECT VVSR.OUTL_ID As SITE_ID, VVSR.LATY_NUM, VVSR.LONX_NUM  FROM VVSR where ref_prod=" & LatLonProd)
        BD.QueryUpdate("Update LatLon_Reference  set Distance = (ACOS(SIN(" & Latitud & "* PI() / 180) * SIN(LATY_NUM * PI() / 180) + COS(" & Latitud & "* PI() / 180)  * COS(LATY_NUM * PI() / 180) * COS((" & Longitud & "- LONX_NUM)* PI() / 180)) * 180 / PI()) * 60 * 1.1515 where SITE_ID<>" & OutletNum & ";")
        BD.QueryUpdate("UPDATE LatLon_Reference SET Distance = 0.0 where Distance is null")
    End Sub

    ''' <summary>
    ''' Great-circle distance between two points given in degrees, longitude first. 0.01745329252 is
    ''' π/180, the degrees-to-radians factor.
    ''' </summary>
    Public Function Distance(ByVal fr_lon As Double, ByVal fr_lat As Double, ByVal to_lon As Double, ByVal to_lat As Double) As Double
        Dim arc As Double = 0.0
        Dim cosArc As Double = 0.0
        Dim DifLatRad As Double = 0.01745329252
        ' Identical points return exactly 0 without the trigonometry, so rounding in cosArc can't
        ' affect them.
        If (fr_lon = to_lon) AndAlso (fr_lat = to_lat) Then
            Distance = 0
        Else
            fr_lat = fr_lat * DifLatRad
            fr_lon = fr_lon * DifLatRad
            to_lat = to_lat * DifLatRad
            to_lon = to_lon * DifLatRad

            cosArc = (Math.Sin(fr_lat) * Math.Sin(to_lat)) + ((Math.Cos(fr_lat) * Math.Cos(to_lat)) * Math.Cos((to_lon - fr_lon)))
            ' Computes arccos through Atan. For cosArc ≥ 0 the second term is 0; for negative
            ' cosArc it adds 3.14. Example: cosArc −0.5 gives atan(−1.732) = −1.0472, and adding
            ' 3.14 gives 2.0928.
            arc = Math.Atan((Math.Sqrt((1.0 - (cosArc * cosArc))) / cosArc)) + ((3.14 * (cosArc - Math.Abs(cosArc))) / (2.0 * cosArc))
            ' 3963 is Earth's radius in miles, so the arc becomes a distance in miles.
            arc = arc * 3963

            arc = LA_DEMAND.DORVANEXRound(arc, 5)

            Distance = arc

        End If
    End Function
    ''' <summary>
    ''' Returns the OpenStreetMap road distance in miles as text, "X" when no route is found, or the
    ''' exception message on failure.
    ''' </summary>
    Public Function testCR(ByVal lat1 As Single, ByVal lonx1 As Single, ByVal lat2 As Single, ByVal lonx2 As Single) As String
        Dim point1 As New GMap.NET.PointLatLng(lat1, lonx1)
        Dim point2 As New GMap.NET.PointLatLng(lat2, lonx2)
        Try
            ' indirect
            Dim route As GMap.NET.MapRoute = GMap.NET.MapProviders.OpenStreetMapProvider.Instance.GetRoute(point1, point2, False, False, 16)
            If route Is Nothing = True Then
                Return "X"
            End If

            Dim r As New GMap.NET.WindowsForms.GMapRoute(route.Points, "My route")

            ' GMapRoute.Distance is in km: a 10 km route gives 6.21 after × 0.621371192 and
            ' rounding to 2 places.
            Return Math.Round(r.Distance * 0.621371192, 2).ToString
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
End Module
