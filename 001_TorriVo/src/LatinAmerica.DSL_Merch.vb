' Computes one bounded numeric score from module-level market and site values by building a
' running total, MOD_TOTAL, in a fixed sequence. It adds terms from diesel sales shares with
' posted prices, a piecewise mapping of weekday, Saturday and Sunday open hours, store features,
' quick-service food counts, truck wash and oil change volumes against market averages, credit and
' service flags, and the result of Credit_New. Payment settings then scale the total by
' multipliers. The result is clamped to the range 10 to 300. All inputs are read from shared
' module state and nothing is written back to it.
Partial Module LatinAmerica


    ''' <summary>
    ''' Locals are declared without types, so they are Object and the arithmetic below is resolved
    ''' at run time.
    ''' </summary>
    Private Function DSL_MERCH_SCR()
        Dim RETURN_VALUE
        Dim RATIO_ATTD_DSL, RATIO_SELF_DSL, PROD_RATIO_DSL_GRD1, PROD_RATIO_DSL_GRD2 'Inputs

        RATIO_ATTD_DSL = MKT_SERVICE_RATIO_ATTD_DSL
        RATIO_SELF_DSL = MKT_SERVICE_RATIO_SELF_DSL
        PROD_RATIO_DSL_GRD1 = MKT_PRODUCT_RATIO_DSL_GRD1
        PROD_RATIO_DSL_GRD2 = MKT_PRODUCT_RATIO_DSL_GRD2

        Dim MOD_TOTAL, MOD_QSR_CNT, MOD_WSH_CNT, MOD_CREDIT_CNT
        Dim NET_HRS_IN_OP_7_9, NET_HRS_IN_OP_10_12, NET_HRS_IN_OP_13_15
        Dim MOD_SERV_HP_MON_FRI
        Dim NET_DSL_ATTD_GRD1_SALES, NET_DSL_ATTD_GRD2_SALES, NET_DSL_SELF_GRD1_SALES, NET_DSL_SELF_GRD2_SALES
        Dim DSL_GONDOLA
        Dim QSR_CHAIN

        '- Staffing Grid
        MOD_TOTAL = 0
        MOD_WSH_CNT = 0

        '- Net Available Service Hours
        NET_DSL_ATTD_GRD1_SALES = (PROD_RATIO_DSL_GRD1 * RATIO_ATTD_DSL) / 100
        NET_DSL_ATTD_GRD2_SALES = (PROD_RATIO_DSL_GRD2 * RATIO_ATTD_DSL) / 100
        NET_DSL_SELF_GRD1_SALES = (PROD_RATIO_DSL_GRD1 * RATIO_SELF_DSL) / 100
        NET_DSL_SELF_GRD2_SALES = (PROD_RATIO_DSL_GRD2 * RATIO_SELF_DSL) / 100

        MOD_SERV_HP_MON_FRI = 0
        ' Each grade and service combination with a posted price adds 5 points per 100 of its
        ' share, so a share of 30 adds 1.5.
        If DSL_ATTD_GRD1_PRICE_POST = 1 Then
            MOD_SERV_HP_MON_FRI = MOD_SERV_HP_MON_FRI + ((NET_DSL_ATTD_GRD1_SALES / 100) * 5)
        End If
        If DSL_ATTD_GRD2_PRICE_POST = 1 Then
            MOD_SERV_HP_MON_FRI = MOD_SERV_HP_MON_FRI + ((NET_DSL_ATTD_GRD2_SALES / 100) * 5)
        End If
        If DSL_SELF_GRD1_PRICE_POST = 1 Then
            MOD_SERV_HP_MON_FRI = MOD_SERV_HP_MON_FRI + ((NET_DSL_SELF_GRD1_SALES / 100) * 5)
        End If
        If DSL_SELF_GRD2_PRICE_POST = 1 Then
            MOD_SERV_HP_MON_FRI = MOD_SERV_HP_MON_FRI + ((NET_DSL_SELF_GRD2_SALES / 100) * 5)
        End If
        MOD_TOTAL = MOD_TOTAL + MOD_SERV_HP_MON_FRI


        NET_HRS_IN_OP_7_9 = 0
        ' Weekday hours are reduced by the attended fraction of the hours not offered; for
        ' example, 16 hours open, 4 not offered and an attended ratio of 50 give 16 - 2 = 14.
        NET_HRS_IN_OP_7_9 = HOURS_OPEN_MON_FRI - ((HOURS_ATTD_NOT_OFRD * RATIO_ATTD_DSL) * 0.01)
        ' Piecewise linear curve that meets at each breakpoint (3→18, 10→46, 13→70, 16→89.5,
        ' 18→98.5), with slopes of 6, 4, 8, 6.5, 4.5 and then 2.5 per hour. For example, 14 maps
        ' to 70 + 6.5 = 76.5. A negative net value stays negative because of the ×6 branch.
        If NET_HRS_IN_OP_7_9 <= 3 Then
            NET_HRS_IN_OP_7_9 = NET_HRS_IN_OP_7_9 * 6
        ElseIf NET_HRS_IN_OP_7_9 > 3 And NET_HRS_IN_OP_7_9 <= 10 Then
            NET_HRS_IN_OP_7_9 = 18 + ((NET_HRS_IN_OP_7_9 - 3) * 4)
        ElseIf NET_HRS_IN_OP_7_9 > 10 And NET_HRS_IN_OP_7_9 <= 13 Then
            NET_HRS_IN_OP_7_9 = 46 + ((NET_HRS_IN_OP_7_9 - 10) * 8)
        ElseIf NET_HRS_IN_OP_7_9 > 13 And NET_HRS_IN_OP_7_9 <= 16 Then
            NET_HRS_IN_OP_7_9 = 70 + ((NET_HRS_IN_OP_7_9 - 13) * 6.5)
        ElseIf NET_HRS_IN_OP_7_9 > 16 And NET_HRS_IN_OP_7_9 <= 18 Then
            NET_HRS_IN_OP_7_9 = 89.5 + ((NET_HRS_IN_OP_7_9 - 16) * 4.5)
        Else
            NET_HRS_IN_OP_7_9 = 98.5 + ((NET_HRS_IN_OP_7_9 - 18) * 2.5)
        End If

        NET_HRS_IN_OP_10_12 = 0
        ' Saturday hours use the same deduction and the same curve as the weekday block.
        NET_HRS_IN_OP_10_12 = HOURS_OPEN_SAT - ((HOURS_ATTD_NOT_OFRD * RATIO_ATTD_DSL) * 0.01)
        If NET_HRS_IN_OP_10_12 <= 3 Then
            NET_HRS_IN_OP_10_12 = NET_HRS_IN_OP_10_12 * 6
        ElseIf NET_HRS_IN_OP_10_12 > 3 And NET_HRS_IN_OP_10_12 <= 10 Then
            NET_HRS_IN_OP_10_12 = 18 + ((NET_HRS_IN_OP_10_12 - 3) * 4)
        ElseIf NET_HRS_IN_OP_10_12 > 10 And NET_HRS_IN_OP_10_12 <= 13 Then
            NET_HRS_IN_OP_10_12 = 46 + ((NET_HRS_IN_OP_10_12 - 10) * 8)
        ElseIf NET_HRS_IN_OP_10_12 > 13 And NET_HRS_IN_OP_10_12 <= 16 Then
            NET_HRS_IN_OP_10_12 = 70 + ((NET_HRS_IN_OP_10_12 - 13) * 6.5)
        ElseIf NET_HRS_IN_OP_10_12 > 16 And NET_HRS_IN_OP_10_12 <= 18 Then
            NET_HRS_IN_OP_10_12 = 89.5 + ((NET_HRS_IN_OP_10_12 - 16) * 4.5)
        Else
            NET_HRS_IN_OP_10_12 = 98.5 + ((NET_HRS_IN_OP_10_12 - 18) * 2.5)
        End If

        NET_HRS_IN_OP_13_15 = 0
        ' Sunday hours use the same deduction and the same curve again.
        NET_HRS_IN_OP_13_15 = HOURS_OPEN_SUN - ((HOURS_ATTD_NOT_OFRD * RATIO_ATTD_DSL) * 0.01)
        If NET_HRS_IN_OP_13_15 <= 3 Then
            NET_HRS_IN_OP_13_15 = NET_HRS_IN_OP_13_15 * 6
        ElseIf NET_HRS_IN_OP_13_15 > 3 And NET_HRS_IN_OP_13_15 <= 10 Then
            NET_HRS_IN_OP_13_15 = 18 + ((NET_HRS_IN_OP_13_15 - 3) * 4)
        ElseIf NET_HRS_IN_OP_13_15 > 10 And NET_HRS_IN_OP_13_15 <= 13 Then
            NET_HRS_IN_OP_13_15 = 46 + ((NET_HRS_IN_OP_13_15 - 10) * 8)
        ElseIf NET_HRS_IN_OP_13_15 > 13 And NET_HRS_IN_OP_13_15 <= 16 Then
            NET_HRS_IN_OP_13_15 = 70 + ((NET_HRS_IN_OP_13_15 - 13) * 6.5)
        ElseIf NET_HRS_IN_OP_13_15 > 16 And NET_HRS_IN_OP_13_15 <= 18 Then
            NET_HRS_IN_OP_13_15 = 89.5 + ((NET_HRS_IN_OP_13_15 - 16) * 4.5)
        Else
            NET_HRS_IN_OP_13_15 = 98.5 + ((NET_HRS_IN_OP_13_15 - 18) * 2.5)
        End If
        ' The day weights sum to 1, so equal inputs of 76.5 contribute 0.6 × 76.5 = 45.9.
        MOD_TOTAL = MOD_TOTAL + (0.6 * ((0.85 * NET_HRS_IN_OP_7_9) + (0.1 * NET_HRS_IN_OP_10_12) + (0.05 * NET_HRS_IN_OP_13_15)))


        DSL_GONDOLA = 0
        If CST_WINE_LIQUOR = 1 Then DSL_GONDOLA = DSL_GONDOLA + 7
        If CST_HOT_DRINKS = 1 Then DSL_GONDOLA = DSL_GONDOLA + 5
        ' Gondola sizes 1 to 3 add 2, 4 or 6 points, and any other value adds nothing.
        Select Case CST_GONDOLAS_SIZE
            Case 1
                DSL_GONDOLA = DSL_GONDOLA + 2
            Case 2
                DSL_GONDOLA = DSL_GONDOLA + 4
            Case 3
                DSL_GONDOLA = DSL_GONDOLA + 6
            Case Else
        End Select
        MOD_TOTAL = MOD_TOTAL + DSL_GONDOLA


        MOD_QSR_CNT = 0
        If QSR_PIZZA = 1 Then MOD_QSR_CNT = MOD_QSR_CNT + 3
        If QSR_HAMBURGER = 1 Then MOD_QSR_CNT = MOD_QSR_CNT + 3
        If QSR_EMPANADAS = 1 Then MOD_QSR_CNT = MOD_QSR_CNT + 1
        If QSR_CHICKEN = 1 Then MOD_QSR_CNT = MOD_QSR_CNT + 2
        If QSR_DONUTS = 1 Then MOD_QSR_CNT = MOD_QSR_CNT + 1
        If QSR_SANDWICH = 1 Then MOD_QSR_CNT = MOD_QSR_CNT + 3
        If QSR_OTHER = 1 Then MOD_QSR_CNT = MOD_QSR_CNT + 1

        QSR_CHAIN = 0
        ' QSR_CHAIN becomes the count of non-null chain fields (0, 1 or 2), so a single filled
        ' field in either position gives 1.
        If IsDBNull(QSR_CHAIN1) And IsDBNull(QSR_CHAIN2) Then
            QSR_CHAIN = 0
        Else
            If Not IsDBNull(QSR_CHAIN1) And Not IsDBNull(QSR_CHAIN2) Then
                QSR_CHAIN = 2
            Else : QSR_CHAIN = 1
            End If
        End If

        ' The chain bonus needs a count above 4 for one chain (+3) or above 6 for two chains (+4).
        ' Two chains with a count of 5 or 6 get no bonus.
        If QSR_CHAIN = 1 And MOD_QSR_CNT > 4 Then
            MOD_QSR_CNT = MOD_QSR_CNT + 3
        ElseIf QSR_CHAIN = 2 And MOD_QSR_CNT > 6 Then
            MOD_QSR_CNT = MOD_QSR_CNT + 4
        Else
            MOD_QSR_CNT = MOD_QSR_CNT + 0
        End If

        If QSR_BREAKFAST_SERVED = 1 Then MOD_QSR_CNT = MOD_QSR_CNT + 2
        If QSR_DINNER_SERVED = 1 Then MOD_QSR_CNT = MOD_QSR_CNT + 2
        If QSR_LUNCH_SERVED = 1 Then MOD_QSR_CNT = MOD_QSR_CNT + 3

        Dim MODS_QSR_MULT
        MODS_QSR_MULT = 0
        ' The division runs only when the market average is positive. QSR sales at twice the
        ' average reach the cap of 4 set on the next line.
        If MKT_QSR_SALES_AVG > 0 Then
            MODS_QSR_MULT = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        End If

        If MODS_QSR_MULT > 4 Then MODS_QSR_MULT = 4
        MOD_QSR_CNT = MOD_QSR_CNT + MODS_QSR_MULT
        MOD_TOTAL = MOD_TOTAL + MOD_QSR_CNT


        '-   Car Washes
        If WSH_TRUCKS = 1 Then
            ' A wash volume at three times the market average already reaches the cap of 12.
            ' MOD_WSH_CNT keeps its initial 0 when WSH_TRUCKS is not set or the average is not
            ' positive.
            If Utilitarios.NZ(MKT_WSH_VOL_AVG, 0) > 0 Then
                MOD_WSH_CNT = 4 * (WSH_VOL / MKT_WSH_VOL_AVG)
            End If
            If MOD_WSH_CNT > 12 Then MOD_WSH_CNT = 12
        End If
        MOD_TOTAL = MOD_TOTAL + MOD_WSH_CNT


        MOD_CREDIT_CNT = 0
        If CREDIT_CARD_BANK = 1 Then MOD_CREDIT_CNT = MOD_CREDIT_CNT + 10
        MOD_TOTAL = MOD_TOTAL + MOD_CREDIT_CNT

        '- Serv Dept Changes
        MOD_TOTAL = MOD_TOTAL + Credit_New()

        ' A restaurant adds 20 when the convenience rating is positive and 10 otherwise.
        If SERV_RESTAURANT = 1 Then
            If INTERSTATE_CONVENIENCE_RATING > 0 Then
                MOD_TOTAL = MOD_TOTAL + 20
            Else
                MOD_TOTAL = MOD_TOTAL + 10
            End If
        End If

        ' The kiosk points add up: country code 9 adds 3, and then store type 0 adds 4, type 2
        ' adds 3, and any other type adds nothing.
        If SERV_KIOSK = 1 Then
            If MKT_CNTRY_CODE = 9 Then
                MOD_TOTAL = MOD_TOTAL + 3
            End If
            If CST_STORE_TYPE = 1 Then
                MOD_TOTAL = MOD_TOTAL + 0
            ElseIf CST_STORE_TYPE = 2 Then
                MOD_TOTAL = MOD_TOTAL + 3
            ElseIf CST_STORE_TYPE = 0 Then
                MOD_TOTAL = MOD_TOTAL + 4
            Else
                MOD_TOTAL = MOD_TOTAL
            End If
        End If

        If SERV_TIRE_REPAIR = 1 Then MOD_TOTAL = MOD_TOTAL + 2

        ' The same oil change flag also enables the volume term computed below, so one site can
        ' receive both.
        If SERV_TRUCK_OIL_CHG = 1 Then MOD_TOTAL = MOD_TOTAL + 10

        If SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING > 0 Then
            MOD_TOTAL = MOD_TOTAL + 10
        ElseIf SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING = 0 Then
            MOD_TOTAL = MOD_TOTAL + 5
        Else
            MOD_TOTAL = MOD_TOTAL
        End If

        If SERV_ATM = 1 Then MOD_TOTAL = MOD_TOTAL + 5
        If SERV_CHECK_CASHING = 1 Then MOD_TOTAL = MOD_TOTAL + 3
        If SERV_TBA = 1 Then MOD_TOTAL = MOD_TOTAL + 10

        Dim MOD_TRUCK_WASH
        MOD_TRUCK_WASH = 0
        ' This value comes from the oil change volume, scaled 6 × volume / average and capped at
        ' 18, which is reached at three times the average.
        If SERV_TRUCK_OIL_CHG = 1 Then
            If Utilitarios.NZ(MKT_OIL_CHANGE_AVG, 0) > 0 Then
                MOD_TRUCK_WASH = 6 * (OIL_CHANGE_VOL / MKT_OIL_CHANGE_AVG)
            End If
            If MOD_TRUCK_WASH > 18 Then MOD_TRUCK_WASH = 18
        End If
        MOD_TOTAL = MOD_TOTAL + MOD_TRUCK_WASH


        '-Adjustments
        If PAYMENT_LOCATION = 2 Then
            MOD_TOTAL = MOD_TOTAL * 0.96
        End If
        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then
            MOD_TOTAL = MOD_TOTAL * 0.86
        ElseIf PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then
            MOD_TOTAL = MOD_TOTAL * 0.97
        End If
        If PMT_EXACT_CHG_AFT_HRS = 1 Then
            MOD_TOTAL = MOD_TOTAL * 0.97
        End If

        Dim fltCustomerServiceRating As Double
        fltCustomerServiceRating = 1
        ' The 1.1 factor applies only when the payment location is 1 and card acceptance is also
        ' set. Otherwise the factor stays at 1.
        If PAYMENT_LOCATION = 1 Then
            If PMT_CRED_CARD_ACCEPTOR = 1 Then
                fltCustomerServiceRating = fltCustomerServiceRating * 1.1
            End If
        End If


        MOD_TOTAL = MOD_TOTAL * fltCustomerServiceRating

        ' The clamp comes last so that no multiplier can push the result outside 10 to 300.
        If MOD_TOTAL > 300 Then
            MOD_TOTAL = 300
        ElseIf MOD_TOTAL < 10 Then
            MOD_TOTAL = 10
        Else
            MOD_TOTAL = MOD_TOTAL
        End If

        RETURN_VALUE = MOD_TOTAL

        Return RETURN_VALUE

    End Function

End Module
