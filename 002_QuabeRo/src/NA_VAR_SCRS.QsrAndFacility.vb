' Turns module-level answers, rates and counts into points and multipliers for a site score. Each
' small function maps one input to a value, usually through a fixed table, and the aggregate
' functions combine them. QSR_FacilityScore and QSR_Merch1 add their parts, and QSR_FinalMerch
' scales the QSR_Merch1 total by QSR_PaylocMult. fac_15_store scales fac_cstPoints by the code
' from Service_type, and fac_31_Wash scales the car-wash items by a common factor. The functions
' here assign only their own locals, and most unmatched codes fall back to a default of 0 or 1
' instead of raising an error.
Partial Public Module NA_VAR_SCRS

    ''' <summary>
    ''' Starts from the inside seat count and adds 15 when QSR_DRV_UP_ANS is exactly 1, or takes 15
    ''' off when it is not 1 and there are no seats. For example, 20 seats with the answer 1 give
    ''' 35, 20 seats without it give 20, and 0 seats without it give -15. The locals are Object, so
    ''' the arithmetic is late-bound and the result is converted to Double on return.
    ''' </summary>
    Function QSR_Seats_DrvUp() As Double
        Dim PNTS As Double
        Dim SEAT_PNTS As Object = 0
        Dim DRIVEUP_PNTS As Object = 0
        DRIVEUP_PNTS = QSR_INSIDE_SEAT_CNT
        SEAT_PNTS = DRIVEUP_PNTS
        If QSR_DRV_UP_ANS = 1 Then SEAT_PNTS += 15
        If QSR_DRV_UP_ANS <> 1 And QSR_INSIDE_SEAT_CNT = 0 Then SEAT_PNTS -= 15
        PNTS = SEAT_PNTS

        Return PNTS
    End Function

    Function QSR_FuelPos() As Double
        Dim fueling_pos As Double = 0
        Dim RST_TRU_MULTIPLIER As Double = 0
        Dim RST_TRU As Double = 0
        ' Weights each C position by 7 and each NC position by 5, summed over the AT, SF and AM
        ' groups, then multiplies by 1.2. For example, 4 C and 2 NC positions give 1.2 * (28 + 10)
        ' = 45.6.
        RST_TRU = 1.2 * ((7.0 * (GAS_AT_C_FPOS_CNT + GAS_SF_C_FPOS_CNT + GAS_AM_C_FPOS_CNT)) + (5.0 * (GAS_AT_NC_FPOS_CNT + GAS_SF_NC_FPOS_CNT + GAS_AM_NC_FPOS_CNT)))
        ' The mechanical factor applies only when the electronic answer is 0 and both MPD answers
        ' are 0. An electronic answer of 1 with no MPD answer takes the second branch whatever the
        ' mechanical answer is, and any MPD answer leaves the base value unchanged.
        If MECHANICAL_PUMP_ANS = 1 And ELECTRONIC_PUMP_ANS = 0 And SNGL_HOSE_MPD_PUMP_ANS = 0 And MULTI_HOSE_MPD_PUMP_ANS = 0 Then
            RST_TRU_MULTIPLIER = RST_TRU * 0.2125
        ElseIf ELECTRONIC_PUMP_ANS = 1 And SNGL_HOSE_MPD_PUMP_ANS = 0 And MULTI_HOSE_MPD_PUMP_ANS = 0 Then
            RST_TRU_MULTIPLIER = RST_TRU * 0.225
        Else
            RST_TRU_MULTIPLIER = RST_TRU
        End If

        ' Fuel points count only from CST_SELL_AREA_LK 3 upward, the same lookup fac_sellspace
        ' scores. With the unreduced 45.6 above, this gives 0.2 * 45.6 = 9.12.
        If CST_SELL_AREA_LK >= 3 Then
            fueling_pos = 0.2 * RST_TRU_MULTIPLIER
        Else
            fueling_pos = 0
        End If

        Return fueling_pos
    End Function

    Function QSR_FacilityScore() As Double
        ' Adds six component scores with equal weight. A change to the scale of any one part
        ' shifts the facility total directly.
        Return QSR_ParkingSpaces() + QSR_FuelPos() + QSR_Accessibility() + QSR_Visibility() + QSR_Appearance() + QSR_Seats_DrvUp()
    End Function

    Function QSR_CredCards() As Double
        Dim CRED_CARDS_PTS As Double = 0
        ' Any positive answer earns 3 points, and zero or a negative value earns none.
        If BANK_CARD_ACCPT_ANS > 0 Then
            CRED_CARDS_PTS = 3
        End If

        Return CRED_CARDS_PTS
    End Function

    Function QSR_Hours() As Double
        Dim INTER_HRS As Double
        Dim HOURS_INDEX As Double
        Dim WKD_HRS_INDEX As Double
        Dim WEK_HRS_INDEX As Double
        Dim SUN_HRS_INDEX As Double
        ' The three day weights add up to 1, so the blend stays on the same scale as a single
        ' day's index before the 0.4 factor.
        Dim WEKS_NUM As Double = 0.69
        Dim WKDS_NUM As Double = 0.16
        Dim SUNS_NUM As Double = 0.15

        ' Because these locals are Short, each day's hours go into the curve as whole numbers.
        Dim DAILY_HOURS, TEMP_NUM As Short
        Dim THIN As Short

        DAILY_HOURS = MON_FRI_HRS
        TEMP_NUM = SAT_HRS
        THIN = SUN_HRS

        ' Caps each day at 24 hours. The checks after the blend compare against 24, so they fire
        ' only for days capped at or entered as 24.
        If DAILY_HOURS > 24 Then DAILY_HOURS = 24
        If TEMP_NUM > 24 Then TEMP_NUM = 24
        If THIN > 24 Then THIN = 24
        INTER_HRS = DAILY_HOURS
        ' A piecewise-linear curve whose segments meet at 3->18, 10->46, 13->70, 16->89.5 and
        ' 18->98.5, reaching 113.5 at 24 hours. The same six tests repeat below for Saturday and
        ' Sunday, and each must stay identical to keep the days comparable.
        If INTER_HRS <= 3 Then HOURS_INDEX = INTER_HRS * 6
        If INTER_HRS > 3 And INTER_HRS <= 10 Then HOURS_INDEX = 18 + ((INTER_HRS - 3) * 4)
        If INTER_HRS > 10 And INTER_HRS <= 13 Then HOURS_INDEX = 46 + ((INTER_HRS - 10) * 8)
        If INTER_HRS > 13 And INTER_HRS <= 16 Then HOURS_INDEX = 70 + ((INTER_HRS - 13) * 6.5)
        If INTER_HRS > 16 And INTER_HRS <= 18 Then HOURS_INDEX = 89.5 + ((INTER_HRS - 16) * 4.5)
        If INTER_HRS > 18 Then HOURS_INDEX = 98.5 + ((INTER_HRS - 18) * 2.5)
        WKD_HRS_INDEX = HOURS_INDEX
        INTER_HRS = TEMP_NUM
        If INTER_HRS <= 3 Then HOURS_INDEX = INTER_HRS * 6
        If INTER_HRS > 3 And INTER_HRS <= 10 Then HOURS_INDEX = 18 + ((INTER_HRS - 3) * 4)
        If INTER_HRS > 10 And INTER_HRS <= 13 Then HOURS_INDEX = 46 + ((INTER_HRS - 10) * 8)
        If INTER_HRS > 13 And INTER_HRS <= 16 Then HOURS_INDEX = 70 + ((INTER_HRS - 13) * 6.5)
        If INTER_HRS > 16 And INTER_HRS <= 18 Then HOURS_INDEX = 89.5 + ((INTER_HRS - 16) * 4.5)
        If INTER_HRS > 18 Then HOURS_INDEX = 98.5 + ((INTER_HRS - 18) * 2.5)
        WEK_HRS_INDEX = HOURS_INDEX
        INTER_HRS = THIN
        If INTER_HRS <= 3 Then HOURS_INDEX = INTER_HRS * 6
        If INTER_HRS > 3 And INTER_HRS <= 10 Then HOURS_INDEX = 18 + ((INTER_HRS - 3) * 4)
        If INTER_HRS > 10 And INTER_HRS <= 13 Then HOURS_INDEX = 46 + ((INTER_HRS - 10) * 8)
        If INTER_HRS > 13 And INTER_HRS <= 16 Then HOURS_INDEX = 70 + ((INTER_HRS - 13) * 6.5)
        If INTER_HRS > 16 And INTER_HRS <= 18 Then HOURS_INDEX = 89.5 + ((INTER_HRS - 16) * 4.5)
        If INTER_HRS > 18 Then HOURS_INDEX = 98.5 + ((INTER_HRS - 18) * 2.5)
        SUN_HRS_INDEX = HOURS_INDEX
        ' For example, 12 weekday hours (62), 8 Saturday hours (38) and 0 Sunday hours give
        ' 0.69*62 + 0.16*38 + 0 = 48.86, which becomes 19.544 after the 0.4 factor.
        HOURS_INDEX = (WEKS_NUM * WKD_HRS_INDEX) + (WKDS_NUM * WEK_HRS_INDEX) + (SUNS_NUM * SUN_HRS_INDEX)
        HOURS_INDEX = HOURS_INDEX * 0.4
        ' Gives bonuses for 24-hour opening: 3 for the weekday value and 1 each for Saturday and
        ' Sunday. A site open 24 hours every day scores 113.5 * 0.4 + 5 = 50.4.
        If DAILY_HOURS = 24 Then HOURS_INDEX = HOURS_INDEX + 3
        If TEMP_NUM = 24 Then HOURS_INDEX += 1
        If THIN = 24 Then HOURS_INDEX += 1
        Return HOURS_INDEX
    End Function

    Function QSR_NewsPts() As Double
        Dim news As Double = 0

        ' Any positive answer gives 5 points.
        If CST_NEWS_IN_STORE_ANS > 0 Then
            news = 5
        End If
        Return news
    End Function

    Function QSR_HotCocoa() As Double
        Dim CSTPTS As Double = 0
        ' Both answers must be exactly 0 or 1 to score. Any other value, such as 2, falls to the
        ' Else branch and gives 0.
        If CST_HOT_COCOA_ANS = 0 And CST_CAPPUCCINO_ANS = 1 Then
            CSTPTS = 5 'Regional average points 13-Feb-2014
        ElseIf CST_HOT_COCOA_ANS = 1 And CST_CAPPUCCINO_ANS = 0 Then
            CSTPTS = 4 'Regional average points 13-Feb-2014
        ElseIf CST_HOT_COCOA_ANS = 1 And CST_CAPPUCCINO_ANS = 1 Then
            CSTPTS = 7 'Regional average points 13-Feb-2014
        Else : CSTPTS = 0
        End If
        Return CSTPTS
    End Function

    Function QSR_InsidePromo() As Double

        Dim INSIDEPROMO As Double
        INSIDEPROMO = 0

        ' Each If is separate, but the values are distinct, so at most one assigns. Rates 0 and 1
        ' both give 0, and rates 2 to 5 give 2 * (rate - 1). Any value outside 0 to 5 keeps the
        ' initial 0.
        If CST_INSIDE_PROMO_RATE = 0 Then
            INSIDEPROMO = 0 'Regional average points 13-Feb-2014
        End If

        If CST_INSIDE_PROMO_RATE = 1 Then
            INSIDEPROMO = 0 'Regional average points 13-Feb-2014
        End If

        If CST_INSIDE_PROMO_RATE = 2 Then
            INSIDEPROMO = 2 'Regional average points 13-Feb-2014
        End If

        If CST_INSIDE_PROMO_RATE = 3 Then
            INSIDEPROMO = 4 'Regional average points 13-Feb-2014
        End If

        If CST_INSIDE_PROMO_RATE = 4 Then
            INSIDEPROMO = 6 'Regional average points 13-Feb-2014
        End If

        If CST_INSIDE_PROMO_RATE = 5 Then
            INSIDEPROMO = 8 'Regional average points 13-Feb-2014
        End If

        Return INSIDEPROMO
    End Function

    Function QSR_IntAwareness() As Double
        Dim INTAWARE As Double

        INTAWARE = 0
        ' Maps rates 0 to 5 onto 0, 2, 3, 3, 4, 4 points. Values outside that range keep 0.
        If INTERSTATE_AWARE_RATE = 0 Then
            INTAWARE = 0 'Regional average points 13-Feb-2014
        End If

        If INTERSTATE_AWARE_RATE = 1 Then
            INTAWARE = 2 'Regional average points 13-Feb-2014
        End If

        If INTERSTATE_AWARE_RATE = 2 Then
            INTAWARE = 3 'Regional average points 13-Feb-2014
        End If

        If INTERSTATE_AWARE_RATE = 3 Then
            INTAWARE = 3 'Regional average points 13-Feb-2014
        End If

        If INTERSTATE_AWARE_RATE = 4 Then
            INTAWARE = 4 'Regional average points 13-Feb-2014
        End If

        If INTERSTATE_AWARE_RATE = 5 Then
            INTAWARE = 4 'Regional average points 13-Feb-2014
        End If

        Return INTAWARE
    End Function

    Function QSR_IntConvenience() As Double
        Dim INTCONV As Double

        INTCONV = 0

        ' Uses the same table as QSR_IntAwareness except rate 5, which earns 5 here instead of 4.
        ' Rates outside 0 to 5 give 0.
        If INTERSTATE_CONV_RATE = 0 Then
            INTCONV = 0 'Regional average points 13-Feb-2014
        End If

        If INTERSTATE_CONV_RATE = 1 Then
            INTCONV = 2 'Regional average points 13-Feb-2014
        End If

        If INTERSTATE_CONV_RATE = 2 Then
            INTCONV = 3 'Regional average points 13-Feb-2014
        End If

        If INTERSTATE_CONV_RATE = 3 Then
            INTCONV = 3
        End If

        If INTERSTATE_CONV_RATE = 4 Then
            INTCONV = 4

        End If

        If INTERSTATE_CONV_RATE = 5 Then
            INTCONV = 5
        End If

        Return INTCONV
    End Function

    Function QSR_FfoodPts() As Double
        Dim ffoodpts As Double = 0

        ' Each answer counts only when it is exactly 1, and the points add up. With every answer
        ' set to 1, the total is 86.
        If QSR_PIZZA_ANS = 1 Then ffoodpts += 9
        If QSR_HAMBURGER_ANS = 1 Then ffoodpts += 12
        If QSR_MEXICAN_ANS = 1 Then ffoodpts += 6
        If QSR_SANDWICH_ANS = 1 Then ffoodpts += 10
        If QSR_CHICKEN_ANS = 1 Then ffoodpts += 7
        If QSR_FISH_ANS = 1 Then ffoodpts += 4
        If QSR_DONUTS_ANS = 1 Then ffoodpts += 1
        If QSR_OTH_ANS = 1 Then ffoodpts += 5
        If QSR_BREAKFAST_ANS = 1 Then ffoodpts += 4
        If QSR_LUNCH_ANS = 1 Then ffoodpts += 20
        If QSR_DINNER_ANS = 1 Then ffoodpts += 8

        Return ffoodpts
    End Function

    Function QSR_Merch1() As Double
        Dim MERCH As Double

        ' Adds nine merchandise parts with no weighting. QSR_FinalMerch applies the only scaling
        ' afterwards.
        MERCH = QSR_CredCards() + QSR_Hours() + QSR_NewsPts() + QSR_CoffeeDisp() + QSR_HotCocoa() + QSR_InsidePromo() + QSR_IntAwareness() +
                QSR_IntConvenience() + QSR_FfoodPts()

        Return MERCH
    End Function

    Function QSR_PaylocMult() As Double
        ' PAYLOC_LK 1 cuts the score to 80 percent and 3 cuts it to 70 percent. Any other code
        ' leaves it at 1.
        Dim mult As Object = 1
        If PAYLOC_LK = 1 Then mult *= 0.8
        If PAYLOC_LK = 3 Then mult *= 0.7
        Return mult
    End Function

    Function QSR_FinalMerch() As Double
        Dim MERCH As Double
        ' For example, a QSR_Merch1 total of 60 with PAYLOC_LK 1 gives 60 * 0.8 = 48.
        MERCH = QSR_Merch1() * QSR_PaylocMult()
        Return MERCH
    End Function

    Function Merch_Automat() As Double
        Dim FP_COUNT_MP As Object
        Dim FP_COUNT_SF As Object
        Dim FP_COUNT_AM As Object
        Dim AUTOMAT As Object
        ' Groups the positions the same way Service_type does: AT, SF and AM, each as C plus NC.
        FP_COUNT_MP = GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT
        FP_COUNT_SF = GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT
        FP_COUNT_AM = GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT
        AUTOMAT = 1.0
        ' The multiplier moves away from 1.0 only when every position is in the AM group. It
        ' becomes 1.1 for a positive HYPTYP_CODE and 0.9 for 0, while a negative code keeps 1.0.
        If FP_COUNT_MP = 0 And FP_COUNT_SF = 0 And FP_COUNT_AM > 0 Then
            If HYPTYP_CODE > 0 Then AUTOMAT = 1.1
            If HYPTYP_CODE = 0 Then AUTOMAT = 0.9
        End If
        Return AUTOMAT
    End Function

    Function Merch_HyperMkt() As Double
        Dim HYPERMERCH As Double = 1
        ' Codes 1 and 2 give 1.2 and code 3 gives 1.4. Every other code, including 0, gives the
        ' neutral 1.
        If HYPTYP_CODE = 1 Then HYPERMERCH = 1.2
        If HYPTYP_CODE = 2 Then HYPERMERCH = 1.2
        If HYPTYP_CODE = 3 Then HYPERMERCH = 1.4
        Return HYPERMERCH
    End Function

    Function QSR_Accessibility() As Double
        '2018/02/19 Adjusted QSR values to match CCSC facilities
        Dim ACC_PTS As Double = 0
        ' Rates 1 to 5 map to -7, 0, 5, 10 and 14. Any other rate gives 0, the same as rate 2.
        If ACC_RATE = 1 Then ACC_PTS = -7  'Ease of access 
        If ACC_RATE = 2 Then ACC_PTS = 0
        If ACC_RATE = 3 Then ACC_PTS = 5
        If ACC_RATE = 4 Then ACC_PTS = 10
        If ACC_RATE = 5 Then ACC_PTS = 14
        Return ACC_PTS
    End Function

    Function fac_sellspace() As Double
        Dim facpts As Double
        ' Codes 0 to 3 give 0, 1.25, 3.75 and 5. Every other value, including negative ones and
        ' codes above 4, takes the Else branch and gets the top 6.25.
        If CST_SELL_AREA_LK = 0 Then
            facpts = 0
        ElseIf CST_SELL_AREA_LK = 1 Then
            facpts = 1.25
        ElseIf CST_SELL_AREA_LK = 2 Then
            facpts = 3.75
        ElseIf CST_SELL_AREA_LK = 3 Then
            facpts = 5
        Else
            facpts = 6.25
        End If
        Return facpts
    End Function

    Function fac_Deli() As Double
        Dim facpts As Double
        ' Any non-zero answer, including a negative one, earns 2.5.
        If CST_DELI_ANS = 0 Then
            facpts = 0
        Else : facpts = 2.5
        End If
        Return facpts
    End Function

    Function fac_Bakery() As Double
        Dim facpts As Double
        ' Any non-zero answer earns 2.5, the same as fac_Deli.
        If CST_BAKERY_ANS = 0 Then
            facpts = 0
        Else : facpts = 2.5
        End If
        Return facpts
    End Function

    Function fac_cstPoints() As Double
        Dim facpts As Double = 0
        '1.Sell Area
        facpts = fac_sellspace() + fac_spigots() + fac_insideApp() + fac_coolerDoors() +
                  fac_Deli() + fac_Bakery() + fac_Bread() + fac_chip() + fac_cake()

        Return facpts
    End Function

    Function fac_15_store() As Double
        Dim facpts As Double
        ' Code 1 halves the points and code 3 keeps three quarters. Codes 2 and 4, and 0 when
        ' there are no positions, keep the full amount. For example, 20 points with code 1 give
        ' 10.
        If Service_type() = 1 Then
            facpts = fac_cstPoints() * 0.5
        ElseIf Service_type() = 3 Then
            facpts = fac_cstPoints() * 0.75
        Else
            facpts = fac_cstPoints()
        End If
        Return facpts
    End Function

    Function Service_type() As Double
        Dim ServPts As Double
        Dim fpcount_mp, fpcount_sf, fpcount_am As Double

        fpcount_mp = GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT
        fpcount_sf = GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT
        fpcount_am = GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT
        ' The four tests do not overlap, so at most one assigns. When all three groups are zero,
        ' ServPts keeps its default of 0.
        If fpcount_mp > 0 And fpcount_sf = 0 Then ServPts = 1
        If fpcount_mp = 0 And fpcount_sf > 0 Then ServPts = 2
        If fpcount_mp > 0 And fpcount_sf > 0 Then ServPts = 3
        If fpcount_mp = 0 And fpcount_sf = 0 And fpcount_am > 0 Then ServPts = 4
        Return ServPts
    End Function

    Function fac_bypass_lanes() As Double
        Dim facpts As Double
        ' Zero or one lane earns nothing, and 2 to 4 lanes earn 4 points per lane above one. Any
        ' other count, including 5 or more and negative values, earns 20.
        If BYPASS_LANE_CNT = 0 Then
            facpts = 0
        ElseIf BYPASS_LANE_CNT = 1 Then
            facpts = 0
        ElseIf BYPASS_LANE_CNT = 2 Then
            facpts = 4
        ElseIf BYPASS_LANE_CNT = 3 Then
            facpts = 8
        ElseIf BYPASS_LANE_CNT = 4 Then
            facpts = 12
        Else
            facpts = 20
        End If
        Return facpts
    End Function

    Function fac_insideApp() As Double
        Dim facpts As Double
        ' Rates 0 and 1 give 0, and 2 and 3 give 2.5 and 5. Any other rate gets 6.25.
        If CST_INSIDE_APP_RATE = 0 Then
            facpts = 0
        ElseIf CST_INSIDE_APP_RATE = 1 Then
            facpts = 0
        ElseIf CST_INSIDE_APP_RATE = 2 Then
            facpts = 2.5
        ElseIf CST_INSIDE_APP_RATE = 3 Then
            facpts = 5
        Else
            facpts = 6.25
        End If
        Return facpts
    End Function

    Function fac_Bread() As Double
        Dim facpts As Double
        ' Any code other than 0 or 1 gets the top 2.5.
        If CST_BREAD_RACK_LK = 0 Then
            facpts = 0
        ElseIf CST_BREAD_RACK_LK = 1 Then
            facpts = 1.25
        Else
            facpts = 2.5
        End If
        Return facpts
    End Function

    Function fac_washBldg() As Double
        Dim facpts As Double
        ' Only building type 2 earns the 2 points.
        If WSH_BLDG_TYPE_LK = 2 Then
            facpts = 2
        Else
            facpts = 0
        End If
        Return facpts
    End Function

    Function fac_cake() As Double
        Dim facpts As Double
        ' Any non-zero code earns 1.25.
        If CST_CAKE_RACK_LK = 0 Then
            facpts = 0
        Else : facpts = 1.25
        End If
        Return facpts
    End Function

    Function fac_chip() As Double
        ' facpts is Object, so the value is converted to Double on return. The result matches
        ' fac_cake's: 0 or 1.25.
        Dim facpts As Object
        If CST_CHIP_RACK_LK = 0 Then
            facpts = 0
        Else : facpts = 1.25
        End If
        Return facpts
    End Function

    Function fac_coolerDoors() As Double
        Dim facpts As Double
        ' Any non-zero door count earns a flat 3.75, whatever the number of doors.
        If CST_COOL_DOOR_CNT = 0 Then
            facpts = 0
        Else : facpts = 3.75
        End If
        Return facpts
    End Function

    Function fac_wash_bays() As Double
        Dim facpts As Double
        ' Any non-zero bay count earns 1 point, not a point per bay.
        If WSH_BAY_CNT = 0 Then
            facpts = 0
        Else : facpts = 1
        End If
        Return facpts
    End Function

    Function fac_washInBay() As Double
        Dim facpts As Double
        ' This answer and the warehouse answer below count only when exactly 1. The other wash
        ' answers count for any non-zero value.
        If WSH_IN_BAY_ANS = 1 Then
            facpts = 1
        Else : facpts = 0
        End If
        Return facpts
    End Function

    Function fac_washWarehouse() As Double
        Dim facpts As Double
        If WSH_WAREHOUSE_ANS = 1 Then
            facpts = 1
        Else : facpts = 0
        End If
        Return facpts
    End Function

    Function fac_wash_shortConveyor() As Double
        Dim facpts As Double
        If WSH_SHORT_CONVEYOR_ANS = 0 Then
            facpts = 0
        Else : facpts = 3
        End If
        Return facpts
    End Function

    Function fac_wash_longConveyor() As Double
        Dim facpts As Double
        If WSH_LONG_CONVEYOR_ANS = 0 Then
            facpts = 0
        Else : facpts = 4
        End If
        Return facpts
    End Function

    Function fac_wash_shortDrivethru() As Double
        Dim facpts As Double
        If WSH_SHORT_DRV_THRU_ANS = 0 Then
            facpts = 0
        Else : facpts = 5
        End If
        Return facpts
    End Function

    Function fac_wash_longDrivethru() As Double
        Dim facpts As Double
        If WSH_LONG_DRV_THRU_ANS = 0 Then
            facpts = 0
        Else : facpts = 6
        End If
        Return facpts
    End Function

    Function fac_wash_FullServ() As Double
        Dim facpts As Double
        If WSH_FULL_SERV_ANS = 0 Then
            facpts = 0
        Else : facpts = 1
        End If
        Return facpts
    End Function

    Function fac_wash_HandHeld() As Double
        Dim facpts As Double
        If WSH_HAND_HELD_ANS = 0 Then
            facpts = 0
        Else : facpts = 1
        End If
        Return facpts
    End Function

    Function fac_wash_brush() As Double
        Dim facpts As Double
        If WSH_BRUSH_ANS = 0 Then
            facpts = 0
        Else : facpts = 2
        End If
        Return facpts
    End Function

    Function fac_wash_cloth() As Double
        Dim facpts As Double
        If WSH_CLOTH_ANS = 0 Then
            facpts = 0
        Else : facpts = 3
        End If
        Return facpts
    End Function

    Function fac_wash_touchless() As Double
        Dim facpts As Double
        If WSH_TOUCHLESS_ANS = 0 Then
            facpts = 0
        Else : facpts = 4
        End If
        Return facpts
    End Function

    Function fac_wash_dryer() As Double
        Dim facpts As Double
        If WSH_DRYER_ANS = 0 Then
            facpts = 0
        Else : facpts = 1
        End If
        Return facpts
    End Function

    Function fac_wash_wax() As Double
        Dim facpts As Double
        If WSH_WAX_ANS = 0 Then
            facpts = 0
        Else : facpts = 1
        End If
        Return facpts
    End Function

    Function fac_31_Wash() As Double
        Dim facpts As Double = 0
        ' Scales the sum of the fifteen wash items by 1.375. With every item present, the sum is
        ' 36 and the result is 49.5. A site with bays, touchless and a dryer scores 1.375 * 6 =
        ' 8.25.
        facpts = 1.375 * (fac_washBldg() +
                fac_washInBay() +
                fac_washWarehouse() +
                fac_wash_shortConveyor() +
                 fac_wash_longConveyor() +
                 fac_wash_shortDrivethru() +
                 fac_wash_longDrivethru() +
                 fac_wash_bays() +
                 fac_wash_FullServ() +
                 fac_wash_HandHeld() +
                 fac_wash_brush() +
                 fac_wash_cloth() +
                 fac_wash_touchless() +
                 fac_wash_dryer() +
                 fac_wash_wax())

        Return facpts
    End Function

    Function fac_32_Access() As Double
        Dim ACC_PTS As Double = 0
        'HYPERTYP cODE ......INDEPENDENT...
        If HYPTYP_CODE = 0 Then
            If ACC_RATE = 1 Then ACC_PTS = -41.25  'Ease of access 

            If ACC_RATE = 2 Then ACC_PTS = -8.25
            If ACC_RATE = 3 Then ACC_PTS = 16.25
            If ACC_RATE = 4 Then ACC_PTS = 26.25
            If ACC_RATE = 5 Then ACC_PTS = 35.25
        ElseIf HYPTYP_CODE > 0 Then

            If ACC_RATE = 1 Then ACC_PTS = -2  'Ease of access 

            If ACC_RATE = 2 Then ACC_PTS = 8.25
            If ACC_RATE = 3 Then ACC_PTS = 16.25
            If ACC_RATE = 4 Then ACC_PTS = 22.5
            If ACC_RATE = 5 Then ACC_PTS = 27.5
        End If
        Return ACC_PTS
    End Function

End Module
