' Turns site and market inputs held in module-level values into numeric sub-scores for facility,
' traffic and merchandise. Small factor functions read those values and return multipliers or
' points. Composite functions multiply or add them into adjusted traffic counts and facility and
' merchandise scores. The P1VS4, P2VS4 and P1VS5 functions round those scores into Short results.
' No function keeps state between calls, so each call recomputes its whole chain of factors from
' the current values, and call order does not matter.
Partial Public Module NA_VAR_SCRS

    '********************************************************************************************************************************
    '  Cst_MP_17_SelfCigs -
    '
    '********************************************************************************************************************************
    Function Cst_MP_17_SelfCigs() As Double
        ' Only the answer code 1 earns the 8 points; any other value, including unset, gives 0.
        If CST_CIG_SELF_SERV_ANS = 1 Then
            Cst_MP_17_SelfCigs = 8
        Else
            Cst_MP_17_SelfCigs = 0
        End If
    End Function '*** Cst_MP_17_SelfCigs ***

    '********************************************************************************************************************************
    '  fac_01_lotsize - calculates lot size factor
    '
    '********************************************************************************************************************************
    Function fac_01_lotsize() As Double
        ' Exponentiation binds tighter than multiplication, so the weighted sum is raised to 1.1
        ' before scaling by 2.5; for example front 10 and depth 20 give (11 + 16)^1.1 ≈ 37.54,
        ' times 2.5 ≈ 93.8.
        fac_01_lotsize = ((LOT_FRONT_RANGE_LK * 1.1) + (LOT_DEPTH_RANGE_LK * 0.8)) ^ 1.1 * 2.5
        ' A positive HYPTYP_CODE doubles the lot score, so the example becomes about 187.7;
        ' fac_35_FacilityScore also adds 15 points for the same condition.
        If HYPTYP_CODE > 0 Then fac_01_lotsize = fac_01_lotsize * 2
    End Function '*** fac_01_lotsize ***

    '********************************************************************************************************************************
    '  fac_02_layout - calculates layout factor
    '
    '********************************************************************************************************************************
    Function fac_02_layout() As Double
        ' Code 3 gets a fixed 20 points; every other layout code is scored by fac_bypass_lanes
        ' instead.
        If FORECOURT_LAYOUT_LK = 3 Then
            fac_02_layout = 20    'cloverleaf
        Else
            fac_02_layout = fac_bypass_lanes()   'everything but cloverleaf
        End If
    End Function '*** fac_02_layout ***

    '********************************************************************************************************************************
    '  fac_fuel_positions
    '
    '********************************************************************************************************************************
    Function fac_fuel_positions() As Double
        ' Each position in the three *_C_FPOS_CNT counts weighs 7 and each in the three
        ' *_NC_FPOS_CNT counts weighs 3.5, then the total is scaled by 1.2; for example 4 and 2
        ' positions give (28 + 7) * 1.2 = 42.
        fac_fuel_positions = 1.2 * (7 * (GAS_AT_C_FPOS_CNT + GAS_SF_C_FPOS_CNT + GAS_AM_C_FPOS_CNT) + 3.5 * (GAS_AT_NC_FPOS_CNT + GAS_SF_NC_FPOS_CNT + GAS_AM_NC_FPOS_CNT))


    End Function '*** fac_fuel_positions ***

    '********************************************************************************************************************************
    '  fac_03_fueling -
    '
    '********************************************************************************************************************************
    Function fac_03_fueling() As Double
        ' The branches are tested in order: mechanical pumps alone cut the position score to 85%,
        ' and electronic pumps without either MPD type cut it to 90% even if mechanical pumps are
        ' also present. Any MPD answer of 1 keeps the full score, so 42 becomes 35.7, 37.8 or 42.
        If MECHANICAL_PUMP_ANS = 1 And ELECTRONIC_PUMP_ANS = 0 And SNGL_HOSE_MPD_PUMP_ANS = 0 And MULTI_HOSE_MPD_PUMP_ANS = 0 Then
            fac_03_fueling = fac_fuel_positions() * 0.85
        ElseIf ELECTRONIC_PUMP_ANS = 1 And SNGL_HOSE_MPD_PUMP_ANS = 0 And MULTI_HOSE_MPD_PUMP_ANS = 0 Then
            fac_03_fueling = fac_fuel_positions() * 0.9
        Else
            fac_03_fueling = fac_fuel_positions()
        End If

    End Function '*** fac_03_fueling ***

    '********************************************************************************************************************************
    '  fac_04_registers
    '
    '********************************************************************************************************************************
    Function fac_04_registers() As Double
        ' Three points per register, capped at 12, so four or more registers all score 12; for
        ' example 5 registers give 15, which is cut to 12.
        fac_04_registers = 3 * REGISTER_CNT
        If fac_04_registers > 12 Then fac_04_registers = 12
    End Function '*** fac_04_registers ***

    '********************************************************************************************************************************
    '  fac_spigots
    '
    '********************************************************************************************************************************
    Function fac_spigots() As Double
        Dim DRINKtotal As Double = 0

        ' Spigot counts fall into tiers: 1–5 give 3.75, 6–10 give 5, 11–20 give 6.25 and over 20
        ' give 7.5. Zero or negative counts give 0.
        If CST_FOUNTAIN_DRINK_SPG_CNT > 20 Then
            DRINKtotal = 7.5
        ElseIf CST_FOUNTAIN_DRINK_SPG_CNT > 10 And CST_FOUNTAIN_DRINK_SPG_CNT <= 20 Then
            DRINKtotal = 6.25
        ElseIf CST_FOUNTAIN_DRINK_SPG_CNT > 5 And CST_FOUNTAIN_DRINK_SPG_CNT <= 10 Then
            DRINKtotal = 5
        ElseIf CST_FOUNTAIN_DRINK_SPG_CNT > 0 And CST_FOUNTAIN_DRINK_SPG_CNT <= 5 Then
            DRINKtotal = 3.75
        Else
            DRINKtotal = 0
        End If

        fac_spigots = DRINKtotal

    End Function '*** fac_spigots ***

    '********************************************************************************************************************************
    '  Traf_Adr2SpeedMult -
    '
    '********************************************************************************************************************************
    Function Traf_Adr2SpeedMult() As Double
        ' Scales address 2 traffic by the ratio of Traf_SpeedLimit to the posted speed. The ratio
        ' is skipped when address 2 has a nearby traffic control or no posted speed, which also
        ' avoids dividing by zero. For example a limit of 30 on a 45 road gives about 0.667.
        If ADDR2_NR_TRAF_CTRL_ANS <> 1 And ADDR2_POSTED_SPEED_NUM > 0 Then
            Traf_Adr2SpeedMult = Traf_SpeedLimit() / ADDR2_POSTED_SPEED_NUM
        Else
            Traf_Adr2SpeedMult = 1
        End If
        ' The multiplier can only reduce traffic: a limit of 50 on a 40 road gives 1.25, which is
        ' capped to 1.
        If Traf_Adr2SpeedMult > 1 Then Traf_Adr2SpeedMult = 1
    End Function '*** Traf_Adr2SpeedMult ***

    '********************************************************************************************************************************
    '  Traf_IstateConv - interstate conversion multiplier
    '
    '********************************************************************************************************************************
    Function Traf_IstateConv() As Double
        ' Codes 1 to 4 raise traffic by 10%, 20%, 40% and 70%; code 5 and any other value leave it
        ' unchanged at 1.
        If INTERSTATE_CONV_RATE = 1 Then
            Traf_IstateConv = 1.1
        ElseIf INTERSTATE_CONV_RATE = 2 Then
            Traf_IstateConv = 1.2
        ElseIf INTERSTATE_CONV_RATE = 3 Then
            Traf_IstateConv = 1.4
        ElseIf INTERSTATE_CONV_RATE = 4 Then
            Traf_IstateConv = 1.7
        ElseIf INTERSTATE_CONV_RATE = 5 Then
            Traf_IstateConv = 1
        Else
            Traf_IstateConv = 1
        End If
    End Function '*** Traf_IstateConv ***

    '********************************************************************************************************************************
    '  Traf_16_Adr1Multiplier - calculates multiplier for address 1 traffic
    '
    '********************************************************************************************************************************
    Function Traf_16_Adr1Multiplier() As Double
        ' The five factors are multiplied, so any factor of 0 zeroes address 1 traffic. The
        ' traffic control effect for address 1 comes through Traf_CornerLocAdjustment, whereas
        ' address 2 uses Traf_Adr2TrafCtrl directly.
        Traf_16_Adr1Multiplier = Traf_Adr1ThruLane() * Traf_Adr1DedTurn() * Traf_CornerLocAdjustment() * Traf_Adr1SpeedMult() * Traf_IstateConv()
    End Function '*** Traf_16_Adr1Multiplier ***

    '********************************************************************************************************************************
    '  Traf_17_Adr2Multiplier - calculates multiplier for address 2 traffic
    '
    '********************************************************************************************************************************
    Function Traf_17_Adr2Multiplier() As Double
        Traf_17_Adr2Multiplier = Traf_Adr2ThruLane() * Traf_Adr2DedTurn() * Traf_Adr2TrafCtrl() * Traf_Adr2SpeedMult() * Traf_IstateConv()
    End Function '*** Traf_17_Adr2Multiplier ***

    '********************************************************************************************************************************
    '  Traf_20_Adr1AdjustedTrafCount
    '
    '********************************************************************************************************************************
    Function Traf_20_Adr1AdjustedTrafCount() As Double
        ' Raw address 1 count scaled by the combined multiplier; barrier effects are applied later
        ' in Traf_22_TrafficScore.
        Traf_20_Adr1AdjustedTrafCount = Traf_Adr1TrafCount() * Traf_16_Adr1Multiplier()
    End Function '*** Traf_20_Adr1AdjustedTrafCount ***

    '********************************************************************************************************************************
    '  Traf_21_Adr2AdjustedTrafCount
    '
    '********************************************************************************************************************************
    Function Traf_21_Adr2AdjustedTrafCount() As Double
        ' Raw address 2 count scaled by its combined multiplier; as for address 1, the barrier
        ' multiplier is applied only in the traffic score.
        Traf_21_Adr2AdjustedTrafCount = Traf_Adr2TrafCount() * Traf_17_Adr2Multiplier()
    End Function '*** Traf_21_Adr2AdjustedTrafCount ***

    '********************************************************************************************************************************
    '  Traf_22_TrafficScore - calculates traffic score
    '
    '********************************************************************************************************************************
    Function Traf_22_TrafficScore() As Double
        ' Each adjusted count is weighted by its barrier multiplier, the sum is multiplied by 30,
        ' and the result is raised to 0.7 to damp large volumes. For example a weighted sum of
        ' 1000 gives 30000^0.7 ≈ 1361. A negative sum would make the fractional power NaN.
        Traf_22_TrafficScore = (30 * (Traf_20_Adr1AdjustedTrafCount() * Traf_18_Adr1BarrierMult() + Traf_21_Adr2AdjustedTrafCount() * Traf_19_Adr2BarrierMult())) ^ 0.7
    End Function '*** Traf_22_TrafficScore ***

    '********************************************************************************************************************************
    '  Traf_Adr1ThruLane - calculates the thru lane multiplier for address 1 traffic
    '
    '********************************************************************************************************************************
    Function Traf_Adr1ThruLane() As Double
        ' Counts of 0 and 1 both give 1, each extra lane up to 4 takes off another 0.1, and 5 or
        ' more lanes give 0.6. A negative count also falls through to 0.6.
        If ADDR1_THRU_LANE_CNT = 0 Then
            Traf_Adr1ThruLane = 1
        ElseIf ADDR1_THRU_LANE_CNT = 1 Then
            Traf_Adr1ThruLane = 1
        ElseIf ADDR1_THRU_LANE_CNT = 2 Then
            Traf_Adr1ThruLane = 0.9
        ElseIf ADDR1_THRU_LANE_CNT = 3 Then
            Traf_Adr1ThruLane = 0.8
        ElseIf ADDR1_THRU_LANE_CNT = 4 Then
            Traf_Adr1ThruLane = 0.7
        Else
            Traf_Adr1ThruLane = 0.6
        End If
    End Function '*** Traf_Adr1ThruLane ***

    '*******************************************************************************************************************************
    '  Merch_56_MerchScore -
    '
    '*******************************************************************************************************************************
    Function Merch_56_MerchScore() As Double
        ' The five merchandise factors are multiplied rather than added, so a zero in any one
        ' zeroes the whole score and each factor scales the others.
        Merch_56_MerchScore = Merch_51_AdjustedPayLoc() * Merch_55_CreditPoints() * Merch_46_SumPoints() * Merch_Automat() * Merch_HyperMkt()
    End Function '*** Merch_56_MerchScore ***

    '********************************************************************************************************************************
    '  Traf_CornerLocAdjustment
    '
    '********************************************************************************************************************************
    Function Traf_CornerLocAdjustment() As Double
        Traf_CornerLocAdjustment = 1
        ' A corner site whose address 1 has a nearby traffic control gets 80% of the address 1
        ' control factor; for example a control factor of 1 becomes 0.8. In every other case the
        ' control factor passes through unchanged.
        If OUTLLOC_CORNER_LK = 1 And ADDR1_NR_TRAF_CTRL_ANS = 1 Then
            Traf_CornerLocAdjustment = Traf_Adr1TrafCtrl() * 0.8
        Else
            Traf_CornerLocAdjustment = Traf_Adr1TrafCtrl()
        End If
    End Function '*** Traf_CornerLocAdjustment ***

    '********************************************************************************************************************************
    '  fac_35_FacilityScore
    '
    '********************************************************************************************************************************
    Function fac_35_FacilityScore() As Double
        ' Nine facility sub-scores are added, so each contributes points directly instead of
        ' scaling the others.
        fac_35_FacilityScore = fac_01_lotsize() + fac_02_layout() + fac_03_fueling() + fac_04_registers() + fac_15_store() + fac_31_Wash() + fac_32_Access() + fac_33_Visib() + fac_34_appear()
        ' A positive HYPTYP_CODE adds a flat 15 points on top of the doubled lot score from
        ' fac_01_lotsize.
        If HYPTYP_CODE > 0 Then fac_35_FacilityScore = fac_35_FacilityScore + 15
    End Function

    Function Merch_Pct_AmOct1() As Double

        ' Both inputs are percentages, so each is divided by 100 before multiplying; for example
        ' 40 and 60 give 0.4 * 0.6 = 0.24.
        Merch_Pct_AmOct1 = MKT_Gas_AM_Pct * 0.01 * MKT_Gas_OCT1_Pct * 0.01

    End Function

    Function Ropslf_SFGradesOffr() As Double

        ' The total starts at 0, so when P1 grades are offered and no self-serve grade has a
        ' positive price, the result is 0 and the Ropslf ratio functions return 0.
        Ropslf_SFGradesOffr = 0

        ' The If, its continuation and the Else If form one logical line. The Else pairs with the
        ' P1_OFFR_ANS test, and the inner If has no Else, so a grade with a zero or negative price
        ' adds nothing. When P1_OFFR_ANS = 0 the three market grade percentages are summed.
        If P1_OFFR_ANS = 0 Then Ropslf_SFGradesOffr = Ropslf_SFGradesOffr + MKT_Gas_OCT1_Pct _
        Else If GAS_SF_OCT1_PRC_AMT > 0 Then Ropslf_SFGradesOffr = Ropslf_SFGradesOffr + MKT_Gas_OCT1_Pct

        ' Worked case with P1_OFFR_ANS not 0 and market shares 50, 30 and 20: if only grades 1 and
        ' 3 have positive self-serve prices, the total is 50 + 20 = 70.
        If P1_OFFR_ANS = 0 Then Ropslf_SFGradesOffr = Ropslf_SFGradesOffr + MKT_Gas_OCT2_Pct _
        Else If GAS_SF_OCT2_PRC_AMT > 0 Then Ropslf_SFGradesOffr = Ropslf_SFGradesOffr + MKT_Gas_OCT2_Pct

        If P1_OFFR_ANS = 0 Then Ropslf_SFGradesOffr = Ropslf_SFGradesOffr + MKT_Gas_OCT3_Pct _
        Else If GAS_SF_OCT3_PRC_AMT > 0 Then Ropslf_SFGradesOffr = Ropslf_SFGradesOffr + MKT_Gas_OCT3_Pct

    End Function

    Function Auto_Only() As Double

        ' Returns 1 only for service type 4; every other type gives 0.
        If Service_type() = 4 Then
            Auto_Only = 1
        Else
            Auto_Only = 0
        End If

    End Function

    Function Ropaut_AUGradesOffr() As Double

        ' Uses the same single-line If/Else structure as Ropslf_SFGradesOffr, but tests the
        ' GAS_AM_ prices, so it sums market shares of grades with a positive price on that side.
        Ropaut_AUGradesOffr = 0

        If P1_OFFR_ANS = 0 Then Ropaut_AUGradesOffr = Ropaut_AUGradesOffr + MKT_Gas_OCT1_Pct _
        Else If GAS_AM_OCT1_PRC_AMT > 0 Then Ropaut_AUGradesOffr = Ropaut_AUGradesOffr + MKT_Gas_OCT1_Pct

        If P1_OFFR_ANS = 0 Then Ropaut_AUGradesOffr = Ropaut_AUGradesOffr + MKT_Gas_OCT2_Pct _
        Else If GAS_AM_OCT2_PRC_AMT > 0 Then Ropaut_AUGradesOffr = Ropaut_AUGradesOffr + MKT_Gas_OCT2_Pct

        If P1_OFFR_ANS = 0 Then Ropaut_AUGradesOffr = Ropaut_AUGradesOffr + MKT_Gas_OCT3_Pct _
        Else If GAS_AM_OCT3_PRC_AMT > 0 Then Ropaut_AUGradesOffr = Ropaut_AUGradesOffr + MKT_Gas_OCT3_Pct

    End Function

    Function Attd_Offered() As Double
        ' Service types 1 and 3 count as attended.
        If Service_type() = 1 Or Service_type() = 3 Then
            Attd_Offered = 1
        Else
            Attd_Offered = 0
        End If

        ' With P1_OFFR_ANS = 0 and P2_OFFR_ANS = 1 the result is forced to 1 whatever the service
        ' type.
        If P1_OFFR_ANS = 0 And P2_OFFR_ANS = 1 Then
            Attd_Offered = 1
        End If

    End Function

    Function Self_Offered() As Double
        ' Service types 2 and 3 count as self-serve; type 3 therefore counts for both Attd_Offered
        ' and Self_Offered.
        If Service_type() = 2 Or Service_type() = 3 Then
            Self_Offered = 1
        Else
            Self_Offered = 0
        End If

        ' Forced to 1 under the same P1/P2 condition as Attd_Offered.
        If P1_OFFR_ANS = 0 And P2_OFFR_ANS = 1 Then
            Self_Offered = 1
        End If

    End Function

    Function Ropatd1_ATOct1Ratio() As Double

        ' Gives the grade's market share as a fraction of the offered total. The check avoids
        ' dividing by zero when no grade is counted, and returns 0 in that case.
        If Ropatd_ATGradesOffr() > 0 Then
            Ropatd1_ATOct1Ratio = MKT_Gas_OCT1_Pct / Ropatd_ATGradesOffr()
        Else
            Ropatd1_ATOct1Ratio = 0
        End If

    End Function

    Function Ropatd2_ATOct2Ratio() As Double

        If Ropatd_ATGradesOffr() > 0 Then
            Ropatd2_ATOct2Ratio = MKT_Gas_OCT2_Pct / Ropatd_ATGradesOffr()
        Else
            Ropatd2_ATOct2Ratio = 0
        End If

    End Function

    Function Ropatd3_ATOct3Ratio() As Double

        If Ropatd_ATGradesOffr() > 0 Then
            Ropatd3_ATOct3Ratio = MKT_Gas_OCT3_Pct / Ropatd_ATGradesOffr()
        Else
            Ropatd3_ATOct3Ratio = 0
        End If

    End Function

    Function Ropslf1_SFOct1Ratio() As Double

        ' For example a grade 1 share of 50 over an offered total of 70 gives about 0.714.
        If Ropslf_SFGradesOffr() > 0 Then
            Ropslf1_SFOct1Ratio = MKT_Gas_OCT1_Pct / Ropslf_SFGradesOffr()
        Else
            Ropslf1_SFOct1Ratio = 0
        End If

    End Function

    Function Traf_19_Adr2BarrierMult() As Double
        ' Barrier codes 1 and 3 halve address 2 traffic, code 2 keeps 75%, and any other code
        ' leaves it whole.
        If Traf_Adr2Barrier() = 1 Then
            Traf_19_Adr2BarrierMult = 0.5
        ElseIf Traf_Adr2Barrier() = 2 Then
            Traf_19_Adr2BarrierMult = 0.75
        ElseIf Traf_Adr2Barrier() = 3 Then
            Traf_19_Adr2BarrierMult = 0.5
        Else
            Traf_19_Adr2BarrierMult = 1
        End If
    End Function

    '********************************************************************************************************************************
    '  Traf_Adr2ThruLane - calculates the thru lane multiplier for address 2 traffic
    '
    '********************************************************************************************************************************
    Function Traf_Adr2ThruLane() As Double
        ' Uses the same lane tiers as Traf_Adr1ThruLane, applied to ADDR2_THRU_LANE_CNT.
        If ADDR2_THRU_LANE_CNT = 0 Then
            Traf_Adr2ThruLane = 1
        ElseIf ADDR2_THRU_LANE_CNT = 1 Then
            Traf_Adr2ThruLane = 1
        ElseIf ADDR2_THRU_LANE_CNT = 2 Then
            Traf_Adr2ThruLane = 0.9
        ElseIf ADDR2_THRU_LANE_CNT = 3 Then
            Traf_Adr2ThruLane = 0.8
        ElseIf ADDR2_THRU_LANE_CNT = 4 Then
            Traf_Adr2ThruLane = 0.7
        Else
            Traf_Adr2ThruLane = 0.6
        End If
    End Function '*** Traf_Adr2ThruLane ***

    Function Ropslf2_SFOct2Ratio() As Double

        ' Returns 0 when the self-serve total is 0; otherwise gives the grade 2 share of that
        ' total.
        If Ropslf_SFGradesOffr() > 0 Then
            Ropslf2_SFOct2Ratio = MKT_Gas_OCT2_Pct / Ropslf_SFGradesOffr()
        Else
            Ropslf2_SFOct2Ratio = 0
        End If

    End Function

    Function Ropaut1_AUOct1Ratio() As Double

        ' Auto-side ratios divide by Ropaut_AUGradesOffr, which sums only grades with a positive
        ' GAS_AM_ price once P1 grades are offered.
        If Ropaut_AUGradesOffr() > 0 Then
            Ropaut1_AUOct1Ratio = MKT_Gas_OCT1_Pct / Ropaut_AUGradesOffr()
        Else
            Ropaut1_AUOct1Ratio = 0
        End If

    End Function

    Function Ropaut2_AUOct2Ratio() As Double

        If Ropaut_AUGradesOffr() > 0 Then
            Ropaut2_AUOct2Ratio = MKT_Gas_OCT2_Pct / Ropaut_AUGradesOffr()
        Else
            Ropaut2_AUOct2Ratio = 0
        End If

    End Function

    Function Ropaut3_AUOct3Ratio() As Double

        If Ropaut_AUGradesOffr() > 0 Then
            Ropaut3_AUOct3Ratio = MKT_Gas_OCT3_Pct / Ropaut_AUGradesOffr()
        Else
            Ropaut3_AUOct3Ratio = 0
        End If

    End Function

    Function Attdmlt1_AtOct1PrcDiffWtOct1Ratio() As Double

        ' The preset 0 is what remains when P1 grades are offered but the site's grade 1 attended
        ' price is not positive, because the inner If has no Else.
        Attdmlt1_AtOct1PrcDiffWtOct1Ratio = 0

        ' Otherwise the gap between the market base price and the site price is weighted by the
        ' grade's share. For example base 3.00, site 2.90 and ratio 0.5 give 0.05, and a site
        ' priced above base gives a negative value.
        If P1_OFFR_ANS = 0 Then Attdmlt1_AtOct1PrcDiffWtOct1Ratio = MKT_Gas_Base_AT_Oct1_Prc_AMT _
            Else If GAS_AT_OCT1_PRC_AMT > 0 Then Attdmlt1_AtOct1PrcDiffWtOct1Ratio = (MKT_Gas_Base_AT_Oct1_Prc_AMT - GAS_AT_OCT1_PRC_AMT) * Ropatd1_ATOct1Ratio()

    End Function

    Function Attdmlt2_AtOct2PrcDiffWtOct2Ratio() As Double

        Attdmlt2_AtOct2PrcDiffWtOct2Ratio = 0

        ' Same rule for grade 2: the base-minus-site gap times the grade 2 ratio, or 0 when the
        ' site price is not positive.
        If P1_OFFR_ANS = 0 Then Attdmlt2_AtOct2PrcDiffWtOct2Ratio = MKT_Gas_Base_AT_Oct2_Prc_AMT _
            Else If GAS_AT_OCT2_PRC_AMT > 0 Then Attdmlt2_AtOct2PrcDiffWtOct2Ratio = (MKT_Gas_Base_AT_Oct2_Prc_AMT - GAS_AT_OCT2_PRC_AMT) * Ropatd2_ATOct2Ratio()

    End Function

    Function Attdmlt3_AtOct3PrcDiffWtOct3Ratio() As Double

        Attdmlt3_AtOct3PrcDiffWtOct3Ratio = 0

        ' Same rule for grade 3 on the attended side.
        If P1_OFFR_ANS = 0 Then Attdmlt3_AtOct3PrcDiffWtOct3Ratio = MKT_Gas_Base_AT_Oct3_Prc_AMT _
            Else If GAS_AT_OCT3_PRC_AMT > 0 Then Attdmlt3_AtOct3PrcDiffWtOct3Ratio = (MKT_Gas_Base_AT_Oct3_Prc_AMT - GAS_AT_OCT3_PRC_AMT) * Ropatd3_ATOct3Ratio()

    End Function

    Function Selfmlt1_SfOct1PrcDiffWtOct1Ratio() As Double

        Selfmlt1_SfOct1PrcDiffWtOct1Ratio = 0

        ' The self-serve variants use the SF base prices and the Ropslf ratios, so their weights
        ' come from the self-serve offered total.
        If P1_OFFR_ANS = 0 Then Selfmlt1_SfOct1PrcDiffWtOct1Ratio = MKT_Gas_Base_SF_Oct1_Prc_AMT _
            Else If GAS_SF_OCT1_PRC_AMT > 0 Then Selfmlt1_SfOct1PrcDiffWtOct1Ratio = (MKT_Gas_Base_SF_Oct1_Prc_AMT - GAS_SF_OCT1_PRC_AMT) * Ropslf1_SFOct1Ratio()

    End Function

    Function Selfmlt2_SFOct2PrcDiffWtOct2Ratio() As Double

        Selfmlt2_SFOct2PrcDiffWtOct2Ratio = 0

        If P1_OFFR_ANS = 0 Then Selfmlt2_SFOct2PrcDiffWtOct2Ratio = MKT_Gas_Base_SF_Oct2_Prc_AMT _
            Else If GAS_SF_OCT2_PRC_AMT > 0 Then Selfmlt2_SFOct2PrcDiffWtOct2Ratio = (MKT_Gas_Base_SF_Oct2_Prc_AMT - GAS_SF_OCT2_PRC_AMT) * Ropslf2_SFOct2Ratio()

    End Function

    Function Selfmlt3_SfOct3PrcDiffWtOct3Ratio() As Double

        Selfmlt3_SfOct3PrcDiffWtOct3Ratio = 0

        ' Same rule for grade 3 on the self-serve side.
        If P1_OFFR_ANS = 0 Then Selfmlt3_SfOct3PrcDiffWtOct3Ratio = MKT_Gas_Base_SF_Oct3_Prc_AMT _
            Else If GAS_SF_OCT3_PRC_AMT > 0 Then Selfmlt3_SfOct3PrcDiffWtOct3Ratio = (MKT_Gas_Base_SF_Oct3_Prc_AMT - GAS_SF_OCT3_PRC_AMT) * Ropslf3_SFOct3Ratio()

    End Function


    Function Automlt1_AUOct1PrcDiffWtOct1Ratio() As Double

        Automlt1_AUOct1PrcDiffWtOct1Ratio = 0

        ' The auto variants use the AM base prices and the Ropaut ratios.
        If P1_OFFR_ANS = 0 Then Automlt1_AUOct1PrcDiffWtOct1Ratio = MKT_Gas_Base_AM_Oct1_Prc_AMT _
            Else If GAS_AM_OCT1_PRC_AMT > 0 Then Automlt1_AUOct1PrcDiffWtOct1Ratio = (MKT_Gas_Base_AM_Oct1_Prc_AMT - GAS_AM_OCT1_PRC_AMT) * Ropaut1_AUOct1Ratio()

    End Function

    Function Automlt2_AUOct2PrcDiffWtOct2Ratio() As Double

        Automlt2_AUOct2PrcDiffWtOct2Ratio = 0

        If P1_OFFR_ANS = 0 Then Automlt2_AUOct2PrcDiffWtOct2Ratio = MKT_Gas_Base_AM_Oct2_Prc_AMT _
            Else If GAS_AM_OCT2_PRC_AMT > 0 Then Automlt2_AUOct2PrcDiffWtOct2Ratio = (MKT_Gas_Base_AM_Oct2_Prc_AMT - GAS_AM_OCT2_PRC_AMT) * Ropaut2_AUOct2Ratio()

    End Function

    Function P1VS4_VAR_SCR_Result() As Short
        ' Int(x + 0.5) rounds half up, so 27.5 becomes 28. A rounded score below 10 is raised to
        ' 10; for example 9.4 gives Int(9.9) = 9, so the result is 10. The rounded value is
        ' converted to Short, so it must fall within that range.
        If Int(fac_35_FacilityScore() + 0.5) < 10 Then
            P1VS4_VAR_SCR_Result = 10
        Else
            P1VS4_VAR_SCR_Result = Int(fac_35_FacilityScore() + 0.5)
        End If
    End Function

    Function P2VS4_VAR_SCR_Result() As Short
        ' Rounded half up like P1VS4_VAR_SCR_Result, but with no floor of 10, so low or negative
        ' scores pass through unchanged.
        P2VS4_VAR_SCR_Result = Int(Cst_Fac_23_FacilityScore() + 0.5)
    End Function

    Function P1VS5_VAR_SCR_Result() As Short
        ' Uses the same half-up rounding and floor of 10 as P1VS4_VAR_SCR_Result, applied to the
        ' merchandise score.
        If Int(Merch_56_MerchScore() + 0.5) < 10 Then
            P1VS5_VAR_SCR_Result = 10
        Else
            P1VS5_VAR_SCR_Result = Int(Merch_56_MerchScore() + 0.5)
        End If
    End Function

End Module
