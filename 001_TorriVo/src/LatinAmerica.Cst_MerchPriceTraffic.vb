' Computes three convenience-store scores from module-level site and market fields. The merch
' score starts from opening hours, adds points for services, the merch rating and quick-service
' restaurants, then multiplies in payment factors. The price score takes Gas_PriceScore as a base.
' From Version 6 it maps a 1–5 rate to a fixed index; before that it scales the base by
' market-to-store price ratios. The traffic score adds a pedestrian weighting to New_Traffic. The
' functions only read shared fields, so they can run in any order, and with no As clause each
' returns an Object.
Partial Module LatinAmerica
#Region "Variable Declarations"
#End Region
#Region "Store Scores"

    ''' <summary>
    ''' Builds the merch score as a running total. Weighted hours points, 24-hour bonuses, bank,
    ''' service, merch-rate and restaurant points are added in turn, and the payment multipliers
    ''' come last, so they scale everything added before them.
    ''' </summary>
    Private Function Cst_MerchScore()
        'Calculates Convenience Store Merch Score
        Dim CST_MERCH_SCORE
        Dim TRAFF_SCORE_INC_MERCH_TOTAL As Double = 0
        Dim MKT_SERVICE_ATTD_TO_SELF_GAS_RATIO
        Dim MKT_SERVICE_SELF_TO_ATTD_GAS_RATIO
        Dim MKT_PRODUCT_RATIO_REG
        Dim MKT_PRODUCT_RATIO_MID
        Dim MKT_PRODUCT_RATIO_SUP
        Dim P1_HOURS_OPEN_RELATIONAL
        Dim P2_HOURS_OPEN_RELATIONAL
        Dim P3_HOURS_OPEN_RELATIONAL
        Dim TRAFF_SCORE_BANK
        Dim TRAFF_SCORE_SERV
        Dim QSR_ADJ_SCORE_INC_MERCH_FAST
        Dim P1_QSR_COUNT_ADJ_SCORE_INC_MERCH_Rates
        Dim mkt_qsr_adj_av As Double = 0

        MKT_SERVICE_ATTD_TO_SELF_GAS_RATIO = MKT_SERVICE_RATIO_ATTD_GAS
        MKT_SERVICE_SELF_TO_ATTD_GAS_RATIO = MKT_SERVICE_RATIO_SELF_GAS
        MKT_PRODUCT_RATIO_REG = MKT_PRODUCT_RATIO_GAS_GRD1
        MKT_PRODUCT_RATIO_MID = MKT_PRODUCT_RATIO_GAS_GRD2
        MKT_PRODUCT_RATIO_SUP = MKT_PRODUCT_RATIO_GAS_GRD3


        Dim HOURS_OPEN_DAY
        Dim HOURS_NOT_OFFERED
        Dim HOURS_OPEN_STANDARD_ADJ
        P1_HOURS_OPEN_RELATIONAL = 0
        ' From Version 5 the not-offered hours field is used directly as the adjusted hours.
        ' Earlier versions take Mon–Fri hours minus not-offered hours scaled by the attended ratio
        ' as a percent; for example, 24 open, 4 not offered and a ratio of 50 give 24 - 4*50*0.01
        ' = 22.
        If Version >= 5 Then
            HOURS_OPEN_STANDARD_ADJ = HOURS_CST_NOT_OFRD
        Else
            HOURS_OPEN_STANDARD_ADJ = 0
            HOURS_OPEN_DAY = HOURS_OPEN_MON_FRI
            HOURS_NOT_OFFERED = HOURS_CST_NOT_OFRD
            HOURS_OPEN_STANDARD_ADJ = HOURS_OPEN_DAY - (HOURS_NOT_OFFERED * MKT_SERVICE_ATTD_TO_SELF_GAS_RATIO * 0.01)
        End If
        ' Piecewise linear curve that joins up at each breakpoint: 3 hours gives 18, 10 gives 46,
        ' 13 gives 70, 16 gives 89.5 and 18 gives 98.5, then 2.5 per extra hour. For example, 22
        ' adjusted hours give 98.5 + 4*2.5 = 108.5. A negative adjustment falls into the first
        ' branch and yields a negative value.
        If HOURS_OPEN_STANDARD_ADJ <= 3 Then
            P1_HOURS_OPEN_RELATIONAL = HOURS_OPEN_STANDARD_ADJ * 6
        ElseIf HOURS_OPEN_STANDARD_ADJ > 3 And HOURS_OPEN_STANDARD_ADJ <= 10 Then
            P1_HOURS_OPEN_RELATIONAL = 18 + ((HOURS_OPEN_STANDARD_ADJ - 3) * 4)
        ElseIf HOURS_OPEN_STANDARD_ADJ > 10 And HOURS_OPEN_STANDARD_ADJ <= 13 Then
            P1_HOURS_OPEN_RELATIONAL = 46 + ((HOURS_OPEN_STANDARD_ADJ - 10) * 8)
        ElseIf HOURS_OPEN_STANDARD_ADJ > 13 And HOURS_OPEN_STANDARD_ADJ <= 16 Then
            P1_HOURS_OPEN_RELATIONAL = 70 + ((HOURS_OPEN_STANDARD_ADJ - 13) * 6.5)
        ElseIf HOURS_OPEN_STANDARD_ADJ > 16 And HOURS_OPEN_STANDARD_ADJ <= 18 Then
            P1_HOURS_OPEN_RELATIONAL = 89.5 + ((HOURS_OPEN_STANDARD_ADJ - 16) * 4.5)
        Else
            P1_HOURS_OPEN_RELATIONAL = 98.5 + ((HOURS_OPEN_STANDARD_ADJ - 18) * 2.5)
        End If

        P2_HOURS_OPEN_RELATIONAL = 0

        'calculate the p2 hours
        If Version >= 5 Then
            ' Same curve for Saturday; under Version 5 or later all three periods read the same
            ' field, so P1, P2 and P3 come out equal.
            HOURS_OPEN_STANDARD_ADJ = HOURS_CST_NOT_OFRD
        Else
            HOURS_OPEN_DAY = HOURS_OPEN_SAT
            HOURS_NOT_OFFERED = HOURS_CST_NOT_OFRD
            HOURS_OPEN_STANDARD_ADJ = HOURS_OPEN_DAY - (HOURS_NOT_OFFERED * MKT_SERVICE_ATTD_TO_SELF_GAS_RATIO * 0.01)
        End If
        If HOURS_OPEN_STANDARD_ADJ <= 3 Then
            P2_HOURS_OPEN_RELATIONAL = HOURS_OPEN_STANDARD_ADJ * 6
        ElseIf HOURS_OPEN_STANDARD_ADJ > 3 And HOURS_OPEN_STANDARD_ADJ <= 10 Then
            P2_HOURS_OPEN_RELATIONAL = 18 + ((HOURS_OPEN_STANDARD_ADJ - 3) * 4)
        ElseIf HOURS_OPEN_STANDARD_ADJ > 10 And HOURS_OPEN_STANDARD_ADJ <= 13 Then
            P2_HOURS_OPEN_RELATIONAL = 46 + ((HOURS_OPEN_STANDARD_ADJ - 10) * 8)
        ElseIf HOURS_OPEN_STANDARD_ADJ > 13 And HOURS_OPEN_STANDARD_ADJ <= 16 Then
            P2_HOURS_OPEN_RELATIONAL = 70 + ((HOURS_OPEN_STANDARD_ADJ - 13) * 6.5)
        ElseIf HOURS_OPEN_STANDARD_ADJ > 16 And HOURS_OPEN_STANDARD_ADJ <= 18 Then
            P2_HOURS_OPEN_RELATIONAL = 89.5 + ((HOURS_OPEN_STANDARD_ADJ - 16) * 4.5)
        Else
            P2_HOURS_OPEN_RELATIONAL = 98.5 + ((HOURS_OPEN_STANDARD_ADJ - 18) * 2.5)
        End If


        P3_HOURS_OPEN_RELATIONAL = 0


        'calculate the p3 hours
        If Version >= 5 Then
            HOURS_OPEN_STANDARD_ADJ = HOURS_CST_NOT_OFRD
        Else
            HOURS_OPEN_DAY = HOURS_OPEN_SUN
            HOURS_NOT_OFFERED = HOURS_CST_NOT_OFRD
            HOURS_OPEN_STANDARD_ADJ = HOURS_OPEN_DAY - (HOURS_NOT_OFFERED * MKT_SERVICE_ATTD_TO_SELF_GAS_RATIO * 0.01)
        End If
        If HOURS_OPEN_STANDARD_ADJ <= 3 Then
            P3_HOURS_OPEN_RELATIONAL = HOURS_OPEN_STANDARD_ADJ * 6
        ElseIf HOURS_OPEN_STANDARD_ADJ > 3 And HOURS_OPEN_STANDARD_ADJ <= 10 Then
            P3_HOURS_OPEN_RELATIONAL = 18 + ((HOURS_OPEN_STANDARD_ADJ - 3) * 4)
        ElseIf HOURS_OPEN_STANDARD_ADJ > 10 And HOURS_OPEN_STANDARD_ADJ <= 13 Then
            P3_HOURS_OPEN_RELATIONAL = 46 + ((HOURS_OPEN_STANDARD_ADJ - 10) * 8)
        ElseIf HOURS_OPEN_STANDARD_ADJ > 13 And HOURS_OPEN_STANDARD_ADJ <= 16 Then
            P3_HOURS_OPEN_RELATIONAL = 70 + ((HOURS_OPEN_STANDARD_ADJ - 13) * 6.5)
        ElseIf HOURS_OPEN_STANDARD_ADJ > 16 And HOURS_OPEN_STANDARD_ADJ <= 18 Then
            P3_HOURS_OPEN_RELATIONAL = 89.5 + ((HOURS_OPEN_STANDARD_ADJ - 16) * 4.5)
        Else
            P3_HOURS_OPEN_RELATIONAL = 98.5 + ((HOURS_OPEN_STANDARD_ADJ - 18) * 2.5)
        End If

        ' The period weights sum to 1, so this is 0.75 times a weighted average; three periods at
        ' 108.5 add 81.375.
        TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL + (0.75 * (0.69 * P1_HOURS_OPEN_RELATIONAL + 0.16 * P2_HOURS_OPEN_RELATIONAL + 0.15 * P3_HOURS_OPEN_RELATIONAL))

        ' The 24-hour bonuses test the raw opening hours, not the adjusted values, so they apply
        ' even when not-offered hours lower the curve input.
        If HOURS_OPEN_MON_FRI = 24 Then
            TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL + 10
        End If
        If HOURS_OPEN_SAT = 24 Then
            TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL + 5
        End If
        If HOURS_OPEN_SUN = 24 Then
            TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL + 3
        End If

        TRAFF_SCORE_BANK = 0
        If CREDIT_CARD_BANK = 1 Then
            TRAFF_SCORE_BANK = TRAFF_SCORE_BANK + 15
        End If
        TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL + TRAFF_SCORE_BANK

        TRAFF_SCORE_SERV = 0
        ' A restaurant is worth 8 when the interstate rating is positive and 6 otherwise, while a
        ' kiosk subtracts 5. A non-interstate restaurant plus an ATM gives 16, which adds 24 after
        ' the 1.5 weight.
        If SERV_RESTAURANT = 1 Then
            If INTERSTATE_CONVENIENCE_RATING > 0 Then
                TRAFF_SCORE_SERV = TRAFF_SCORE_SERV + 8
            Else
                TRAFF_SCORE_SERV = TRAFF_SCORE_SERV + 6
            End If
        End If
        If SERV_KIOSK = 1 Then
            TRAFF_SCORE_SERV = TRAFF_SCORE_SERV - 5
        End If
        If SERV_ATM = 1 Then
            TRAFF_SCORE_SERV = TRAFF_SCORE_SERV + 10
        End If
        If SERV_CHECK_CASHING = 1 Then
            TRAFF_SCORE_SERV = TRAFF_SCORE_SERV + 5
        End If
        TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL + (1.5 * TRAFF_SCORE_SERV)

        ' A merch rate outside 1–5 adds nothing; rate 1 is the only one that lowers the total.
        Select Case CST_MERCH_RATE
            Case 1
                TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL - 5
            Case 2
                TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL + 6
            Case 3
                TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL + 14
            Case 4
                TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL + 26
            Case 5
                TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL + 30
        End Select
        TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL

        ' Adds cuisine points; this sum only decides the step below and is then replaced.
        QSR_ADJ_SCORE_INC_MERCH_FAST = 0
        If QSR_PIZZA = 1 Then
            QSR_ADJ_SCORE_INC_MERCH_FAST = QSR_ADJ_SCORE_INC_MERCH_FAST + 3
        End If
        If QSR_HAMBURGER = 1 Then
            QSR_ADJ_SCORE_INC_MERCH_FAST = QSR_ADJ_SCORE_INC_MERCH_FAST + 3
        End If
        If QSR_EMPANADAS = 1 Then
            QSR_ADJ_SCORE_INC_MERCH_FAST = QSR_ADJ_SCORE_INC_MERCH_FAST + 1
        End If
        If QSR_CHICKEN = 1 Then
            QSR_ADJ_SCORE_INC_MERCH_FAST = QSR_ADJ_SCORE_INC_MERCH_FAST + 2
        End If
        If QSR_DONUTS = 1 Then
            QSR_ADJ_SCORE_INC_MERCH_FAST = QSR_ADJ_SCORE_INC_MERCH_FAST + 1
        End If
        If QSR_SANDWICH = 1 Then
            QSR_ADJ_SCORE_INC_MERCH_FAST = QSR_ADJ_SCORE_INC_MERCH_FAST + 3
        End If
        If QSR_OTHER = 1 Then
            QSR_ADJ_SCORE_INC_MERCH_FAST = QSR_ADJ_SCORE_INC_MERCH_FAST + 1
        End If

        P1_QSR_COUNT_ADJ_SCORE_INC_MERCH_Rates = 0
        ' Counts the named chains present: 0 when both are DBNull, 2 when neither is, 1 when
        ' exactly one is.
        If IsDBNull(QSR_CHAIN1) = True And IsDBNull(QSR_CHAIN2) = True Then
            P1_QSR_COUNT_ADJ_SCORE_INC_MERCH_Rates = 0
        ElseIf IsDBNull(QSR_CHAIN1) = False And IsDBNull(QSR_CHAIN2) = False Then
            P1_QSR_COUNT_ADJ_SCORE_INC_MERCH_Rates = 2
        Else
            P1_QSR_COUNT_ADJ_SCORE_INC_MERCH_Rates = 1
        End If

        ' Turns the cuisine sum into a flat 3 or 4, but only when one chain has a sum above 4 or
        ' two chains have a sum above 6. Every other case, including no chains, resets it to 0.
        ' For example, one chain with pizza, hamburger and chicken (8) becomes 3.
        If P1_QSR_COUNT_ADJ_SCORE_INC_MERCH_Rates = 1 And QSR_ADJ_SCORE_INC_MERCH_FAST > 4 Then
            QSR_ADJ_SCORE_INC_MERCH_FAST = 3
        ElseIf P1_QSR_COUNT_ADJ_SCORE_INC_MERCH_Rates = 2 And QSR_ADJ_SCORE_INC_MERCH_FAST > 6 Then
            QSR_ADJ_SCORE_INC_MERCH_FAST = 4
        Else
            QSR_ADJ_SCORE_INC_MERCH_FAST = 0
        End If

        If QSR_BREAKFAST_SERVED = 1 Then
            QSR_ADJ_SCORE_INC_MERCH_FAST = QSR_ADJ_SCORE_INC_MERCH_FAST + 2
        End If
        If QSR_DINNER_SERVED = 1 Then
            QSR_ADJ_SCORE_INC_MERCH_FAST = QSR_ADJ_SCORE_INC_MERCH_FAST + 2
        End If
        If QSR_LUNCH_SERVED = 1 Then
            QSR_ADJ_SCORE_INC_MERCH_FAST = QSR_ADJ_SCORE_INC_MERCH_FAST + 3
        End If

        ' Sales relative to the market average, doubled and capped at 4; it stays 0 when the
        ' average is not positive, which also avoids dividing by zero. Sales of 300 against an
        ' average of 200 give 3.
        If MKT_QSR_SALES_AVG > 0 Then
            mkt_qsr_adj_av = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        End If
        If mkt_qsr_adj_av > 4 Then
            mkt_qsr_adj_av = 4
        End If

        QSR_ADJ_SCORE_INC_MERCH_FAST = QSR_ADJ_SCORE_INC_MERCH_FAST + mkt_qsr_adj_av
        TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL + (QSR_ADJ_SCORE_INC_MERCH_FAST * 1.5)

        ' Payment factors multiply together. Prepay without postpay gives 0.86, both give 0.97,
        ' exact change after hours 0.97, the payment location flag 0.9 and card acceptance 1.03.
        ' Prepay-only with the location flag leaves 0.774 of the total.
        If (PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1) Then
            TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL * 0.86
        End If
        If (PMT_PRE_PAY = 1 And PMT_POST_PAY = 1) Then
            TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL * 0.97
        End If

        If PMT_EXACT_CHG_AFT_HRS = 1 Then
            TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL * 0.97
        End If
        If PAYMENT_LOCATION = 1 Then
            TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL * 0.9
        End If

        Dim PMT_ADJ_CRED_CARD_ACCEPTOR As Object = 1
        If PMT_CRED_CARD_ACCEPTOR = 1 Then
            PMT_ADJ_CRED_CARD_ACCEPTOR = PMT_ADJ_CRED_CARD_ACCEPTOR * 1.03
        End If
        TRAFF_SCORE_INC_MERCH_TOTAL = TRAFF_SCORE_INC_MERCH_TOTAL * PMT_ADJ_CRED_CARD_ACCEPTOR
        CST_MERCH_SCORE = TRAFF_SCORE_INC_MERCH_TOTAL

        Return CST_MERCH_SCORE
    End Function

    ''' <summary>
    ''' Returns a price index around 100, taking the gas price score, or 100 when P1_OFFR_ANS is 0,
    ''' as its base.
    ''' </summary>
    Private Function Cst_PriceScore()
        'Calculates CST P1
        Dim P1_INDEX_Int_Step1
        Dim P1_AdjQtyCst
        Dim P2_AdjQtyCst
        Dim P3_AdjQtyCst
        Dim P1_INDEX_Int_Step2
        Dim P1_Initial

        P1_Initial = Gas_PriceScore()

        If P1_OFFR_ANS = 0 Then
            P1_Initial = 100
        End If

        ' From Version 6 the index comes only from the price rate, so the base computed above
        ' plays no part.
        If Version >= 6 Then
            Select Case CST_PRICE_Rate
                Case 1
                    P1_INDEX_Int_Step2 = 50
                Case 2
                    P1_INDEX_Int_Step2 = 80
                Case 3
                    P1_INDEX_Int_Step2 = 100
                Case 4
                    P1_INDEX_Int_Step2 = 130
                Case 5
                    P1_INDEX_Int_Step2 = 180
            End Select
        Else
            ' Market average over store price is above 1 when the store is cheaper than the
            ' market. When either value is zero the ratio is 1, which leaves the base unchanged
            ' and avoids dividing by zero.
            If CST_PRICE_1 <> 0 And MKT_CST_PRICE_1_AVG <> 0 Then
                P1_AdjQtyCst = MKT_CST_PRICE_1_AVG / CST_PRICE_1
            Else
                P1_AdjQtyCst = 1
            End If

            If CST_PRICE_2 <> 0 And MKT_CST_PRICE_2_AVG <> 0 Then
                P2_AdjQtyCst = MKT_CST_PRICE_2_AVG / CST_PRICE_2
            Else
                P2_AdjQtyCst = 1
            End If

            If CST_PRICE_3 <> 0 And MKT_CST_PRICE_3_AVG <> 0 Then
                P3_AdjQtyCst = MKT_CST_PRICE_3_AVG / CST_PRICE_3
            Else
                P3_AdjQtyCst = 1
            End If

            P1_INDEX_Int_Step1 = P1_AdjQtyCst * P2_AdjQtyCst * P3_AdjQtyCst
            ' Int(x + 0.5) rounds half up for positive values. A base of 100 with ratios 1.1, 1
            ' and 0.9 gives 99.
            P1_INDEX_Int_Step2 = Int(P1_Initial * P1_INDEX_Int_Step1 + 0.5)
        End If

        Cst_PriceScore = P1_INDEX_Int_Step2
        Return Cst_PriceScore
    End Function
    Private Function Cst_TrafficScore()
        ' Each unit of pedestrian rate adds 6 points to the score from New_Traffic.
        Return New_Traffic() + CST_PED_RATE * 6
    End Function
#End Region
End Module
