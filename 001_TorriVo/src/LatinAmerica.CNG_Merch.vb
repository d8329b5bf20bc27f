' Computes a merchandising score for a CNG site from module-level site flags, hours, sales volumes
' and market averages, and returns it as an Object. CNG_MerchScore builds the score by adding
' points in order to one accumulator, CNG_MerchScoreX. Points come from pricing, attended service
' hours, convenience store items, QSR food service, wash and oil change volume, bank card
' acceptance and extra services. Payment-method multipliers are applied last, so they scale every
' point added before them. All working values are Object, so the arithmetic is late-bound.
Imports System.Math
Imports System.Data.OleDb
Imports ZedGraph
Imports System.Drawing.Imaging
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.DataVisualization.Charting
Imports MySql.Data.MySqlClient

Partial Module LatinAmerica

#Region "------------- Functions -----------------"

    ''' <summary>
    ''' The result is never clamped, so it can drop below zero or rise above 100.
    ''' </summary>
    Private Function CNG_MerchScore() As Object

        Dim CNG_Score_Service, CNG_Score_Service_Sat, CNG_Score_Service_Sun As Object

        Dim CNG_MerchScoreX, CNG_PricePost_Score, CNG_Price_ScoreX As Object

        Dim CNG_CstStore_TempAdjust, CNG_PromotionalPackages As Object

        Dim CNG_PromotionalPackages_Temp As Object

        Dim Temp_CNG_MktProdSerAvgWsh_CST As Object

        Dim Temp_CNG_MktProdSerAvgWsh_QSR, Temp_CNG_MktProdSerAvgWsh_OIL As Object

        Dim Temp_CNG_MktProdSerAvgWsh_WSH, Temp_CNG_MktProdSerAvgWsh_WSH_PRICE As Object

        Dim CNG_QSR_Score, QSR_Chain As Object

        Dim TempWshOils1 As Double = 0
        Dim ScoreADJ_Service, ScoreADJ_Wash, ScoreADJ_Temp, ScoreADJ_Value, HoursNotOffered_C As Object

        Temp_CNG_MktProdSerAvgWsh_CST = MKT_CST_SALES_AVG
        Temp_CNG_MktProdSerAvgWsh_QSR = MKT_QSR_SALES_AVG
        Temp_CNG_MktProdSerAvgWsh_OIL = MKT_OIL_CHANGE_AVG
        Temp_CNG_MktProdSerAvgWsh_WSH = MKT_WSH_VOL_AVG
        Temp_CNG_MktProdSerAvgWsh_WSH_PRICE = MKT_WASH_PRICE_AVG

        ' The service ratio is used twice: it scales the price-post bonus and it weights the
        ' unattended-hours deduction in each service-hours block. The product ratio drives the
        ' no-pricing penalty and the price-post bonus.
        CNG_PricePost_Score = MKT_SERVICE_RATIO_CNG
        CNG_CstStore_TempAdjust = MKT_PRODUCT_RATIO_CNG

        CNG_MerchScoreX = 0
        ScoreADJ_Temp = 0

        '**** CNG has a special pricing section
        If CNG_PRICE = 0 Then 'special pricing
            ' For example, a product ratio of 50 gives a penalty of 50 * -0.2 = -10 points.
            ScoreADJ_Temp = ScoreADJ_Temp + (CNG_CstStore_TempAdjust * (-0.2)) 'only -20% if not doing any pricing
        End If
        CNG_MerchScoreX = CNG_MerchScoreX + ScoreADJ_Temp

        ' The two ratios are multiplied and divided by 100; for example, a product ratio of 80 and
        ' a service ratio of 50 give 40.
        CNG_PromotionalPackages_Temp = ((CNG_CstStore_TempAdjust * CNG_PricePost_Score) / 100)

        'unique situation with CNG price post score
        CNG_Price_ScoreX = 0
        If CNG_PRICE_POST = 1 Then
            ' Continuing the example, 40 / 100 * 5 = 2 points, added only when the price-post flag
            ' is exactly 1.
            CNG_Price_ScoreX = CNG_Price_ScoreX + (CNG_PromotionalPackages_Temp / 100 * 5)
        End If
        CNG_MerchScoreX = CNG_MerchScoreX + CNG_Price_ScoreX

        'Cng fsr service scored differently
        CNG_Score_Service = 0
        ScoreADJ_Value = HOURS_OPEN_MON_FRI
        HoursNotOffered_C = HOURS_ATTD_NOT_OFRD
        ' Effective attended hours are hours open minus the unattended hours, weighted by the
        ' service ratio as a percentage. For example, 16 hours open with 8 not offered at a ratio
        ' of 50 gives 16 - 4 = 12.
        ScoreADJ_Service = ((ScoreADJ_Value - (HoursNotOffered_C * CNG_PricePost_Score * 0.01)))
        ' This is a piecewise linear curve that meets at each breakpoint: 3 hours give 18, 10 give
        ' 46, 13 give 70, 16 give 89.5 and 18 give 98.5. Beyond 18 hours it rises by 2.5 per hour,
        ' so 24 effective hours give 113.5, and 12 hours give 46 + 16 = 62.
        If ScoreADJ_Service <= 3 Then
            CNG_Score_Service = (ScoreADJ_Service * 6)
        ElseIf ScoreADJ_Service > 3 And ScoreADJ_Service <= 10 Then
            CNG_Score_Service = 18 + ((ScoreADJ_Service - 3) * 4)
        ElseIf ScoreADJ_Service > 10 And ScoreADJ_Service <= 13 Then
            CNG_Score_Service = 46 + ((ScoreADJ_Service - 10) * 8)
        ElseIf ScoreADJ_Service > 13 And ScoreADJ_Service <= 16 Then
            CNG_Score_Service = 70 + ((ScoreADJ_Service - 13) * 6.5)
        ElseIf ScoreADJ_Service > 16 And ScoreADJ_Service <= 18 Then
            CNG_Score_Service = 89.5 + ((ScoreADJ_Service - 16) * 4.5)
        Else
            CNG_Score_Service = 98.5 + ((ScoreADJ_Service - 18) * 2.5)
        End If

        '------------------------------------------------------------------------------------------
        'Same sort of scoring for hours open sat

        CNG_Score_Service_Sat = 0

        ' The Saturday and Sunday blocks repeat the weekday curve and use the same
        ' unattended-hours deduction, so a change to the curve must be made in all three blocks.
        ScoreADJ_Value = HOURS_OPEN_SAT
        HoursNotOffered_C = HOURS_ATTD_NOT_OFRD
        ScoreADJ_Service = ((ScoreADJ_Value - (HoursNotOffered_C * CNG_PricePost_Score * 0.01)))
        If ScoreADJ_Service <= 3 Then
            CNG_Score_Service_Sat = (ScoreADJ_Service * 6)
        ElseIf ScoreADJ_Service > 3 And ScoreADJ_Service <= 10 Then
            CNG_Score_Service_Sat = 18 + ((ScoreADJ_Service - 3) * 4)
        ElseIf ScoreADJ_Service > 10 And ScoreADJ_Service <= 13 Then
            CNG_Score_Service_Sat = 46 + ((ScoreADJ_Service - 10) * 8)
        ElseIf ScoreADJ_Service > 13 And ScoreADJ_Service <= 16 Then
            CNG_Score_Service_Sat = 70 + ((ScoreADJ_Service - 13) * 6.5)
        ElseIf ScoreADJ_Service > 16 And ScoreADJ_Service <= 18 Then
            CNG_Score_Service_Sat = 89.5 + ((ScoreADJ_Service - 16) * 4.5)
        Else
            CNG_Score_Service_Sat = 98.5 + ((ScoreADJ_Service - 18) * 2.5)
        End If

        '------------------------------------------------------------------------------------------
        'Same sort of scoring for hours open sun

        CNG_Score_Service_Sun = 0

        ScoreADJ_Value = HOURS_OPEN_SUN
        HoursNotOffered_C = HOURS_ATTD_NOT_OFRD
        ScoreADJ_Service = ((ScoreADJ_Value - (HoursNotOffered_C * CNG_PricePost_Score * 0.01)))
        If ScoreADJ_Service <= 3 Then
            CNG_Score_Service_Sun = (ScoreADJ_Service * 6)
        ElseIf ScoreADJ_Service > 3 And ScoreADJ_Service <= 10 Then
            CNG_Score_Service_Sun = 18 + ((ScoreADJ_Service - 3) * 4)
        ElseIf ScoreADJ_Service > 10 And ScoreADJ_Service <= 13 Then
            CNG_Score_Service_Sun = 46 + ((ScoreADJ_Service - 10) * 8)
        ElseIf ScoreADJ_Service > 13 And ScoreADJ_Service <= 16 Then
            CNG_Score_Service_Sun = 70 + ((ScoreADJ_Service - 13) * 6.5)
        ElseIf ScoreADJ_Service > 16 And ScoreADJ_Service <= 18 Then
            CNG_Score_Service_Sun = 89.5 + ((ScoreADJ_Service - 16) * 4.5)
        Else
            CNG_Score_Service_Sun = 98.5 + ((ScoreADJ_Service - 18) * 2.5)
        End If

        '------------------------------------------------------------------------------------------

        CNG_MerchScoreX = CNG_MerchScoreX + (0.65 * ((0.69 * CNG_Score_Service) + (0.16 * CNG_Score_Service_Sat) + (0.15 * CNG_Score_Service_Sun)))

        ' The blended service points just above weight weekdays 0.69, Saturday 0.16 and Sunday
        ' 0.15, which sum to 1, and scale the result by 0.65. These flat bonuses for 24-hour
        ' opening can add up to 5 more points.
        If HOURS_OPEN_MON_FRI = 24 Then CNG_MerchScoreX = CNG_MerchScoreX + 3 'oops, forgot a +3 here for cng
        If HOURS_OPEN_SAT = 24 Then CNG_MerchScoreX = CNG_MerchScoreX + 1 'yet another +1 for 24 hours
        If HOURS_OPEN_SUN = 24 Then CNG_MerchScoreX = CNG_MerchScoreX + 1 'addd one more for hours open sunday

        ' Wine or liquor adds 10 and hot drinks add 5. Gondola sizes 1 to 3 add 2, 4 or 6, and any
        ' other size adds nothing.
        CNG_PromotionalPackages = 0
        If CST_WINE_LIQUOR = 1 Then CNG_PromotionalPackages = CNG_PromotionalPackages + 10
        If CST_HOT_DRINKS = 1 Then CNG_PromotionalPackages = CNG_PromotionalPackages + 5
        Select Case CST_GONDOLAS_SIZE
            Case 1 : CNG_PromotionalPackages = CNG_PromotionalPackages + 2
            Case 2 : CNG_PromotionalPackages = CNG_PromotionalPackages + 4
            Case 3 : CNG_PromotionalPackages = CNG_PromotionalPackages + 6
        End Select
        ScoreADJ_Temp = 0
        CNG_PromotionalPackages = CNG_PromotionalPackages + ScoreADJ_Temp
        If CNG_PromotionalPackages > 30 Then CNG_PromotionalPackages = 30     'cutoff for size of promotional packages
        CNG_MerchScoreX = CNG_MerchScoreX + CNG_PromotionalPackages

        '==================================================================================================================
        ' QSR
        Dim QSR_Type As Object

        ' Each QSR food type flagged 1 adds points: pizza, hamburger and sandwich add 3, chicken
        ' adds 2, and empanadas, donuts and other add 1 each.
        CNG_QSR_Score = 0
        QSR_Type = QSR_PIZZA
        If QSR_Type = 1 Then CNG_QSR_Score = CNG_QSR_Score + 3
        QSR_Type = QSR_HAMBURGER
        If QSR_Type = 1 Then CNG_QSR_Score = CNG_QSR_Score + 3
        QSR_Type = QSR_EMPANADAS
        If QSR_Type = 1 Then CNG_QSR_Score = CNG_QSR_Score + 1
        QSR_Type = QSR_CHICKEN
        If QSR_Type = 1 Then CNG_QSR_Score = CNG_QSR_Score + 2
        QSR_Type = QSR_DONUTS
        If QSR_Type = 1 Then CNG_QSR_Score = CNG_QSR_Score + 1
        QSR_Type = QSR_SANDWICH
        If QSR_Type = 1 Then CNG_QSR_Score = CNG_QSR_Score + 3
        QSR_Type = QSR_OTHER
        If QSR_Type = 1 Then CNG_QSR_Score = CNG_QSR_Score + 1

        QSR_Chain = 0
        ' The chain count is the number of the two chain fields that hold a database value rather
        ' than DBNull.
        If IsDBNull(QSR_CHAIN1) = True And IsDBNull(QSR_CHAIN2) = True Then
            QSR_Chain = 0
        ElseIf IsDBNull(QSR_CHAIN1) = False And IsDBNull(QSR_CHAIN2) = False Then
            QSR_Chain = 2
        Else
            QSR_Chain = 1
        End If

        ' The food-type points are replaced here, not added to. One chain with more than 4 points
        ' gives 3, two chains with more than 6 points give 4, and everything else gives 0. For
        ' example, pizza plus hamburger (6 points) gives 3 with one chain but 0 with two chains.
        If QSR_Chain = 1 And CNG_QSR_Score > 4 Then
            CNG_QSR_Score = 3
        ElseIf QSR_Chain = 2 And CNG_QSR_Score > 6 Then
            CNG_QSR_Score = 4
        Else
            CNG_QSR_Score = 0
        End If


        '' Serves Breakfast+
        If QSR_BREAKFAST_SERVED = 1 Then
            ' Together, the three meal periods can add up to 7 points.
            CNG_QSR_Score = CNG_QSR_Score + 2
        End If
        '' Serves Dinner
        If QSR_DINNER_SERVED = 1 Then
            CNG_QSR_Score = CNG_QSR_Score + 2
        End If
        '' Serves Lunch
        If QSR_LUNCH_SERVED = 1 Then
            CNG_QSR_Score = CNG_QSR_Score + 3
        End If

        '' Average Dollars of Sales per day
        ScoreADJ_Temp = 0
        ' Sales equal to the market average earn 2 points, capped at 4 (twice the average). A zero
        ' or negative average skips the division and earns nothing.
        If MKT_QSR_SALES_AVG > 0 Then
            ScoreADJ_Temp = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        End If
        If ScoreADJ_Temp > 4 Then ScoreADJ_Temp = 4
        CNG_QSR_Score = CNG_QSR_Score + ScoreADJ_Temp

        '=================================================================================================================

        CNG_MerchScoreX = CNG_MerchScoreX + CNG_QSR_Score


        If WSH_VOL > 0 Then

            ' Wash volume equal to the market average earns 4 points, capped at 12. When the
            ' average is null or zero, TempWshOils1 stays 0.
            If Utilitarios.NZ(MKT_WSH_VOL_AVG, 0) <> 0 Then
                TempWshOils1 = (4 * (WSH_VOL / MKT_WSH_VOL_AVG))
            End If

            If TempWshOils1 > 12 Then TempWshOils1 = 12
            CNG_MerchScoreX = CNG_MerchScoreX + TempWshOils1
        End If

        '---------------------------------------------------------------------------------------------------
        ScoreADJ_Wash = 0
        ' Bank card acceptance adds 10 points, plus 2 more when the market country code is 7.
        If MKT_CNTRY_CODE = 7 And CREDIT_CARD_BANK = 1 Then ScoreADJ_Wash = ScoreADJ_Wash + 2
        If CREDIT_CARD_BANK = 1 Then ScoreADJ_Wash = ScoreADJ_Wash + 10

        CNG_MerchScoreX = CNG_MerchScoreX + ScoreADJ_Wash
        '---------------------------------------------------------------------------------------------------

        ScoreADJ_Value = 0
        ' Oil change volume uses the same scale as wash volume, but it is not gated on volume
        ' being above zero.
        If Utilitarios.NZ(MKT_OIL_CHANGE_AVG, 0) <> 0 Then
            ScoreADJ_Value = (4 * (OIL_CHANGE_VOL / MKT_OIL_CHANGE_AVG))
        End If
        If ScoreADJ_Value > 12 Then ScoreADJ_Value = 12
        CNG_MerchScoreX = CNG_MerchScoreX + ScoreADJ_Value

        '==================================================================================================================
        'More New Service score system
        '==================================================================================================================

        If SERV_RESTAURANT = 1 Then
            ' A restaurant adds 6 points when the interstate convenience rating is positive,
            ' otherwise 3.
            If INTERSTATE_CONVENIENCE_RATING > 0 Then
                CNG_MerchScoreX = CNG_MerchScoreX + 6
            Else
                CNG_MerchScoreX = CNG_MerchScoreX + 3
            End If
        End If
        If SERV_KIOSK = 1 Then
            ' A kiosk adds 3 in country code 9, plus 4 for store type 0 or 3 for store type 2.
            ' Store types 1, 3 and any others add nothing.
            If MKT_CNTRY_CODE = 9 Then CNG_MerchScoreX = CNG_MerchScoreX + 3
            If CST_STORE_TYPE = 0 Then CNG_MerchScoreX = CNG_MerchScoreX + 4
            If CST_STORE_TYPE = 1 Then CNG_MerchScoreX = CNG_MerchScoreX + 0
            If CST_STORE_TYPE = 2 Then CNG_MerchScoreX = CNG_MerchScoreX + 3
            If CST_STORE_TYPE = 3 Then CNG_MerchScoreX = CNG_MerchScoreX + 0
        End If
        ' A lunch bar adds 2 with a positive rating and 1 with a zero rating. A negative rating
        ' matches neither branch, so it adds nothing.
        If SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING > 0 Then
            CNG_MerchScoreX = CNG_MerchScoreX + 2
        ElseIf SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING = 0 Then
            CNG_MerchScoreX = CNG_MerchScoreX + 1
        End If
        If SERV_TIRE_REPAIR = 1 Then CNG_MerchScoreX = CNG_MerchScoreX + 2
        If SERV_TBA = 1 Then CNG_MerchScoreX = CNG_MerchScoreX + 1
        If SERV_ATM = 1 Then CNG_MerchScoreX = CNG_MerchScoreX + 3
        If SERV_CHECK_CASHING = 1 Then CNG_MerchScoreX = CNG_MerchScoreX + 1


        ' These multipliers compound on the running total. For example, 100 points with pre-pay
        ' only and exact change after hours become 100 * 0.86 * 0.97 = 83.42.
        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then CNG_MerchScoreX = CNG_MerchScoreX * 0.86
        If PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then CNG_MerchScoreX = CNG_MerchScoreX * 0.97
        If PMT_EXACT_CHG_AFT_HRS = 1 Then CNG_MerchScoreX = CNG_MerchScoreX * 0.97

        ' Payment location 2 cuts the score by 4% and location 4 raises it by 16%. These factors
        ' stack with the payment-method factors above.
        If PAYMENT_LOCATION = 2 Then CNG_MerchScoreX = CNG_MerchScoreX * 0.96
        If PAYMENT_LOCATION = 4 Then CNG_MerchScoreX = CNG_MerchScoreX * 1.16

        Dim CNG_Temp_LI_Pump_Multiply As Object = 1


        ' At payment location 1, credit card acceptance raises the score by 10%. In every other
        ' case the factor stays 1 and leaves the score unchanged.
        If PAYMENT_LOCATION = 1 Then
            If PMT_CRED_CARD_ACCEPTOR = 1 Then CNG_Temp_LI_Pump_Multiply = CNG_Temp_LI_Pump_Multiply * 1.1
        End If


        CNG_MerchScoreX = CNG_MerchScoreX * CNG_Temp_LI_Pump_Multiply

        '---------------------------------- return results -----

        CNG_MerchScore = CNG_MerchScoreX
    End Function

#End Region

End Module
