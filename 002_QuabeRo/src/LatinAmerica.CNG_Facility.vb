' Builds a single numeric site score for a CNG facility by adding points, one section after
' another, into a running facilityScore. The inputs are module-level ratings, counts and flags,
' which must be set before the call. Each section maps an input to points through a Select Case
' table or an If. Some sections are capped. Version1 decides which appearance rating is read and
' whether the location-type bonus applies. The CNG canopy figures go through a diminishing-returns
' curve and are then scaled by MKT_PRODUCT_RATIO_CNG. The function returns the sum by assigning it
' to its own name.
Partial Public Module LatinAmerica
    Private Function CNG_FacilityScore()
        Dim facilityScore
        Dim cngCanopySF
        Dim adjustedCanopySF
        Dim cngNoCanopySF
        Dim adjustedNoCanopySF
        Dim maxCanopyNoCanopySF
        Dim total
        Dim salesTotal
        Dim tempTotal
        Dim ProdRatio

        ' ProdRatio is used only to scale the canopy-based sales term further down.
        ProdRatio = MKT_PRODUCT_RATIO_CNG
        'Site
        facilityScore = 0

        'Potential Sales
        '1: Lot Size
        tempTotal = 1.5 * ((LOTFRONT * 1.32) + (LOTDEPTH * 1.08))
        ' The lot term is capped at 21.6. For example, LOTFRONT 10 and LOTDEPTH 5 give 1.5 * (13.2
        ' + 5.4) = 27.9, which is reduced to 21.6.
        If tempTotal > 21.6 Then tempTotal = 21.6
        facilityScore = facilityScore + tempTotal

        'Access
        '1.1 Intersection

        Select Case NZ(GNV_ACCESS_RATE, 0)
            ' A rating of 1 subtracts points. A value outside 0 to 5 matches no case and leaves
            ' the score unchanged.
            Case 0
                facilityScore = facilityScore
            Case 1
                facilityScore = facilityScore - 5
            Case 2
                facilityScore = facilityScore + 5
            Case 3
                facilityScore = facilityScore + 15
            Case 4
                facilityScore = facilityScore + 22
            Case 5
                facilityScore = facilityScore + 26
        End Select
        ' This rating is not passed through NZ and has no Case 0, so 0 or any out-of-range value
        ' adds nothing.
        Select Case VISIBILITY_RATING
            Case 1
                facilityScore = facilityScore - 5
            Case 2
                facilityScore = facilityScore + 5
            Case 3
                facilityScore = facilityScore + 10
            Case 4
                facilityScore = facilityScore + 14
            Case 5
                facilityScore = facilityScore + 17
        End Select
        ' Both branches use the same point table; only the source rating changes. Version 5 and
        ' later read GNV_APPEARANCE, and earlier versions read APPEARANCE_RATING.
        If Version1 >= 5 Then
            Select Case GNV_APPEARANCE
                Case 1
                    facilityScore = facilityScore - 5
                Case 2
                    facilityScore = facilityScore + 6
                Case 3
                    facilityScore = facilityScore + 14
                Case 4
                    facilityScore = facilityScore + 26
                Case 5
                    facilityScore = facilityScore + 30
            End Select
        Else
            Select Case APPEARANCE_RATING
                Case 1
                    facilityScore = facilityScore - 5
                Case 2
                    facilityScore = facilityScore + 6
                Case 3
                    facilityScore = facilityScore + 14
                Case 4
                    facilityScore = facilityScore + 26
                Case 5
                    facilityScore = facilityScore + 30
            End Select
        End If

        ' The +10 bonus for TYPE_LOCATION 6 applies only from Version1 5 onward.
        If Version1 >= 5 And TYPE_LOCATION = 6 Then
            facilityScore = facilityScore + 10
        End If

        Select Case INTERSTATE_AWARENESS_RATING
            Case 0
                facilityScore = facilityScore
            Case 1
                facilityScore = facilityScore + 2.5
            Case 2
                facilityScore = facilityScore + 3
            Case 3
                facilityScore = facilityScore + 4
            Case 4
                facilityScore = facilityScore + 5.5
            Case 5
                facilityScore = facilityScore + 7.5
        End Select
        Select Case INTERSTATE_CONVENIENCE_RATING
            Case 0
                facilityScore = facilityScore
            Case 1
                facilityScore = facilityScore + 3
            Case 2
                facilityScore = facilityScore + 4
            Case 3
                facilityScore = facilityScore + 5
            Case 4
                facilityScore = facilityScore + 7
            Case 5
                facilityScore = facilityScore + 9
        End Select


        cngCanopySF = CNG_CANOPY_SFP
        ' Diminishing returns: values 1–10 count in full, 11–18 count at 0.75 each, and 19–22
        ' count at 0.5 each. For example, 14 becomes 10 + 4 * 0.75 = 13, and 20 becomes 16 + 2 *
        ' 0.5 = 17. 22 gives 18, the same as Case Else, so the curve has no jump there. Only the
        ' listed whole numbers match, so fractions and negatives also land in Case Else and get
        ' 18.
        Select Case cngCanopySF
            Case Is = 0
                adjustedCanopySF = 0
            Case Is = 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                adjustedCanopySF = cngCanopySF * 1
            Case Is = 11, 12, 13, 14, 15, 16, 17, 18
                adjustedCanopySF = 10 + ((cngCanopySF - 10) * 0.75)
            Case Is = 19, 20, 21, 22
                adjustedCanopySF = 16 + ((cngCanopySF - 18) * 0.5)
            Case Else
                adjustedCanopySF = 18
        End Select

        ' The no-canopy count uses the same curve as the canopy count above.
        cngNoCanopySF = CNG_NO_CANOPY_SFP
        Select Case cngNoCanopySF
            Case Is = 0
                adjustedNoCanopySF = 0
            Case Is = 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                adjustedNoCanopySF = cngNoCanopySF * 1
            Case Is = 11, 12, 13, 14, 15, 16, 17, 18
                adjustedNoCanopySF = 10 + ((cngNoCanopySF - 10) * 0.75)
            Case Is = 19, 20, 21, 22
                adjustedNoCanopySF = 16 + ((cngNoCanopySF - 18) * 0.5)
            Case Else
                adjustedNoCanopySF = 18
        End Select

        maxCanopyNoCanopySF = 0
        ' Canopy space is weighted twice as heavily as no-canopy space. Both at the maximum of 18
        ' give 126 + 63 = 189, which is capped to 126 at the next step.
        maxCanopyNoCanopySF = (adjustedCanopySF * 7) + (adjustedNoCanopySF * 3.5)
        total = maxCanopyNoCanopySF
        tempTotal = total

        If tempTotal > 126 Then tempTotal = 126
        salesTotal = tempTotal
        ' The capped sales figure is scaled as a percentage by ProdRatio and then by 1.35. For
        ' example, 126 with ProdRatio 80 gives 100.8 * 1.35 = 136.08, which stays under the cap.
        ' With ProdRatio 100 the result is 170.1, which is cut to 138.6.
        tempTotal = 0.01 * (salesTotal * ProdRatio)
        tempTotal = tempTotal * 1.35
        If tempTotal > 138.6 Then tempTotal = 138.6
        facilityScore = facilityScore + tempTotal

        'Forecourt
        '5.1 forecourt layout
        Select Case NZ(GNV_FORECOURT_LAYOUT, 0)
            ' These points do not rise with the layout number: layout 3 scores highest at 23, and
            ' layout 5 scores lowest at 2.
            Case 0
                facilityScore = facilityScore
            Case 1
                facilityScore = facilityScore + 6
            Case 2
                facilityScore = facilityScore + 4
            Case 3
                facilityScore = facilityScore + 23
            Case 4
                facilityScore = facilityScore + 8
            Case 5
                facilityScore = facilityScore + 2
        End Select

        ' The test reads FORECOURT_LAYOUT, a different variable from the GNV_FORECOURT_LAYOUT
        ' scored above. Bypass lanes count only when that layout isn't 3. Five or more lanes, and
        ' also negative counts, fall to Case Else for 13.
        If FORECOURT_LAYOUT <> 3 Then
            Select Case BYPASS_LANES
                Case 0
                    facilityScore = facilityScore
                Case 1
                    facilityScore = facilityScore + 2
                Case 2
                    facilityScore = facilityScore + 5
                Case 3
                    facilityScore = facilityScore + 8
                Case 4
                    facilityScore = facilityScore + 11
                Case Else
                    facilityScore = facilityScore + 13
            End Select

        End If
        'Star Mkt - Convenience Store
        total = 0
        ' This subtotal collects the convenience-store points before they are added to the score.
        ' Selling areas 4 and 5 score the same.
        Select Case CST_SELLING_AREA
            Case 1
                total = total + 1
            Case 2
                total = total + 3
            Case 3
                total = total + 5
            Case 4
                total = total + 6
            Case 5
                total = total + 6
        End Select
        Select Case CST_INSIDE_APPEARANCE
            Case 0, 1
                total = total + 0
            Case 2
                total = total + 1
            Case 3
                total = total + 2
            Case 4
                total = total + 3
            Case 5
                total = total + 3
        End Select
        ' Eight or more cooler doors, and also any negative value, reach Case Else for the
        ' 40-point maximum.
        Select Case CST_COOLER_DOORS
            Case 0
                total = total + 0
            Case 1
                total = total + 6
            Case 2
                total = total + 13
            Case 3
                total = total + 22
            Case 4
                total = total + 28
            Case 5
                total = total + 31
            Case 6
                total = total + 34
            Case 7
                total = total + 37
            Case Else
                total = total + 40
        End Select

        'FF Module
        If CST_FF_MODULE = 1 Then
            total = total + 3
        End If

        ' The store subtotal is added without a cap; at most 6 + 3 + 40 + 3 = 52.
        facilityScore = facilityScore + total

        'Service bays
        total = 0
        ' The wash features can sum to 16 raw points, but the subtotal is cut to 8 before the type
        ' and bay multipliers.
        If WSH_BY_HAND = 1 Then
            total = total + 1
        End If

        If WSH_BRUSH = 1 Then
            total = total + 3
        End If

        If WSH_CLOTH = 1 Then
            total = total + 4
        End If

        If WSH_BRUSHLESS = 1 Then
            total = total + 5
        End If

        If WSH_DRYER = 1 Then
            total = total + 1
        End If

        If WSH_UNDERBODY = 1 Then
            total = total + 1
        End If

        If WSH_WAX = 1 Then
            total = total + 1
        End If

        If total > 8 Then total = 8

        ' The type multiplier is applied before the bay multiplier. For example, 8 * 1.25 * 1.3 =
        ' 13 exactly, which is the cap, while 8 * 1.25 * 1.2 = 12.
        If WSH_FAC_TYPE = 2 Then
            total = total * 1.25
        ElseIf WSH_FAC_TYPE = 1 Then
            total = total * 0.75
        End If

        Select Case WSH_BAYS
            Case 0, 1
                total = total
            Case 2
                total = total * 1.2
            Case Else
                total = total * 1.3
        End Select

        If total > 13 Then total = 13

        facilityScore = facilityScore + total

        ' Any number of repair bays above zero costs a flat 5 points.
        If SERV_AUTO_REPAIR_BAYS > 0 Then
            facilityScore = facilityScore - 5
        End If

        'Quick Lube
        If QUICK_OIL_CHANGE_BAYS > 0 Then
            facilityScore = facilityScore + 2
        End If
        ' Normal oil-change bays count only when there are no quick-lube bays, so the two bonuses
        ' never stack and this block adds at most 2.
        If QUICK_OIL_CHANGE_BAYS = 0 Then
            If NORMAL_OIL_CHANGE_BAYS > 0 Then
                facilityScore = facilityScore + 1
            End If
        End If

        ' Registers are scored only when CNG_NOZ is positive. Two or more registers, and also
        ' negative values through Case Else, give 6.
        If CNG_NOZ > 0 Then
            Select Case NO_OF_REGISTERS
                Case 1
                    facilityScore = facilityScore + 3
                Case 0
                    facilityScore = facilityScore + 0
                Case 2
                    facilityScore = facilityScore + 6
                Case Else
                    facilityScore = facilityScore + 6
            End Select
        End If

        'QSR
        If QSR_Drive_Up = 1 Then
            facilityScore = facilityScore + 3
        End If

        ' The result can fall below zero. For example, ratings of 1 for access, visibility and
        ' appearance with nothing else scoring give -15.
        CNG_FacilityScore = facilityScore
    End Function

End Module
