' Computes a diesel merchandising score for one site from module-level fields rather than
' parameters, so those fields have to hold the site's values before DSL_MERCH_SCR is called.
' Points are added first: price postings weighted by market service and grade ratios, a piecewise
' curve over effective open hours per day group, convenience items, food-service points, wash and
' oil-change volume against market averages, and fixed points per service. Payment multipliers are
' then applied to that whole sum, and the result is clamped to 10–300. Every field here is Object,
' so the arithmetic and comparisons are late bound.
Partial Public Module LatinAmerica
    Private PMT_EXACT_CHG_AFT_HRS, PMT_CRED_CARD_ACCEPTOR, CST_HOT_DRINKS, CST_WINE_LIQUOR, QSR_CHAIN1, QSR_BREAKFAST_SERVED, QSR_LUNCH_SERVED, QSR_DINNER_SERVED, 
            SERV_LUNCH_BAR, SERV_ATM, SERV_CHECK_CASHING, DSL_SELF_GRD1_PRICE_POST, QSR_EMPANADAS, QSR_SALES, WSH_VOL, OIL_CHANGE_VOL, SERV_RESTAURANT, SERV_KIOSK, SERV_TIRE_REPAIR,
            QSR_SANDWICH, DSL_SELF_GRD2_PRICE_POST, SERV_TBA, CREDIT_CARD_BANK, PMT_POST_PAY, PMT_PRE_PAY, INTERSTATE_CONVENIENCE_RATING, HOURS_OPEN_MON_FRI, HOURS_OPEN_SAT,
            HOURS_OPEN_SUN, MKT_CNTRY_CODE, DSL_ATTD_GRD1_PRICE_POST, QSR_DONUTS, QSR_OTHER, DSL_ATTD_GRD2_PRICE_POST, CST_STORE_TYPE, CST_GONDOLAS_SIZE,
            QSR_CHICKEN, QSR_CHAIN2, HOURS_ATTD_NOT_OFRD, QSR_PIZZA, QSR_HAMBURGER, PAYMENT_LOCATION,
            MKT_OIL_CHANGE_AVG, MKT_PRODUCT_RATIO_DSL_GRD1, MKT_PRODUCT_RATIO_DSL_GRD2, MKT_QSR_SALES_AVG, MKT_SERVICE_RATIO_ATTD_DSL, MKT_SERVICE_RATIO_SELF_DSL, MKT_WSH_VOL_AVG As Object

    Private Function DSL_MERCH_SCR()
        'services - Latin America

        'DSL CATEGORY
        Dim DSL_MERCH_SCR_, DSL_SCR, MRKT_DSL_ATTD, MRKT_DSL_SELF, MRKT_DSL_COF_GRD1, MRKT_DSL_COF_GRD2,
            MRKT_DSL_ATTD_GRD1_CNT_DAYS, MRKT_DSL_ATTD_GRD2_CNT_DAYS,
            MRKT_DSL_SELF_GRD1_CNT_DAYS, MRKT_DSL_SELF_GRD2_CNT_DAYS As Object

        ' Running total; each block below adds to it, and only the payment steps near the end
        ' scale it, so where new points are added decides whether the multipliers affect them.
        DSL_MERCH_SCR_ = 0

        MRKT_DSL_ATTD = MKT_SERVICE_RATIO_ATTD_DSL
        MRKT_DSL_SELF = MKT_SERVICE_RATIO_SELF_DSL

        MRKT_DSL_COF_GRD1 = MKT_PRODUCT_RATIO_DSL_GRD1
        MRKT_DSL_COF_GRD2 = MKT_PRODUCT_RATIO_DSL_GRD2

        ' Share of the market that is attended service for this grade, as a percentage: a grade
        ' ratio of 80 and an attended ratio of 50 give 80*50/100 = 40.
        MRKT_DSL_ATTD_GRD1_CNT_DAYS = MRKT_DSL_COF_GRD1 * MRKT_DSL_ATTD / 100
        MRKT_DSL_ATTD_GRD2_CNT_DAYS = MRKT_DSL_COF_GRD2 * MRKT_DSL_ATTD / 100

        MRKT_DSL_SELF_GRD1_CNT_DAYS = MRKT_DSL_COF_GRD1 * MRKT_DSL_SELF / 100
        MRKT_DSL_SELF_GRD2_CNT_DAYS = MRKT_DSL_COF_GRD2 * MRKT_DSL_SELF / 100

        'DSL TABLE 17
        DSL_SCR = 0
        ' Each posted price earns its market share divided by 100, times 5. A share of 40 gives 2
        ' points. A share of 100 gives the most, 5 points, so the four postings add at most 20.
        If DSL_ATTD_GRD1_PRICE_POST = 1 Then DSL_SCR = DSL_SCR + (MRKT_DSL_ATTD_GRD1_CNT_DAYS / 100) * 5

        If DSL_ATTD_GRD2_PRICE_POST = 1 Then DSL_SCR = DSL_SCR + (MRKT_DSL_ATTD_GRD2_CNT_DAYS / 100) * 5

        If DSL_SELF_GRD1_PRICE_POST = 1 Then DSL_SCR = DSL_SCR + (MRKT_DSL_SELF_GRD1_CNT_DAYS / 100) * 5

        If DSL_SELF_GRD2_PRICE_POST = 1 Then DSL_SCR = DSL_SCR + (MRKT_DSL_SELF_GRD2_CNT_DAYS / 100) * 5

        DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + DSL_SCR

        Dim DSL_SERV_SAT_hrs, DSL_SERV_SUN_hrs, DSL_SERV_ATTD_WED_hrs As Object

        Dim MON_FRI_OPEN_HOURS, SAT_OPEN_HOURS, SUN_OPEN_HOURS As Object

        Dim SERV_MON_FRI_OPEN_HOURS, SERV_SAT_OPEN_HOURS, SERV_SUN_OPEN_HOURS As Object

        SERV_MON_FRI_OPEN_HOURS = 0
        SERV_SAT_OPEN_HOURS = 0
        SERV_SUN_OPEN_HOURS = 0

        MON_FRI_OPEN_HOURS = HOURS_OPEN_MON_FRI
        SAT_OPEN_HOURS = HOURS_OPEN_SAT
        SUN_OPEN_HOURS = HOURS_OPEN_SUN

        ' Effective attended hours are the open hours minus the hours without attended service,
        ' scaled by the attended percentage. For example, 16 open hours, 4 not offered and a 50%
        ' attended ratio give 16 - 4*0.5 = 14.
        DSL_SERV_ATTD_WED_hrs = MON_FRI_OPEN_HOURS - (HOURS_ATTD_NOT_OFRD * MRKT_DSL_ATTD * CDbl(0.01))
        ' Piecewise-linear curve that joins up at every breakpoint: 3h→18, 10h→46, 13h→70,
        ' 16h→89.5, 18h→98.5. The steepest part is 10–13h. A value of 14 falls in the 13–16 band
        ' and gives 70 + 1*6.5 = 76.5. A value of 24 gives 113.5. A negative value gives negative
        ' points.
        If DSL_SERV_ATTD_WED_hrs <= 3 Then
            SERV_MON_FRI_OPEN_HOURS = DSL_SERV_ATTD_WED_hrs * 6
        ElseIf DSL_SERV_ATTD_WED_hrs > 3 And DSL_SERV_ATTD_WED_hrs <= 10 Then
            SERV_MON_FRI_OPEN_HOURS = 18 + (DSL_SERV_ATTD_WED_hrs - 3) * 4
        ElseIf DSL_SERV_ATTD_WED_hrs > 10 And DSL_SERV_ATTD_WED_hrs <= 13 Then
            SERV_MON_FRI_OPEN_HOURS = 46 + (DSL_SERV_ATTD_WED_hrs - 10) * 8
        ElseIf DSL_SERV_ATTD_WED_hrs > 13 And DSL_SERV_ATTD_WED_hrs <= 16 Then
            SERV_MON_FRI_OPEN_HOURS = 70 + (DSL_SERV_ATTD_WED_hrs - 13) * 6.5
        ElseIf DSL_SERV_ATTD_WED_hrs > 16 And DSL_SERV_ATTD_WED_hrs <= 18 Then
            SERV_MON_FRI_OPEN_HOURS = 89.5 + (DSL_SERV_ATTD_WED_hrs - 16) * 4.5
        Else
            SERV_MON_FRI_OPEN_HOURS = 98.5 + (DSL_SERV_ATTD_WED_hrs - 18) * 2.5
        End If

        ' The same attendance deduction and the same curve as the weekday block, applied to
        ' Saturday hours. A change to one block's breakpoints must be copied to the other two to
        ' keep them consistent.
        DSL_SERV_SAT_hrs = SAT_OPEN_HOURS - (HOURS_ATTD_NOT_OFRD * MRKT_DSL_ATTD * CDbl(0.01))
        If DSL_SERV_SAT_hrs <= 3 Then
            SERV_SAT_OPEN_HOURS = DSL_SERV_SAT_hrs * 6
        ElseIf DSL_SERV_SAT_hrs > 3 And DSL_SERV_SAT_hrs <= 10 Then
            SERV_SAT_OPEN_HOURS = 18 + (DSL_SERV_SAT_hrs - 3) * 4
        ElseIf DSL_SERV_SAT_hrs > 10 And DSL_SERV_SAT_hrs <= 13 Then
            SERV_SAT_OPEN_HOURS = 46 + (DSL_SERV_SAT_hrs - 10) * 8
        ElseIf DSL_SERV_SAT_hrs > 13 And DSL_SERV_SAT_hrs <= 16 Then
            SERV_SAT_OPEN_HOURS = 70 + (DSL_SERV_SAT_hrs - 13) * 6.5
        ElseIf DSL_SERV_SAT_hrs > 16 And DSL_SERV_SAT_hrs <= 18 Then
            SERV_SAT_OPEN_HOURS = 89.5 + (DSL_SERV_SAT_hrs - 16) * 4.5
        Else
            SERV_SAT_OPEN_HOURS = 98.5 + (DSL_SERV_SAT_hrs - 18) * 2.5
        End If

        ' Sunday uses the identical deduction and curve.
        DSL_SERV_SUN_hrs = SUN_OPEN_HOURS - (HOURS_ATTD_NOT_OFRD * MRKT_DSL_ATTD * CDbl(0.01))
        If DSL_SERV_SUN_hrs <= 3 Then
            SERV_SUN_OPEN_HOURS = DSL_SERV_SUN_hrs * 6
        ElseIf DSL_SERV_SUN_hrs > 3 And DSL_SERV_SUN_hrs <= 10 Then
            SERV_SUN_OPEN_HOURS = 18 + (DSL_SERV_SUN_hrs - 3) * 4
        ElseIf DSL_SERV_SUN_hrs > 10 And DSL_SERV_SUN_hrs <= 13 Then
            SERV_SUN_OPEN_HOURS = 46 + (DSL_SERV_SUN_hrs - 10) * 8
        ElseIf DSL_SERV_SUN_hrs > 13 And DSL_SERV_SUN_hrs <= 16 Then
            SERV_SUN_OPEN_HOURS = 70 + (DSL_SERV_SUN_hrs - 13) * 6.5
        ElseIf DSL_SERV_SUN_hrs > 16 And DSL_SERV_SUN_hrs <= 18 Then
            SERV_SUN_OPEN_HOURS = 89.5 + (DSL_SERV_SUN_hrs - 16) * 4.5
        Else
            SERV_SUN_OPEN_HOURS = 98.5 + (DSL_SERV_SUN_hrs - 18) * 2.5
        End If

        ' The day weights 0.85, 0.10 and 0.05 add up to 1, so the part in parentheses is a
        ' weighted average of the three curve values, scaled by 0.6. If all three days score 76.5,
        ' this adds 45.9.
        DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + (0.6 * ((0.85 * SERV_MON_FRI_OPEN_HOURS) + (0.1 * SERV_SAT_OPEN_HOURS) + (0.05 * SERV_SUN_OPEN_HOURS)))

        'CONVENIENCE
        Dim MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS As Object

        ' Convenience points are capped by construction at 7 + 5 + 6 = 18.
        MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS = 0

        'WINE/LIQUOR OFFERED
        If CST_WINE_LIQUOR = 1 Then MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS = MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS + 7

        'HOT DRINKS OFFERED
        If CST_HOT_DRINKS = 1 Then MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS = MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS + 5

        'CONVENIENCE SIZE
        Select Case CST_GONDOLAS_SIZE
            Case 1
                MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS = MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS + 2
            Case 2
                MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS = MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS + 4
            Case 3
                MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS = MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS + 6
            Case Else
                ' A gondola size outside 1–3 adds nothing.
                MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS = MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS
        End Select

        DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + MAXIMUM_POINTS_FOR_CONVENIENCE_OFFERINGS

        'QSR Seating
        Dim QSR_POINTS As Object

        QSR_POINTS = 0

        ' The cuisine flags add up to at most 14 points.
        If QSR_PIZZA = 1 Then QSR_POINTS = QSR_POINTS + 3
        If QSR_HAMBURGER = 1 Then QSR_POINTS = QSR_POINTS + 3
        If QSR_EMPANADAS = 1 Then QSR_POINTS = QSR_POINTS + 1
        If QSR_CHICKEN = 1 Then QSR_POINTS = QSR_POINTS + 2
        If QSR_DONUTS = 1 Then QSR_POINTS = QSR_POINTS + 1
        If QSR_SANDWICH = 1 Then QSR_POINTS = QSR_POINTS + 3
        If QSR_OTHER = 1 Then QSR_POINTS = QSR_POINTS + 1

        'Take care of QSR_CHAIN1 and QSR_CHAIN2
        Dim FLAG As Object

        FLAG = 0
        ' FLAG counts how many of the two chain fields are not DBNull (0, 1 or 2). Only the chain
        ' fields are tested for DBNull. The other inputs are compared directly.
        If IsDBNull(QSR_CHAIN1) And IsDBNull(QSR_CHAIN2) Then
            FLAG = 0
        ElseIf Not IsDBNull(QSR_CHAIN1) And Not IsDBNull(QSR_CHAIN2) Then
            FLAG = 2
        Else
            FLAG = 1
        End If

        ' The chain bonus needs enough cuisine points first: one chain needs more than 4, two
        ' chains need more than 6. The meal points are added after this check, so they never help
        ' reach these thresholds. For example, pizza plus hamburger gives 6 points; with one chain
        ' that earns +3, but with two chains it earns nothing.
        If FLAG = 1 And QSR_POINTS > 4 Then
            QSR_POINTS = QSR_POINTS + 3
        ElseIf FLAG = 2 And QSR_POINTS > 6 Then
            QSR_POINTS = QSR_POINTS + 4
        Else : QSR_POINTS = QSR_POINTS + 0
        End If

        ' Meal periods add up to 7 points regardless of the chain bonus.
        If QSR_BREAKFAST_SERVED = 1 Then QSR_POINTS = QSR_POINTS + 2
        If QSR_DINNER_SERVED = 1 Then QSR_POINTS = QSR_POINTS + 2
        If QSR_LUNCH_SERVED = 1 Then QSR_POINTS = QSR_POINTS + 3

        Dim QSR_SALES_VOL As Object

        QSR_SALES_VOL = 0
        ' Sales relative to the market average, doubled: sales 150 against an average of 100 give
        ' 3. The value stays 0 unless the Class1.NZ check on the average is above zero, which also
        ' keeps the division from running on a zero average.
        If Class1.NZ(MKT_QSR_SALES_AVG, 0) > 0 Then QSR_SALES_VOL = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        ' Only an upper cap of 4 applies. A negative sales value would subtract points.
        If QSR_SALES_VOL > 4 Then QSR_SALES_VOL = 4
        QSR_POINTS = QSR_POINTS + QSR_SALES_VOL

        DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + QSR_POINTS


        Dim WASH_SCORE, POINTS_FOR_OWN_CREDIT As Object

        WASH_SCORE = 0
        ' Wash volume counts only when WSH_TRUCKS is 1. It is 4 times the ratio to the market
        ' average, capped at 12, so a ratio of 3 or more scores the full 12.
        If WSH_TRUCKS = 1 Then
            If Class1.NZ(MKT_WSH_VOL_AVG, 0) > 0 Then WASH_SCORE = 4 * (WSH_VOL / MKT_WSH_VOL_AVG)
            If WASH_SCORE > 12 Then WASH_SCORE = 12
        End If

        DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + WASH_SCORE

        'POINTS_FOR_OWN_CREDIT CARD
        POINTS_FOR_OWN_CREDIT = 0
        ' A flat 10 points when the credit card bank flag is 1.
        If CREDIT_CARD_BANK = 1 Then POINTS_FOR_OWN_CREDIT = POINTS_FOR_OWN_CREDIT + 10

        DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + POINTS_FOR_OWN_CREDIT

        'ANY OTHER INDIVIDUAL POINTS

        DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + Credit_New()

        'INDIVIDUAL SERVICE POINTS
        'RESTAURANT=1(last question)
        If SERV_RESTAURANT = 1 Then
            ' A positive rating doubles the restaurant points to 20. A rating of zero or below
            ' gets 10.
            If INTERSTATE_CONVENIENCE_RATING > 0 Then
                DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 20
            Else : DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 10
            End If
        End If

        'KIOSK
        If SERV_KIOSK = 1 Then
            ' The country-code bonus stacks with the store-type points below, so a kiosk can add
            ' up to 3 + 4 = 7.
            If MKT_CNTRY_CODE = 9 Then DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 3
            ' Store type 0 scores highest (4), type 2 gets 3, and type 1 or any other value adds
            ' nothing.
            If CST_STORE_TYPE = 1 Then
                DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 0
            ElseIf CST_STORE_TYPE = 2 Then
                DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 3
            ElseIf CST_STORE_TYPE = 0 Then
                DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 4
            Else
                DSL_MERCH_SCR_ = DSL_MERCH_SCR_
            End If
        End If

        'TIRE REPAIR = 1
        If SERV_TIRE_REPAIR = 1 Then DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 2

        'TRUCK OIL CHANGE
        If SERV_TRUCK_OIL_CHG = 1 Then DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 10

        'Lunch Bar
        If SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING > 0 Then
            ' Unlike the restaurant rule, a negative rating here adds nothing; only exactly 0 gets
            ' the 5 points.
            DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 10
        ElseIf SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING = 0 Then
            DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 5
        Else : DSL_MERCH_SCR_ = DSL_MERCH_SCR_
        End If

        'ATM
        If SERV_ATM = 1 Then DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 5

        'Check Cashing/Payweek = 1
        If SERV_CHECK_CASHING = 1 Then DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 3

        'TBA = 1
        If SERV_TBA = 1 Then DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + 10

        Dim VOL As Object


        VOL = 0
        If SERV_TRUCK_OIL_CHG = 1 Then
            ' Oil-change volume is scored only with truck oil change, on top of that service's
            ' flat 10 points. It is 6 times the ratio to the market average, capped at 18.
            If Class1.NZ(MKT_OIL_CHANGE_AVG, 0) > 0 Then VOL = 6 * (OIL_CHANGE_VOL / MKT_OIL_CHANGE_AVG)
            If VOL > 18 Then VOL = 18
        End If

        ' This is the last addition. Everything below scales the accumulated total rather than
        ' adding to it.
        DSL_MERCH_SCR_ = DSL_MERCH_SCR_ + VOL

        'COMMON QUESTIONS BETWEEN MOTOR AND LUBRICANTS
        If PAYMENT_LOCATION = 2 Then DSL_MERCH_SCR_ = DSL_MERCH_SCR_ * 0.96

        ' The pre-pay penalties are exclusive: pre-pay without post-pay keeps 86%, pre-pay with
        ' post-pay keeps 97%, and no pre-pay applies no penalty.
        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then DSL_MERCH_SCR_ = DSL_MERCH_SCR_ * 0.86
        If PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then DSL_MERCH_SCR_ = DSL_MERCH_SCR_ * 0.97

        ' The penalties multiply together. A total of 100 with payment location 2 and pre-pay only
        ' becomes 100*0.96*0.86 = 82.56, and exact change after hours would reduce it further to
        ' 80.08.
        If PMT_EXACT_CHG_AFT_HRS = 1 Then DSL_MERCH_SCR_ = DSL_MERCH_SCR_ * 0.97

        'BONUS POINTS PAYMENT APPLICATION
        Dim BONUS_POINTS As Object

        ' The bonus applies only when both conditions hold. Location 1 and location 2 are
        ' exclusive, so a site never receives both the 0.96 penalty and this bonus.
        BONUS_POINTS = CDbl(1.0)
        If PAYMENT_LOCATION = 1 Then
            If PMT_CRED_CARD_ACCEPTOR = 1 Then BONUS_POINTS = BONUS_POINTS * 1.1
        End If

        ' The bonus is a 10% boost on the already penalised total.
        DSL_MERCH_SCR_ = DSL_MERCH_SCR_ * BONUS_POINTS

        'MAX & MIN IS APPLIED HERE
        If DSL_MERCH_SCR_ > 300 Then
            DSL_MERCH_SCR_ = 300
        ElseIf DSL_MERCH_SCR_ < 10 Then
            DSL_MERCH_SCR_ = 10
        Else : DSL_MERCH_SCR_ = DSL_MERCH_SCR_
        End If

        Return DSL_MERCH_SCR_
    End Function
End Module
