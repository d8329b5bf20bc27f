' Computes a merchandising score for a site by adding weighted points from module-level site
' attributes and market averages, then scaling the total by payment-related multipliers. Market
' averages are first read into locals. The score is then built from several parts in turn: price
' and posting items, opening-hour curves, store offerings, quick-service restaurant points, wash
' and oil-change volume ratios, and extra services. Because the payment multipliers come last,
' they scale every additive part, and because they are products, their order among themselves does
' not change the result.
Imports QuabeRo.Class1

Partial Public Module LatinAmerica
    ''' <summary>
    ''' Module-level values read by the scoring function; they are typed Object, so the arithmetic
    ''' and comparisons on them are late-bound.
    ''' </summary>
    Private MKT_CST_SALES_AVG,
    CNG_PRICE,
    CNG_PRICE_POST,
    MKT_PRODUCT_RATIO_CNG,
    MKT_SERVICE_RATIO_CNG,
    MKT_WASH_PRICE_AVG As Object

    ''' <summary>
    ''' Returns the finished score as an Object; it takes no arguments and reads all of its inputs
    ''' from module-level members.
    ''' </summary>
    Private Function CNG_MerchScore() As Object

        Dim CNG_MerchScoreRet As Object

        ' Se declara las variables a utilizadar.
        Dim MKT_CST_SALES_AVG, MKT_QSR_SALES_AVG, MKT_OIL_CHANGE_AVG, MKT_WSH_VOL_AVG, MKT_WASH_PRICE_AVG, MKT_SERVICE_RATIO_CNG, MKT_PRODUCT_RATIO_CNG, VAL_RESULT As Object
        Dim V_QSR_VOL_INDEX, V_MKT_PRD_INDEX, V_MKT_VS_CNG_PRD_INDEX, V_PRICE_INV_SCORE, V_OIL_CHANGE_INDEX, V_WSH_VOL_INDEX, V_WASH_PRICE_INDEX, V_CR_CARD_BNK_OPT_SCORE As Object
        Dim V_INTER_HWY_ADJ_SCORE, V_CR_CARD_ACC_SCORE, V_CST_WNE_AND_LQ_SCORE As Object
        Dim V_MKT_CSTRY_WEEKDAY_HRS_TOT, V_MKT_CSTRY_SAT_HRS_TOT, V_MKT_CSTRY_SUN_HRS_TOT, V_WEEK_HR_SCORE, V_SAT_HR_SCORE, V_SUN_HR_SCORE As Object
        ' The wash score is a typed Double starting at 0, so when the market wash average is zero
        ' it adds 0 rather than an empty value.
        Dim V_WSH_VOL_SCORE As Double
        Dim V_QSR_CHAIN, V_QSR_TOT_NO_PROD_SERV, V_QSR_RESTAURANT_SCORE, V_CST_HOT_DRNK_IND, V_QSR_SALES_INDEX, V_QSR_CHAIN1_AND_2, V_SUN_HRS, V_QSR_PROD_SERV_TOT As Object

        V_WSH_VOL_SCORE = 0

        ' Market setted CNG_Rpt
        MKT_CST_SALES_AVG = LatinAmerica.MKT_CST_SALES_AVG
        ' The module-name qualifier reaches the module-level values here, because the locals
        ' declared above share these names and would otherwise hide them.
        MKT_QSR_SALES_AVG = LatinAmerica.MKT_QSR_SALES_AVG
        MKT_OIL_CHANGE_AVG = LatinAmerica.MKT_OIL_CHANGE_AVG
        MKT_WSH_VOL_AVG = LatinAmerica.MKT_WSH_VOL_AVG
        MKT_WASH_PRICE_AVG = LatinAmerica.MKT_WASH_PRICE_AVG
        MKT_SERVICE_RATIO_CNG = LatinAmerica.MKT_SERVICE_RATIO_CNG
        MKT_PRODUCT_RATIO_CNG = LatinAmerica.MKT_PRODUCT_RATIO_CNG

        VAL_RESULT = 0

        V_PRICE_INV_SCORE = 0

        ' A zero CNG price gives a penalty of 0.2 times the product ratio, e.g. ratio 60 gives
        ' -12.
        If CNG_PRICE = 0 Then
            V_PRICE_INV_SCORE = V_PRICE_INV_SCORE + (MKT_PRODUCT_RATIO_CNG * -0.2)
        End If

        VAL_RESULT = VAL_RESULT + V_PRICE_INV_SCORE

        ' Example: product ratio 60 and service ratio 50 give 30; if the price is posted, the next
        ' step then adds 30/100*5 = 1.5.
        V_MKT_VS_CNG_PRD_INDEX = MKT_PRODUCT_RATIO_CNG * MKT_SERVICE_RATIO_CNG / 100

        V_CR_CARD_BNK_OPT_SCORE = 0
        If CNG_PRICE_POST = 1 Then
            V_CR_CARD_BNK_OPT_SCORE = V_CR_CARD_BNK_OPT_SCORE + (V_MKT_VS_CNG_PRD_INDEX / 100 * 5)
        End If

        VAL_RESULT = VAL_RESULT + V_CR_CARD_BNK_OPT_SCORE

        V_WEEK_HR_SCORE = 0
        V_MKT_CSTRY_WEEKDAY_HRS_TOT = HOURS_OPEN_MON_FRI
        V_QSR_TOT_NO_PROD_SERV = HOURS_ATTD_NOT_OFRD
        ' Effective weekday hours are the open hours minus the not-offered hours weighted by the
        ' service ratio percentage, e.g. 16 - 4*50*0.01 = 14.
        V_QSR_CHAIN = V_MKT_CSTRY_WEEKDAY_HRS_TOT - (V_QSR_TOT_NO_PROD_SERV * MKT_SERVICE_RATIO_CNG * 0.01)

        ' The piecewise curve is continuous at its breakpoints (3→18, 10→46, 13→70, 16→89.5,
        ' 18→98.5) and keeps rising by 2.5 per hour past 18. Example: 14 hours falls in the fourth
        ' band and scores 70 + 1*6.5 = 76.5. Negative effective hours give a negative score.
        If V_QSR_CHAIN <= 3 Then
            V_WEEK_HR_SCORE = V_QSR_CHAIN * 6
        ElseIf V_QSR_CHAIN > 3 And V_QSR_CHAIN <= 10 Then
            V_WEEK_HR_SCORE = 18 + ((V_QSR_CHAIN - 3) * 4)
        ElseIf V_QSR_CHAIN > 10 And V_QSR_CHAIN <= 13 Then
            V_WEEK_HR_SCORE = 46 + ((V_QSR_CHAIN - 10) * 8)
        ElseIf V_QSR_CHAIN > 13 And V_QSR_CHAIN <= 16 Then
            V_WEEK_HR_SCORE = 70 + ((V_QSR_CHAIN - 13) * 6.5)
        ElseIf V_QSR_CHAIN > 16 And V_QSR_CHAIN <= 18 Then
            V_WEEK_HR_SCORE = 89.5 + ((V_QSR_CHAIN - 16) * 4.5)
        Else
            V_WEEK_HR_SCORE = 98.5 + ((V_QSR_CHAIN - 18) * 2.5)
        End If

        V_SAT_HR_SCORE = 0
        V_MKT_CSTRY_SAT_HRS_TOT = HOURS_OPEN_SAT
        V_QSR_TOT_NO_PROD_SERV = HOURS_ATTD_NOT_OFRD
        ' Saturday uses the same not-offered deduction and the same curve as weekdays.
        V_QSR_CHAIN = V_MKT_CSTRY_SAT_HRS_TOT - (V_QSR_TOT_NO_PROD_SERV * MKT_SERVICE_RATIO_CNG * 0.01)

        If V_QSR_CHAIN <= 3 Then
            V_SAT_HR_SCORE = V_QSR_CHAIN * 6
        ElseIf V_QSR_CHAIN > 3 And V_QSR_CHAIN <= 10 Then
            V_SAT_HR_SCORE = 18 + ((V_QSR_CHAIN - 3) * 4)
        ElseIf V_QSR_CHAIN > 10 And V_QSR_CHAIN <= 13 Then
            V_SAT_HR_SCORE = 46 + ((V_QSR_CHAIN - 10) * 8)
        ElseIf V_QSR_CHAIN > 13 And V_QSR_CHAIN <= 16 Then
            V_SAT_HR_SCORE = 70 + ((V_QSR_CHAIN - 13) * 6.5)
        ElseIf V_QSR_CHAIN > 16 And V_QSR_CHAIN <= 18 Then
            V_SAT_HR_SCORE = 89.5 + ((V_QSR_CHAIN - 16) * 4.5)
        Else
            V_SAT_HR_SCORE = 98.5 + ((V_QSR_CHAIN - 18) * 2.5)
        End If

        V_SUN_HR_SCORE = 0
        V_MKT_CSTRY_SUN_HRS_TOT = HOURS_OPEN_SUN
        V_QSR_TOT_NO_PROD_SERV = HOURS_ATTD_NOT_OFRD
        ' Sunday repeats the same deduction and curve.
        V_QSR_CHAIN = V_MKT_CSTRY_SUN_HRS_TOT - (V_QSR_TOT_NO_PROD_SERV * MKT_SERVICE_RATIO_CNG * 0.01)

        If V_QSR_CHAIN <= 3 Then
            V_SUN_HR_SCORE = V_QSR_CHAIN * 6
        ElseIf V_QSR_CHAIN > 3 And V_QSR_CHAIN <= 10 Then
            V_SUN_HR_SCORE = 18 + ((V_QSR_CHAIN - 3) * 4)
        ElseIf V_QSR_CHAIN > 10 And V_QSR_CHAIN <= 13 Then
            V_SUN_HR_SCORE = 46 + ((V_QSR_CHAIN - 10) * 8)
        ElseIf V_QSR_CHAIN > 13 And V_QSR_CHAIN <= 16 Then
            V_SUN_HR_SCORE = 70 + ((V_QSR_CHAIN - 13) * 6.5)
        ElseIf V_QSR_CHAIN > 16 And V_QSR_CHAIN <= 18 Then
            V_SUN_HR_SCORE = 89.5 + ((V_QSR_CHAIN - 16) * 4.5)
        Else
            V_SUN_HR_SCORE = 98.5 + ((V_QSR_CHAIN - 18) * 2.5)
        End If


        ' The day weights 0.69, 0.16 and 0.15 sum to 1, so the hours block adds 0.65 times a
        ' weighted average; all three scores at 76.5 add 49.725.
        VAL_RESULT = VAL_RESULT + (0.65 * ((0.69 * V_WEEK_HR_SCORE) + (0.16 * V_SAT_HR_SCORE) + (0.15 * V_SUN_HR_SCORE)))

        ' The 24-hour bonuses test the raw open hours, not the effective hours after the
        ' not-offered deduction.
        If HOURS_OPEN_MON_FRI = 24 Then
            VAL_RESULT = VAL_RESULT + 3
        End If

        If HOURS_OPEN_SAT = 24 Then
            VAL_RESULT = VAL_RESULT + 1
        End If

        If HOURS_OPEN_SUN = 24 Then
            VAL_RESULT = VAL_RESULT + 1
        End If

        V_CST_HOT_DRNK_IND = 0

        If CST_WINE_LIQUOR = 1 Then
            V_CST_HOT_DRNK_IND = V_CST_HOT_DRNK_IND + 10
        End If

        If CST_HOT_DRINKS = 1 Then
            V_CST_HOT_DRNK_IND = V_CST_HOT_DRNK_IND + 5
        End If

        ' Gondola sizes 1, 2 and 3 add 2, 4 and 6 points; any other value adds nothing.
        Select Case CST_GONDOLAS_SIZE
            Case 1
                V_CST_HOT_DRNK_IND = V_CST_HOT_DRNK_IND + 2
            Case 2
                V_CST_HOT_DRNK_IND = V_CST_HOT_DRNK_IND + 4
            Case 3
                V_CST_HOT_DRNK_IND = V_CST_HOT_DRNK_IND + 6
            Case Else
                V_CST_HOT_DRNK_IND = V_CST_HOT_DRNK_IND
        End Select


        V_QSR_SALES_INDEX = 0

        V_CST_HOT_DRNK_IND = V_CST_HOT_DRNK_IND + V_QSR_SALES_INDEX

        ' The store-offering points are capped at 30 before they are added to the total.
        If V_CST_HOT_DRNK_IND > 30 Then
            V_CST_HOT_DRNK_IND = 30
        End If

        VAL_RESULT = VAL_RESULT + V_CST_HOT_DRNK_IND


        V_QSR_RESTAURANT_SCORE = 0

        If QSR_PIZZA = 1 Then
            V_QSR_RESTAURANT_SCORE = V_QSR_RESTAURANT_SCORE + 3
        End If

        If QSR_HAMBURGER = 1 Then
            V_QSR_RESTAURANT_SCORE = V_QSR_RESTAURANT_SCORE + 3
        End If

        If QSR_EMPANADAS = 1 Then
            V_QSR_RESTAURANT_SCORE = V_QSR_RESTAURANT_SCORE + 1
        End If

        If QSR_CHICKEN = 1 Then
            V_QSR_RESTAURANT_SCORE = V_QSR_RESTAURANT_SCORE + 2
        End If

        If QSR_DONUTS = 1 Then
            V_QSR_RESTAURANT_SCORE = V_QSR_RESTAURANT_SCORE + 1
        End If

        If QSR_SANDWICH = 1 Then
            V_QSR_RESTAURANT_SCORE = V_QSR_RESTAURANT_SCORE + 3
        End If

        If QSR_OTHER = 1 Then
            V_QSR_RESTAURANT_SCORE = V_QSR_RESTAURANT_SCORE + 1
        End If

        V_QSR_CHAIN1_AND_2 = 0

        ' A chain counts as present when its value is not DBNull, so the count is 0, 1 or 2.
        If IsDBNull(QSR_CHAIN1) And IsDBNull(QSR_CHAIN2) Then
            V_QSR_CHAIN1_AND_2 = 0
        ElseIf Not IsDBNull(QSR_CHAIN1) And Not IsDBNull(QSR_CHAIN2) Then
            V_QSR_CHAIN1_AND_2 = 2
        Else
            V_QSR_CHAIN1_AND_2 = 1
        End If

        ' The cuisine points above act only as a threshold and are replaced here. One chain with
        ' more than 4 points gives 3, two chains with more than 6 points give 4, and every other
        ' case gives 0. Example: pizza plus hamburger (6) with one chain gives 3.
        If V_QSR_CHAIN1_AND_2 = 1 And V_QSR_RESTAURANT_SCORE > 4 Then
            V_QSR_RESTAURANT_SCORE = 3
        ElseIf V_QSR_CHAIN1_AND_2 = 2 And V_QSR_RESTAURANT_SCORE > 6 Then
            V_QSR_RESTAURANT_SCORE = 4
        Else
            V_QSR_RESTAURANT_SCORE = 0
        End If


        If QSR_BREAKFAST_SERVED = 1 Then
            V_QSR_RESTAURANT_SCORE = V_QSR_RESTAURANT_SCORE + 2
        End If

        If QSR_DINNER_SERVED = 1 Then
            V_QSR_RESTAURANT_SCORE = V_QSR_RESTAURANT_SCORE + 2
        End If

        If QSR_LUNCH_SERVED = 1 Then
            V_QSR_RESTAURANT_SCORE = V_QSR_RESTAURANT_SCORE + 3
        End If


        V_QSR_SALES_INDEX = 0

        ' Division happens only when the market average, read through NZ with 0 as the fallback,
        ' is positive. The index is twice the site-to-market ratio, capped at 4. A ratio of 1.5
        ' gives 3, and a ratio of 3 gives 6, which is capped to 4.
        If NZ(MKT_QSR_SALES_AVG, 0) > 0 Then
            V_QSR_SALES_INDEX = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        End If

        If V_QSR_SALES_INDEX > 4 Then
            V_QSR_SALES_INDEX = 4
        End If

        V_QSR_RESTAURANT_SCORE = V_QSR_RESTAURANT_SCORE + V_QSR_SALES_INDEX

        VAL_RESULT = VAL_RESULT + V_QSR_RESTAURANT_SCORE


        ' Wash points apply only when the site has positive volume. They are 4 times the ratio to
        ' the market average, capped at 12: a site at the average gets 4, and one at triple the
        ' average gets 12.
        If WSH_VOL > 0 Then
            If NZ(MKT_WSH_VOL_AVG, 0) <> 0 Then
                V_WSH_VOL_SCORE = 4 * (WSH_VOL / MKT_WSH_VOL_AVG)
            End If

            If V_WSH_VOL_SCORE > 12 Then
                V_WSH_VOL_SCORE = 12
            End If

            VAL_RESULT = VAL_RESULT + V_WSH_VOL_SCORE
        End If


        V_CR_CARD_ACC_SCORE = 0
        ' Country code 7 with a bank credit card gets 2 points on top of the 10 below, 12 in
        ' total.
        If MKT_CNTRY_CODE = 7 And CREDIT_CARD_BANK = 1 Then
            V_CR_CARD_ACC_SCORE = V_CR_CARD_ACC_SCORE + 2
        End If

        If CREDIT_CARD_BANK = 1 Then
            V_CR_CARD_ACC_SCORE = V_CR_CARD_ACC_SCORE + 10
        End If

        VAL_RESULT = VAL_RESULT + V_CR_CARD_ACC_SCORE


        V_OIL_CHANGE_INDEX = 0
        ' Unlike wash, oil-change points are not gated on positive volume. They use the same
        ' formula of 4 times the ratio, capped at 12.
        If NZ(MKT_OIL_CHANGE_AVG, 0) <> 0 Then
            V_OIL_CHANGE_INDEX = 4 * (OIL_CHANGE_VOL / MKT_OIL_CHANGE_AVG)
        End If

        If V_OIL_CHANGE_INDEX > 12 Then
            V_OIL_CHANGE_INDEX = 12
        End If

        VAL_RESULT = VAL_RESULT + V_OIL_CHANGE_INDEX

        If SERV_RESTAURANT = 1 Then
            ' A restaurant earns 6 points when the interstate convenience rating is positive and 3
            ' otherwise.
            If INTERSTATE_CONVENIENCE_RATING > 0 Then
                VAL_RESULT = VAL_RESULT + 6
            Else
                VAL_RESULT = VAL_RESULT + 3
            End If
        End If

        ' For a kiosk, country code 9 adds 3. Store type 0 adds 4 and type 2 adds 3, while types 1
        ' and 3 add nothing.
        If SERV_KIOSK = 1 Then
            If MKT_CNTRY_CODE = 9 Then
                VAL_RESULT = VAL_RESULT + 3
            End If
            If CST_STORE_TYPE = 0 Then
                VAL_RESULT = VAL_RESULT + 4
            End If
            If CST_STORE_TYPE = 1 Then
                VAL_RESULT = VAL_RESULT + 0
            End If
            If CST_STORE_TYPE = 2 Then
                VAL_RESULT = VAL_RESULT + 3
            End If
            If CST_STORE_TYPE = 3 Then
                VAL_RESULT = VAL_RESULT + 0
            End If
        End If

        ' The lunch bar earns 2 points with a positive rating and 1 with a rating of exactly 0; a
        ' negative rating earns nothing.
        If SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING > 0 Then
            VAL_RESULT = VAL_RESULT + 2
        ElseIf SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING = 0 Then
            VAL_RESULT = VAL_RESULT + 1
        Else
            VAL_RESULT = VAL_RESULT
        End If

        If SERV_TIRE_REPAIR = 1 Then
            VAL_RESULT = VAL_RESULT + 2
        End If
        If SERV_TBA = 1 Then
            VAL_RESULT = VAL_RESULT + 1
        End If
        If SERV_ATM = 1 Then
            VAL_RESULT = VAL_RESULT + 3
        End If
        If SERV_CHECK_CASHING = 1 Then
            VAL_RESULT = VAL_RESULT + 1
        End If


        ' From here on the steps multiply the total. Example: 80 with pre-pay only and payment
        ' location 2 becomes 80*0.86*0.96 = 66.048.
        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then '''VETO GROCERY
            VAL_RESULT = VAL_RESULT * 0.86
        End If

        If PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then
            VAL_RESULT = VAL_RESULT * 0.97
        End If

        If PMT_EXACT_CHG_AFT_HRS = 1 Then
            VAL_RESULT = VAL_RESULT * 0.97
        End If

        If PAYMENT_LOCATION = 2 Then
            VAL_RESULT = VAL_RESULT * 0.96
        End If

        If PAYMENT_LOCATION = 4 Then
            VAL_RESULT = VAL_RESULT * 1.16
        End If

        ' The factor starts at 1, so any payment location other than 1, or location 1 without the
        ' card-acceptor flag, leaves the total unchanged.
        Dim value_of_pmt_cred_card_acceptor As Object = 1

        If PAYMENT_LOCATION = 1 Then
            If PMT_CRED_CARD_ACCEPTOR = 1 Then
                value_of_pmt_cred_card_acceptor = value_of_pmt_cred_card_acceptor * 1.1
            End If
        End If

        VAL_RESULT = VAL_RESULT * value_of_pmt_cred_card_acceptor

        CNG_MerchScoreRet = VAL_RESULT

        Return CNG_MerchScoreRet
    End Function

End Module
