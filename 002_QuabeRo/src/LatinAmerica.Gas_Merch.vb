' Computes a gas site's merchandising score from module-level site fields and market values. It
' adds one term at a time to a running total: missing-grade penalties, octane-posting credit, a
' weighted opening-hours curve, store and quick-service food points, wash, bank, oil-change and
' credit-term terms, and other services. After all of these are added, payment-arrangement
' multipliers scale the whole total. Terms tied to market averages are added only when the NZ
' check on that average passes, and most of them are capped.
Partial Public Module LatinAmerica
    Private Function Gas_MerchScore()
#Region "Dimension Variables"

        ' These names have no As clause, so each one is an Object and its arithmetic is
        ' late-bound. Only dblWashScore is declared as a Double.
        Dim dblMerchScore, dblCstSalesAvg, dblQsrSalesAvg, dblOilChangeAvg, _
            dblWshVolAvg, dblWashPriceAvg, dblAttd_Prod_Mix, dblSelf_Prod_Mix, _
            dblGrd1_Mix, dblGrd2_Mix, dblGrd3_Mix, _
            dblAttd_pct1_ON, dblAttd_pct2_ON, dblAttd_pct3_ON, _
            dblSelf_pct1_on, dblSelf_pct2_on, dblSelf_pct3_on, _
            dblMerchMiscScore, dblHrsOpen, dblHrsNotOfrd, dblTotHrsSvs, _
            dblWkdayScore, dblSatScore, dblSunScore, dblQsrScore, dblCstScore
        Dim dblWashScore As Double = 0

#End Region

#Region "Market Pull"

        dblCstSalesAvg = MKT_CST_SALES_AVG
        dblQsrSalesAvg = MKT_QSR_SALES_AVG
        dblOilChangeAvg = MKT_OIL_CHANGE_AVG
        dblWshVolAvg = MKT_WSH_VOL_AVG
        dblWashPriceAvg = MKT_WASH_PRICE_AVG
        ' The service and grade mixes are treated as percentages, because the steps below divide
        ' their products by 100.
        dblAttd_Prod_Mix = MKT_SERVICE_RATIO_ATTD_GAS
        dblSelf_Prod_Mix = MKT_SERVICE_RATIO_SELF_GAS
        dblGrd1_Mix = MKT_PRODUCT_RATIO_GAS_GRD1
        dblGrd2_Mix = MKT_PRODUCT_RATIO_GAS_GRD2
        dblGrd3_Mix = MKT_PRODUCT_RATIO_GAS_GRD3

#End Region

