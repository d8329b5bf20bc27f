' Partial module that turns the traffic counts for a site's two addresses into one situation
' score. The two private fields hold those counts and must be set before New_Dsl_Traffic runs; the
' function only reads them. It scales each count by its lane count, traffic control and an
' interstate rating, weights it by a barrier factor, and then combines both into a score that
' depends on Version.
Partial Module LatinAmerica
    ''' <summary>
    ''' Traffic count for the first address. It is read into a local copy, so the field itself is
    ''' never changed here.
    ''' </summary>
    Private DSL_ADR1_AADT_TRAFF As Object
    Private DSL_ADR2_AADT_TRAFF As Object

    Private Function New_Dsl_Traffic() As Object
        Dim ADR1_AADT, ADR2_AADT, Access3rdStreet, ADDRESS1_BARRIER_FAC, ADDRESS2_BARRIER_FAC As Object
        Dim SITUATION_TOTAL_SCORE, AADT_XNL_ADJ2_TRAFF1, AADT_XNL_ADJ2_B, AADTModifiers As Object
        Dim InterstateRating As Object = NZ(INTERSTATE_CONVENIENCE_RATING, 0)
        Dim Address1Lanes, Address2Lanes, SURFACE_TRAFFIC_RATING1, ADDRESS1_THRU_LANES_FAC, TrafficModi, SURFACE_TRAFFIC_RATING2, ADDRESS2_THRU_LANES_FAC, BarrierModi As Object
        Dim NearFarCorner As Object = NEAR_FAR_CORNER
        Dim Address1Barrier As Object = ADDRESS1_BARRIER
        Dim Address2Barrier As Object = ADDRESS2_BARRIER
        Dim SiteLocation, Address1TrafficControl, Address2TrafficControl As Object
        Dim Adr1Traffic As Object = DSL_ADR1_AADT_TRAFF
        Address1Lanes = ADDRESS1_THRU_LANES
        Dim Adr2Traffic As Object = DSL_ADR2_AADT_TRAFF
        Address2Lanes = ADDRESS2_THRU_LANES
        Address1TrafficControl = ADDRESS1_NEAR_TRAFFIC_CONTROL
        Address2TrafficControl = ADDRESS2_NEAR_TRAFFIC_CONTROL
        SiteLocation = SITE_LOCATION
        Access3rdStreet = ACCESS_TO_3RD_STREET

        ADDRESS1_BARRIER_FAC = 1.0
        ADDRESS2_BARRIER_FAC = 1.0

        SITUATION_TOTAL_SCORE = 0.0

        ' At site location 4, barrier 1 or 3 halves the second address's traffic and still takes a
        ' 0.5 factor below, so 8000 counts as 2000. Barrier 0 or 2 is changed to 1, which gives a
        ' 0.5 factor instead of 1.0 or 0.75.
        If SiteLocation = 4 And Adr2Traffic > 0 Then
            If (Address2Barrier = 1 Or Address2Barrier = 3) Then
                Adr2Traffic = Adr2Traffic / 2
            End If
            If (Address2Barrier = 2 Or Address2Barrier = 0) Then
                Address2Barrier = 1
            End If
        End If

        ' A barrier code outside 1 to 3 leaves the factor at 1.0.
        If Address1Barrier = 1 Then
            ADDRESS1_BARRIER_FAC = 0.5
        ElseIf Address1Barrier = 2 Then
            ADDRESS1_BARRIER_FAC = 0.75
        ElseIf Address1Barrier = 3 Then
            ADDRESS1_BARRIER_FAC = 6 / 12
        End If


        If Address2Barrier = 1 Then
            ADDRESS2_BARRIER_FAC = 0.5
        ElseIf Address2Barrier = 2 Then
            ADDRESS2_BARRIER_FAC = 0.75
        ElseIf Address2Barrier = 3 Then
            ADDRESS2_BARRIER_FAC = 0.5
        End If

        SURFACE_TRAFFIC_RATING1 = 1.0
        SURFACE_TRAFFIC_RATING2 = 1.0
        ADDRESS1_THRU_LANES_FAC = 1.0
        ADDRESS2_THRU_LANES_FAC = 1.0
        TrafficModi = 1.0
        BarrierModi = 1.0

        ' Each lane above one takes a tenth off the rating, down to a floor of 0.6 for five or
        ' more lanes. For example, 3 lanes gives 0.8, and 1 or 0 lanes keeps 1.0.
        Select Case Address1Lanes
            Case 2
                SURFACE_TRAFFIC_RATING1 = SURFACE_TRAFFIC_RATING1 * (1 - 0.1)
            Case 3
                SURFACE_TRAFFIC_RATING1 = SURFACE_TRAFFIC_RATING1 * (1 - 0.2)
            Case 4
                SURFACE_TRAFFIC_RATING1 = SURFACE_TRAFFIC_RATING1 * (1 - 0.3)
            Case Is > 4
                SURFACE_TRAFFIC_RATING1 = SURFACE_TRAFFIC_RATING1 * (1 - 0.4)
        End Select

        Select Case Address2Lanes
            Case 2
                SURFACE_TRAFFIC_RATING2 = SURFACE_TRAFFIC_RATING2 * (1 - 0.1)
            Case 3
                SURFACE_TRAFFIC_RATING2 = SURFACE_TRAFFIC_RATING2 * (1 - 0.2)
            Case 4
                SURFACE_TRAFFIC_RATING2 = SURFACE_TRAFFIC_RATING2 * (1 - 0.3)
            Case Is > 4
                SURFACE_TRAFFIC_RATING2 = SURFACE_TRAFFIC_RATING2 * (1 - 0.4)
        End Select

        ' When both conditions hold on a near corner, the result is 0.8 × 1.2 = 0.96 and not 1.2.
        If NearFarCorner = 1 And Address1TrafficControl = 1 Then
            TrafficModi = TrafficModi * (1 - 0.2)
        End If

        If Address1TrafficControl = 1 Then
            TrafficModi = TrafficModi * (1 + 0.2)
        End If

        ' Only the second address's traffic control affects its rating.
        If Address2TrafficControl = 1 Then
            BarrierModi = BarrierModi * (1 + 0.2)
        End If

        SURFACE_TRAFFIC_RATING1 = SURFACE_TRAFFIC_RATING1 * TrafficModi
        SURFACE_TRAFFIC_RATING2 = SURFACE_TRAFFIC_RATING2 * BarrierModi
        ADR1_AADT = 0.0
        ADR2_AADT = 0.0
        AADTModifiers = 1.0

        If InterstateRating = 0 Then
            AADTModifiers = 1.0
        ElseIf InterstateRating = 1 Then
            AADTModifiers = 1.1
        ElseIf InterstateRating = 2 Then
            AADTModifiers = 1.2
        ElseIf InterstateRating = 3 Then
            AADTModifiers = 1.4
        ElseIf InterstateRating = 4 Then
            AADTModifiers = 1.7
        ElseIf InterstateRating = 5 Then
            AADTModifiers = 1.0
        End If

        ''' Calculate AADT Exposure for each Address
        AADT_XNL_ADJ2_TRAFF1 = AADTModifiers * SURFACE_TRAFFIC_RATING1
        AADT_XNL_ADJ2_B = AADTModifiers * SURFACE_TRAFFIC_RATING2

        ' Any interstate rating other than 0 to 5 leaves ADR1_AADT at 0. Ratings 0 and 5 both
        ' apply a factor of 1.0.
        If InterstateRating = 0 Then
            ADR1_AADT = Adr1Traffic * 1.0 * SURFACE_TRAFFIC_RATING1
        ElseIf InterstateRating = 1 Then
            ADR1_AADT = Adr1Traffic * 1.1 * SURFACE_TRAFFIC_RATING1
        ElseIf InterstateRating = 2 Then
            ADR1_AADT = Adr1Traffic * 1.2 * SURFACE_TRAFFIC_RATING1
        ElseIf InterstateRating = 3 Then
            ADR1_AADT = Adr1Traffic * 1.4 * SURFACE_TRAFFIC_RATING1
        ElseIf InterstateRating = 4 Then
            ADR1_AADT = Adr1Traffic * 1.7 * SURFACE_TRAFFIC_RATING1
        ElseIf InterstateRating = 5 Then
            ADR1_AADT = Adr1Traffic * 1.0 * SURFACE_TRAFFIC_RATING1
        End If


        If InterstateRating = 0 Then
            ADR2_AADT = Adr2Traffic * 1.0 * SURFACE_TRAFFIC_RATING2
        ElseIf InterstateRating = 1 Then
            ADR2_AADT = Adr2Traffic * 1.1 * SURFACE_TRAFFIC_RATING2
        ElseIf InterstateRating = 2 Then
            ADR2_AADT = Adr2Traffic * 1.2 * SURFACE_TRAFFIC_RATING2
        ElseIf InterstateRating = 3 Then
            ADR2_AADT = Adr2Traffic * 1.4 * SURFACE_TRAFFIC_RATING2
        ElseIf InterstateRating = 4 Then
            ADR2_AADT = Adr2Traffic * 1.7 * SURFACE_TRAFFIC_RATING2
        ElseIf InterstateRating = 5 Then
            ADR2_AADT = Adr2Traffic * 1.0 * SURFACE_TRAFFIC_RATING2
        End If

        ' The access term multiplies only the second address's part of the sum. For example,
        ' ADR1_AADT 10000 with factor 1 gives 50, and ADR2_AADT 4000 with factor 0.5 and access 1
        ' gives 10. Then 30 × 60 = 1800, and 1800^0.7 is about 190.
        If Version = 5 Then
            SITUATION_TOTAL_SCORE = (30 * (((ADR1_AADT / 1000) * ADDRESS1_BARRIER_FAC * 5) + (5 * ((ADR2_AADT / 1000) * ADDRESS2_BARRIER_FAC)) * (0.5 + ACCESS_2_PRIMARY_ST * 0.5))) ^ 0.7
        ElseIf Version >= 6 Then
            ' Exponentiation binds tighter than multiplication, so the 1.3 scales the
            ' already-raised value. The example above becomes about 247.
            SITUATION_TOTAL_SCORE = 1.3 * (30 * (((ADR1_AADT / 1000) * ADDRESS1_BARRIER_FAC * 5) + (5 * ((ADR2_AADT / 1000) * ADDRESS2_BARRIER_FAC)) * (0.5 + ACCESS_2_PRIMARY_ST * 0.5))) ^ 0.7
        Else
            ' Below Version 5 the AADT values are not divided by 1000, so the scores come out on a
            ' much larger scale.
            SITUATION_TOTAL_SCORE = (30 * (((ADR1_AADT) * ADDRESS1_BARRIER_FAC * 5) + (5 * (ADR2_AADT * ADDRESS2_BARRIER_FAC)) * (0.5 + ACCESS_2_PRIMARY_ST * 0.5))) ^ 0.7
        End If

        ' The bonus is added after the power, so it is a flat 5 points.
        If Access3rdStreet = 1 Then
            SITUATION_TOTAL_SCORE = SITUATION_TOTAL_SCORE + 5
        End If

        New_Dsl_Traffic = SITUATION_TOTAL_SCORE
    End Function
End Module
