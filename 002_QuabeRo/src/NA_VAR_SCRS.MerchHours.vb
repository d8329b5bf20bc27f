' Turns a site's merchandising answers, held in module-level values such as SAT_HRS, PAYLOC_LK and
' the CST_ rating codes, into scorecard points. Two schemes sit side by side. The Merch_ functions
' score adjusted opening hours, car-wash prices and consumer-product codes. The Cst_MP_ functions
' form a numbered chain from hours through services, bank cards and consumer products to a summed
' score scaled by a pay-location factor. Both schemes use the same piecewise hours curve and many
' of the same codes but weight them differently, and nothing is cached, so inputs must be loaded
' before any total is asked for and each total recomputes its whole tree.
Partial Public Module NA_VAR_SCRS


#Region "CONSTANT AND OPERATING COST MERCH AND GAS0 POINTS ROUTINES:"

    'Constant AND ' operating COST MERCH Routines - TO UPDATE TO PRODUCTION ENVIRONMENT Aug , 2014 NO VARIANCES YET
    'UPDATE Merch vR25 SEP 2015
    '' ' NEW Merch 1-27-15

#Region "Merch SALES HRS routines  - current"


    'Aug 2014 - WORKING version !
    Public Function Merch_SatHrsPts() As Double
        ' Merch_SatHrs is recomputed on every comparison below; each call reads the same module
        ' values, so the result holds steady only while those values are not changed mid-call.
        Dim SLSHrsPts As Double

        ' Piecewise-linear curve whose joins meet exactly: 3 h gives 18, 10 h gives 46, 13 h gives
        ' 70, 16 h gives 89.5, 18 h gives 98.5, and the 24 h cap gives 98.5 + 6 × 2.5 = 113.5; for
        ' example 12 h gives 46 + 2 × 8 = 62.
        If (Merch_SatHrs() <= 3) Then SLSHrsPts = (Merch_SatHrs() * 6)
        If (3 < Merch_SatHrs() And Merch_SatHrs() <= 10) Then SLSHrsPts = (18 + (Merch_SatHrs() - 3) * 4)
        If (10 < Merch_SatHrs() And Merch_SatHrs() <= 13) Then SLSHrsPts = (46 + (Merch_SatHrs() - 10) * 8)
        If (13 < Merch_SatHrs() And Merch_SatHrs() <= 16) Then SLSHrsPts = (70 + (Merch_SatHrs() - 13) * 6.5)
        If (16 < Merch_SatHrs() And Merch_SatHrs() <= 18) Then SLSHrsPts = (89.5 + (Merch_SatHrs() - 16) * 4.5)
        ' Above 18 h each extra hour adds only 2.5 points, so long weekend hours are rewarded less
        ' per hour than the 10–13 h band at 8 per hour.
        If (18 < Merch_SatHrs()) Then SLSHrsPts = (98.5 + (Merch_SatHrs() - 18) * 2.5)

        Return SLSHrsPts

    End Function

    'Aug 2014 - WORKING version !

    Public Function Merch_SunHrsPts() As Double
        Dim SLSHrsPts As Double

        ' Same curve as Saturday, fed by the adjusted Sunday hours from Merch_SunHrs.
        If (Merch_SunHrs() <= 3) Then SLSHrsPts = (Merch_SunHrs() * 6)

        If (3 < Merch_SunHrs() And Merch_SunHrs() <= 10) Then SLSHrsPts = (18 + (Merch_SunHrs() - 3) * 4)
        If (10 < Merch_SunHrs() And Merch_SunHrs() <= 13) Then SLSHrsPts = (46 + (Merch_SunHrs() - 10) * 8)
        If (13 < Merch_SunHrs() And Merch_SunHrs() <= 16) Then SLSHrsPts = (70 + (Merch_SunHrs() - 13) * 6.5)
        If (16 < Merch_SunHrs() And Merch_SunHrs() <= 18) Then SLSHrsPts = (89.5 + (Merch_SunHrs() - 16) * 4.5)
        If (18 < Merch_SunHrs() And Merch_SunHrs()) Then SLSHrsPts = (98.5 + (Merch_SunHrs() - 18) * 2.5)
        Return SLSHrsPts

    End Function

    ''' <summary>
    ''' Weekday, Saturday and Sunday points are weighted 0.625 + 0.2 + 0.175 = 1.0, so the blend
    ''' stays on the same 0–113.5 scale before the 0.7 factor.
    ''' </summary>
    Public Function Merch_HrsBySrvcType() As Double 'vR9EC
        'calculates the merch pts for hrs based on service type. Corner store doesn't follow same algo
        If Service_type() <> 4 Then
            ' Example: 62 points on every day blends to 62, then 0.7 × 62 = 43.4.
            Merch_HrsBySrvcType = 0.7 * ((0.625 * Merch_MonFriHrsPts()) + (0.2 * Merch_SatHrsPts()) + (0.175 * Merch_SunHrsPts()))
        Else
            ' Service type 4 gets a fixed 79.45, which equals 0.7 × 113.5, the value the formula
            ' gives when each day's points reach 113.5, as the Saturday and Sunday curves do at 24
            ' hours.
            Merch_HrsBySrvcType = 79.45
        End If
    End Function


    'Merch MF ALGO version NEW -- vR24 June 2014 CORRECT version - already moved to Prodcution
    Public Function Merch_MonFriHrs() As Double
        Dim MrchMFPts As Double
        ' Starts from the raw weekday hours; the same adjustments are repeated in Merch_SatHrs and
        ' Merch_SunHrs, so a change here must be mirrored there.
        MrchMFPts = MON_FRI_HRS

        ' Caps at 24 so the points curve never runs past its 113.5 top.
        If MrchMFPts > 24 Then MrchMFPts = 24

        Dim GasCnt, GasCntSat, GasCntSun As Double
        ' Each count adds the C and NC FPOS counts for one of three gas groups (AT, SF, AM).
        GasCnt = GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT
        GasCntSat = GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT
        GasCntSun = GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT

        ' When only the AM gas group has positions, the site is treated as open around the clock
        ' whatever hours were entered.
        If GasCnt = 0 And GasCntSat = 0 And GasCntSun > 0 Then
            MrchMFPts = 24
        End If


        ' A yes (1) to AM_AFT_HRS_ANS closes half the gap to 24 hours: 16 h becomes 16 + 8 × 0.5 =
        ' 20 h, while 24 h stays 24.
        If AM_AFT_HRS_ANS = 1 Then MrchMFPts = MrchMFPts + ((24 - MrchMFPts) * 0.5)

        Merch_MonFriHrs = MrchMFPts

    End Function

    ''' <summary>
    ''' Saturday copy of the weekday adjustment: cap at 24, force 24 for the AM-only gas case, then
    ''' close half the gap to 24 when AM_AFT_HRS_ANS is 1.
    ''' </summary>
    Public Function Merch_SatHrs() As Double
        Dim MrchMFPts As Double
        MrchMFPts = SAT_HRS

        If MrchMFPts > 24 Then MrchMFPts = 24

        Dim GasCnt, GasCntSat, GasCntSun As Double
        GasCnt = GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT
        GasCntSat = GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT
        GasCntSun = GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT

        If GasCnt = 0 And GasCntSat = 0 And GasCntSun > 0 Then
            MrchMFPts = 24
        End If


        If AM_AFT_HRS_ANS = 1 Then MrchMFPts = MrchMFPts + ((24 - MrchMFPts) * 0.5)

        Merch_SatHrs = MrchMFPts

    End Function

    ''' <summary>
    ''' Sunday copy of the same adjustment, read from SUN_HRS.
    ''' </summary>
    Public Function Merch_SunHrs() As Double
        Dim MrchMFPts As Double
        MrchMFPts = SUN_HRS

        If MrchMFPts > 24 Then MrchMFPts = 24

        Dim GasCnt, GasCntSat, GasCntSun As Double
        GasCnt = GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT
        GasCntSat = GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT
        GasCntSun = GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT

        If GasCnt = 0 And GasCntSat = 0 And GasCntSun > 0 Then
            MrchMFPts = 24
        End If


        If AM_AFT_HRS_ANS = 1 Then MrchMFPts = MrchMFPts + ((24 - MrchMFPts) * 0.5)

        Merch_SunHrs = MrchMFPts

    End Function

    'NEW with 7 day plus hours 1:15 AM answer
    Public Function Merch_29_Hours() As Double

        ' The 10-point bonus needs all three adjusted values to equal 24 exactly; with
        ' AM_AFT_HRS_ANS = 1, hours under 24 move closer to 24 but never reach it, so the bonus
        ' still needs 24 entered or the AM-only gas case.
        If Merch_MonFriHrs() = 24 And Merch_SatHrs() = 24 And Merch_SunHrs() = 24 Then
            Merch_29_Hours = (Merch_HrsBySrvcType() + 10)
        Else
            Merch_29_Hours = (Merch_HrsBySrvcType())
        End If

    End Function

#End Region

#Region "MERCH - 32. and 33. Wash with  & Wash without fill"

    ''' <summary>
    ''' Scores how far the site's with-fill wash price sits below the market base price, scaled to
    ''' at most ±4 points.
    ''' </summary>
    Public Function Merch_WashWithFillPts() As Double

        ' Both prices must be positive; otherwise the score is 0, which also keeps the division
        ' off a zero market price.
        If MKT_Wash_Base_Price_With_Fill > 0 And WSH_WF_PRC_AMT > 0 Then
            ' Example: market 10, site 8 gives 4 × (2 / 10) = 0.8; a site price above market gives
            ' a negative score.
            Merch_WashWithFillPts = 4 * ((MKT_Wash_Base_Price_With_Fill - WSH_WF_PRC_AMT) / MKT_Wash_Base_Price_With_Fill)
        Else
            Merch_WashWithFillPts = 0
        End If

        If Merch_WashWithFillPts > 4 Then Merch_WashWithFillPts = 4
        ' Lower clamp applies once the site price passes twice the market price, e.g. market 10,
        ' site 25 gives −6, clamped to −4.
        If Merch_WashWithFillPts < -4 Then Merch_WashWithFillPts = -4

    End Function

    ''' <summary>
    ''' Same discount scoring for the without-fill wash, weighted 3 instead of 4 and clamped to ±3.
    ''' </summary>
    Public Function Merch_Wash_WOutFillPts() As Double

        If MKT_Wash_Base_Price_Without_Fill > 0 And WSH_WOF_PRC_AMT > 0 Then
            ' Example: market 6, site 4.5 gives 3 × (1.5 / 6) = 0.75.
            Merch_Wash_WOutFillPts = 3 * ((MKT_Wash_Base_Price_Without_Fill - WSH_WOF_PRC_AMT) / MKT_Wash_Base_Price_Without_Fill)
        Else
            Merch_Wash_WOutFillPts = 0
        End If


        If Merch_Wash_WOutFillPts > 3 Then Merch_Wash_WOutFillPts = 3
        If Merch_Wash_WOutFillPts < -3 Then Merch_Wash_WOutFillPts = -3


    End Function

    ''' <summary>
    ''' Combined wash score ranges from −7 to +7.
    ''' </summary>
    Public Function Merch_32_Wash() As Double
        'Merch_WashWithFillPts is w/ fill; Merch_Wash_WOutFillPts is w/out fill

        Merch_32_Wash = Merch_WashWithFillPts() + Merch_Wash_WOutFillPts()

    End Function


#End Region


#Region "Merch - L. CONSUMER PRODUCTS in order of drop - Applies to WSTH SFM service levels with 200+"


    ''' <summary>
    ''' Maps the 1–5 cigarette price rating to 1, 1, 2, 2, 3 points.
    ''' </summary>
    Public Function Merch_Cst_CigPrice() As Double

        If CST_CIG_PRICE_MP_RATE = 1 Then Merch_Cst_CigPrice = 1
        If CST_CIG_PRICE_MP_RATE = 2 Then Merch_Cst_CigPrice = 1
        If CST_CIG_PRICE_MP_RATE = 3 Then Merch_Cst_CigPrice = 2
        If CST_CIG_PRICE_MP_RATE = 4 Then Merch_Cst_CigPrice = 2
        If CST_CIG_PRICE_MP_RATE = 5 Then Merch_Cst_CigPrice = 3
        ' Any code outside 1–5, including 0, scores nothing.
        If CST_CIG_PRICE_MP_RATE <> 1 And CST_CIG_PRICE_MP_RATE <> 2 And CST_CIG_PRICE_MP_RATE <> 3 And CST_CIG_PRICE_MP_RATE <> 4 And CST_CIG_PRICE_MP_RATE <> 5 Then Merch_Cst_CigPrice = 0


    End Function

    ''' <summary>
    ''' Maps coffee display codes 1–4 to 1, 1, 2, 2 points; other codes give 0.
    ''' </summary>
    Public Function Merch_cst_coffee() As Double

        If CST_COFFEE_DISP_LK = 1 Then Merch_cst_coffee = 1
        If CST_COFFEE_DISP_LK = 2 Then Merch_cst_coffee = 1
        If CST_COFFEE_DISP_LK = 3 Then Merch_cst_coffee = 2
        If CST_COFFEE_DISP_LK = 4 Then Merch_cst_coffee = 2
        If CST_COFFEE_DISP_LK <> 1 And CST_COFFEE_DISP_LK <> 2 And CST_COFFEE_DISP_LK <> 3 And CST_COFFEE_DISP_LK <> 4 Then Merch_cst_coffee = 0

    End Function

    ''' <summary>
    ''' Inside-promo rating 1 scores 0 and ratings 2–5 score 1, 1, 2, 2; unknown codes also give 0.
    ''' </summary>
    Public Function Merch_cst_InsidePromo() As Double

        'vR5 - criteria changed 9/9/13

        If CST_INSIDE_PROMO_RATE = 1 Then Merch_cst_InsidePromo = 0
        If CST_INSIDE_PROMO_RATE = 2 Then Merch_cst_InsidePromo = 1
        If CST_INSIDE_PROMO_RATE = 3 Then Merch_cst_InsidePromo = 1
        If CST_INSIDE_PROMO_RATE = 4 Then Merch_cst_InsidePromo = 2
        If CST_INSIDE_PROMO_RATE = 5 Then Merch_cst_InsidePromo = 2
        If CST_INSIDE_PROMO_RATE <> 1 And CST_INSIDE_PROMO_RATE <> 2 And CST_INSIDE_PROMO_RATE <> 3 And CST_INSIDE_PROMO_RATE <> 4 And CST_INSIDE_PROMO_RATE <> 5 Then Merch_cst_InsidePromo = 0

    End Function

    ''' <summary>
    ''' Returns a multiplier for codes 1–3; any other code leaves the function's default of 0.
    ''' </summary>
    Public Function Merch_PayLoc() As Double

        If PAYLOC_LK = 1 Then Merch_PayLoc = 1.0
        If PAYLOC_LK = 2 Then Merch_PayLoc = 0.96
        If PAYLOC_LK = 3 Then Merch_PayLoc = 0.8

    End Function


    ''' <summary>
    ''' Yes/no answers in this group score 1 only for the value 1; every other value, including
    ''' blank answers stored as 0, gives 0.
    ''' </summary>
    Public Function Merch_cst_Cappuccino() As Double

        If CST_CAPPUCCINO_ANS = 1 Then Merch_cst_Cappuccino = 1
        If CST_CAPPUCCINO_ANS <> 1 Then Merch_cst_Cappuccino = 0

    End Function

    '5. RO POINTS ----vR19EC v2
    Public Function Ropatd_ATGradesOffr() As Double
        ' Result is a sum of up to three market grade percentages, so it is on the scale of
        ' MKT_Gas_OCT*_Pct, not a points value.
        Ropatd_ATGradesOffr = 0
        ' When P1_OFFR_ANS is 0, the three market grade percentages are added regardless of what the
        ' site prices. Otherwise, each grade's market percentage is added only if the site has a
        ' price above 0 for it.
        If P1_OFFR_ANS = 0 Then
            Ropatd_ATGradesOffr = Ropatd_ATGradesOffr + MKT_Gas_OCT1_Pct
        Else
            If GAS_AT_OCT1_PRC_AMT > 0 Then Ropatd_ATGradesOffr = Ropatd_ATGradesOffr + MKT_Gas_OCT1_Pct
        End If
        If P1_OFFR_ANS = 0 Then
            Ropatd_ATGradesOffr = Ropatd_ATGradesOffr + MKT_Gas_OCT2_Pct
        Else
            If GAS_AT_OCT2_PRC_AMT > 0 Then Ropatd_ATGradesOffr = Ropatd_ATGradesOffr + MKT_Gas_OCT2_Pct
        End If

        If P1_OFFR_ANS = 0 Then
            Ropatd_ATGradesOffr = Ropatd_ATGradesOffr + MKT_Gas_OCT3_Pct
        Else
            If GAS_AT_OCT3_PRC_AMT > 0 Then Ropatd_ATGradesOffr = Ropatd_ATGradesOffr + MKT_Gas_OCT3_Pct
        End If

    End Function

    Public Function Merch_cst_HotCocoa() As Double

        If CST_HOT_COCOA_ANS = 1 Then Merch_cst_HotCocoa = 1
        If CST_HOT_COCOA_ANS <> 1 Then Merch_cst_HotCocoa = 0

    End Function

    Public Function Merch_cst_SSCigs() As Double

        If CST_CIG_SELF_SERV_ANS = 1 Then Merch_cst_SSCigs = 1
        If CST_CIG_SELF_SERV_ANS <> 1 Then Merch_cst_SSCigs = 0

    End Function

    Public Function Merch_cst_NewsOffer() As Double

        If CST_NEWS_IN_STORE_ANS = 1 Then Merch_cst_NewsOffer = 1
        If CST_NEWS_IN_STORE_ANS <> 1 Then Merch_cst_NewsOffer = 0

    End Function

    ''' <summary>
    ''' Cold beer scores 3 for a yes answer, the largest single item in this group along with the
    ''' top cigarette price rating.
    ''' </summary>
    Public Function Merch_Cst_ColdBeer() As Double  'vR7 implementaiton decreased from 4 pts to 3 pts

        If CST_COLD_BEER_ANS = 1 Then Merch_Cst_ColdBeer = 3
        If CST_COLD_BEER_ANS <> 1 Then Merch_Cst_ColdBeer = 0

    End Function

    Public Function Merch_41_CstProdPts() As Double
        ' Maximum is 3 + 2 + 2 + 1 + 1 + 1 + 1 + 3 = 14 points when every item scores its top
        ' value.
        Merch_41_CstProdPts = Merch_Cst_CigPrice() + Merch_cst_coffee() + Merch_cst_InsidePromo() + Merch_cst_Cappuccino() + Merch_cst_HotCocoa() + Merch_cst_SSCigs() + Merch_cst_NewsOffer() + Merch_Cst_ColdBeer()

    End Function


    ''' <summary>
    ''' Maps interstate convenience ratings 1–5 to 2, 3, 3, 4, 5 points; the same table appears in
    ''' Cst_MP_22_IntConv.
    ''' </summary>
    Public Function Merch_43_IntConvRate() As Double
        'for comp sheet use

        If INTERSTATE_CONV_RATE = 1 Then Merch_43_IntConvRate = 2
        If INTERSTATE_CONV_RATE = 2 Then Merch_43_IntConvRate = 3
        If INTERSTATE_CONV_RATE = 3 Then Merch_43_IntConvRate = 3
        If INTERSTATE_CONV_RATE = 4 Then Merch_43_IntConvRate = 4
        If INTERSTATE_CONV_RATE = 5 Then Merch_43_IntConvRate = 5
        If INTERSTATE_CONV_RATE <> 1 And INTERSTATE_CONV_RATE <> 2 And INTERSTATE_CONV_RATE <> 3 And INTERSTATE_CONV_RATE <> 4 And INTERSTATE_CONV_RATE <> 5 Then Merch_43_IntConvRate = 0


    End Function


#End Region

#Region "RY- Merch Scorecard Cst Chnge 10-2015 VR25"

#Region "1. HOURS Merch Cst Prod chnges 10-2015"

    ''' <summary>
    ''' Cst_MP version of the weekday hours curve: unlike Merch_MonFriHrs it applies no gas-position
    ''' or AM_AFT_HRS_ANS adjustment, only the 24-hour cap.
    ''' </summary>
    Public Function Cst_MP_MonFriHrsPts() As Double
        ' A Short holds whole hours only, so fractional hours are converted to a whole number
        ' before the curve is applied.
        Dim MrchMFPts As Short
        MrchMFPts = MON_FRI_HRS

        If MrchMFPts > 24 Then MrchMFPts = 24

        ' Same breakpoints as Merch_SatHrsPts: 3 → 18, 10 → 46, 13 → 70, 16 → 89.5, 18 → 98.5, 24
        ' → 113.5.
        If MrchMFPts <= 3 Then
            Cst_MP_MonFriHrsPts = (MrchMFPts * 6)
        End If
        If 3 < MrchMFPts And MrchMFPts <= 10 Then
            Cst_MP_MonFriHrsPts = (18 + ((MrchMFPts - 3) * 4))
        End If
        If 10 < MrchMFPts And MrchMFPts <= 13 Then
            Cst_MP_MonFriHrsPts = (46 + ((MrchMFPts - 10) * 8))
        End If
        If 13 < MrchMFPts And MrchMFPts <= 16 Then
            Cst_MP_MonFriHrsPts = (70 + ((MrchMFPts - 13) * 6.5))
        End If
        If 16 < MrchMFPts And MrchMFPts <= 18 Then
            Cst_MP_MonFriHrsPts = (89.5 + ((MrchMFPts - 16) * 4.5))
        End If
        If 18 < MrchMFPts Then
            Cst_MP_MonFriHrsPts = (98.5 + ((MrchMFPts - 18) * 2.5))
        End If

    End Function

    'Aug 2014 - WORKING version !

    Public Function Cst_MP_SatHrsPts() As Double
        ' Saturday curve on raw SAT_HRS, capped at 24.
        Dim MrchMFPts As Short
        MrchMFPts = SAT_HRS

        If MrchMFPts > 24 Then MrchMFPts = 24

        If MrchMFPts <= 3 Then
            Cst_MP_SatHrsPts = (MrchMFPts * 6)
        End If
        If 3 < MrchMFPts And MrchMFPts <= 10 Then
            Cst_MP_SatHrsPts = (18 + ((MrchMFPts - 3) * 4))
        End If
        If 10 < MrchMFPts And MrchMFPts <= 13 Then
            Cst_MP_SatHrsPts = (46 + ((MrchMFPts - 10) * 8))
        End If
        If 13 < MrchMFPts And MrchMFPts <= 16 Then
            Cst_MP_SatHrsPts = (70 + ((MrchMFPts - 13) * 6.5))
        End If
        If 16 < MrchMFPts And MrchMFPts <= 18 Then
            Cst_MP_SatHrsPts = (89.5 + ((MrchMFPts - 16) * 4.5))
        End If
        If 18 < MrchMFPts Then
            Cst_MP_SatHrsPts = (98.5 + ((MrchMFPts - 18) * 2.5))
        End If
    End Function
    'Aug 2014 - WORKING version !

    Public Function Cst_MP_SunHrsPts() As Double
        ' Sunday curve on raw SUN_HRS, capped at 24.
        Dim MrchMFPts As Short
        MrchMFPts = SUN_HRS

        If MrchMFPts > 24 Then MrchMFPts = 24

        If MrchMFPts <= 3 Then
            Cst_MP_SunHrsPts = (MrchMFPts * 6)
        End If
        If 3 < MrchMFPts And MrchMFPts <= 10 Then
            Cst_MP_SunHrsPts = (18 + ((MrchMFPts - 3) * 4))
        End If
        If 10 < MrchMFPts And MrchMFPts <= 13 Then
            Cst_MP_SunHrsPts = (46 + ((MrchMFPts - 10) * 8))
        End If
        If 13 < MrchMFPts And MrchMFPts <= 16 Then
            Cst_MP_SunHrsPts = (70 + ((MrchMFPts - 13) * 6.5))
        End If
        If 16 < MrchMFPts And MrchMFPts <= 18 Then
            Cst_MP_SunHrsPts = (89.5 + ((MrchMFPts - 16) * 4.5))
        End If
        If 18 < MrchMFPts And MrchMFPts Then
            Cst_MP_SunHrsPts = (98.5 + ((MrchMFPts - 18) * 2.5))
        End If
    End Function

    Public Function Cst_MP_01_HrsCalc() As Double
        ' Weights 0.69 + 0.16 + 0.15 = 1.0, then × 0.4, so a full 24/7 site scores 0.4 × 113.5 =
        ' 45.4.
        Cst_MP_01_HrsCalc = 0.4 * ((0.69 * Cst_MP_MonFriHrsPts()) + (0.16 * Cst_MP_SatHrsPts()) + (0.15 * Cst_MP_SunHrsPts()))
    End Function

    Public Function Cst_MP_02_MonFriAdjust() As Double
        ' Tests the raw value, so 30 entered hours earns full curve points after the cap but no
        ' bonus here.
        If MON_FRI_HRS = 24 Then
            Cst_MP_02_MonFriAdjust = 3
        Else
            Cst_MP_02_MonFriAdjust = 0
        End If
    End Function

    ''' <summary>
    ''' Saturday bonus is 1 point for exactly 24 raw hours; Sunday uses the same rule below.
    ''' </summary>
    Public Function Cst_MP_03_SatAdjust() As Double
        If SAT_HRS = 24 Then
            Cst_MP_03_SatAdjust = 1
        Else
            Cst_MP_03_SatAdjust = 0
        End If
    End Function

    Public Function Cst_MP_04_SunAdjust() As Double
        If SUN_HRS = 24 Then
            Cst_MP_04_SunAdjust = 1
        Else
            Cst_MP_04_SunAdjust = 0
        End If
    End Function

    ''' <summary>
    ''' Top value is 45.4 from the curve plus 3 + 1 + 1 in bonuses, 50.4 in all.
    ''' </summary>
    Public Function Cst_MP_05_HrsPts() As Double
        Cst_MP_05_HrsPts = Cst_MP_01_HrsCalc() + Cst_MP_02_MonFriAdjust() + Cst_MP_03_SatAdjust() + Cst_MP_04_SunAdjust()
    End Function


#End Region

#Region "VLOOKUPS Convenience, Store Front Area, Column and Store Scores"

    ''' <summary>
    ''' Services score fixed points on a yes (1): lottery 10, postal 4, check cashing 5, money
    ''' orders 5, ATM 8.
    ''' </summary>
    Public Function Cst_MP_06_Lottery() As Double
        If LOTTO_TICKET_ANS = 1 Then Cst_MP_06_Lottery = 10
        If LOTTO_TICKET_ANS <> 1 Then Cst_MP_06_Lottery = 0
    End Function
    Public Function Cst_MP_07_Postal() As Double
        If POSTAL_SERV_ANS = 1 Then
            Cst_MP_07_Postal = 4
        Else
            Cst_MP_07_Postal = 0
        End If
    End Function
    Public Function Cst_MP_08_CheckCash() As Double
        If CHECK_CASH_ANS = 1 Then Cst_MP_08_CheckCash = 5
        If CHECK_CASH_ANS <> 1 Then Cst_MP_08_CheckCash = 0
    End Function

    Public Function Cst_MP_09_MoneyOrders() As Double
        If MONEY_ORDER_ANS = 1 Then Cst_MP_09_MoneyOrders = 5
        If MONEY_ORDER_ANS <> 1 Then Cst_MP_09_MoneyOrders = 0
    End Function

    Public Function Cst_MP_10_ATM() As Double
        If ATM_ANS = 1 Then Cst_MP_10_ATM = 8
        If ATM_ANS <> 1 Then Cst_MP_10_ATM = 0
    End Function

    Public Function Cst_MP_11_ServicesPts() As Double
        ' Services total ranges from 0 to 32.
        Cst_MP_11_ServicesPts = Cst_MP_06_Lottery() + Cst_MP_07_Postal() + Cst_MP_08_CheckCash() + Cst_MP_09_MoneyOrders() + Cst_MP_10_ATM()
    End Function

#End Region

#Region "lookups and maths Bank Cards, Cig Price, Coffee, Coffee Inside Promos, Cappuccino/Hot Cocoa"

    Public Function Cst_MP_12_BankCards() As Double
        ' Bank card acceptance adds 3 points on a yes; any other value gives 0.
        If Not BANK_CARD_ACCPT_ANS = 1 Then Cst_MP_12_BankCards = 0
        If BANK_CARD_ACCPT_ANS = 1 Then Cst_MP_12_BankCards = 3
    End Function

    Public Function Cst_MP_13_CigPriceMPRate() As Double
        ' Cigarette price rating 1–5 maps to 2, 4, 7, 10, 17 points, a much steeper scale than
        ' Merch_Cst_CigPrice.
        If CST_CIG_PRICE_MP_RATE = 1 Then Cst_MP_13_CigPriceMPRate = 2
        If CST_CIG_PRICE_MP_RATE = 2 Then Cst_MP_13_CigPriceMPRate = 4
        If CST_CIG_PRICE_MP_RATE = 3 Then Cst_MP_13_CigPriceMPRate = 7
        If CST_CIG_PRICE_MP_RATE = 4 Then Cst_MP_13_CigPriceMPRate = 10
        If CST_CIG_PRICE_MP_RATE = 5 Then Cst_MP_13_CigPriceMPRate = 17
        If Not CST_CIG_PRICE_MP_RATE = 1 Then
            If Not CST_CIG_PRICE_MP_RATE = 2 Then
                If Not CST_CIG_PRICE_MP_RATE = 3 Then
                    If Not CST_CIG_PRICE_MP_RATE = 4 Then
                        If Not CST_CIG_PRICE_MP_RATE = 5 Then Cst_MP_13_CigPriceMPRate = 0
                    End If
                End If
            End If
        End If
    End Function

    Public Function Cst_MP_16_CappuccinoCocoa() As Double
        ' Both drinks together score 7, less than the 5 + 4 that the separate cases would add.
        If CST_CAPPUCCINO_ANS = 1 And Not CST_HOT_COCOA_ANS = 1 Then
            Cst_MP_16_CappuccinoCocoa = 5
        ElseIf Not CST_CAPPUCCINO_ANS = 1 And CST_HOT_COCOA_ANS = 1 Then
            Cst_MP_16_CappuccinoCocoa = 4
        ElseIf CST_CAPPUCCINO_ANS = 1 And CST_HOT_COCOA_ANS = 1 Then
            Cst_MP_16_CappuccinoCocoa = 7
        Else
            Cst_MP_16_CappuccinoCocoa = 0
        End If
    End Function

#End Region

    ''' <summary>
    ''' Newspapers in store add 5 points on a yes.
    ''' </summary>
    Public Function Cst_MP_18_NewsInStore() As Double
        If CST_NEWS_IN_STORE_ANS = 1 Then Cst_MP_18_NewsInStore = 5
        If Not CST_NEWS_IN_STORE_ANS = 1 Then Cst_MP_18_NewsInStore = 0
    End Function

    Public Function Cst_MP_19_Beer() As Double
        ' Beer is the only item here that can subtract: 0 gives −11, 1 gives 22, and any other
        ' value leaves the default 0.
        If CST_COLD_BEER_ANS = 0 Then Cst_MP_19_Beer = -11
        If CST_COLD_BEER_ANS = 1 Then Cst_MP_19_Beer = 22
    End Function

    Public Function Cst_MP_20_CstPoints() As Double
        ' Consumer-products subtotal built from the cigarette, coffee, promo, drinks, self-serve
        ' cigarette, newspaper and beer scores; the beer term can pull it down by 11.
        Cst_MP_20_CstPoints = Cst_MP_13_CigPriceMPRate() + Cst_MP_14_Coffee() + Cst_MP_15_InsidePromo() + Cst_MP_16_CappuccinoCocoa() + Cst_MP_17_SelfCigs() + Cst_MP_18_NewsInStore() + Cst_MP_19_Beer()
    End Function

    Public Function Cst_MP_21_IntAware() As Double
        ' Interstate awareness ratings 1–5 map to 2, 3, 3, 4, 4; it differs from the convenience
        ' table only at rating 5.
        If INTERSTATE_AWARE_RATE = 1 Then Cst_MP_21_IntAware = 2
        If INTERSTATE_AWARE_RATE = 2 Then Cst_MP_21_IntAware = 3
        If INTERSTATE_AWARE_RATE = 3 Then Cst_MP_21_IntAware = 3
        If INTERSTATE_AWARE_RATE = 4 Then Cst_MP_21_IntAware = 4
        If INTERSTATE_AWARE_RATE = 5 Then Cst_MP_21_IntAware = 4
        If Not INTERSTATE_AWARE_RATE = 1 Then
            If Not INTERSTATE_AWARE_RATE = 2 Then
                If Not INTERSTATE_AWARE_RATE = 3 Then
                    If Not INTERSTATE_AWARE_RATE = 4 Then
                        If Not INTERSTATE_AWARE_RATE = 5 Then Cst_MP_21_IntAware = 0
                    End If
                End If
            End If
        End If

    End Function

    Public Function Cst_MP_22_IntConv() As Double
        ' Interstate convenience ratings 1–5 map to 2, 3, 3, 4, 5; other codes score 0.
        If INTERSTATE_CONV_RATE = 1 Then Cst_MP_22_IntConv = 2
        If INTERSTATE_CONV_RATE = 2 Then Cst_MP_22_IntConv = 3
        If INTERSTATE_CONV_RATE = 3 Then Cst_MP_22_IntConv = 3
        If INTERSTATE_CONV_RATE = 4 Then Cst_MP_22_IntConv = 4
        If INTERSTATE_CONV_RATE = 5 Then Cst_MP_22_IntConv = 5
        If Not INTERSTATE_CONV_RATE = 1 Then
            If Not INTERSTATE_CONV_RATE = 2 Then
                If Not INTERSTATE_CONV_RATE = 3 Then
                    If Not INTERSTATE_CONV_RATE = 4 Then
                        If Not INTERSTATE_CONV_RATE = 5 Then Cst_MP_22_IntConv = 0
                    End If
                End If
            End If
        End If
    End Function

    Public Function Cst_MP_23_SumPoints() As Double
        ' Adds hours, services, bank cards, consumer products and both interstate scores before
        ' any multiplier.
        Cst_MP_23_SumPoints = (Cst_MP_05_HrsPts() + Cst_MP_11_ServicesPts() + Cst_MP_12_BankCards() + Cst_MP_20_CstPoints() + Cst_MP_21_IntAware() + Cst_MP_22_IntConv())
        'if loctyp_lk = 1 and store type = 3, mult by 1.08
        If LOCTYP_LK = 1 And CST_STORE_TYPE_LK = 3 Then
            ' Example: a 50-point sum for location type 1 with store type 3 becomes 54.
            Cst_MP_23_SumPoints = Cst_MP_23_SumPoints * 1.08
        End If
    End Function

    Public Function Cst_MP_24_PaylocMult() As Double
        ' Code 2 keeps the full score, code 1 keeps 80 % and code 3 keeps 70 %; these factors
        ' differ from Merch_PayLoc's 1.0, 0.96 and 0.8 for the same codes.
        If PAYLOC_LK = 1 Then Cst_MP_24_PaylocMult = 0.8
        If PAYLOC_LK = 2 Then Cst_MP_24_PaylocMult = 1
        If PAYLOC_LK = 3 Then Cst_MP_24_PaylocMult = 0.7
        ' Any code outside 1–3 yields a 0 multiplier, which zeroes the final merch score.
        If Not PAYLOC_LK = 1 Then
            If Not PAYLOC_LK = 2 Then
                If Not PAYLOC_LK = 3 Then Cst_MP_24_PaylocMult = 0
            End If
        End If
    End Function

    Public Function Cst_MP_25_MerchScore() As Double
        ' Final score recomputes the whole chain on each call; for example 54 points at
        ' pay-location code 1 gives 54 × 0.8 = 43.2.
        Cst_MP_25_MerchScore = Cst_MP_23_SumPoints() * Cst_MP_24_PaylocMult()
    End Function