#Region "DORVANEX Bucket Array Section 2"
        'Merch Score- Base on Ln 3.4 in DORVANEX Bucket Array Doc

        dblMerchScore = 0

        dblMerchMiscScore = 0
        ' A grade that has a zero price for both attended and self service costs 0.2 per point of
        ' its mix. For example, a grade 3 mix of 15 subtracts 3.
        If GAS_ATTD_GRD1_PRICE = 0 And GAS_SELF_GRD1_PRICE = 0 Then dblMerchMiscScore = dblMerchMiscScore + dblGrd1_Mix * -0.2
        If GAS_ATTD_GRD2_PRICE = 0 And GAS_SELF_GRD2_PRICE = 0 Then dblMerchMiscScore = dblMerchMiscScore + dblGrd2_Mix * -0.2
        If GAS_ATTD_GRD3_PRICE = 0 And GAS_SELF_GRD3_PRICE = 0 Then dblMerchMiscScore = dblMerchMiscScore + dblGrd3_Mix * -0.2
        dblMerchScore = dblMerchScore + dblMerchMiscScore

        ' Each value is that grade's percent share within that service. For example, a grade mix
        ' of 60 and an attended mix of 40 gives 24.
        dblAttd_pct1_ON = dblGrd1_Mix * dblAttd_Prod_Mix / 100
        dblAttd_pct2_ON = dblGrd2_Mix * dblAttd_Prod_Mix / 100
        dblAttd_pct3_ON = dblGrd3_Mix * dblAttd_Prod_Mix / 100
        dblSelf_pct1_on = dblGrd1_Mix * dblSelf_Prod_Mix / 100
        dblSelf_pct2_on = dblGrd2_Mix * dblSelf_Prod_Mix / 100
        dblSelf_pct3_on = dblGrd3_Mix * dblSelf_Prod_Mix / 100

        Dim dblCredDays, dblCredScore, dblPmtFactor
        Dim dblMerchOctane As Object = 0
        ' Each posted octane adds its share / 100 * 5, so a 24 share adds 1.2. If both mixes sum
        ' to 100, posting all six octanes adds 5.
        If GAS_ATTD_OCT1_POSTED = 1 Then dblMerchOctane = dblMerchOctane + dblAttd_pct1_ON / 100 * 5
        If GAS_ATTD_OCT2_POSTED = 1 Then dblMerchOctane = dblMerchOctane + dblAttd_pct2_ON / 100 * 5
        If GAS_ATTD_OCT3_POSTED = 1 Then dblMerchOctane = dblMerchOctane + dblAttd_pct3_ON / 100 * 5
        If GAS_SELF_OCT1_POST = 1 Then dblMerchOctane = dblMerchOctane + dblSelf_pct1_on / 100 * 5
        If GAS_SELF_OCT2_POST = 1 Then dblMerchOctane = dblMerchOctane + dblSelf_pct2_on / 100 * 5
        If GAS_SELF_OCT3_POST = 1 Then dblMerchOctane = dblMerchOctane + dblSelf_pct3_on / 100 * 5
        dblMerchScore = dblMerchScore + dblMerchOctane

        'Monday to Friday hours
        dblWkdayScore = 0
        dblHrsOpen = HOURS_OPEN_MON_FRI
        dblHrsNotOfrd = HOURS_ATTD_NOT_OFRD
        ' Serviced hours are opening hours less the attended-not-offered hours, weighted by the
        ' attended share. For example, 16 open, 4 not offered and an attended mix of 50 gives 14.
        ' The same not-offered value is used for all three day types.
        dblTotHrsSvs = dblHrsOpen - dblHrsNotOfrd * dblAttd_Prod_Mix * 0.01
        ' The curve is piecewise linear and joins at each breakpoint: 3 hours gives 18, 10 gives
        ' 46, 13 gives 70, 16 gives 89.5, 18 gives 98.5, and each hour past 18 adds 2.5, so 24
        ' hours gives 113.5. For example, 14 hours gives 70 + 6.5 = 76.5. The first branch has no
        ' floor, so negative serviced hours give a negative score.
        If dblTotHrsSvs <= 3 Then
            dblWkdayScore = dblTotHrsSvs * 6
        ElseIf dblTotHrsSvs > 3 And dblTotHrsSvs <= 10 Then
            dblWkdayScore = 18 + (dblTotHrsSvs - 3) * 4
        ElseIf dblTotHrsSvs > 10 And dblTotHrsSvs <= 13 Then
            dblWkdayScore = 46 + (dblTotHrsSvs - 10) * 8
        ElseIf dblTotHrsSvs > 13 And dblTotHrsSvs <= 16 Then
            dblWkdayScore = 70 + (dblTotHrsSvs - 13) * 6.5
        ElseIf dblTotHrsSvs > 16 And dblTotHrsSvs <= 18 Then
            dblWkdayScore = 89.5 + (dblTotHrsSvs - 16) * 4.5
        Else
            dblWkdayScore = 98.5 + (dblTotHrsSvs - 18) * 2.5
        End If

        'Saturday hours
        dblSatScore = 0
        ' Saturday uses the weekday curve unchanged, fed with Saturday opening hours.
        dblHrsOpen = HOURS_OPEN_SAT
        dblHrsNotOfrd = HOURS_ATTD_NOT_OFRD
        dblTotHrsSvs = dblHrsOpen - dblHrsNotOfrd * dblAttd_Prod_Mix * 0.01
        If dblTotHrsSvs <= 3 Then
            dblSatScore = dblTotHrsSvs * 6
        ElseIf dblTotHrsSvs > 3 And dblTotHrsSvs <= 10 Then
            dblSatScore = 18 + (dblTotHrsSvs - 3) * 4
        ElseIf dblTotHrsSvs > 10 And dblTotHrsSvs <= 13 Then
            dblSatScore = 46 + (dblTotHrsSvs - 10) * 8
        ElseIf dblTotHrsSvs > 13 And dblTotHrsSvs <= 16 Then
            dblSatScore = 70 + (dblTotHrsSvs - 13) * 6.5
        ElseIf dblTotHrsSvs > 16 And dblTotHrsSvs <= 18 Then
            dblSatScore = 89.5 + (dblTotHrsSvs - 16) * 4.5
        Else
            dblSatScore = 98.5 + (dblTotHrsSvs - 18) * 2.5
        End If

        'Sunday hours
        dblSunScore = 0
        ' Sunday uses the same curve, fed with Sunday opening hours.
        dblHrsOpen = HOURS_OPEN_SUN
        dblHrsNotOfrd = HOURS_ATTD_NOT_OFRD
        dblTotHrsSvs = dblHrsOpen - dblHrsNotOfrd * dblAttd_Prod_Mix * 0.01
        If dblTotHrsSvs <= 3 Then
            dblSunScore = dblTotHrsSvs * 6
        ElseIf dblTotHrsSvs > 3 And dblTotHrsSvs <= 10 Then
            dblSunScore = 18 + (dblTotHrsSvs - 3) * 4
        ElseIf dblTotHrsSvs > 10 And dblTotHrsSvs <= 13 Then
            dblSunScore = 46 + (dblTotHrsSvs - 10) * 8
        ElseIf dblTotHrsSvs > 13 And dblTotHrsSvs <= 16 Then
            dblSunScore = 70 + (dblTotHrsSvs - 13) * 6.5
        ElseIf dblTotHrsSvs > 16 And dblTotHrsSvs <= 18 Then
            dblSunScore = 89.5 + (dblTotHrsSvs - 16) * 4.5
        Else
            dblSunScore = 98.5 + (dblTotHrsSvs - 18) * 2.5
        End If

        ' The day weights sum to 1.0 before the 0.65 scale. If all three days score 76.5, this
        ' adds 49.725.
        dblMerchScore = dblMerchScore + 0.65 * (0.69 * dblWkdayScore + 0.16 * dblSatScore + 0.15 * dblSunScore)

        ' These bonuses apply only when a day's opening hours are exactly 24.
        If HOURS_OPEN_MON_FRI = 24 Then dblMerchScore = dblMerchScore + 3
        If HOURS_OPEN_SAT = 24 Then dblMerchScore = dblMerchScore + 1
        If HOURS_OPEN_SUN = 24 Then dblMerchScore = dblMerchScore + 1

        'Convenience store
        dblCstScore = 0
        If CST_WINE_LIQUOR = 1 Then dblCstScore = dblCstScore + 10
        If CST_HOT_DRINKS = 1 Then dblCstScore = dblCstScore + 5
        Dim dblQsrFlag, dblChainCount, dblBankScore
        ' Gondola sizes 1 to 3 add 2, 4 or 6 points. Any other value adds nothing.
        Select Case CST_GONDOLAS_SIZE
            Case 1
                dblCstScore = dblCstScore + 2
            Case 2
                dblCstScore = dblCstScore + 4
            Case 3
                dblCstScore = dblCstScore + 6
            Case Else
                dblCstScore = dblCstScore
        End Select
        dblMerchMiscScore = 0
        dblCstScore = dblCstScore + dblMerchMiscScore
        ' The store total is capped at 30 before it joins the merch score.
        If dblCstScore > 30 Then dblCstScore = 30
        dblMerchScore = dblMerchScore + dblCstScore

        'Quick service restaurants
        dblQsrScore = 0
        ' Each menu flag counts only when it equals 1. All seven together give 14 points.
        dblQsrFlag = QSR_PIZZA
        If dblQsrFlag = 1 Then dblQsrScore = dblQsrScore + 3
        dblQsrFlag = QSR_HAMBURGER
        If dblQsrFlag = 1 Then dblQsrScore = dblQsrScore + 3
        dblQsrFlag = QSR_EMPANADAS
        If dblQsrFlag = 1 Then dblQsrScore = dblQsrScore + 1
        dblQsrFlag = QSR_CHICKEN
        If dblQsrFlag = 1 Then dblQsrScore = dblQsrScore + 2
        dblQsrFlag = QSR_DONUTS
        If dblQsrFlag = 1 Then dblQsrScore = dblQsrScore + 1
        dblQsrFlag = QSR_SANDWICH
        If dblQsrFlag = 1 Then dblQsrScore = dblQsrScore + 3
        dblQsrFlag = QSR_OTHER
        If dblQsrFlag = 1 Then dblQsrScore = dblQsrScore + 1

        dblChainCount = 0
        ' The chain count is the number of the two chain fields that are not DBNull.
        If IsDBNull(QSR_CHAIN1) And IsDBNull(QSR_CHAIN2) Then
            dblChainCount = 0
        ElseIf Not IsDBNull(QSR_CHAIN1) And Not IsDBNull(QSR_CHAIN2) Then
            dblChainCount = 2
        Else
            dblChainCount = 1
        End If

        ' Menu points are replaced here, not added to. One chain with more than 4 points becomes
        ' 3, and two chains with more than 6 become 4. Every other case becomes 0, including two
        ' chains with 5 points. For example, two chains with pizza, hamburger and sandwich (9
        ' points) become 4.
        If dblChainCount = 1 And dblQsrScore > 4 Then
            dblQsrScore = 3
        ElseIf dblChainCount = 2 And dblQsrScore > 6 Then
            dblQsrScore = 4
        Else
            dblQsrScore = 0
        End If

        ' Meal periods are added after the replacement above, so they are always kept, up to 7
        ' points.
        If QSR_BREAKFAST_SERVED = 1 Then dblQsrScore = dblQsrScore + 2
        If QSR_DINNER_SERVED = 1 Then dblQsrScore = dblQsrScore + 2
        If QSR_LUNCH_SERVED = 1 Then dblQsrScore = dblQsrScore + 3

        dblMerchMiscScore = 0
        ' The sales term is 2 per multiple of the market average, capped at 4 (twice the average).
        ' The division runs only when the NZ check on the average is positive.
        If Class1.NZ(MKT_QSR_SALES_AVG, 0) > 0 Then dblMerchMiscScore = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        If dblMerchMiscScore > 4 Then dblMerchMiscScore = 4
        dblQsrScore = dblQsrScore + dblMerchMiscScore
        dblMerchScore = dblMerchScore + dblQsrScore

        'Car wash
        If WSH_VOL > 0 Then
            ' The wash term is 4 per multiple of the market wash volume, capped at 12 (three times
            ' the average). It is added only when the site has a positive wash volume.
            If Class1.NZ(MKT_WSH_VOL_AVG, 0) <> 0 Then dblWashScore = CDbl(4 * (WSH_VOL / MKT_WSH_VOL_AVG))
            If dblWashScore > 12 Then dblWashScore = 12
            dblMerchScore = dblMerchScore + dblWashScore
        End If

        'Credit card bank
        dblBankScore = 0
        ' A credit card bank gives 10 points, or 12 when the market country code is 7.
        If MKT_CNTRY_CODE = 7 And CREDIT_CARD_BANK = 1 Then dblBankScore = dblBankScore + 2
        If CREDIT_CARD_BANK = 1 Then dblBankScore = dblBankScore + 10
        dblMerchScore = dblMerchScore + dblBankScore

        'Oil changes
        dblHrsOpen = 0
        ' dblHrsOpen is reused here to hold the oil-change term. That term is 4 per multiple of
        ' the market average, capped at 12.
        If Class1.NZ(MKT_OIL_CHANGE_AVG, 0) <> 0 Then dblHrsOpen = 4 * (OIL_CHANGE_VOL / MKT_OIL_CHANGE_AVG)
        If dblHrsOpen > 12 Then dblHrsOpen = 12
        dblMerchScore = dblMerchScore + dblHrsOpen

        'Credit terms
        If GAS_CREDIT_DAYS > 45 Then
            ' Credit days above 45 are clamped to 45.
            dblCredDays = 45
        Else
            dblCredDays = GAS_CREDIT_DAYS
        End If
        ' The term is (days/20)^0.3 * 15 * (pct/30)^0.55. For 20 days at 30 pct this gives 15, and
        ' for 45 days at 30 pct it gives about 19.1. Zero days or zero pct gives 0.
        dblCredScore = (dblCredDays / 20) ^ 0.3 * (15 * (GAS_CREDIT_PCT / 30) ^ 0.55)
        dblMerchScore = dblMerchScore + dblCredScore

        'Other services
        If SERV_RESTAURANT = 1 Then
            ' A restaurant is worth 6 points when the NZ check on the interstate rating is
            ' positive, otherwise 3.
            If Class1.NZ(INTERSTATE_CONVENIENCE_RATING, 0) > 0 Then
                dblMerchScore = dblMerchScore + 6
            Else
                dblMerchScore = dblMerchScore + 3
            End If
        End If

        If SERV_KIOSK = 1 Then
            ' The kiosk country bonus is added on top of the store-type points. Store type 0 adds
            ' 4, type 2 adds 3, and every other type adds nothing.
            If MKT_CNTRY_CODE = 9 Then dblMerchScore = dblMerchScore + 3
            If CST_STORE_TYPE = 0 Then dblMerchScore = dblMerchScore + 4
            If CST_STORE_TYPE = 1 Then dblMerchScore = dblMerchScore + 0
            If CST_STORE_TYPE = 2 Then dblMerchScore = dblMerchScore + 3
            If CST_STORE_TYPE = 3 Then dblMerchScore = dblMerchScore + 0
        End If

        ' The lunch bar adds 2 with a positive interstate rating or 1 without one, and nothing
        ' when no lunch bar is offered.
        If SERV_LUNCH_BAR = 1 And Class1.NZ(INTERSTATE_CONVENIENCE_RATING, 0) > 0 Then
            dblMerchScore = dblMerchScore + 2
        ElseIf SERV_LUNCH_BAR = 1 And Class1.NZ(INTERSTATE_CONVENIENCE_RATING, 0) = 0 Then
            dblMerchScore = dblMerchScore + 1
        Else
            dblMerchScore = dblMerchScore
        End If

        If SERV_TIRE_REPAIR = 1 Then dblMerchScore = dblMerchScore + 2
        If SERV_TBA = 1 Then dblMerchScore = dblMerchScore + 1
        If SERV_ATM = 1 Then dblMerchScore = dblMerchScore + 3
        If SERV_CHECK_CASHING = 1 Then dblMerchScore = dblMerchScore + 1

        'Payment arrangements
        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then dblMerchScore = dblMerchScore * 0.86
        If PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then dblMerchScore = dblMerchScore * 0.97
        If PMT_EXACT_CHG_AFT_HRS = 1 Then dblMerchScore = dblMerchScore * 0.97
        If PAYMENT_LOCATION = 2 Then dblMerchScore = dblMerchScore * 0.96

        ' Card acceptance at payment location 1 raises the total by 10%. Otherwise the factor
        ' stays at 1.
        dblPmtFactor = 1
        If PAYMENT_LOCATION = 1 Then
            If PMT_CRED_CARD_ACCEPTOR = 1 Then dblPmtFactor = dblPmtFactor * 1.1
        End If
        dblMerchScore = dblMerchScore * dblPmtFactor

        ' The result is set through the function name. The function has no As clause, so it
        ' returns an Object.
        Gas_MerchScore = dblMerchScore

#End Region

    End Function
End Module
