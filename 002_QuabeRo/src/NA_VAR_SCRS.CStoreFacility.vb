' Computes site-scoring points for a convenience-store facility and its quick-service food side.
' Every function takes no arguments, reads module-level answer codes, counts and prices, and
' recomputes everything on each call, so callers only need those values set first. The facility
' chain adds product points (Cst_Fac_15) and scales them by a parking multiplier (Cst_Fac_16 to
' Cst_Fac_19). Cst_Fac_23 adds further terms and applies a final uplift. Cstore_Attd and
' CStore_Self turn fuel-grade prices and volume shares into a price-response score through a
' piecewise exponential curve, and QSR_ParkingSpaces repeats the parking multiplier with its own
' limits.
Partial Public Module NA_VAR_SCRS

    ''' <summary>
    ''' Any bakery answer other than exactly 1, including 0 or an unset value, scores 0.
    ''' </summary>
    Public Function Cst_Fac_11_Bakery() As Double
        If CST_BAKERY_ANS = 1 Then
            Cst_Fac_11_Bakery = 10
        Else
            Cst_Fac_11_Bakery = 0
        End If
    End Function
    ''' <summary>
    ''' Gives 4 points per bread-rack level for codes 1 to 3 (4, 8, 12); any other code, including 0
    ''' or values above 3, scores 0.
    ''' </summary>
    Public Function Cst_Fac_12_Bread() As Double
        If CST_BREAD_RACK_LK = 1 Then
            Cst_Fac_12_Bread = 4
        ElseIf CST_BREAD_RACK_LK = 2 Then
            Cst_Fac_12_Bread = 8
        ElseIf CST_BREAD_RACK_LK = 3 Then
            Cst_Fac_12_Bread = 12
        Else
            Cst_Fac_12_Bread = 0
        End If
    End Function
    ''' <summary>
    ''' Same pattern as the bread rack at 3 points per level: codes 1 to 3 give 3, 6 or 9, and
    ''' anything else gives 0.
    ''' </summary>
    Public Function Cst_Fac_13_Chip() As Double
        If CST_CHIP_RACK_LK = 1 Then
            Cst_Fac_13_Chip = 3
        ElseIf CST_CHIP_RACK_LK = 2 Then
            Cst_Fac_13_Chip = 6
        ElseIf CST_CHIP_RACK_LK = 3 Then
            Cst_Fac_13_Chip = 9
        Else
            Cst_Fac_13_Chip = 0
        End If
    End Function
    ''' <summary>
    ''' 2 points per cake-rack level for codes 1 to 3 (2, 4, 6), otherwise 0.
    ''' </summary>
    Public Function Cst_Fac_14_Cake() As Double
        If CST_CAKE_RACK_LK = 1 Then
            Cst_Fac_14_Cake = 2
        ElseIf CST_CAKE_RACK_LK = 2 Then
            Cst_Fac_14_Cake = 4
        ElseIf CST_CAKE_RACK_LK = 3 Then
            Cst_Fac_14_Cake = 6
        Else
            Cst_Fac_14_Cake = 0
        End If
    End Function
    ''' <summary>
    ''' Adds ten component scores. Each one is re-evaluated on every call, so the total always
    ''' reflects the current module values.
    ''' </summary>
    Public Function Cst_Fac_15_ProductPoints() As Double
        Cst_Fac_15_ProductPoints = Cst_Fac_05_Registers + Cst_Fac_06_SellSpace + Cst_Fac_07_Spigots + Cst_Fac_08_InsideApp + Cst_Fac_09_CoolerDoors + Cst_Fac_10_Deli + Cst_Fac_11_Bakery + Cst_Fac_12_Bread + Cst_Fac_13_Chip + Cst_Fac_14_Cake
    End Function
    ''' <summary>
    ''' Counts dedicated parking plus a quarter of all self-serve fuel positions, then divides by
    ''' 10; e.g. 6 spaces and 8 positions give (6 + 2) / 10 = 0.8.
    ''' </summary>
    Public Function Cst_Fac_16_OutletLoc() As Double
        Cst_Fac_16_OutletLoc = (CST_DED_PARK_CNT + (0.25 * (GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT))) / 10
        ' A floor of 0.2 keeps the power in Cst_Fac_17 away from zero. Unlike QSR_ParkingSpaces,
        ' this path has no upper limit of 45.
        If Cst_Fac_16_OutletLoc < 0.2 Then Cst_Fac_16_OutletLoc = 0.2
    End Function
    ''' <summary>
    ''' The 0.3 power compresses the parking measure: the 0.2 floor becomes about 0.617 and 0.8
    ''' becomes about 0.935.
    ''' </summary>
    Public Function Cst_Fac_17_Loctyp() As Double
        Cst_Fac_17_Loctyp = Cst_Fac_16_OutletLoc ^ 0.3
    End Function
    ''' <summary>
    ''' Store type 3 at location type 1 gets at least 0.8, so the 0.617 floor case is raised to 0.8.
    ''' The same pair of codes also zeroes Cst_Fac_21 and triggers the 1.08 uplift in Cst_Fac_23.
    ''' </summary>
    Public Function Cst_Fac_18_StoreType() As Double
        If CST_STORE_TYPE_LK = 3 And LOCTYP_LK = 1 And Cst_Fac_17_Loctyp < 0.8 Then
            Cst_Fac_18_StoreType = 0.8
        Else
            Cst_Fac_18_StoreType = Cst_Fac_17_Loctyp
        End If
    End Function
    ''' <summary>
    ''' Scales the multiplier by 1.25, so it is never below about 0.77, or 1.0 for the store-type-3,
    ''' location-type-1 case.
    ''' </summary>
    Public Function Cst_Fac_19_DedParking() As Double
        Cst_Fac_19_DedParking = 1.25 * Cst_Fac_18_StoreType
    End Function
    ''' <summary>
    ''' Product points times the parking multiplier; e.g. 40 points with an outlet measure of 0.8
    ''' give 40 × 1.25 × 0.935 ≈ 46.8.
    ''' </summary>
    Public Function Cst_Fac_20_CstPoints() As Double
        Cst_Fac_20_CstPoints = Cst_Fac_15_ProductPoints * Cst_Fac_19_DedParking
    End Function
    ''' <summary>
    ''' Subtracts a quarter point per inside seat, so 20 seats give -5.
    ''' </summary>
    Public Function Cst_Fac_21_FastFood() As Double
        ' QSR_INSIDE_SEAT_CNT
        Cst_Fac_21_FastFood = QSR_INSIDE_SEAT_CNT * -0.25
        ' Limits the deduction to -10, reached at 40 seats; 60 seats would give -15 and are held
        ' at -10.
        If QSR_INSIDE_SEAT_CNT > 0 And Cst_Fac_21_FastFood < -10 Then Cst_Fac_21_FastFood = -10
        ' Store type 3 at location type 1 has no seat deduction at all, whatever the seat count.
        If CST_STORE_TYPE_LK = 3 And LOCTYP_LK = 1 Then Cst_Fac_21_FastFood = 0
    End Function
    ''' <summary>
    ''' Sell-area codes of 3 or more earn a tenth of the Cst_Fac_04_Fueling score; lower codes earn
    ''' nothing from fuel positions.
    ''' </summary>
    Public Function Cst_Fac_22_FuelPosPts() As Double
        If CST_SELL_AREA_LK >= 3 Then
            Cst_Fac_22_FuelPosPts = 0.1 * Cst_Fac_04_Fueling
        Else
            Cst_Fac_22_FuelPosPts = 0
        End If
    End Function
    ''' <summary>
    ''' Sums access, visibility, appearance, weighted product points, the seat deduction and the
    ''' fuel-position points into a Single, so the returned Double carries only single precision.
    ''' </summary>
    Public Function Cst_Fac_23_FacilityScore() As Double
        ' Cst_Fac_23_FacilityScore
        Dim FacilityScore As Single = Cst_Fac_01_Access + Cst_Fac_02_Vis + Cst_Fac_03_Appear + Cst_Fac_20_CstPoints + Cst_Fac_21_FastFood + Cst_Fac_22_FuelPosPts
        ' Store type 3 at location type 1 gets an 8% uplift, e.g. 100 becomes 108; this is applied
        ' after the seat term was already zeroed for the same case.
        If LOCTYP_LK = 1 And CST_STORE_TYPE_LK = 3 Then FacilityScore = FacilityScore * 1.08
        Cst_Fac_23_FacilityScore = FacilityScore
    End Function
    ''' <summary>
    ''' Scores how the three full-service fuel grades respond to price. For each grade with a
    ''' positive price, it finds a response factor between 0 and 9.21 from a piecewise exponential
    ''' curve, weights it by that grade's share of all priced grades' volume, and sums the results.
    ''' The scale is roughly 100 times the weighted share.
    ''' </summary>
    Public Function Cstore_Attd() As Double
        Dim gs_0, gs_1, gs_2, gs_3, gs_4, gs_5 As Double
        ' When P1_OFFR_ANS is not 0, every gs_ value stays at its Double default of 0. gas_tot
        ' then stays 0, no grade block runs, and the function returns 0.
        If P1_OFFR_ANS = 0 Then
            '**************
            '*A.  Direct and Cross-elasticity'
            '**************
            '*1. Enter the pre tax price in the base year for each pump type, axtrac, self-serve
            '*1-Grade, Axtrac
            gs_0 = MKT_Gas_Base_AT_Oct1_Prc_AMT ' Base Year Prices = Real Base Year Prices ' We are not using inflation so the price this year is the price last year.
            '*2-Grade, Axtrac
            gs_1 = MKT_Gas_Base_AT_Oct2_Prc_AMT ' Base Year Prices = Real Base Year Prices ' We are not using inflation so the price this year is the price last year.
            '*3-Grade, Axtrac
            gs_5 = MKT_Gas_Base_AT_Oct3_Prc_AMT ' Base Year Prices = Real Base Year Prices ' We are not using inflation so the price this year is the price last year.
            '*1-Grade, Self-Serve, All stores
            gs_2 = MKT_Gas_Base_SF_Oct1_Prc_AMT ' Base Year Prices = Real Base Year Prices ' We are not using inflation so the price this year is the price last year.
            '*2-Grade, Self-Serve, All stores
            gs_4 = MKT_Gas_Base_SF_Oct2_Prc_AMT ' Base Year Prices = Real Base Year Prices ' We are not using inflation so the price this year is the price last year.
            '*3-Grade, Self-Serve, All stores
            gs_3 = MKT_Gas_Base_SF_Oct3_Prc_AMT ' Base Year Prices = Real Base Year Prices ' We are not using inflation so the price this year is the price last year.
        End If
        '*9.  Enter the average fraction of business each product constitutes:
        Dim OCT1_bld_self, OCT2_bld_self, OCT3_bld_self As Double
        Dim gas_AT_pct, gas_SF_pct As Double
        ' Product shares are read once here: full-service and self-serve fractions, and the
        ' fraction for each of three octane grades.
        gas_AT_pct = MKT_Gas_AT_Pct
        gas_SF_pct = MKT_Gas_SF_Pct
        OCT1_bld_self = MKT_Gas_OCT1_Pct
        OCT2_bld_self = MKT_Gas_OCT2_Pct
        OCT3_bld_self = MKT_Gas_OCT3_Pct
        '***********
        '*AXTRAC
        '*********
        '*Base Prices
        Dim MKT_GAs1_pbt, MKT_GAs2_pbt, MKT_GAs3_pbt As Double
        ' Reference prices for the full-service grades. They are the same inputs as gs_0, gs_1 and
        ' gs_5 above.
        MKT_GAs1_pbt = MKT_Gas_Base_AT_Oct1_Prc_AMT
        MKT_GAs2_pbt = MKT_Gas_Base_AT_Oct2_Prc_AMT
        MKT_GAs3_pbt = MKT_Gas_Base_AT_Oct3_Prc_AMT
        Dim MKT_GAs1_sf, MKT_GAs2_sf, MKT_GAs3_sf As Double
        Dim MKT_GAs1_pbt_ACT, MKT_GAs2_pbt_ACT, MKT_GAs3_pbt_ACT As Double
        ' Each grade gets a price 6% above its base price; this sets the lower breakpoint low_chg
        ' below.
        MKT_GAs1_pbt_ACT = 1.06 * MKT_GAs1_pbt
        MKT_GAs2_pbt_ACT = 1.06 * MKT_GAs2_pbt
        MKT_GAs3_pbt_ACT = 1.06 * MKT_GAs3_pbt
        Dim MKT_GAs1_sf_ACT, MKT_GAs2_sf_ACT, MKT_GAs3_sf_ACT As Double
        '*PES Prices 
        Dim MKT_GAs1_pbt_PES, MKT_GAs2_pbt_PES, MKT_GAs3_pbt_PES As Double
        ' Each grade gets a price 6% below its base price; this sets the upper breakpoint hi_chg
        ' below.
        MKT_GAs1_pbt_PES = 0.94 * MKT_GAs1_pbt
        MKT_GAs2_pbt_PES = 0.94 * MKT_GAs2_pbt
        MKT_GAs3_pbt_PES = 0.94 * MKT_GAs3_pbt
        Dim MKT_GAs1_sf_PES, MKT_GAs2_sf_PES, MKT_GAs3_sf_PES As Double
        Dim Ex_elas_1_pat, Ex_elas_2_pat, Ex_elas_3_pat As Double
        ' These are the exponents the curve reaches at the three breakpoints: the first at hi_chg,
        ' the second at 0 (mid_chg) and the third at low_chg. With them, the response factor runs
        ' from about 0.5 through 3.20 to about 6.21.
        Ex_elas_1_pat = 1.82547
        Ex_elas_2_pat = 1.164
        Ex_elas_3_pat = -0.6931
        '*********************
        '*LEVEL OF COMPETITION
        '*********************
        Dim hi_chg_1, mid_chg_1, low_chg_1 As Double
        ' hi_chg = 0.06 × price × 0.62895 ≈ 0.0377 × price, e.g. 0.0755 for a price of 2.00; it is
        ' positive whenever the price is positive.
        hi_chg_1 = (MKT_GAs1_pbt - MKT_GAs1_pbt_PES) * 0.62895
        mid_chg_1 = 0
        ' low_chg = price − 1.06 × price = −0.06 × price, e.g. −0.12 for a price of 2.00.
        low_chg_1 = MKT_GAs1_pbt - MKT_GAs1_pbt_ACT
        Dim hi_chg_2, mid_chg_2, low_chg_2 As Double
        hi_chg_2 = (MKT_GAs2_pbt - MKT_GAs2_pbt_PES) * 0.62895
        mid_chg_2 = 0
        low_chg_2 = MKT_GAs2_pbt - MKT_GAs2_pbt_ACT
        Dim hi_chg_3, mid_chg_3, low_chg_3 As Double
        hi_chg_3 = (MKT_GAs3_pbt - MKT_GAs3_pbt_PES) * 0.62895
        mid_chg_3 = 0
        low_chg_3 = MKT_GAs3_pbt - MKT_GAs3_pbt_ACT
        Dim hi_chg_sf1, mid_chg_sf1, low_chg_sf1 As Double
        hi_chg_sf1 = (MKT_GAs1_sf - MKT_GAs1_sf_PES) * 0.62895
        mid_chg_sf1 = 0
        low_chg_sf1 = MKT_GAs1_sf - MKT_GAs1_sf_ACT
        Dim hi_chg_sf2, mid_chg_sf2, low_chg_sf2 As Double
        hi_chg_sf2 = (MKT_GAs2_sf - MKT_GAs2_sf_PES) * 0.62895
        mid_chg_sf2 = 0
        low_chg_sf2 = MKT_GAs2_sf - MKT_GAs2_sf_ACT
        Dim hi_chg_sf3, mid_chg_sf3, low_chg_sf3 As Double
        hi_chg_sf3 = (MKT_GAs3_sf - MKT_GAs3_sf_PES) * 0.62895
        mid_chg_sf3 = 0
        low_chg_sf3 = MKT_GAs3_sf - MKT_GAs3_sf_ACT
        Dim gal_at1, gal_at2, gal_at3 As Double
        ' Each grade's volume weight is the octane share times the full-service share times 0.02.
        ' The 0.02 cancels out in the ratio to gas_tot, so only the relative shares matter.
        gal_at1 = OCT1_bld_self * gas_AT_pct * 0.02
        gal_at2 = OCT2_bld_self * gas_AT_pct * 0.02
        gal_at3 = OCT3_bld_self * gas_AT_pct * 0.02
        Dim gal_sf1, gal_sf2, gal_sf3 As Double
        ' Self-serve weights are computed only so they can count toward gas_tot. The result
        ' therefore gives each full-service grade's share of all priced volume, not just
        ' full-service volume.
        gal_sf1 = OCT1_bld_self * gas_SF_pct * 0.02
        gal_sf2 = OCT2_bld_self * gas_SF_pct * 0.02
        gal_sf3 = OCT3_bld_self * gas_SF_pct * 0.02
        Dim gal_2_prof, gas_tot, cstore_slsh_attd As Double
        gal_2_prof = 0
        gas_tot = 0
        cstore_slsh_attd = 0
        ' Only grades with a positive price add to the denominator. Six equal shares mean each
        ' full-service grade carries one sixth of gas_tot.
        If gs_0 > 0 Then gas_tot = gas_tot + gal_at1
        If gs_1 > 0 Then gas_tot = gas_tot + gal_at2
        If gs_5 > 0 Then gas_tot = gas_tot + gal_at3
        If gs_2 > 0 Then gas_tot = gas_tot + gal_sf1
        If gs_4 > 0 Then gas_tot = gas_tot + gal_sf2
        If gs_3 > 0 Then gas_tot = gas_tot + gal_sf3
        '*** Check to see if the gas sell price are valid. If the change in gas price is is such 
        '*** to push gas price below 0, or make a discount facility into a non-discount facility then 
        '*** the elasity factors could be miscalculated. In the case of zero making then the price 
        '*** elasticity is set to 3.2 (a bit higher than the average for observed errors) and if the 
        '*** price change makes a discount facility into a non-discount facility a factor of 1.33+ then
        '*** the price elasticity is set to 0.5 (lowerd than the average for low prices).
        '*** 
        Dim CalcedElasticity, Choised_Disp_chg_price, temp_sell_price, temp_elas As Double
        ' A grade is scored only when both its offered price and its base price are positive. This
        ' also keeps hi_chg positive for the divisions below.
        If gs_0 > 0 And MKT_GAs1_pbt > 0 Then
            Choised_Disp_chg_price = 0
            CalcedElasticity = 0
            ' The price gap decides which segment of the curve applies. With the values assigned
            ' above, it is the base price minus itself, so it is 0 and lands in the segment that
            ' yields exp(1.164) ≈ 3.20.
            temp_sell_price = MKT_GAs1_pbt - gs_0
            ' Above hi_chg the exponent keeps rising linearly, E2 + (E1 − E2) × gap / hi_chg, and
            ' it equals the first exponent (≈ 6.21 after Exp) right at hi_chg.
            If temp_sell_price > hi_chg_1 Then
                temp_elas = ((temp_sell_price * (Ex_elas_1_pat - Ex_elas_2_pat)) + (hi_chg_1 * Ex_elas_2_pat)) / hi_chg_1
                ' Capping the exponent at 174 keeps Math.Exp well inside the Double range before
                ' the final limit is applied.
                If temp_elas < 174 Then
                    temp_elas = temp_elas
                Else
                    temp_elas = 174
                End If
                Choised_Disp_chg_price = Math.Exp(temp_elas)
                ' Above the upper breakpoint the factor is limited to 9.21, and there is no lower
                ' floor because it already exceeds 6.2 here.
                If Choised_Disp_chg_price > 9.21 Then
                    Choised_Disp_chg_price = 9.21
                End If
            Else
                ' A gap below low_chg, i.e. more than 6% under the base price, gives a factor of
                ' 0. That grade then adds only its fixed 0.05 term minus a 0.5/6 penalty.
                If temp_sell_price < low_chg_1 Then
                    Choised_Disp_chg_price = 0
                Else
                    ' Between 0 and hi_chg the exponent is interpolated from 1.164 at 0 up to
                    ' 1.82547 at hi_chg, so the factor runs from about 3.20 to about 6.21 before
                    ' clamping to 0.5 to 6.2.
                    If temp_sell_price > 0 Then
                        temp_elas = (((temp_sell_price - hi_chg_1) * (Ex_elas_2_pat - Ex_elas_1_pat)) / (mid_chg_1 - hi_chg_1)) + Ex_elas_1_pat
                        If temp_elas < 174 Then
                            temp_elas = temp_elas
                        Else
                            temp_elas = 174
                        End If
                        Choised_Disp_chg_price = Math.Exp(temp_elas)
                        If Choised_Disp_chg_price < 0.5 Then
                            Choised_Disp_chg_price = 0.5
                        End If
                        If Choised_Disp_chg_price > 6.2 Then
                            Choised_Disp_chg_price = 6.2
                        End If
                    ElseIf low_chg_1 <> 0 Then
                        ' Between low_chg and 0 the exponent moves from 1.164 down to −0.6931, so
                        ' the factor falls from about 3.20 to about 0.5, which the floor then
                        ' holds.
                        temp_elas = (((temp_sell_price - mid_chg_1) * (Ex_elas_3_pat - Ex_elas_2_pat)) / (low_chg_1 - mid_chg_1)) + Ex_elas_2_pat
                        If temp_elas < 174 Then
                            temp_elas = temp_elas
                        Else
                            temp_elas = 174
                        End If
                        Choised_Disp_chg_price = Math.Exp(temp_elas)
                        If Choised_Disp_chg_price < 0.5 Then
                            Choised_Disp_chg_price = 0.5
                        End If
                        If Choised_Disp_chg_price > 6.2 Then
                            Choised_Disp_chg_price = 6.2
                        End If
                    Else
                        ' A fixed factor of 3.2 is used when low_chg is zero, so the interpolation
                        ' above never divides by zero.
                        Choised_Disp_chg_price = 3.2
                    End If
                End If
            End If
            ' Score = (0.05 + (factor − 0.5) / 6) × 200 × weight / gas_tot. With factor 3.20 and
            ' this grade holding one sixth of priced volume: (0.05 + 0.4504) × 200 / 6 ≈ 16.7. If
            ' the shares make gas_tot zero, 200 / gas_tot is infinite in Double arithmetic and the
            ' term becomes NaN.
            CalcedElasticity = ((0.05 * gal_at1) + ((Choised_Disp_chg_price - 0.5) * (gal_at1 / 6))) * (200 / gas_tot)
            cstore_slsh_attd = cstore_slsh_attd + CalcedElasticity
        End If
        ' The second grade repeats the same curve with its own breakpoints and weight; only the
        ' index changes.
        If gs_1 > 0 And MKT_GAs2_pbt > 0 Then
            Choised_Disp_chg_price = 0
            CalcedElasticity = 0
            temp_sell_price = MKT_GAs2_pbt - gs_1
            If temp_sell_price > hi_chg_2 Then
                temp_elas = ((temp_sell_price * (Ex_elas_1_pat - Ex_elas_2_pat)) + (hi_chg_2 * Ex_elas_2_pat)) / hi_chg_2
                If temp_elas < 174 Then
                    temp_elas = temp_elas
                Else
                    temp_elas = 174
                End If
                Choised_Disp_chg_price = Math.Exp(temp_elas)
                If Choised_Disp_chg_price > 9.21 Then
                    Choised_Disp_chg_price = 9.21
                End If
            Else
                If temp_sell_price < low_chg_2 Then
                    Choised_Disp_chg_price = 0
                Else
                    If temp_sell_price > 0 Then
                        temp_elas = (((temp_sell_price - hi_chg_2) * (Ex_elas_2_pat - Ex_elas_1_pat)) / (mid_chg_2 - hi_chg_2)) + Ex_elas_1_pat
                        If temp_elas < 174 Then
                            temp_elas = temp_elas
                        Else
                            temp_elas = 174
                        End If
                        Choised_Disp_chg_price = Math.Exp(temp_elas)
                        If Choised_Disp_chg_price < 0.5 Then
                            Choised_Disp_chg_price = 0.5
                        End If
                        If Choised_Disp_chg_price > 6.2 Then
                            Choised_Disp_chg_price = 6.2
                        End If
                    ElseIf low_chg_2 <> 0 Then
                        temp_elas = (((temp_sell_price - mid_chg_2) * (Ex_elas_3_pat - Ex_elas_2_pat)) / (low_chg_2 - mid_chg_2)) + Ex_elas_2_pat
                        If temp_elas < 174 Then
                            temp_elas = temp_elas
                        Else
                            temp_elas = 174
                        End If
                        Choised_Disp_chg_price = Math.Exp(temp_elas)
                        If Choised_Disp_chg_price < 0.5 Then
                            Choised_Disp_chg_price = 0.5
                        End If
                        If Choised_Disp_chg_price > 6.2 Then
                            Choised_Disp_chg_price = 6.2
                        End If
                    Else
                        Choised_Disp_chg_price = 3.2
                    End If
                End If
            End If
            CalcedElasticity = ((0.05 * gal_at2) + ((Choised_Disp_chg_price - 0.5) * (gal_at2 / 6))) * (200 / gas_tot)
            cstore_slsh_attd = cstore_slsh_attd + CalcedElasticity
        End If
        ' The third grade is keyed on gs_5, the third full-service price, and weighted by gal_at3.
        If gs_5 > 0 And MKT_GAs3_pbt > 0 Then
            Choised_Disp_chg_price = 0
            CalcedElasticity = 0
            temp_sell_price = MKT_GAs3_pbt - gs_5
            If temp_sell_price > hi_chg_3 Then
                temp_elas = ((temp_sell_price * (Ex_elas_1_pat - Ex_elas_2_pat)) + (hi_chg_3 * Ex_elas_2_pat)) / hi_chg_3
                If temp_elas < 174 Then
                    temp_elas = temp_elas
                Else
                    temp_elas = 174
                End If
                Choised_Disp_chg_price = Math.Exp(temp_elas)
                If Choised_Disp_chg_price > 9.21 Then
                    Choised_Disp_chg_price = 9.21
                End If
            Else
                If temp_sell_price < low_chg_3 Then
                    Choised_Disp_chg_price = 0
                Else
                    If temp_sell_price > 0 Then
                        temp_elas = (((temp_sell_price - hi_chg_3) * (Ex_elas_2_pat - Ex_elas_1_pat)) / (mid_chg_3 - hi_chg_3)) + Ex_elas_1_pat
                        If temp_elas < 174 Then
                            temp_elas = temp_elas
                        Else
                            temp_elas = 174
                        End If
                        Choised_Disp_chg_price = Math.Exp(temp_elas)
                        If Choised_Disp_chg_price < 0.5 Then
                            Choised_Disp_chg_price = 0.5
                        End If
                        If Choised_Disp_chg_price > 6.2 Then
                            Choised_Disp_chg_price = 6.2
                        End If
                    ElseIf low_chg_3 <> 0 Then
                        temp_elas = (((temp_sell_price - mid_chg_3) * (Ex_elas_3_pat - Ex_elas_2_pat)) / (low_chg_3 - mid_chg_3)) + Ex_elas_2_pat
                        If temp_elas < 174 Then
                            temp_elas = temp_elas
                        Else
                            temp_elas = 174
                        End If
                        Choised_Disp_chg_price = Math.Exp(temp_elas)
                        If Choised_Disp_chg_price < 0.5 Then
                            Choised_Disp_chg_price = 0.5
                        End If
                        If Choised_Disp_chg_price > 6.2 Then
                            Choised_Disp_chg_price = 6.2
                        End If
                    Else
                        Choised_Disp_chg_price = 3.2
                    End If
                End If
            End If
            CalcedElasticity = ((0.05 * gal_at3) + ((Choised_Disp_chg_price - 0.5) * (gal_at3 / 6))) * (200 / gas_tot)
            cstore_slsh_attd = cstore_slsh_attd + CalcedElasticity
        End If
        ' The sum covers only the full-service grades. With six equally weighted priced grades and
        ' factor 3.20 each, it comes to about 3 × 16.7 ≈ 50.
        Cstore_Attd = cstore_slsh_attd
    End Function
    ''' <summary>
    ''' Mirrors Cstore_Attd for the three self-serve grades: same breakpoints, exponents, clamps and
    ''' weighting. Here base prices and scored weights come from the self-serve inputs, while
    ''' gas_tot still counts all six priced grades.
    ''' </summary>
    Public Function CStore_Self() As Double
        Dim gs_0, gs_1, gs_2, gs_3, gs_4, gs_5 As Double
        ' As in Cstore_Attd, a nonzero P1_OFFR_ANS leaves every price at 0, so the function
        ' returns 0.
        If P1_OFFR_ANS = 0 Then
            '**************
            '*A.  Direct and Cross-elasticity'
            '**************
            '*1. Enter the pre tax price in the base year for each pump type, self-serve, axtrac
            '*1-Grade, Self-Serve, All stores
            gs_0 = MKT_Gas_Base_SF_Oct1_Prc_AMT ' Base Year Prices = Real Base Year Prices ' We are not using inflation so the price this year is the price last year.
            '*2-Grade, Self-Serve, All stores
            gs_1 = MKT_Gas_Base_SF_Oct2_Prc_AMT ' Base Year Prices = Real Base Year Prices ' We are not using inflation so the price this year is the price last year.
            '*3-Grade, Self-Serve, All stores
            gs_5 = MKT_Gas_Base_SF_Oct3_Prc_AMT ' Base Year Prices = Real Base Year Prices ' We are not using inflation so the price this year is the price last year.
            '*1-Grade, Axtrac
            gs_2 = MKT_Gas_Base_AT_Oct1_Prc_AMT ' Base Year Prices = Real Base Year Prices ' We are not using inflation so the price this year is the price last year.
            '*2-Grade, Axtrac
            gs_4 = MKT_Gas_Base_AT_Oct2_Prc_AMT ' Base Year Prices = Real Base Year Prices ' We are not using inflation so the price this year is the price last year.
            '*3-Grade, Axtrac
            gs_3 = MKT_Gas_Base_AT_Oct3_Prc_AMT ' Base Year Prices = Real Base Year Prices ' We are not using inflation so the price this year is the price last year.
        End If
        Dim OCT1_bld_self, OCT2_bld_self, OCT3_bld_self As Double
        Dim gas_AT_pct, gas_SF_pct As Double
        '*Base Prices
        Dim MKT_GAs1_pbt, MKT_GAs2_pbt, MKT_GAs3_pbt As Double
        ' Self-serve base prices drive the breakpoints; gs_0, gs_1 and gs_5 read the same inputs,
        ' so each grade's gap is again 0.
        MKT_GAs1_pbt = MKT_Gas_Base_SF_Oct1_Prc_AMT
        MKT_GAs2_pbt = MKT_Gas_Base_SF_Oct2_Prc_AMT
        MKT_GAs3_pbt = MKT_Gas_Base_SF_Oct3_Prc_AMT
        Dim MKT_GAs1_pbt_ACT, MKT_GAs2_pbt_ACT, MKT_GAs3_pbt_ACT As Double
        ' The ±6% breakpoint prices are taken directly from the self-serve inputs, which gives the
        ' same values as scaling MKT_GAs1_pbt to MKT_GAs3_pbt.
        MKT_GAs1_pbt_ACT = 1.06 * MKT_Gas_Base_SF_Oct1_Prc_AMT
        MKT_GAs2_pbt_ACT = 1.06 * MKT_Gas_Base_SF_Oct2_Prc_AMT
        MKT_GAs3_pbt_ACT = 1.06 * MKT_Gas_Base_SF_Oct3_Prc_AMT
        '*PES Prices 
        Dim MKT_GAs1_pbt_PES, MKT_GAs2_pbt_PES, MKT_GAs3_pbt_PES As Double
        MKT_GAs1_pbt_PES = 0.94 * MKT_Gas_Base_SF_Oct1_Prc_AMT
        MKT_GAs2_pbt_PES = 0.94 * MKT_Gas_Base_SF_Oct2_Prc_AMT
        MKT_GAs3_pbt_PES = 0.94 * MKT_Gas_Base_SF_Oct3_Prc_AMT
        '*9.  Enter the average fraction of business each product constitutes:
        gas_AT_pct = MKT_Gas_AT_Pct
        gas_SF_pct = MKT_Gas_SF_Pct
        OCT1_bld_self = MKT_Gas_OCT1_Pct
        OCT2_bld_self = MKT_Gas_OCT2_Pct
        OCT3_bld_self = MKT_Gas_OCT3_Pct
        ' These exponents are identical to the ones used in Cstore_Attd, so both functions share
        ' one response curve.
        Dim Ex_elas_1_sf, Ex_elas_2_sf, Ex_elas_3_sf As Double
        Ex_elas_1_sf = 1.82547
        Ex_elas_2_sf = 1.164
        Ex_elas_3_sf = -0.6931
        '*********************
        '*LEVEL OF COMPETITION
        '*********************
        Dim hi_chg_1, mid_chg_1, low_chg_1 As Double
        hi_chg_1 = (MKT_GAs1_pbt - MKT_GAs1_pbt_PES) * 0.62895
        mid_chg_1 = 0
        low_chg_1 = MKT_GAs1_pbt - MKT_GAs1_pbt_ACT
        Dim hi_chg_2, mid_chg_2, low_chg_2 As Double
        hi_chg_2 = (MKT_GAs2_pbt - MKT_GAs2_pbt_PES) * 0.62895
        mid_chg_2 = 0
        low_chg_2 = MKT_GAs2_pbt - MKT_GAs2_pbt_ACT
        Dim hi_chg_3, mid_chg_3, low_chg_3 As Double
        hi_chg_3 = (MKT_GAs3_pbt - MKT_GAs3_pbt_PES) * 0.62895
        mid_chg_3 = 0
        low_chg_3 = MKT_GAs3_pbt - MKT_GAs3_pbt_ACT
        Dim gal_at1, gal_at2, gal_at3 As Double
        gal_at1 = OCT1_bld_self * gas_AT_pct * 0.02
        gal_at2 = OCT2_bld_self * gas_AT_pct * 0.02
        gal_at3 = OCT3_bld_self * gas_AT_pct * 0.02
        Dim gal_sf1, gal_sf2, gal_sf3 As Double
        gal_sf1 = OCT1_bld_self * gas_SF_pct * 0.02
        gal_sf2 = OCT2_bld_self * gas_SF_pct * 0.02
        gal_sf3 = OCT3_bld_self * gas_SF_pct * 0.02
        Dim gas_tot, cstore_slsh_attd As Double
        gas_tot = 0
        cstore_slsh_attd = 0
        ' The same six shares are summed as in Cstore_Attd, just in a different order, so both
        ' functions divide by the same gas_tot.
        If gs_0 > 0 Then gas_tot = gas_tot + gal_sf1
        If gs_1 > 0 Then gas_tot = gas_tot + gal_sf2
        If gs_5 > 0 Then gas_tot = gas_tot + gal_sf3
        If gs_2 > 0 Then gas_tot = gas_tot + gal_at1
        If gs_4 > 0 Then gas_tot = gas_tot + gal_at2
        If gs_3 > 0 Then gas_tot = gas_tot + gal_at3
        '*** Check to see if the gas sell price are valid. If the change in gas price is is such 
        '*** to push gas price below 0, or make a discount facility into a non-discount facility then 
        '*** the elasity factors could be miscalculated. In the case of zero making then the price 
        '*** elasticity is set to 3.2 (a bit higher than the average for observed errors) and if the 
        '*** price change makes a discount facility into a non-discount facility a factor of 1.33+ then
        '*** the price elasticity is set to 0.5 (lowerd than the average for low prices).
        '*** 
        Dim CalcedElasticity, Choised_Disp_chg_price, temp_sell_price, temp_elas As Double
        ' Self-serve grade 1 is scored with the same branch logic as full-service grade 1, using
        ' its own price and breakpoints.
        If gs_0 > 0 And MKT_GAs1_pbt > 0 Then
            Choised_Disp_chg_price = 0
            CalcedElasticity = 0
            temp_sell_price = MKT_GAs1_pbt - gs_0
            If temp_sell_price > hi_chg_1 Then
                temp_elas = ((temp_sell_price * (Ex_elas_1_sf - Ex_elas_2_sf)) + (hi_chg_1 * Ex_elas_2_sf)) / hi_chg_1
                If temp_elas < 174 Then
                    temp_elas = temp_elas
                Else
                    temp_elas = 174
                End If
                Choised_Disp_chg_price = Math.Exp(temp_elas)
                If Choised_Disp_chg_price > 9.21 Then
                    Choised_Disp_chg_price = 9.21
                End If
            Else
                If temp_sell_price < low_chg_1 Then
                    Choised_Disp_chg_price = 0
                Else
                    If temp_sell_price > 0 Then
                        temp_elas = (((temp_sell_price - hi_chg_1) * (Ex_elas_2_sf - Ex_elas_1_sf)) / (mid_chg_1 - hi_chg_1)) + Ex_elas_1_sf
                        If temp_elas < 174 Then
                            temp_elas = temp_elas
                        Else
                            temp_elas = 174
                        End If
                        Choised_Disp_chg_price = Math.Exp(temp_elas)
                        If Choised_Disp_chg_price < 0.5 Then
                            Choised_Disp_chg_price = 0.5
                        End If
                        If Choised_Disp_chg_price > 6.2 Then
                            Choised_Disp_chg_price = 6.2
                        End If
                    ElseIf low_chg_1 <> 0 Then
                        temp_elas = (((temp_sell_price - mid_chg_1) * (Ex_elas_3_sf - Ex_elas_2_sf)) / (low_chg_1 - mid_chg_1)) + Ex_elas_2_sf
                        If temp_elas < 174 Then
                            temp_elas = temp_elas
                        Else
                            temp_elas = 174
                        End If
                        Choised_Disp_chg_price = Math.Exp(temp_elas)
                        If Choised_Disp_chg_price < 0.5 Then
                            Choised_Disp_chg_price = 0.5
                        End If
                        If Choised_Disp_chg_price > 6.2 Then
                            Choised_Disp_chg_price = 6.2
                        End If
                    Else
                        Choised_Disp_chg_price = 3.2
                    End If
                End If
            End If
            ' Uses the same weight formula as Cstore_Attd, with the self-serve share gal_sf1 in
            ' place of gal_at1.
            CalcedElasticity = ((0.05 * gal_sf1) + ((Choised_Disp_chg_price - 0.5) * (gal_sf1 / 6))) * (200 / gas_tot)
            cstore_slsh_attd = cstore_slsh_attd + CalcedElasticity
        End If
        If gs_1 > 0 And MKT_GAs2_pbt > 0 Then
            Choised_Disp_chg_price = 0
            CalcedElasticity = 0
            temp_sell_price = MKT_GAs2_pbt - gs_1
            If temp_sell_price > hi_chg_2 Then
                temp_elas = ((temp_sell_price * (Ex_elas_1_sf - Ex_elas_2_sf)) + (hi_chg_2 * Ex_elas_2_sf)) / hi_chg_2
                If temp_elas < 174 Then
                    temp_elas = temp_elas
                Else
                    temp_elas = 174
                End If
                Choised_Disp_chg_price = Math.Exp(temp_elas)
                If Choised_Disp_chg_price > 9.21 Then
                    Choised_Disp_chg_price = 9.21
                End If
            Else
                If temp_sell_price < low_chg_2 Then
                    Choised_Disp_chg_price = 0
                Else
                    If temp_sell_price > 0 Then
                        temp_elas = (((temp_sell_price - hi_chg_2) * (Ex_elas_2_sf - Ex_elas_1_sf)) / (mid_chg_2 - hi_chg_2)) + Ex_elas_1_sf
                        If temp_elas < 174 Then
                            temp_elas = temp_elas
                        Else
                            temp_elas = 174
                        End If
                        Choised_Disp_chg_price = Math.Exp(temp_elas)
                        If Choised_Disp_chg_price < 0.5 Then
                            Choised_Disp_chg_price = 0.5
                        End If
                        If Choised_Disp_chg_price > 6.2 Then
                            Choised_Disp_chg_price = 6.2
                        End If
                    ElseIf low_chg_2 <> 0 Then
                        temp_elas = (((temp_sell_price - mid_chg_2) * (Ex_elas_3_sf - Ex_elas_2_sf)) / (low_chg_2 - mid_chg_2)) + Ex_elas_2_sf
                        If temp_elas < 174 Then
                            temp_elas = temp_elas
                        Else
                            temp_elas = 174
                        End If
                        Choised_Disp_chg_price = Math.Exp(temp_elas)
                        If Choised_Disp_chg_price < 0.5 Then
                            Choised_Disp_chg_price = 0.5
                        End If
                        If Choised_Disp_chg_price > 6.2 Then
                            Choised_Disp_chg_price = 6.2
                        End If
                    Else
                        Choised_Disp_chg_price = 3.2
                    End If
                End If
            End If
            CalcedElasticity = ((0.05 * gal_sf2) + ((Choised_Disp_chg_price - 0.5) * (gal_sf2 / 6))) * (200 / gas_tot)
            cstore_slsh_attd = cstore_slsh_attd + CalcedElasticity
        End If
        ' Self-serve grade 3 is keyed on gs_5, which here is the third self-serve price.
        If gs_5 > 0 And MKT_GAs3_pbt > 0 Then
            Choised_Disp_chg_price = 0
            CalcedElasticity = 0
            temp_sell_price = MKT_GAs3_pbt - gs_5
            If temp_sell_price > hi_chg_3 Then
                temp_elas = ((temp_sell_price * (Ex_elas_1_sf - Ex_elas_2_sf)) + (hi_chg_3 * Ex_elas_2_sf)) / hi_chg_3
                If temp_elas < 174 Then
                    temp_elas = temp_elas
                Else
                    temp_elas = 174
                End If
                Choised_Disp_chg_price = Math.Exp(temp_elas)
                If Choised_Disp_chg_price > 9.21 Then
                    Choised_Disp_chg_price = 9.21
                End If
            Else
                If temp_sell_price < low_chg_3 Then
                    Choised_Disp_chg_price = 0
                Else
                    If temp_sell_price > 0 Then
                        temp_elas = (((temp_sell_price - hi_chg_3) * (Ex_elas_2_sf - Ex_elas_1_sf)) / (mid_chg_3 - hi_chg_3)) + Ex_elas_1_sf
                        If temp_elas < 174 Then
                            temp_elas = temp_elas
                        Else
                            temp_elas = 174
                        End If
                        Choised_Disp_chg_price = Math.Exp(temp_elas)
                        If Choised_Disp_chg_price < 0.5 Then
                            Choised_Disp_chg_price = 0.5
                        End If
                        If Choised_Disp_chg_price > 6.2 Then
                            Choised_Disp_chg_price = 6.2
                        End If
                    ElseIf low_chg_3 <> 0 Then
                        temp_elas = (((temp_sell_price - mid_chg_3) * (Ex_elas_3_sf - Ex_elas_2_sf)) / (low_chg_3 - mid_chg_3)) + Ex_elas_2_sf
                        If temp_elas < 174 Then
                            temp_elas = temp_elas
                        Else
                            temp_elas = 174
                        End If
                        Choised_Disp_chg_price = Math.Exp(temp_elas)
                        If Choised_Disp_chg_price < 0.5 Then
                            Choised_Disp_chg_price = 0.5
                        End If
                        If Choised_Disp_chg_price > 6.2 Then
                            Choised_Disp_chg_price = 6.2
                        End If
                    Else
                        Choised_Disp_chg_price = 3.2
                    End If
                End If
            End If
            CalcedElasticity = ((0.05 * gal_sf3) + ((Choised_Disp_chg_price - 0.5) * (gal_sf3 / 6))) * (200 / gas_tot)
            cstore_slsh_attd = cstore_slsh_attd + CalcedElasticity
        End If
        ' Returns the self-serve counterpart of Cstore_Attd, on the same scale.
        CStore_Self = cstore_slsh_attd
    End Function
    ''' <summary>
    ''' Turns the octane-4 type code into a 0/1 flag: any positive code means the grade is offered,
    ''' while zero or negative codes mean it is not.
    ''' </summary>
    Public Function Merch_Oct4_Offr_Ans() As Double
        If GAS_OCT4_TYPE_LK > 0 Then
            'Offering Octane - 4
            Merch_Oct4_Offr_Ans = 1
        Else
            'Not Offering Octane - 4
            Merch_Oct4_Offr_Ans = 0
        End If
    End Function
    ''' <summary>
    ''' Same flag rule as octane 4, applied to the octane-5 type code.
    ''' </summary>
    Public Function Merch_Oct5_Offr_Ans() As Double
        If GAS_OCT5_TYPE_LK > 0 Then
            'Offering Octane - 5
            Merch_Oct5_Offr_Ans = 1
        Else
            'Not Offering Octane - 5
            Merch_Oct5_Offr_Ans = 0
        End If
    End Function
    ''' <summary>
    ''' Ten points if either bank-card or debit-card acceptance is answered 1. Accepting both still
    ''' earns only 10.
    ''' </summary>
    Public Function Merch_IMV_Bank_or_Credit_Card() As Double
        If BANK_CARD_ACCPT_ANS = 1 Or DEBT_CARD_ACPTR_ANS = 1 Then
            Merch_IMV_Bank_or_Credit_Card = 10
        Else
            Merch_IMV_Bank_or_Credit_Card = 0
        End If
    End Function
    ''' <summary>
    ''' Adds the company-card and bank/debit points, so the total is 0, 10 or 20.
    ''' </summary>
    Public Function Merch_IMV_Calc() As Double
        Merch_IMV_Calc = Merch_IMV_Company + Merch_IMV_Bank_or_Credit_Card
    End Function
    ''' <summary>
    ''' Ten points only when company-card acceptance is exactly 1.
    ''' </summary>
    Public Function Merch_IMV_Company() As Double
        If COMP_CARD_ACCPT_ANS = 1 Then
            Merch_IMV_Company = 10
        Else
            Merch_IMV_Company = 0
        End If
    End Function
    ''' <summary>
    ''' Maps visibility ratings 1 to 5 onto −5, 0, 4, 7 and 9. Any other rating leaves tmp at 0, the
    ''' same as a rating of 2.
    ''' </summary>
    Public Function QSR_Visibility() As Double
        Dim tmp As Double
        If VIS_RATE = 1 Then tmp = -5.0#
        If VIS_RATE = 2 Then tmp = 0.0#
        If VIS_RATE = 3 Then tmp = 4.0#
        If VIS_RATE = 4 Then tmp = 7.0#
        If VIS_RATE = 5 Then tmp = 9.0#
        QSR_Visibility = tmp
    End Function
    ''' <summary>
    ''' Maps appearance ratings 1 to 5 onto −5, 2, 9, 15 and 20; a rating outside 1 to 5 scores 0.
    ''' </summary>
    Public Function QSR_Appearance() As Double
        Dim tmp As Double
        If APP_RATE = 1 Then tmp = -5.0#
        If APP_RATE = 2 Then tmp = 2.0#
        If APP_RATE = 3 Then tmp = 9.0#
        If APP_RATE = 4 Then tmp = 15.0#
        If APP_RATE = 5 Then tmp = 20.0#
        QSR_Appearance = tmp
    End Function
    ''' <summary>
    ''' Lot points grow slightly faster than linearly with the frontage and depth codes; e.g. codes
    ''' 2 and 3 give (2.2 + 2.4)^1.1 × 2.5 ≈ 13.4.
    ''' </summary>
    Public Function QSR_LotSize() As Double
        ' QSR_LotSize
        Dim Slot_wgt As Double = 0
        ' This is the Root scale for the range of SLOTS
        Slot_wgt = (LOT_FRONT_RANGE_LK * 1.1 + LOT_DEPTH_RANGE_LK * 0.8) ^ 1.1 * 2.5
        ' The smallest lot (both codes 1) scores 0 instead of the formula's value of about 5.1, so
        ' the scale jumps from 0 straight to the next size.
        If LOT_FRONT_RANGE_LK = 1 And LOT_DEPTH_RANGE_LK = 1 Then
            Slot_wgt = 0.0
        End If
        QSR_LotSize = Slot_wgt
    End Function
    ''' <summary>
    ''' Gives 2.5 points per register: 3 registers give 7.5.
    ''' </summary>
    Public Function QSR_Registers() As Double
        'QSR_Registers
        Dim Registers As Double = REGISTER_CNT * 2.5
        ' Capped at 8, so 4 or more registers all score 8.
        If Registers > 8.0 Then Registers = 8.0
        QSR_Registers = Registers
    End Function
    ''' <summary>
    ''' One point per fountain spigot, capped at 20; counts above 20 add nothing.
    ''' </summary>
    Public Function QSR_Spigots() As Double
        Dim Spigots As Double
        If CST_FOUNTAIN_DRINK_SPG_CNT > 20 Then
            Spigots = 20
        Else
            Spigots = CST_FOUNTAIN_DRINK_SPG_CNT
        End If
        QSR_Spigots = Spigots
    End Function
    ''' <summary>
    ''' Maps inside-appearance ratings 1 to 5 onto −5, 0, 5, 10 and 14. Other values score 0 except
    ''' as handled below.
    ''' </summary>
    Public Function QSR_InsideAppearance() As Double
        Dim InsideAppearance = 0.0
        ' CST_INSIDE_APP_RATE
        If CST_INSIDE_APP_RATE = 1 Then InsideAppearance = -5.0
        If CST_INSIDE_APP_RATE = 2 Then InsideAppearance = 0.0
        If CST_INSIDE_APP_RATE = 3 Then InsideAppearance = 5.0
        If CST_INSIDE_APP_RATE = 4 Then InsideAppearance = 10.0
        If CST_INSIDE_APP_RATE = 5 Then InsideAppearance = 14.0
        ' An unrated interior (rating 0) is treated as a rating of 3 when P3_OFFR_ANS is 1.
        If CST_INSIDE_APP_RATE = 0 And P3_OFFR_ANS = 1 Then InsideAppearance = 5.0
        QSR_InsideAppearance = InsideAppearance
    End Function
    ''' <summary>
    ''' Adds seven component scores into the base that QSR_ParkingSpaces multiplies.
    ''' </summary>
    Public Function QSR_Total1() As Double
        QSR_Total1 = QSR_Cstore + QSR_InsideAppearance + QSR_Spigots + QSR_Registers + QSR_DeliPts + QSR_BakeryPts + QSR_LotSize
    End Function
    ''' <summary>
    ''' Applies the parking multiplier from the facility chain to QSR_Total1, but caps the parking
    ''' measure at 45 and uses a floor of 1.0 instead of 0.8 for the special store case.
    ''' </summary>
    Public Function QSR_ParkingSpaces() As Double
        ' QSR_ParkingSpaces
        Dim TotalTotal As Double = 0
        Dim W18_OrInsideSeats As Double = 0
        Dim W18_OrInsideSeats_sq As Double = 0
        Dim W18_OrInsideSeats_cu As Double = 0
        ' This is the same measure as Cst_Fac_16: dedicated spaces plus a quarter of self-serve
        ' fuel positions, divided by 10.
        W18_OrInsideSeats = (CST_DED_PARK_CNT + (0.25 * (GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT))) / 10
        If W18_OrInsideSeats < 0.2 Then
            W18_OrInsideSeats = 0.2
        End If
        ' The upper limit of 45 caps the multiplier at 1.25 × 45^0.3 ≈ 3.92.
        If W18_OrInsideSeats > 45.0 Then
            W18_OrInsideSeats = 45.0
        End If
        ' The 0.3 power gives, for example, 2.2 (20 spaces and 8 positions) → about 1.267.
        W18_OrInsideSeats_sq = W18_OrInsideSeats ^ 0.3
        ' Store type 3 at location type 1 gets at least 1.0 here, compared with 0.8 in Cst_Fac_18.
        If CST_STORE_TYPE_LK = 3 And LOCTYP_LK = 1 And W18_OrInsideSeats_sq < 1.0 Then W18_OrInsideSeats_sq = 1.0
        ' The 1.25 scaling puts the multiplier between about 0.77 and 3.92, with a minimum of 1.25
        ' for the special store case.
        W18_OrInsideSeats_cu = 1.25 * W18_OrInsideSeats_sq
        ' A total of 50 with the 2.2 measure above gives 50 × 1.25 × 1.267 ≈ 79.2.
        TotalTotal = QSR_Total1 * W18_OrInsideSeats_cu
        QSR_ParkingSpaces = TotalTotal
    End Function
End Module