#Region "On Hold"

    ''' <summary>
    ''' Coffee display codes 1–4 map to 5, 9, 12, 14 points; other codes give 0.
    ''' </summary>
    Public Function Cst_MP_14_Coffee() As Double
        If CST_COFFEE_DISP_LK = 1 Then Cst_MP_14_Coffee = 5
        If CST_COFFEE_DISP_LK = 2 Then Cst_MP_14_Coffee = 9
        If CST_COFFEE_DISP_LK = 3 Then Cst_MP_14_Coffee = 12
        If CST_COFFEE_DISP_LK = 4 Then Cst_MP_14_Coffee = 14
        If Not CST_COFFEE_DISP_LK = 1 Then
            If Not CST_COFFEE_DISP_LK = 2 Then
                If Not CST_COFFEE_DISP_LK = 3 Then
                    If Not CST_COFFEE_DISP_LK = 4 Then Cst_MP_14_Coffee = 0
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Inside-promo ratings 1–5 map to 0, 2, 4, 6, 8 points in steps of 2; other codes give 0.
    ''' </summary>
    Public Function Cst_MP_15_InsidePromo() As Double
        If CST_INSIDE_PROMO_RATE = 1 Then Cst_MP_15_InsidePromo = 0
        If CST_INSIDE_PROMO_RATE = 2 Then Cst_MP_15_InsidePromo = 2
        If CST_INSIDE_PROMO_RATE = 3 Then Cst_MP_15_InsidePromo = 4
        If CST_INSIDE_PROMO_RATE = 4 Then Cst_MP_15_InsidePromo = 6
        If CST_INSIDE_PROMO_RATE = 5 Then Cst_MP_15_InsidePromo = 8
        If Not CST_INSIDE_PROMO_RATE = 1 Then
            If Not CST_INSIDE_PROMO_RATE = 2 Then
                If Not CST_INSIDE_PROMO_RATE = 3 Then
                    If Not CST_INSIDE_PROMO_RATE = 4 Then
                        If Not CST_INSIDE_PROMO_RATE = 5 Then Cst_MP_15_InsidePromo = 0
                    End If
                End If
            End If
        End If
    End Function

#End Region

#End Region

#End Region


End Module
