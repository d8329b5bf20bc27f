' Computes three convenience-store scores from module-level inputs: a merchandise score from
' opening hours, services, food offerings and payment options; a price score; and a traffic score.
' The functions only read the shared fields and globals, so those must hold values before any
' score is requested. Version1 chooses between a rating-driven path and a computed path in both
' the hours and price logic. Cst_PriceScore builds on Gas_PriceScore, and Cst_TrafficScore builds
' on New_Traffic.
Imports BCGbd

Partial Public Module LatinAmerica

#Region " Conve Store "


    ''' <summary>
    ''' Declared As Object, so arithmetic and comparisons on these fields are late-bound, and their
    ''' runtime values decide the numeric type of each result.
    ''' </summary>
    Private CST_MERCH_RATE, _
            _
            _
            _
            _
            CST_PED_RATE, _
            _
            _
            _
            HOURS_CST_NOT_OFRD, _
            _
            MKT_CST_PRICE_1_AVG, MKT_CST_PRICE_2_AVG, MKT_CST_PRICE_3_AVG, _
            _
            CST_PRICE_Rate, _
            CST_PRICE_1, CST_PRICE_2, CST_PRICE_3, _
            _
            _
            _
            MKT_PRODUCT_RATIO_GAS_GRD1, MKT_PRODUCT_RATIO_GAS_GRD2, MKT_PRODUCT_RATIO_GAS_GRD3, _
            MKT_SERVICE_RATIO_ATTD_GAS, MKT_SERVICE_RATIO_SELF_GAS As Object

    ''' <summary>
    ''' Adds up points for hours, banking, services, merchandise rating and food, then applies the
    ''' payment multipliers last, so those multipliers scale every point added before them.
    ''' </summary>
    Private Function Cst_MerchScore()
        Dim score As Double = 0 'ATTENDED AND SELF GAS
        Dim attd_ratio, self_ratio, grd1_ratio, grd2_ratio, grd3_ratio
        Dim merc_open_hours As Object = 0 'WEEK

        attd_ratio = MKT_SERVICE_RATIO_ATTD_GAS
        self_ratio = MKT_SERVICE_RATIO_SELF_GAS
        grd1_ratio = MKT_PRODUCT_RATIO_GAS_GRD1
        grd2_ratio = MKT_PRODUCT_RATIO_GAS_GRD2
        grd3_ratio = MKT_PRODUCT_RATIO_GAS_GRD3

        'WEEK
        Dim comp_open_Hour As Object = 0

        ' From Version1 5 upward the not-offered hours are used directly; otherwise open hours are
        ' reduced by that figure weighted by the attended-service percentage, e.g. 16 open, 10 not
        ' offered, attd_ratio 50 gives 16 - 5 = 11.
        If Version1 >= 5 Then
            comp_open_Hour = HOURS_CST_NOT_OFRD
        Else

            comp_open_Hour = HOURS_OPEN_MON_FRI - (HOURS_CST_NOT_OFRD * attd_ratio * 0.01)

        End If
        ' Piecewise-linear curve with slopes 6, 4, 8, 6.5, 4.5 and 2.5 that meets at 3→18, 10→46,
        ' 13→70, 16→89.5 and 18→98.5, so it has no jumps; 11 hours gives 46 + 8 = 54 and 24 hours
        ' gives 113.5.
        If comp_open_Hour <= 3 Then
            merc_open_hours = comp_open_Hour * 6
        ElseIf comp_open_Hour > 3 And comp_open_Hour <= 10 Then
            merc_open_hours = 18 + (comp_open_Hour - 3) * 4
        ElseIf comp_open_Hour > 10 And comp_open_Hour <= 13 Then
            merc_open_hours = 46 + (comp_open_Hour - 10) * 8
        ElseIf comp_open_Hour > 13 And comp_open_Hour <= 16 Then
            merc_open_hours = 70 + (comp_open_Hour - 13) * 6.5
        ElseIf comp_open_Hour > 16 And comp_open_Hour <= 18 Then
            merc_open_hours = 89.5 + (comp_open_Hour - 16) * 4.5
        Else
            merc_open_hours = 98.5 + (comp_open_Hour - 18) * 2.5
        End If
        '==============SATURDAY
        Dim merc_open_hours_sat As Object = 0
        ' Saturday repeats the weekday curve with HOURS_OPEN_SAT; a change to any curve segment
        ' has to be made in all three day blocks.
        If Version1 >= 5 Then
            comp_open_Hour = HOURS_CST_NOT_OFRD
        Else
            comp_open_Hour = HOURS_OPEN_SAT - (HOURS_CST_NOT_OFRD * attd_ratio * 0.01)
        End If
        If comp_open_Hour <= 3 Then
            merc_open_hours_sat = comp_open_Hour * 6
        ElseIf comp_open_Hour > 3 And comp_open_Hour <= 10 Then
            merc_open_hours_sat = 18 + (comp_open_Hour - 3) * 4
        ElseIf comp_open_Hour > 10 And comp_open_Hour <= 13 Then
            merc_open_hours_sat = 46 + (comp_open_Hour - 10) * 8
        ElseIf comp_open_Hour > 13 And comp_open_Hour <= 16 Then
            merc_open_hours_sat = 70 + (comp_open_Hour - 13) * 6.5
        ElseIf comp_open_Hour > 16 And comp_open_Hour <= 18 Then
            merc_open_hours_sat = 89.5 + (comp_open_Hour - 16) * 4.5
        Else
            merc_open_hours_sat = 98.5 + (comp_open_Hour - 18) * 2.5
        End If
        '=================SUNDAY
        Dim merc_open_hours_sun As Object = 0
        ' Sunday uses the same curve again with HOURS_OPEN_SUN before the three days are blended
        ' 0.69/0.16/0.15.
        If Version1 >= 5 Then
            comp_open_Hour = HOURS_CST_NOT_OFRD
        Else
            comp_open_Hour = HOURS_OPEN_SUN - (HOURS_CST_NOT_OFRD * attd_ratio * 0.01)
        End If
        If comp_open_Hour <= 3 Then
            merc_open_hours_sun = comp_open_Hour * 6
        ElseIf comp_open_Hour > 3 And comp_open_Hour <= 10 Then
            merc_open_hours_sun = 18 + (comp_open_Hour - 3) * 4
        ElseIf comp_open_Hour > 10 And comp_open_Hour <= 13 Then
            merc_open_hours_sun = 46 + (comp_open_Hour - 10) * 8
        ElseIf comp_open_Hour > 13 And comp_open_Hour <= 16 Then
            merc_open_hours_sun = 70 + (comp_open_Hour - 13) * 6.5
        ElseIf comp_open_Hour > 16 And comp_open_Hour <= 18 Then
            merc_open_hours_sun = 89.5 + (comp_open_Hour - 16) * 4.5
        Else
            merc_open_hours_sun = 98.5 + (comp_open_Hour - 18) * 2.5
        End If
        '========================
        score = score + 0.75 * (0.69 * merc_open_hours + 0.16 * merc_open_hours_sat + 0.15 * merc_open_hours_sun)
        ' These round-the-clock bonuses test the raw opening hours, not the adjusted figure used
        ' in the curve.
        If HOURS_OPEN_MON_FRI = 24 Then score = score + 10
        If HOURS_OPEN_SAT = 24 Then score = score + 5
        If HOURS_OPEN_SUN = 24 Then score = score + 3
        '==============================================
        Dim cash_card As Object

        'BANKS 
        cash_card = 0
        If CREDIT_CARD_BANK = 1 Then cash_card = cash_card + 15
        score = score + cash_card

        'CUSTOMER SERVICE
        Dim serv_score As Object = 0
        ' A restaurant is worth 8 points with a positive interstate rating and 6 without, while a
        ' kiosk takes 5 away, so serv_score can go negative.
        If SERV_RESTAURANT = 1 Then
            If INTERSTATE_CONVENIENCE_RATING > 0 Then serv_score = serv_score + 8 Else _
            serv_score = serv_score + 6
        End If
        If SERV_KIOSK = 1 Then serv_score = serv_score - 5
        If SERV_ATM = 1 Then serv_score = serv_score + 10
        If SERV_CHECK_CASHING = 1 Then serv_score = serv_score + 5
        ' Service points count one and a half times, e.g. restaurant 8 plus ATM 10 adds 27.
        score = score + 1.5 * serv_score

        'CUSTOMER SERVICE PLATFORM
        Select Case CST_MERCH_RATE
            ' Rates outside 1 to 5 match no case and leave the score unchanged.
            Case 1 : score = score - 5
            Case 2 : score = score + 6
            Case 3 : score = score + 14
            Case 4 : score = score + 26
            Case 5 : score = score + 30
        End Select

        score = score

        'QSR 
        Dim food_score, food_chain As Object
        food_score = 0
        If QSR_PIZZA = 1 Then food_score = food_score + 3
        If QSR_HAMBURGER = 1 Then food_score = food_score + 3
        If QSR_EMPANADAS = 1 Then food_score = food_score + 1
        If QSR_CHICKEN = 1 Then food_score = food_score + 2
        If QSR_DONUTS = 1 Then food_score = food_score + 1
        If QSR_SANDWICH = 1 Then food_score = food_score + 3
        If QSR_OTHER = 1 Then food_score = food_score + 1

        food_chain = 0
        ' food_chain counts how many of the two chain fields are non-null: 0, 1 or 2.
        If IsDBNull(QSR_CHAIN1) And IsDBNull(QSR_CHAIN2) Then
            food_chain = 0
        ElseIf Not IsDBNull(QSR_CHAIN1) And Not IsDBNull(QSR_CHAIN2) Then
            food_chain = 2
        Else
            food_chain = 1
        End If
        ' Item points turn into a flat 3 or 4 only when a chain is present and the item total
        ' passes its threshold; one chain with pizza and hamburger (6) gives 3, but two chains
        ' need more than 6, so the same 6 gives 0.
        If food_chain = 1 And food_score > 4 Then
            food_score = 3
        ElseIf food_chain = 2 And food_score > 6 Then
            food_score = 4
        Else
            food_score = 0
        End If

        If QSR_BREAKFAST_SERVED = 1 Then food_score = food_score + 2
        If QSR_DINNER_SERVED = 1 Then food_score = food_score + 2
        If QSR_LUNCH_SERVED = 1 Then food_score = food_score + 3
        Dim food_sales_avg As Double = 0
        ' NZ keeps a null or zero market average out of the division; the ratio is doubled and
        ' capped, so sales at 1.5 times the average add 3 and at 3 times add 4.
        If Class1.NZ(MKT_QSR_SALES_AVG, 0) > 0 Then food_sales_avg = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        If food_sales_avg > 4 Then food_sales_avg = 4
        food_score = food_score + food_sales_avg
        score = score + food_score * 1.5

        'PAYMENT OPTIONS 
        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then score = score * 0.86
        ' Each condition multiplies the running score and they compound, e.g. pre-pay with
        ' post-pay plus payment location gives 0.97 × 0.9 = 0.873.
        If PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then score = score * 0.97
        If PMT_EXACT_CHG_AFT_HRS = 1 Then score = score * 0.97
        If PAYMENT_LOCATION = 1 Then score = score * 0.9

        'enhancement_credit_card
        Dim enhancements_credcard As Object = 1
        ' Accepting credit cards raises the whole accumulated score by 3 percent.
        If PMT_CRED_CARD_ACCEPTOR = 1 Then enhancements_credcard = enhancements_credcard * 1.03
        score = score * enhancements_credcard

        Cst_MerchScore = score

    End Function

    Private Function Cst_PriceScore()

        ' Integer holds the rated value or the rounded computed value.
        Dim merc_score As Integer = 0
        Dim cash_with_eff, cash_ratio As Object

        cash_with_eff = Gas_PriceScore()

        ' With no first-product answer the gas price score is replaced by a neutral baseline of
        ' 100.
        If P1_OFFR_ANS = 0 Then
            cash_with_eff = 100
        End If

        ' From Version1 6 upward a fixed table maps the rate to 50–180; any other rate leaves 0.
        If Version1 >= 6 Then
            Select Case CST_PRICE_Rate
                Case 1 : merc_score = 50
                Case 2 : merc_score = 80
                Case 3 : merc_score = 100
                Case 4 : merc_score = 130
                Case 5 : merc_score = 180
            End Select
        Else
            'PRICE DIFFERENCE
            Dim cpt1, cpt2, cpt3 'market average price / store price
            ' Each ratio exceeds 1 when the store is cheaper than the market; a zero on either
            ' side makes that product neutral at 1.
            If CST_PRICE_1 <> 0 And MKT_CST_PRICE_1_AVG <> 0 Then cpt1 = MKT_CST_PRICE_1_AVG / CST_PRICE_1 Else cpt1 = 1
            If CST_PRICE_2 <> 0 And MKT_CST_PRICE_2_AVG <> 0 Then cpt2 = MKT_CST_PRICE_2_AVG / CST_PRICE_2 Else cpt2 = 1
            If CST_PRICE_3 <> 0 And MKT_CST_PRICE_3_AVG <> 0 Then cpt3 = MKT_CST_PRICE_3_AVG / CST_PRICE_3 Else cpt3 = 1
            cash_ratio = cpt1 * cpt2 * cpt3
            ' Adding 0.5 before Int rounds halves upward, e.g. 100 × (1.1 × 1 × 0.95) = 104.5
            ' becomes 105.
            merc_score = Int(cash_with_eff * cash_ratio + 0.5)
        End If

        Cst_PriceScore = merc_score

    End Function
    Private Function Cst_TrafficScore()
        Dim numb
        ' Each point of pedestrian rating adds 6, so New_Traffic 40 with rate 3 gives 58.
        numb = New_Traffic() + CST_PED_RATE * 6
        Return numb
    End Function

#End Region


End Module
