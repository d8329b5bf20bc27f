Partial Module LatinAmerica
    '***********************************************************************
    '*	Module	: LatinAmerica
    '*	Date	: 5/28/11
    '*	Purpose	: Formula's for doing Calculations for the Latin America Version of
    '*              our software.  These calculations must be different
    '*              because the availability of Data is different from the
    '*              United States Version.  It is mostly different because
    '*              Topline data is not available.
    '*	Inputs	: From Market Defs and Actuals, Proforma Criteria, Site Specific Info,
    '*              Margin Info, and Construction Costs
    '*	Outputs	: Calculated Criteria
    '***********************************************************************
    '*          	   	Revision History       		       	 		*
    ' Date     Reason			         	Changed By		*
    ' 5/28/10  Original CNG Price
    '                               Domestic CNG   
    '***********************************************************************
    Private DSL_BSNS_CREDIT_PCT As Object
    Private CNG_ADDR1_TRAFF As Object
    Private CNG_ADDR2_TRAFF As Object
    Private INTERSTATE_CONVENIENCE_RATING As Object
    Private MKT_CNG_HI_PCT As Object
    Private MKT_CNG_LO_PCT As Object
    Private SITE_LOCATION As Object
    Private ACCESS_TO_3RD_STREET As Object
    Private ADDRESS1_THRU_LANES As Object
    Private NEAR_FAR_CORNER As Object
    Private ACCESS_2_PRIMARY_ST As Object
    Private MKT_CNG_PRICE_AVG As Object
    Private ADDRESS1_NEAR_TRAFFIC_CONTROL As Object
    Private ADDRESS1_BARRIER As Object
    Private ADDRESS2_BARRIER As Object
    Private ADDRESS2_THRU_LANES As Object
    Private CNG_PRICE As Object
    Private ADDRESS2_NEAR_TRAFFIC_CONTROL As Object
    Private DSL_BSNS_CREDIT_DAYS As Object
    Private MKT_PRODUCT_RATIO_CNG As Object
    Private MKT_SERVICE_RATIO_CNG As Object

    ''' <summary>
    ''' Returns 0 without a dealer price or market average. Otherwise it returns about -6.7 to
    ''' 300, with about 100 for a dealer priced exactly at the market average.
    ''' </summary>
    Private Function CNG_PriceScore() As Object
        '*******************************************************************
        '*	Function:	CNG_PriceScore
        '*	Date	:	 2/11/11
        '*	Purpose:	This function calculates the CNG Price Scores both
        '*              Forecasting Window and Competitive Windows
        '*	Inputs:	CNG_PRICE     - Actuals Dealer Price per MM/BTU
        '*              MKT_CNG_PRICE_AVG - Dealer Market Avg Price per MM/BTU
        '*              MKT_CNG_Hi_PCT  - Dealers High Average Percentage
        '*              MKT_CNG_LO_PCT   - Dealers Low Average Percentage
        '*              MKT_PRODUCT_RATIO_CNG   - Dealers Product Sales Ratio
        '*              MKT_SERVICE_RATIO_CNG   - Dealers Service Sales Ratio
        '*	Outputs	:	CNG_PriceScore   - Price Score for the Forecast Window
        '*                                   and Competitive Windows
        '******************************************************************
        Dim CNG_Price_Actual As Object = CNG_PRICE
        Dim Mkt_CNG_Price As Object
        Dim Mkt_Service_Ratio As Object = MKT_SERVICE_RATIO_CNG
        Dim Mkt_Product_Ratio As Object = MKT_PRODUCT_RATIO_CNG
        Dim CNG_INTERIM_PRICE_SCORE As Object
        Dim MKT_CNG_Price_Hi_Avg As Object
        Dim MKT_CNG_Price_Low_Avg As Object
        Dim CNG_PriceTemp As Object
        Dim TempPriceOne As Object
        Dim TempPriceTwo As Object
        Dim RightLine As Object
        Dim LeftLine As Object
        Dim CNG_PriceTempPeriod As Object
        Dim CNG_PriceCompWindow As Object
        Dim PriceScore As Object
        Dim PriceScoreMain As Object
        Dim PriceScoreSub As Object
        Dim CNG_PriceSubTemp As Object
        Dim PriceExponent As Object

        Mkt_CNG_Price = MKT_CNG_PRICE_AVG
        MKT_CNG_Price_Hi_Avg = (MKT_CNG_HI_PCT * MKT_CNG_PRICE_AVG) 'Hioger than 1.8 price scale
        MKT_CNG_Price_Low_Avg = (MKT_CNG_LO_PCT * MKT_CNG_PRICE_AVG)
        ' These are exponents of the curve read below: e^1.82547 is about 6.2, e^1.164 about
        ' 3.2, and e^-0.6931 (RightLine) about 0.5.
        TempPriceOne = 1.82547
        TempPriceTwo = 1.164
        RightLine = -0.6931
        ' LeftLine is the interim price at which the reading reaches 6.2. Example: average 10
        ' and MKT_CNG_LO_PCT 0.8 give (10 - 8) * 0.62895 = 1.2579.
        LeftLine = (Mkt_CNG_Price - MKT_CNG_Price_Low_Avg) * 0.62895
        CNG_PriceCompWindow = 0 'Reading 6 price scale Competitive Window
        ' This is negative when MKT_CNG_HI_PCT is above 1. Example: average 10 and 1.2 give
        ' -2.
        CNG_PriceSubTemp = (Mkt_CNG_Price - MKT_CNG_Price_Hi_Avg) 'Reading 2.0 price scale Forecast Window
        PriceScoreSub = ((Mkt_Product_Ratio * Mkt_Service_Ratio) * 0.02)
        PriceScoreMain = 0
        PriceScore = 0

        ' PriceScoreMain is filled only when the dealer has a price, which is also the only
        ' case that reaches the division in the score formula.
        If CNG_Price_Actual > 0 Then
            PriceScoreMain = PriceScoreMain + PriceScoreSub
        End If
        ' Without a dealer price, a market average above zero and a nonzero PriceScoreSub, the
        ' score stays 0.
        If (CNG_Price_Actual > 0 And Mkt_CNG_Price > 0 And PriceScoreSub <> 0) Then
            CNG_PriceTemp = 0           'Price Temp Period 1
            CNG_PriceTempPeriod = 0           'Price Temp Period 2
            CNG_INTERIM_PRICE_SCORE = (Mkt_CNG_Price - CNG_Price_Actual) 'Reading a Price on the 1.8 page 'Forecast Window Price

            ' These branches form a price window only when MKT_CNG_HI_PCT is above 1 and
            ' MKT_CNG_LO_PCT is below 1, so that CNG_PriceSubTemp is negative and LeftLine
            ' positive. An interim below CNG_PriceSubTemp means the dealer price is above
            ' MKT_CNG_Price_Hi_Avg, which reads 0.
            If (CNG_INTERIM_PRICE_SCORE < CNG_PriceSubTemp) Then
                CNG_PriceTemp = 0
            ElseIf (CNG_INTERIM_PRICE_SCORE <= 0 And CNG_PriceSubTemp <> 0) Then
                ' The exponent runs linearly from 1.164 at the market average down to
                ' RightLine at the high band. Example: average 10, high percent 1.2 and dealer
                ' 11 give interim -1, exponent about 0.235, reading about 1.27 and score about
                ' 35.5.
                PriceExponent = ((CNG_INTERIM_PRICE_SCORE * (RightLine - TempPriceTwo)) / (CNG_PriceSubTemp)) + TempPriceTwo
                CNG_PriceTemp = Math.Exp(PriceExponent)
                'Reading the Purple Price Line (the 1.8 Light Purple Performance Graph)
                'Forecast Window Price
                If CNG_PriceTemp < 0.5 Then
                    CNG_PriceTemp = 0.5
                    'Purple Price line has a minimum reading of 0.5
                End If
                If CNG_PriceTemp > 6.2 Then
                    CNG_PriceTemp = 6.2
                    'Purple Price line has a maximum reading of 6.2
                End If
            ElseIf ((CNG_INTERIM_PRICE_SCORE > 0) And (CNG_INTERIM_PRICE_SCORE <= LeftLine)) Then
                ' The exponent rises from 1.164 at the average to TempPriceOne at LeftLine.
                ' Example: average 10 and low percent 0.8 give LeftLine 1.2579, and a dealer
                ' at 8.7421 reads 6.2 and scores 200.
                PriceExponent = (CNG_INTERIM_PRICE_SCORE * ((TempPriceOne - TempPriceTwo) / (LeftLine))) + TempPriceTwo
                CNG_PriceTemp = Math.Exp(PriceExponent)
                'Reading the Purple Price Line
                'Competitive Window Price
                If CNG_PriceTemp < 0.5 Then
                    CNG_PriceTemp = 0.5
                    'Purple Price line has a minimum reading of 0.5
                End If
                If CNG_PriceTemp > 6.2 Then
                    CNG_PriceTemp = 6.2
                    'Purple Price line has a maximum reading of 6.2
                End If
            ElseIf CNG_INTERIM_PRICE_SCORE > LeftLine Then
                ' This extends the slope of the previous branch past LeftLine, so the reading
                ' starts above 6.2 and only the 9.21 ceiling applies. That ceiling is reached
                ' at about 1.6 times LeftLine below the average.
                PriceExponent = (CNG_INTERIM_PRICE_SCORE * ((TempPriceOne - TempPriceTwo) / (LeftLine))) + TempPriceTwo
                CNG_PriceTemp = Math.Exp(PriceExponent)
                'Competitive Window Price
                If CNG_PriceTemp > 9.21 Then
                    CNG_PriceTemp = 9.21
                    'Purple price line has a maximum value of 9.21
                End If
            Else
                ' 3.2 matches the reading at the market average, e^1.164.
                CNG_PriceTemp = 3.2
            End If
            ' PriceScoreMain equals PriceScoreSub here, so the ratios cancel and this is 10 +
            ' (CNG_PriceTemp - 0.5) * 200 / 6. A reading of 0.5 gives 10, 3.2 gives 100, 6.2
            ' gives 200, 9.21 gives about 300, and a reading of 0 gives about -6.7. A zero
            ' product or service ratio leaves 0 * (200 / 0) instead of a score.
            CNG_PriceTempPeriod = (((0.05 * PriceScoreSub) + ((CNG_PriceTemp - 0.5) * (PriceScoreSub / 6))) * (200 / (PriceScoreMain))) 'CNG Price Value for Forecast Window
            PriceScore = (PriceScore + CNG_PriceTempPeriod) 'Add up Price Scores for Both Windows
        End If
        CNG_PriceScore = PriceScore ' CNG Price Score for Forecast Window and Competitive Windows

    End Function

    ''' <summary>
    ''' Traffic index from the two street counts, each scaled by lanes, traffic lights,
    ''' convenience rating and barriers, then compressed with a power of 0.7.
    ''' </summary>
    Private Function CNG_Traffic() As Object
        '**************************************************************************
        '* Function    :   CNG_Traffic                                            *
        '* Date        :   5/28/11                                                *
        '* Purpose     :   This function calculates the CNG Traffic Index         *
        '* Inputs      :   INTERSTATE_CONVENIENCE_RATING -Dealers Interstate      *
        '*                 Straetgic rating for our Latin America Version of      *
        '*                 DORVANEX Planner                                            *
        '*                 NEAR_FAR_CORNER - Near Corner(1) Far Corner(0)         *
        '*                 ADDRESS1_BARRIER - Is there a Barrier between the      *
        '*                                    Address One Lanes and New CNG Site  *
        '*                                   1 = possible U Turns                *
        '*                                   2 = possible Left Turns             *
        '*                                   3 = both uturns and left turns      *
        '*                 ADDRESS2_BARRIER - Is there a Barrier between the      *
        '*                                    Address Two Lanes and New CNG Site  *
        '*                                   1 = possible U Turns                *
        '*                                   2 = possible Left Turns             *
        '*                                   3 = both uturns and left turns      *
        '*                 ADDRESS1_THRU_LANES - Address One Lanes                *
        '*                 ADDRESS2_THRU_LANES - Address Two Lanes                *
        '*                 CNG_ADDR1_TRAFF- Traffic of Street One from Trafware   *
        '*                 CNG_ADDR2_TRAFF- Traffic of Street Two from Trafware   *
        '*                 ADDRESS1_NEAR_TRAFFIC_CONTROL -Is there a Traffic Light*
        '*                                                Near Highway to the     *
        '*                                                Add-One Side?           *
        '*                 ADDRESS2_NEAR_TRAFFIC_CONTROL -Is there a Traffic Light*
        '*                                                Near  Highway to the    *
        '*                                                Add-Two Side?           *
        '*  Output      :  CNG_TRAFFIC                                            *          
        '**************************************************************************
        Dim CNG_TEMPTRAFFIC_SCORE As Object
        Dim CNG_INTERSTATE_CONVENIENCE_SCORE As Object
        Dim CNG_INTERSTATE_ACCESS_1_SCORE As Object
        Dim CNG_INTERSTATE_ACCESS_2_SCORE As Object
        Dim INTERSTATE_ACCESS_1_SCORE As Object
        Dim INTERSTATE_ACCESS_2_SCORE As Object
        Dim ConvRating As Object
        Dim NearFar As Object
        Dim Addr1Barrier As Object
        Dim Addr2Barrier As Object
        Dim Addr1Lanes As Object
        Dim Addr2Lanes As Object
        Dim Addr1TrafficControl As Object
        Dim Addr2TrafficControl As Object
        Dim SiteLocation As Object
        Dim Access2PrimarySt As Object
        Dim AccessTo3rdStreet As Object
        ConvRating = INTERSTATE_CONVENIENCE_RATING
        NearFar = NEAR_FAR_CORNER ' 0 = Far Corner, 1 = Near Corner
        Addr1Barrier = ADDRESS1_BARRIER
        ' 1 = no concrete barriers
        ' 2 = concrete barriers both sides or
        ' 3 = return in gasl,es, dong or;
        ' 4 = one is divided no concrete barriers on main hiway
        Addr2Barrier = ADDRESS2_BARRIER
        'same variables as above but for Add-Two
        CNG_TEMPTRAFFIC_SCORE = CNG_ADDR1_TRAFF
        ' the Add-One Hiway traffic rate
        Addr1Lanes = ADDRESS1_THRU_LANES
        ' the number of hiway lanes (one direction)
        CNG_INTERSTATE_CONVENIENCE_SCORE = CNG_ADDR2_TRAFF
        ' same variables as traffic above but for convenience street
        Addr2Lanes = ADDRESS2_THRU_LANES
        Addr1TrafficControl = ADDRESS1_NEAR_TRAFFIC_CONTROL
        ' this is a count if base
        Addr2TrafficControl = ADDRESS2_NEAR_TRAFFIC_CONTROL
        ' this is basically to find if there are lights in close proximity to the main US
        ' highway traffic, it is only for the traffic score
        SiteLocation = SITE_LOCATION
        ' this variable determines the GPM or RMY partial weight calc
        Access2PrimarySt = ACCESS_2_PRIMARY_ST
        ' this variable if =1 is dirtroad flag , if zero then its paved or blacktop
        AccessTo3rdStreet = ACCESS_TO_3RD_STREET
        Dim Conven_Barrier_Multiplier As Object
        Dim Interstate_Barrier_Multiplier As Object
        Dim TRAFFIC_SCORE_TEMP As Object
        Dim Interstate_Convenience As Object
        Dim INTERSTATE_ACCESS_TEMP As Object
        Dim INTERSTATE_ACCESS As Object
        Dim INTERSTATE_ACCESS_1_TEMP As Object
        Dim INTERSTATE_ACCESS_2_TEMP As Object
        Dim ACCESS_1_TRAFFIC As Object
        Dim ACCESS_2_TRAFFIC As Object
        Conven_Barrier_Multiplier = 1.0
        Interstate_Barrier_Multiplier = 1.0
        TRAFFIC_SCORE_TEMP = 0.0#

        ' Order matters. Barriers 1 and 3 halve the address-two traffic first, and only then
        ' are 2 and 0 turned into 1. A remapped barrier is therefore not halved, but it still
        ' gets the 0.5 multiplier below. This applies only to SiteLocation 4 with address-two
        ' traffic above zero.
        If ((SiteLocation = 4) And (CNG_INTERSTATE_CONVENIENCE_SCORE > 0)) Then
            If ((Addr2Barrier = 1) Or (Addr2Barrier = 3)) Then
                CNG_INTERSTATE_CONVENIENCE_SCORE = CNG_INTERSTATE_CONVENIENCE_SCORE / 2 'no concrete barriers do a 50% adjustment between with or against
            End If
            If ((Addr2Barrier = 2) Or (Addr2Barrier = 0)) Then
                Addr2Barrier = 1 'divided hiway and concrete are same day
            End If
        End If
        'traffic barrier code for surface streets 'defaults to 1 if no barriers could call be considered a comercial hiway 1/2 lane
        'if far corner then 3/4 lane and so on
        If Addr1Barrier = 1 Then
            Conven_Barrier_Multiplier = 0.5
        ElseIf Addr1Barrier = 2 Then
            Conven_Barrier_Multiplier = 0.75
        ElseIf Addr1Barrier = 3 Then
            Conven_Barrier_Multiplier = 0.5
        End If

        'traffic barrier code for highway
        If Addr2Barrier = 1 Then
            Interstate_Barrier_Multiplier = 0.5
        ElseIf Addr2Barrier = 2 Then
            Interstate_Barrier_Multiplier = 0.75
        ElseIf Addr2Barrier = 3 Then
            Interstate_Barrier_Multiplier = 0.5
        End If

        'traffic score calculations for main highwayusing barriers if any
        INTERSTATE_ACCESS_1_SCORE = 1.0 'US Highway lane multiplier
        INTERSTATE_ACCESS_2_SCORE = 1.0 'Highway 50 USC addjustments
        INTERSTATE_ACCESS_TEMP = 1.0
        INTERSTATE_ACCESS = 1.0
        CNG_INTERSTATE_ACCESS_1_SCORE = 1.0
        CNG_INTERSTATE_ACCESS_2_SCORE = 1.0
        ' this is for the main US Highway
        If Addr1Lanes = 2 Then
            INTERSTATE_ACCESS_1_SCORE = INTERSTATE_ACCESS_1_SCORE * 0.9 ' hiway of 2 lanes
        ElseIf Addr1Lanes = 3 Then
            INTERSTATE_ACCESS_1_SCORE = INTERSTATE_ACCESS_1_SCORE * 0.8 ' hiway of 3 lanes
        ElseIf Addr1Lanes = 4 Then
            INTERSTATE_ACCESS_1_SCORE = INTERSTATE_ACCESS_1_SCORE * 0.7 ' hiway of 4 lanes
        ElseIf Addr1Lanes > 4 Then
            INTERSTATE_ACCESS_1_SCORE = INTERSTATE_ACCESS_1_SCORE * 0.6
        End If

        ' this is for the Highway 50 (secondary highway)
        If Addr2Lanes = 2 Then
            INTERSTATE_ACCESS_2_SCORE = INTERSTATE_ACCESS_2_SCORE * 0.9
        ElseIf Addr2Lanes = 3 Then
            INTERSTATE_ACCESS_2_SCORE = INTERSTATE_ACCESS_2_SCORE * 0.8
        ElseIf Addr2Lanes = 4 Then
            INTERSTATE_ACCESS_2_SCORE = INTERSTATE_ACCESS_2_SCORE * 0.7
        ElseIf Addr2Lanes > 4 Then
            INTERSTATE_ACCESS_2_SCORE = INTERSTATE_ACCESS_2_SCORE * 0.6
        End If
        ' These two tests stack: a light at a near corner gives 0.8 * 1.2 = 0.96, and a light
        ' alone gives 1.2.
        If NearFar = 1 And Addr1TrafficControl = 1 Then
            CNG_INTERSTATE_ACCESS_1_SCORE = (CNG_INTERSTATE_ACCESS_1_SCORE * 0.8)
        End If
        If Addr1TrafficControl = 1 Then
            CNG_INTERSTATE_ACCESS_1_SCORE = CNG_INTERSTATE_ACCESS_1_SCORE * 1.2
        End If
        If Addr2TrafficControl = 1 Then
            CNG_INTERSTATE_ACCESS_2_SCORE = CNG_INTERSTATE_ACCESS_2_SCORE * 1.2
        End If

        'merge the lane adjust with barrier adjust
        INTERSTATE_ACCESS_1_SCORE = INTERSTATE_ACCESS_1_SCORE * CNG_INTERSTATE_ACCESS_1_SCORE
        INTERSTATE_ACCESS_2_SCORE = INTERSTATE_ACCESS_2_SCORE * CNG_INTERSTATE_ACCESS_2_SCORE
        ACCESS_1_TRAFFIC = 0.0#
        ACCESS_2_TRAFFIC = 0.0#
        Interstate_Convenience = 1.0
        'calculate impact of highway convenience
        If (ConvRating = 0) Then
            'Interstate_Convenience_Rating = none
            'convenience = 1
            Interstate_Convenience = 1.0
        ElseIf (ConvRating = 1) Then
            'Interstate_Convenience_Rating = Visable convenience Store
            'convenience = 1.1
            Interstate_Convenience = 1.1
        ElseIf (ConvRating = 2) Then
            'Interstate_Convenience_Rating = visable gas sign
            'convenience = 1.2
            Interstate_Convenience = 1.2
        ElseIf (ConvRating = 3) Then
            'Interstate_Convenience_Rating  = visable major brand
            'convenience  = 1.4
            Interstate_Convenience = 1.4
        ElseIf (ConvRating = 4) Then
            'Interstate_Convenience_Rating  = major brand and gas sign
            'convenience  = 1.7
            Interstate_Convenience = 1.7
        ElseIf (ConvRating = 5) Then
            'Interstate_Convenience_Rating  = not visable
            'convenience  = 1
            Interstate_Convenience = 1.0
        End If

        ' convenience Multiplier multiplied by scores for H-50
        INTERSTATE_ACCESS_1_TEMP = Interstate_Convenience * INTERSTATE_ACCESS_1_SCORE
        INTERSTATE_ACCESS_2_TEMP = Interstate_Convenience * INTERSTATE_ACCESS_2_SCORE

        'generate the H-50 traffic score and temp score
        ' defaults to H-50 traffic of zero

        If (ConvRating = 0) Then
            ACCESS_1_TRAFFIC = (CNG_TEMPTRAFFIC_SCORE * 1.0) * INTERSTATE_ACCESS_1_SCORE
        ElseIf (ConvRating = 1) Then
            ACCESS_1_TRAFFIC = (CNG_TEMPTRAFFIC_SCORE * 1.1) * INTERSTATE_ACCESS_1_SCORE
        ElseIf (ConvRating = 2) Then
            ACCESS_1_TRAFFIC = (CNG_TEMPTRAFFIC_SCORE * 1.2) * INTERSTATE_ACCESS_1_SCORE
        ElseIf (ConvRating = 3) Then
            ACCESS_1_TRAFFIC = (CNG_TEMPTRAFFIC_SCORE * 1.4) * INTERSTATE_ACCESS_1_SCORE
        ElseIf (ConvRating = 4) Then
            ACCESS_1_TRAFFIC = (CNG_TEMPTRAFFIC_SCORE * 1.7) * INTERSTATE_ACCESS_1_SCORE
        ElseIf (ConvRating = 5) Then
            ACCESS_1_TRAFFIC = (CNG_TEMPTRAFFIC_SCORE * 1.0) * INTERSTATE_ACCESS_1_SCORE
        End If

        'generate the convenience street traffic score and temp score
        'defaults to H-50 traffic of zero
        If (ConvRating = 0) Then
            ACCESS_2_TRAFFIC = (CNG_INTERSTATE_CONVENIENCE_SCORE * 1.0) * INTERSTATE_ACCESS_2_SCORE
        ElseIf (ConvRating = 1) Then
            ACCESS_2_TRAFFIC = (CNG_INTERSTATE_CONVENIENCE_SCORE * 1.1) * INTERSTATE_ACCESS_2_SCORE
        ElseIf (ConvRating = 2) Then
            ACCESS_2_TRAFFIC = (CNG_INTERSTATE_CONVENIENCE_SCORE * 1.2) * INTERSTATE_ACCESS_2_SCORE
        ElseIf (ConvRating = 3) Then
            ACCESS_2_TRAFFIC = (CNG_INTERSTATE_CONVENIENCE_SCORE * 1.4) * INTERSTATE_ACCESS_2_SCORE
        ElseIf (ConvRating = 4) Then
            ACCESS_2_TRAFFIC = (CNG_INTERSTATE_CONVENIENCE_SCORE * 1.7) * INTERSTATE_ACCESS_2_SCORE
        ElseIf (ConvRating = 5) Then
            ACCESS_2_TRAFFIC = (CNG_INTERSTATE_CONVENIENCE_SCORE * 1.0) * INTERSTATE_ACCESS_2_SCORE
        End If
        ' From version 5 on, traffic counts are divided by 1000 before the power of 0.7.
        ' Earlier versions use raw counts, which makes the same site about 126 times higher
        ' (1000 ^ 0.7). Address-two traffic is weighted 0.5 when ACCESS_2_PRIMARY_ST is 0 and
        ' 1 when it is 1. Example, version 5: 20000 and 10000 vehicles, multipliers 1 and 0.5,
        ' ACCESS_2_PRIMARY_ST 0 gives (30 * 22.5) ^ 0.7, about 95.6.
        If MainModule.Version >= 5 Then
            TRAFFIC_SCORE_TEMP = (30 * ((((ACCESS_1_TRAFFIC / 1000) * Conven_Barrier_Multiplier) * 1) + ((1 * ((ACCESS_2_TRAFFIC / 1000) * Interstate_Barrier_Multiplier)) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ (0.7)
        Else
            TRAFFIC_SCORE_TEMP = (30 * (((ACCESS_1_TRAFFIC * Conven_Barrier_Multiplier) * 1) + ((1 * (ACCESS_2_TRAFFIC * Interstate_Barrier_Multiplier)) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ (0.7)
        End If
        'Add 5 Points for Low Population
        If AccessTo3rdStreet = 1 Then
            TRAFFIC_SCORE_TEMP = TRAFFIC_SCORE_TEMP + 5 'Add 5 because the adjustment was removed (on-sight search for this data will be performed)

        End If
        CNG_Traffic = TRAFFIC_SCORE_TEMP
    End Function

    ''' <summary>
    ''' Credit score: days are capped at 45, then (days / 20) ^ 0.3 is multiplied by 30 *
    ''' (percent / 30) ^ 0.55. 20 days at 30 percent gives 30, and 45 days at 30 percent gives
    ''' about 38.3. Zero days or zero percent gives 0. Negative values have no lower cap and
    ''' give NaN from the fractional power.
    ''' </summary>
    Private Function Credit_New() As Object
        Dim Credit_Days_Temp As Object
        Dim Credit_Days_Portion As Object
        If DSL_BSNS_CREDIT_DAYS > 45 Then
            Credit_Days_Temp = 45
        Else
            Credit_Days_Temp = DSL_BSNS_CREDIT_DAYS
            ' Days of Credit Given
        End If

        Credit_Days_Portion = ((Credit_Days_Temp / 20) ^ (0.3)) * (30 * ((DSL_BSNS_CREDIT_PCT / 30) ^ (0.55)))
        Credit_New = Credit_Days_Portion
    End Function
End Module
