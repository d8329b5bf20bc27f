' Computes a site score for a gas facility from module-level attributes and returns it from the
' function. It starts with a storage score built from lot size and five ratings. It then adds a
' capped self-serve score, built from tiered fueling-position counts, octane shares and market
' product ratios, to form the forecourt score. Layout, bypass lanes, store features, car wash and
' services are then added on top. The function reads those members and writes none of them.
Partial Module LatinAmerica

    ''' <summary>
    ''' The function declares no return type, so it returns Object. The total has no floor: a zero
    ''' lot size with accessibility, visibility and appearance all rated 1 gives a storage score of
    ''' -15, and an auto repair bay subtracts another 5 later.
    ''' </summary>
    Private Function Gas_FacilityScore()
        ' These variables have no As clause, so they are Object and their arithmetic is
        ' late-bound. The variables on the next line all share the Double type.
        Dim rGAS_StorageScore, rGAS_ForecourtScore, cGAS_TotalScore2
        Dim nGAS_ADTOct1Shr, nGAS_ADTOct2Shr, nGAS_ADTOct3Shr, nGAS_TotalADT, nGAS_TotalFP As Double
        Dim nGAS_TotalFP1 As Object
        Dim rGAS_OCT1_Score As Object
        Dim rGAS_OCT2_Score As Object
        Dim rGAS_OCT3_Score As Object
        Dim rGAS_ADT_Canopy_FP As Object
        Dim rGAS_ADT_No_Canopy_FP As Object
        Dim rGAS_Self_Canopy_FP As Object
        Dim rGAS_Self_No_Canopy_FP As Object
        Dim nGAS_ADT_Canopy_FP As Double
        Dim nGAS_ADT_No_Canopy_FP As Double
        Dim nGAS_Self_Canopy_FP As Double
        Dim nGAS_Self_No_Canopy_FP As Double
        Dim nGAS_CoverdFP, nGAS_NotCoverdFP, nGAS_Scr, nGAS_SelfServeScore As Double
        Dim rFCT_LAYOUT, rBYPASS_LANES As Double
        Dim rMISC_SERVICES As Double
        Dim rWSHSELECTION As Double
        Dim rTOTAL_POINTS As Double
        Dim gas_val As Object
        Dim gas_val1 As Object
        Dim gas_val2 As Object
        Dim gas_val3 As Object
        Dim gas_val4 As Object
        Dim gas_val5 As Object


        'calculating storage score

        rGAS_StorageScore = 0
        ' Lot part of the storage score. With front 5 and depth 5, the sum is 6.6 + 5.4 = 12, and
        ' 1.5 × 12 = 18. With 10 and 10, the result is 36, which is capped to 21.6. The cap
        ' applies only here, before the rating adjustments.
        gas_val = LOTFRONT * 1.32 + LOTDEPTH * 1.08
        rGAS_StorageScore += 1.5 * gas_val
        If rGAS_StorageScore > 21.6 Then rGAS_StorageScore = 21.6

        ' Accessibility 1 lowers the score and 2–5 raise it. Zero, and any value outside 0–5,
        ' leaves the score unchanged because there is no Else branch.
        gas_val = ACCESSIBILITY_RATING
        If gas_val = 0 Then
            rGAS_StorageScore = rGAS_StorageScore 'No adjustment
        ElseIf gas_val = 1 Then
            rGAS_StorageScore = rGAS_StorageScore - 5
        ElseIf gas_val = 2 Then
            rGAS_StorageScore = rGAS_StorageScore + 5
        ElseIf gas_val = 3 Then
            rGAS_StorageScore = rGAS_StorageScore + 15
        ElseIf gas_val = 4 Then
            rGAS_StorageScore = rGAS_StorageScore + 22
        ElseIf gas_val = 5 Then
            rGAS_StorageScore = rGAS_StorageScore + 26
        End If

        ' Visibility has no case for 0, so 0 and any value outside 1–5 add nothing.
        gas_val = VISIBILITY_RATING
        If gas_val = 1 Then
            rGAS_StorageScore = rGAS_StorageScore - 5
        ElseIf gas_val = 2 Then
            rGAS_StorageScore = rGAS_StorageScore + 5
        ElseIf gas_val = 3 Then
            rGAS_StorageScore = rGAS_StorageScore + 10
        ElseIf gas_val = 4 Then
            rGAS_StorageScore = rGAS_StorageScore + 14
        ElseIf gas_val = 5 Then
            rGAS_StorageScore = rGAS_StorageScore + 17
        End If

        ' Appearance uses the same pattern as visibility and carries the largest rating bonus, 30
        ' at level 5.
        gas_val = APPEARANCE_RATING
        If gas_val = 1 Then
            rGAS_StorageScore = rGAS_StorageScore - 5
        ElseIf gas_val = 2 Then
            rGAS_StorageScore = rGAS_StorageScore + 6
        ElseIf gas_val = 3 Then
            rGAS_StorageScore = rGAS_StorageScore + 14
        ElseIf gas_val = 4 Then
            rGAS_StorageScore = rGAS_StorageScore + 26
        ElseIf gas_val = 5 Then
            rGAS_StorageScore = rGAS_StorageScore + 30
        End If

        ' The result is matched against 0–5 only; any other value adds nothing.
        gas_val1 = NZ(INTERSTATE_AWARENESS_RATING, 0)
        If gas_val1 = 0 Then
            rGAS_StorageScore = rGAS_StorageScore
        ElseIf gas_val1 = 1 Then
            rGAS_StorageScore = rGAS_StorageScore + 2.5
        ElseIf gas_val1 = 2 Then
            rGAS_StorageScore = rGAS_StorageScore + 3
        ElseIf gas_val1 = 3 Then
            rGAS_StorageScore = rGAS_StorageScore + 4
        ElseIf gas_val1 = 4 Then
            rGAS_StorageScore = rGAS_StorageScore + 5.5
        ElseIf gas_val1 = 5 Then
            rGAS_StorageScore = rGAS_StorageScore + 7.5
        End If

        ' This is the last storage adjustment. The maximum storage score is 21.6 + 26 + 17 + 30 +
        ' 7.5 + 9 = 111.1.
        gas_val2 = NZ(INTERSTATE_CONVENIENCE_RATING, 0)
        If gas_val2 = 0 Then
            rGAS_StorageScore = rGAS_StorageScore
        ElseIf gas_val2 = 1 Then
            rGAS_StorageScore = rGAS_StorageScore + 3
        ElseIf gas_val2 = 2 Then
            rGAS_StorageScore = rGAS_StorageScore + 4
        ElseIf gas_val2 = 3 Then
            rGAS_StorageScore = rGAS_StorageScore + 5
        ElseIf gas_val2 = 4 Then
            rGAS_StorageScore = rGAS_StorageScore + 7
        ElseIf gas_val2 = 5 Then
            rGAS_StorageScore = rGAS_StorageScore + 9
        End If

        'storage score completed

        '--calculating gas_ADT
        'Strat 2008-10-15
        '--Forcourt left side
        rGAS_ADT_Canopy_FP = GAS_ATTD_CANOPY_FP
        ' Tiered curve with diminishing returns: 1–10 count in full, 11–18 count at 0.75 each
        ' above 10, and 19–22 count at 0.5 each above 18. For example, 14 gives 10 + 4 × 0.75 =
        ' 13, and 20 gives 16 + 2 × 0.5 = 17. Values above 22, negatives, and non-whole values
        ' such as 10.5 match no listed case and fall to 18.
        gas_val3 = rGAS_ADT_Canopy_FP

        Select Case gas_val3
            Case 0
                nGAS_ADT_Canopy_FP = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                nGAS_ADT_Canopy_FP = rGAS_ADT_Canopy_FP * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                nGAS_ADT_Canopy_FP = 10 + (rGAS_ADT_Canopy_FP - 10) * 0.75
            Case 19, 20, 21, 22
                nGAS_ADT_Canopy_FP = 16 + (rGAS_ADT_Canopy_FP - 18) * 0.5
            Case Else
                nGAS_ADT_Canopy_FP = 18

        End Select

        '--Forcourt right side
        rGAS_ADT_No_Canopy_FP = GAS_ATTD_NO_CANOPY_FP
        ' Same curve as above, applied to the attended no-canopy count.
        gas_val4 = rGAS_ADT_No_Canopy_FP

        Select Case gas_val4
            Case 0
                nGAS_ADT_No_Canopy_FP = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                nGAS_ADT_No_Canopy_FP = rGAS_ADT_No_Canopy_FP * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                nGAS_ADT_No_Canopy_FP = 10 + (rGAS_ADT_No_Canopy_FP - 10) * 0.75
            Case 19, 20, 21, 22
                nGAS_ADT_No_Canopy_FP = 16 + (rGAS_ADT_No_Canopy_FP - 18) * 0.5
            Case Else
                nGAS_ADT_No_Canopy_FP = 18
        End Select


        'left car market covered
        rGAS_Self_Canopy_FP = GAS_SELF_CANOPY_FP
        ' gas_val5 is reused for the next curve; only the current value matters.
        gas_val5 = rGAS_Self_Canopy_FP

        Select Case gas_val5

            Case 0
                nGAS_Self_Canopy_FP = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                nGAS_Self_Canopy_FP = rGAS_Self_Canopy_FP * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                nGAS_Self_Canopy_FP = 10 + (rGAS_Self_Canopy_FP - 10) * 0.75
            Case 19, 20, 21, 22
                nGAS_Self_Canopy_FP = 16 + (rGAS_Self_Canopy_FP - 18) * 0.5
            Case Else
                nGAS_Self_Canopy_FP = 18
        End Select

        'right car market not covered
        rGAS_Self_No_Canopy_FP = GAS_SELF_NO_CANOPY_FP
        gas_val5 = rGAS_Self_No_Canopy_FP

        Select Case gas_val5
            Case 0
                nGAS_Self_No_Canopy_FP = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                nGAS_Self_No_Canopy_FP = rGAS_Self_No_Canopy_FP * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                nGAS_Self_No_Canopy_FP = 10 + (rGAS_Self_No_Canopy_FP - 10) * 0.75
            Case 19, 20, 21, 22
                nGAS_Self_No_Canopy_FP = 16 + (rGAS_Self_No_Canopy_FP - 18) * 0.5
            Case Else
                nGAS_Self_No_Canopy_FP = 18
        End Select

        'ADT part completed
        nGAS_CoverdFP = 0
        nGAS_NotCoverdFP = 0
        ' Self-serve tiered counts form one group and attended counts the other. Canopy positions
        ' weigh 7 and no-canopy positions 3.5, so 18 in every slot gives 189 + 189 = 378.
        nGAS_CoverdFP = (nGAS_Self_Canopy_FP * 7) + (nGAS_Self_No_Canopy_FP * 3.5)
        nGAS_NotCoverdFP = (nGAS_ADT_Canopy_FP * 7) + (nGAS_ADT_No_Canopy_FP * 3.5)
        nGAS_TotalFP1 = nGAS_CoverdFP + nGAS_NotCoverdFP

        'start 20090218
        nGAS_TotalFP = nGAS_TotalFP1
        ' Caps the weighted position total at 126. For example, 10 self-serve canopy positions
        ' give 70, which passes through unchanged.
        If nGAS_TotalFP > 126 Then nGAS_Scr = 126 Else nGAS_Scr = nGAS_TotalFP
        'end 20090218

        nGAS_TotalADT = GAS_ATTD_CANOPY_FP + GAS_ATTD_NO_CANOPY_FP + GAS_SELF_CANOPY_FP + GAS_SELF_NO_CANOPY_FP
        ' Shares divide the raw octane counts by the raw position counts, not the tiered values.
        ' When the total is zero the shares keep their default of 0, which avoids a division by
        ' zero and makes every octane score 0.
        If nGAS_TotalADT <> 0 Then
            nGAS_ADTOct1Shr = GAS_OCT1_SFP / nGAS_TotalADT
            nGAS_ADTOct2Shr = GAS_OCT2_SFP / nGAS_TotalADT
            nGAS_ADTOct3Shr = GAS_OCT3_SFP / nGAS_TotalADT
        End If

        ' For example, a capped total of 70 with all 10 positions offering octane 1 gives a share
        ' of 1 and an octane 1 score of 70.
        rGAS_OCT1_Score = nGAS_Scr * nGAS_ADTOct1Shr
        rGAS_OCT2_Score = nGAS_Scr * nGAS_ADTOct2Shr
        rGAS_OCT3_Score = nGAS_Scr * nGAS_ADTOct3Shr


        ' Continuing the example: with ratio 100 for grade 1 and 0 for the others, 0.01 × 70 × 100
        ' = 70. Multiplying by 1.35 gives 94.5, which is under the 138.6 cap.
        nGAS_SelfServeScore = 0.01 * ((rGAS_OCT1_Score * MKT_PRODUCT_RATIO_GAS_GRD1) + (rGAS_OCT2_Score * MKT_PRODUCT_RATIO_GAS_GRD2) + (rGAS_OCT3_Score * MKT_PRODUCT_RATIO_GAS_GRD3))

        nGAS_SelfServeScore = nGAS_SelfServeScore * 1.35

        If nGAS_SelfServeScore > 138.6 Then nGAS_SelfServeScore = 138.6

        ' The forecourt score carries the whole storage score forward, so every later bonus builds
        ' on it.
        rGAS_ForecourtScore = rGAS_StorageScore + (nGAS_SelfServeScore)

        '------Forecourt Layout------

        rFCT_LAYOUT = FORECOURT_LAYOUT
        gas_val = rFCT_LAYOUT
        ' Layout 3 earns the largest bonus, 23, and is also the only layout that skips the
        ' bypass-lane bonus below. Zero and unlisted values add nothing.
        If gas_val = 0 Then
            rGAS_ForecourtScore = rGAS_ForecourtScore
        ElseIf gas_val = 1 Then
            rGAS_ForecourtScore = rGAS_ForecourtScore + 6
        ElseIf gas_val = 2 Then
            rGAS_ForecourtScore = rGAS_ForecourtScore + 4
        ElseIf gas_val = 3 Then
            rGAS_ForecourtScore = rGAS_ForecourtScore + 23
        ElseIf gas_val = 4 Then
            rGAS_ForecourtScore = rGAS_ForecourtScore + 8
        ElseIf gas_val = 5 Then
            rGAS_ForecourtScore = rGAS_ForecourtScore + 2
        End If
        If FORECOURT_LAYOUT <> 3 Then
            '------Bypass Lanes------
            rBYPASS_LANES = BYPASS_LANES
            gas_val = rBYPASS_LANES
            ' Any value other than 0–4, including negatives and anything above 4, reaches the Else
            ' branch and adds 13.
            If gas_val = 0 Then
                rGAS_ForecourtScore = rGAS_ForecourtScore
            ElseIf gas_val = 1 Then
                rGAS_ForecourtScore = rGAS_ForecourtScore + 2
            ElseIf gas_val = 2 Then
                rGAS_ForecourtScore = rGAS_ForecourtScore + 5
            ElseIf gas_val = 3 Then
                rGAS_ForecourtScore = rGAS_ForecourtScore + 8
            ElseIf gas_val = 4 Then
                rGAS_ForecourtScore = rGAS_ForecourtScore + 11
            Else
                rGAS_ForecourtScore = rGAS_ForecourtScore + 13
            End If
        End If
        ' Store features accumulate separately from the forecourt score and are added together at
        ' the end. A selling area of 0 or outside 1–5 adds nothing.
        rMISC_SERVICES = 0

        '------ Cstr Selling Area--
        Select Case CST_SELLING_AREA
            Case 1
                rMISC_SERVICES += 1
            Case 2
                rMISC_SERVICES += 3
            Case 3
                rMISC_SERVICES += 5
            Case 4
                rMISC_SERVICES += 6
            Case 5
                rMISC_SERVICES += 6
        End Select

        '------ Cstr Inside Appearance--
        Select Case CST_INSIDE_APPEARANCE
            Case 0, 1
                rMISC_SERVICES += 0
            Case 2
                rMISC_SERVICES += 1
            Case 3
                rMISC_SERVICES += 2
            Case 4
                rMISC_SERVICES += 3
            Case 5
                rMISC_SERVICES += 3
        End Select
        '------ Cstr Cooler Doors--

        Select Case CST_COOLER_DOORS
            Case 0
                rMISC_SERVICES = rMISC_SERVICES + 0
            Case 1
                rMISC_SERVICES = rMISC_SERVICES + 6
            Case 2
                rMISC_SERVICES = rMISC_SERVICES + 13
            Case 3
                rMISC_SERVICES = rMISC_SERVICES + 22
            Case 4
                rMISC_SERVICES = rMISC_SERVICES + 28
            Case 5
                rMISC_SERVICES = rMISC_SERVICES + 31
            Case 6
                rMISC_SERVICES = rMISC_SERVICES + 34
            Case 7
                rMISC_SERVICES = rMISC_SERVICES + 37
            Case Else
                rMISC_SERVICES = rMISC_SERVICES + 40
        End Select
        '------ adding Fast Food Module --
        If CST_FF_MODULE = 1 Then rMISC_SERVICES = rMISC_SERVICES + 3

        ' Running total: forecourt score plus store features. Car wash and services are added
        ' next.
        cGAS_TotalScore2 = rGAS_ForecourtScore + rMISC_SERVICES
        '--Car Wash
        rWSHSELECTION = 0

        'car wash auto always selected
        If WSH_BY_HAND = 1 Then rWSHSELECTION = rWSHSELECTION + 1
        ' Wash options are summed and capped at 8. For example, brush + cloth + brushless = 12,
        ' which becomes 8.
        If WSH_BRUSH = 1 Then rWSHSELECTION = rWSHSELECTION + 3
        If WSH_CLOTH = 1 Then rWSHSELECTION = rWSHSELECTION + 4
        If WSH_BRUSHLESS = 1 Then rWSHSELECTION = rWSHSELECTION + 5
        If WSH_DRYER = 1 Then rWSHSELECTION = rWSHSELECTION + 1
        If WSH_UNDERBODY = 1 Then rWSHSELECTION = rWSHSELECTION + 1
        If WSH_WAX = 1 Then rWSHSELECTION = rWSHSELECTION + 1

        If rWSHSELECTION > 8 Then rWSHSELECTION = 8
        ' The facility type scales the capped options by 1.25 or 0.75, and bay count then scales
        ' them by 1.2 or 1.3. The largest reachable value is 8 × 1.25 × 1.3 = 13, which matches
        ' the cap below.
        If WSH_FAC_TYPE = 2 Then
            rWSHSELECTION = rWSHSELECTION * 1.25
        ElseIf WSH_FAC_TYPE = 1 Then
            rWSHSELECTION = rWSHSELECTION * 0.75
        End If


        Select Case WSH_BAYS
            Case 0, 1
                rWSHSELECTION = rWSHSELECTION
            Case 2
                rWSHSELECTION = rWSHSELECTION * 1.2
            Case Else
                rWSHSELECTION = rWSHSELECTION * 1.3

        End Select
        If rWSHSELECTION > 13 Then rWSHSELECTION = 13
        cGAS_TotalScore2 = cGAS_TotalScore2 + rWSHSELECTION
        '--Car Wash

        '---Services
        If SERV_AUTO_REPAIR_BAYS > 0 Then cGAS_TotalScore2 = cGAS_TotalScore2 - 5 '--Dis-service
        ' Quick oil change bays add 2. Normal bays add 1 only when there are no quick bays, so the
        ' two never stack.
        If QUICK_OIL_CHANGE_BAYS > 0 Then cGAS_TotalScore2 = cGAS_TotalScore2 + 2
        If QUICK_OIL_CHANGE_BAYS = 0 Then
            If NORMAL_OIL_CHANGE_BAYS > 0 Then cGAS_TotalScore2 = cGAS_TotalScore2 + 1
        End If

        ' Registers score only when self-serve nozzles exist. Two or more registers, and negative
        ' counts via Case Else, add 6.
        If GAS_SELF_NOZZLES > 0 Then
            Select Case NO_OF_REGISTERS
                Case 1
                    cGAS_TotalScore2 = cGAS_TotalScore2 + 3
                Case 0
                    cGAS_TotalScore2 = cGAS_TotalScore2 + 0
                Case 2
                    cGAS_TotalScore2 = cGAS_TotalScore2 + 6
                Case Else
                    cGAS_TotalScore2 = cGAS_TotalScore2 + 6
            End Select
        End If
        If QSR_Drive_Up = 1 Then cGAS_TotalScore2 = cGAS_TotalScore2 + 3

        ' The Double total is returned as Object because of the function's untyped declaration.
        rTOTAL_POINTS = cGAS_TotalScore2
        Return rTOTAL_POINTS


    End Function

End Module
