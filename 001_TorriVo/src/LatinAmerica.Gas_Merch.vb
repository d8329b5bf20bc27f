' Builds one merchandising score for a Latin American fuel station from module-level site and
' market values. It adds points in a fixed order: missing fuel grades, posted octane, opening
' hours, store offer, foodservice, car wash, bank cards, oil change, card days and services.
' Market averages serve as divisors, so site volumes count as ratios to the market. The payment
' multipliers at the end scale everything added before them, so any new additive item must go
' above them to be scaled. The function only reads the shared fields and returns the total.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module LatinAmerica

    ''' <summary>
    ''' No As clause is given, so the function and its result are typed Object; the Object
    ''' accumulators below resolve their arithmetic at run time.
    ''' </summary>
    Private Function Gas_MerchScore()
        Dim ScoreHighQualityWash As Double = 0

        Dim MKT_CST_Sales = MKT_CST_SALES_AVG
        Dim MKT_Sales_QSR = MKT_QSR_SALES_AVG
        Dim MKT_Sales_Oil_Chg = MKT_OIL_CHANGE_AVG
        Dim MKT_Mot_Vol = MKT_WSH_VOL_AVG
        Dim MKT_Wash_Price = MKT_WASH_PRICE_AVG

        ' Both service ratios are percentages (0–100); each use below divides them by 100 or
        ' multiplies them by 0.01.
        Dim CSTSales_SR = MKT_SERVICE_RATIO_ATTD_GAS
        Dim RATIO_SELF_SVE = MKT_SERVICE_RATIO_SELF_GAS

        Dim varx_Product_Ratio_Gas_Grd1 = MKT_PRODUCT_RATIO_GAS_GRD1
        Dim varx_Product_Ratio_Gas_Grd2 = MKT_PRODUCT_RATIO_GAS_GRD2
        Dim varx_Product_Ratio_Gas_Grd3 = MKT_PRODUCT_RATIO_GAS_GRD3

        Dim ScoreTotalMerch_vol As Object = 0

        '1)  Fuel selection on site
        '*********************** GRADE SELECTION ******************************
        Dim Produc_vol_PricePoint As Object = 0

        ' A grade counts as not sold only when both its attended and self prices are zero. The
        ' penalty is 0.2 point per percent of that grade's share, so a missing grade with a share
        ' of 15 takes off 3.
        If GAS_ATTD_GRD1_PRICE = 0 And GAS_SELF_GRD1_PRICE = 0 Then
            Produc_vol_PricePoint += varx_Product_Ratio_Gas_Grd1 * -0.2
        End If

        If GAS_ATTD_GRD2_PRICE = 0 And GAS_SELF_GRD2_PRICE = 0 Then
            Produc_vol_PricePoint += varx_Product_Ratio_Gas_Grd2 * -0.2
        End If

        If GAS_ATTD_GRD3_PRICE = 0 And GAS_SELF_GRD3_PRICE = 0 Then
            Produc_vol_PricePoint += varx_Product_Ratio_Gas_Grd3 * -0.2
        End If

        ScoreTotalMerch_vol += Produc_vol_PricePoint
        '******************** END GRADE SELECTION ***************************

        '******************** Service Option by Grade ****************************
        Dim Service_Grd1 = varx_Product_Ratio_Gas_Grd1 * CSTSales_SR / 100
        ' Each value is a grade's share split by service mode. For example, share 50 × attended
        ' ratio 40 / 100 gives 20.
        Dim Service_Grd2 = varx_Product_Ratio_Gas_Grd2 * CSTSales_SR / 100
        Dim Service_Grd3 = varx_Product_Ratio_Gas_Grd3 * CSTSales_SR / 100
        Dim Self_Service_Grd1 = varx_Product_Ratio_Gas_Grd1 * RATIO_SELF_SVE / 100
        Dim Self_Service_Grd2 = varx_Product_Ratio_Gas_Grd2 * RATIO_SELF_SVE / 100
        Dim Self_Service_Grd3 = varx_Product_Ratio_Gas_Grd3 * RATIO_SELF_SVE / 100

        '2)  Octane posted
        Dim Score_Octane_Posted As Object = 0
        ' Each posted octane adds its split share / 100 × 5, so 20 gives 1 point. If the shares
        ' and the two ratios each sum to 100, the section can add at most 5.
        If GAS_ATTD_OCT1_POSTED = 1 Then Score_Octane_Posted += Service_Grd1 / 100 * 5
        If GAS_ATTD_OCT2_POSTED = 1 Then Score_Octane_Posted += Service_Grd2 / 100 * 5
        If GAS_ATTD_OCT3_POSTED = 1 Then Score_Octane_Posted += Service_Grd3 / 100 * 5
        If GAS_SELF_OCT1_POST = 1 Then Score_Octane_Posted += Self_Service_Grd1 / 100 * 5
        If GAS_SELF_OCT2_POST = 1 Then Score_Octane_Posted += Self_Service_Grd2 / 100 * 5
        If GAS_SELF_OCT3_POST = 1 Then Score_Octane_Posted += Self_Service_Grd3 / 100 * 5
        ScoreTotalMerch_vol += Score_Octane_Posted

        '************************* Hours_Open_Scores *****************************
        Dim Hours_Open, Hours_Attd_Not_Offered, Station_Hours_Open

        'Monday to Friday
        Dim ScoreOpenHoursa As Object = 0
        Hours_Open = HOURS_OPEN_MON_FRI
        Hours_Attd_Not_Offered = HOURS_ATTD_NOT_OFRD
        ' Hours without attendant service are discounted only by the attended ratio. For example,
        ' 16 open hours with 4 not offered at a 50% ratio gives 16 − 2 = 14 effective hours.
        Station_Hours_Open = Hours_Open - Hours_Attd_Not_Offered * CSTSales_SR * 0.01
        ' The curve is piecewise linear and joins at each breakpoint: 3→18, 10→46, 13→70, 16→89.5,
        ' 18→98.5, and 24→113.5. For 14 hours it gives 70 + 1 × 6.5 = 76.5. Zero hours scores 0,
        ' and a negative value gives a negative score.
        If Station_Hours_Open <= 3 Then
            ScoreOpenHoursa = Station_Hours_Open * 6
        ElseIf Station_Hours_Open > 3 And Station_Hours_Open <= 10 Then
            ScoreOpenHoursa = 18 + (Station_Hours_Open - 3) * 4
        ElseIf Station_Hours_Open > 10 And Station_Hours_Open <= 13 Then
            ScoreOpenHoursa = 46 + (Station_Hours_Open - 10) * 8
        ElseIf Station_Hours_Open > 13 And Station_Hours_Open <= 16 Then
            ScoreOpenHoursa = 70 + (Station_Hours_Open - 13) * 6.5
        ElseIf Station_Hours_Open > 16 And Station_Hours_Open <= 18 Then
            ScoreOpenHoursa = 89.5 + (Station_Hours_Open - 16) * 4.5
        Else
            ScoreOpenHoursa = 98.5 + (Station_Hours_Open - 18) * 2.5
        End If

        'Saturday
        Dim ScoreOpenHoursb As Object = 0
        ' Saturday uses the same curve as weekdays and subtracts the same not-offered hours,
        ' because only one such field exists.
        Hours_Open = HOURS_OPEN_SAT
        Hours_Attd_Not_Offered = HOURS_ATTD_NOT_OFRD
        Station_Hours_Open = Hours_Open - Hours_Attd_Not_Offered * CSTSales_SR * 0.01
        If Station_Hours_Open <= 3 Then
            ScoreOpenHoursb = Station_Hours_Open * 6
        ElseIf Station_Hours_Open > 3 And Station_Hours_Open <= 10 Then
            ScoreOpenHoursb = 18 + (Station_Hours_Open - 3) * 4
        ElseIf Station_Hours_Open > 10 And Station_Hours_Open <= 13 Then
            ScoreOpenHoursb = 46 + (Station_Hours_Open - 10) * 8
        ElseIf Station_Hours_Open > 13 And Station_Hours_Open <= 16 Then
            ScoreOpenHoursb = 70 + (Station_Hours_Open - 13) * 6.5
        ElseIf Station_Hours_Open > 16 And Station_Hours_Open <= 18 Then
            ScoreOpenHoursb = 89.5 + (Station_Hours_Open - 16) * 4.5
        Else
            ScoreOpenHoursb = 98.5 + (Station_Hours_Open - 18) * 2.5
        End If

        'Sunday
        Dim ScoreOpenHoursc As Object = 0
        ' Sunday repeats the weekday curve. Any change to the breakpoints must be made in all
        ' three blocks to keep them equal.
        Hours_Open = HOURS_OPEN_SUN
        Hours_Attd_Not_Offered = HOURS_ATTD_NOT_OFRD
        Station_Hours_Open = Hours_Open - Hours_Attd_Not_Offered * CSTSales_SR * 0.01
        If Station_Hours_Open <= 3 Then
            ScoreOpenHoursc = Station_Hours_Open * 6
        ElseIf Station_Hours_Open > 3 And Station_Hours_Open <= 10 Then
            ScoreOpenHoursc = 18 + (Station_Hours_Open - 3) * 4
        ElseIf Station_Hours_Open > 10 And Station_Hours_Open <= 13 Then
            ScoreOpenHoursc = 46 + (Station_Hours_Open - 10) * 8
        ElseIf Station_Hours_Open > 13 And Station_Hours_Open <= 16 Then
            ScoreOpenHoursc = 70 + (Station_Hours_Open - 13) * 6.5
        ElseIf Station_Hours_Open > 16 And Station_Hours_Open <= 18 Then
            ScoreOpenHoursc = 89.5 + (Station_Hours_Open - 16) * 4.5
        Else
            ScoreOpenHoursc = 98.5 + (Station_Hours_Open - 18) * 2.5
        End If

        ' The day weights 0.69, 0.16 and 0.15 sum to 1, and the blend is scaled by 0.65. If all
        ' three days score 76.5, this adds 49.725.
        ScoreTotalMerch_vol += 0.65 * (0.69 * ScoreOpenHoursa + 0.16 * ScoreOpenHoursb + 0.15 * ScoreOpenHoursc)

        'Opens 24 hours
        If HOURS_OPEN_MON_FRI = 24 Then
            ' The 24-hour bonuses test the raw opening hours, not the effective hours, so they
            ' apply even when attended service is partly unavailable.
            ScoreTotalMerch_vol += 3
        End If
        If HOURS_OPEN_SAT = 24 Then
            ScoreTotalMerch_vol += 1
        End If
        If HOURS_OPEN_SUN = 24 Then
            ScoreTotalMerch_vol += 1
        End If
        '*******************************************************************************************

        '******************* Convenience store offer *********************
        Dim MErchScore_convenience As Object = 0
        If CST_WINE_LIQUOR = 1 Then MErchScore_convenience += 10
        If CST_HOT_DRINKS = 1 Then MErchScore_convenience += 5

        ' Gondola size codes 1, 2 and 3 add 2, 4 and 6 points. Any other code adds nothing.
        Select Case CST_GONDOLAS_SIZE
            Case 1
                MErchScore_convenience += 2
            Case 2
                MErchScore_convenience += 4
            Case 3
                MErchScore_convenience += 6
            Case Else
                MErchScore_convenience = MErchScore_convenience
        End Select

        Dim MErchScore_convenience_adj As Object = 0
        MErchScore_convenience += MErchScore_convenience_adj
        ' The cap at 30 is above the 21 points the items shown can reach (10 + 5 + 6), because the
        ' adjustment is zero.
        If MErchScore_convenience > 30 Then MErchScore_convenience = 30
        ScoreTotalMerch_vol += MErchScore_convenience

        '8)		Does your station offer foodservice
        '******************* LATIN_AMERICA FOODSERVICE *********************
        Dim count_Foodservice As Object = 0
        Dim QSR_Selected

        ' Each food type offered adds its weight to a raw tally. This tally only decides the chain
        ' bonus below and is then replaced.
        QSR_Selected = QSR_PIZZA
        If QSR_Selected = 1 Then count_Foodservice += 3
        QSR_Selected = QSR_HAMBURGER
        If QSR_Selected = 1 Then count_Foodservice += 3
        QSR_Selected = QSR_EMPANADAS
        If QSR_Selected = 1 Then count_Foodservice += 1
        QSR_Selected = QSR_CHICKEN
        If QSR_Selected = 1 Then count_Foodservice += 2
        QSR_Selected = QSR_DONUTS
        If QSR_Selected = 1 Then count_Foodservice += 1
        QSR_Selected = QSR_SANDWICH
        If QSR_Selected = 1 Then count_Foodservice += 3
        QSR_Selected = QSR_OTHER
        If QSR_Selected = 1 Then count_Foodservice += 1

        Dim count_chain As Object = 0

        ' The number of chains comes from whether each chain field holds DBNull. Any non-null
        ' value counts, even an empty one.
        If IsDBNull(QSR_CHAIN1) = True And IsDBNull(QSR_CHAIN2) = True Then
            'No Chain Selected
            count_chain = 0
        Else
            If IsDBNull(QSR_CHAIN1) = False And IsDBNull(QSR_CHAIN2) = False Then
                'two Chains selected
                count_chain = 2
            Else
                count_chain = 1
            End If
        End If

        'one chain and more than 4 FS points
        If count_chain = 1 And count_Foodservice > 4 Then
            ' The raw tally survives only as a flat 3 or 4 when its chain condition holds, and
            ' otherwise becomes 0. For example, one chain with pizza and hamburger (6) gives 3.
            ' With no chain the result is always 0.
            count_Foodservice = 3
        Else
            'two chains and more than 6 FS points
            If count_chain = 2 And count_Foodservice > 6 Then
                count_Foodservice = 4
            Else
                count_Foodservice = 0
            End If
        End If

        ' Meal-period points are added after the reset, so they count whether or not a chain
        ' exists.
        If QSR_BREAKFAST_SERVED = 1 Then count_Foodservice += 2
        If QSR_DINNER_SERVED = 1 Then count_Foodservice += 2
        If QSR_LUNCH_SERVED = 1 Then count_Foodservice += 3

        Dim ConvScore_QSR As Object = 0
        ' The sales ratio is only computed when the market average is positive. This avoids
        ' dividing by zero and leaves 0 otherwise. Sales at 1.5 times the market give 3, and the
        ' value is capped at 4.
        If MKT_QSR_SALES_AVG > 0 Then
            ConvScore_QSR = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        End If

        If ConvScore_QSR > 4 Then ConvScore_QSR = 4

        count_Foodservice += ConvScore_QSR

        ScoreTotalMerch_vol += count_Foodservice
        '********* LATIN_AMERICA FOODSERVICE END **********

        '5)	High quality Car wash
        If WSH_VOL > 0 Then
            ' The wash score is 4 × the site-to-market volume ratio, capped at 12. It is skipped
            ' entirely when the site reports no wash volume.
            If NZ(MKT_WSH_VOL_AVG, 0) <> 0 Then ScoreHighQualityWash = 4 * (WSH_VOL / MKT_WSH_VOL_AVG)
            If ScoreHighQualityWash > 12 Then ScoreHighQualityWash = 12
            ScoreTotalMerch_vol += ScoreHighQualityWash
        End If

        '*****************LATIN_AMERICA_Credit card SCORE *************************
        Dim Score_CredCards As Object = 0
        ' A bank card in country code 7 earns 2 points on top of the general 10, so 12 in total.
        If MKT_CNTRY_CODE = 7 And CREDIT_CARD_BANK = 1 Then
            Score_CredCards += 2
        End If

        If CREDIT_CARD_BANK = 1 Then
            Score_CredCards += 10
        End If
        ScoreTotalMerch_vol += Score_CredCards
        '*****************END LATIN_AMERICA_Credit card SCORE *********************

        '10)	Oil Change
        Dim Score_OilChange As Object = 0

        ' Oil change uses the same 4 × ratio shape and cap of 12 as the wash, but it has no
        ' site-volume guard. A site with zero volume scores 0.
        If NZ(MKT_OIL_CHANGE_AVG, 0) <> 0 Then Score_OilChange = 4 * (OIL_CHANGE_VOL / MKT_OIL_CHANGE_AVG)
        If Score_OilChange > 12 Then Score_OilChange = 12

        ScoreTotalMerch_vol += Score_OilChange

        '14)	Days credit cards accepted
        Dim ScoreCRDAY
        Dim MER14_GAS_CREDIT_DAYS
        ' Credit days are capped at 45 before they enter the power curve.
        If GAS_CREDIT_DAYS > 45 Then
            MER14_GAS_CREDIT_DAYS = 45
        Else
            MER14_GAS_CREDIT_DAYS = GAS_CREDIT_DAYS
        End If
        ' The 20 days and 30 percent give a factor of 1 each, so those inputs score exactly 15. At
        ' 45 days the first factor is about 1.275, which gives about 19.1 at 30 percent. Zero days
        ' or zero percent scores 0.
        ScoreCRDAY = ((MER14_GAS_CREDIT_DAYS / 20) ^ (0.3)) * (15 * ((GAS_CREDIT_PCT / 30) ^ 0.55))
        ScoreTotalMerch_vol += ScoreCRDAY

        '************************ LATIN_AMERICA Service_Selection_Score ********************************

        '18)  Restaurant
        If SERV_RESTAURANT = 1 Then
            ' A restaurant is worth double (6 instead of 3) when the convenience rating is
            ' positive.
            If NZ(INTERSTATE_CONVENIENCE_RATING, 0) > 0 Then
                ScoreTotalMerch_vol += 6
            Else
                ScoreTotalMerch_vol += 3
            End If
        End If

        '21)  Kiosk
        If SERV_KIOSK = 1 Then
            ' The country 9 kiosk bonus stacks with the store-type points. Types 0 and 2 add 4 and
            ' 3, and all other types add nothing.
            If MKT_CNTRY_CODE = 9 Then
                ScoreTotalMerch_vol += 3
            End If

            If CST_STORE_TYPE = 0 Then ScoreTotalMerch_vol += 4
            If CST_STORE_TYPE = 1 Then ScoreTotalMerch_vol += 0
            If CST_STORE_TYPE = 2 Then ScoreTotalMerch_vol += 3
            If CST_STORE_TYPE = 3 Then ScoreTotalMerch_vol += 0
        End If

        '19) Lunch Bar
        If SERV_LUNCH_BAR = 1 And NZ(INTERSTATE_CONVENIENCE_RATING, 0) > 0 Then
            ' A lunch bar adds 2 with a positive rating and 1 without; no lunch bar leaves the
            ' total unchanged.
            ScoreTotalMerch_vol += 2
        Else
            If SERV_LUNCH_BAR = 1 And NZ(INTERSTATE_CONVENIENCE_RATING, 0) = 0 Then
                ScoreTotalMerch_vol += 1
            Else
                ScoreTotalMerch_vol = ScoreTotalMerch_vol
            End If
        End If

        '20)  Tire Repair
        If SERV_TIRE_REPAIR = 1 Then ScoreTotalMerch_vol += 2

        '23)  TBA
        If SERV_TBA = 1 Then ScoreTotalMerch_vol += 1

        '22)  ATM
        If SERV_ATM = 1 Then ScoreTotalMerch_vol += 3

        '24) Check Cashing
        If SERV_CHECK_CASHING = 1 Then ScoreTotalMerch_vol += 1
        '*************************** END LATIN_AMERICA Service_Selection_SCORE ************************************

        '*************************** Payment adjustments ************************************
        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then ScoreTotalMerch_vol *= 0.86

        ' Pre-pay alone cuts the total by 14%, while pre-pay with post-pay cuts only 3%. The two
        ' conditions cannot both be true.
        If PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then ScoreTotalMerch_vol *= 0.97

        If PMT_EXACT_CHG_AFT_HRS = 1 Then ScoreTotalMerch_vol *= 0.97

        ' These multipliers stack. For example, a total of 100 with pre-pay only and payment
        ' location 2 becomes 100 × 0.86 × 0.96 = 82.56.
        If PAYMENT_LOCATION = 2 Then ScoreTotalMerch_vol *= 0.96

        Dim Payment_CCS As Object = 1
        ' The 10% card-acceptor boost applies only at payment location 1.
        If PAYMENT_LOCATION = 1 Then
            If PMT_CRED_CARD_ACCEPTOR = 1 Then Payment_CCS *= 1.1
        End If

        ScoreTotalMerch_vol = ScoreTotalMerch_vol * Payment_CCS

        ' Assigning to the function name sets the return value, which the function returns when it
        ' reaches End Function.
        Gas_MerchScore = ScoreTotalMerch_vol
    End Function
End Module
