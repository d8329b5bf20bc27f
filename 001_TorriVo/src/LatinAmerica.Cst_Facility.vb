Partial Module LatinAmerica

    ''' <summary>
    ''' Builds a facility score from module-level site values. Each attribute adds or subtracts a
    ''' fixed number of points in QSR, and the raw total is then multiplied by parking and
    ''' selling-area factors. All locals are Object, so the arithmetic and comparisons are resolved
    ''' at run time on whatever types those module values hold.
    ''' </summary>
    Private Function Cst_FacilityScore()
        Dim GasAttdInside As Object
        Dim GasAttdNoInside As Object
        Dim gasself As Object
        Dim gasselfno As Object
        ' QSR is the running raw score, and every block below adds to it. The final scaling step
        ' must stay last, since it multiplies whatever has been added before it.
        Dim QSR As Object = 0
        Dim TmpUtility_inside As Object
        Dim In_Appearance As Object
        Dim TmpUtility_out As Object
        Dim Cooler_Score As Object
        Dim gondolas As Object
        Dim Acc As Object
        Dim Visi As Object
        Dim Appear As Object
        Dim INTER As Object
        Dim CONVE As Object
        Dim TOTALFAC As Object
        Dim FUEL_POSITIONS As Object
        Dim TOTLASCORE As Object
        Dim TOTLASGAS As Object
        Dim TOTLASPOINTS As Object

        ' Only a value of exactly 1 adds the 3 drive-up points; any other value adds nothing.
        If QSR_Drive_Up = 1 Then QSR += 3

        TmpUtility_inside = 0
        ' Each seat is worth a quarter point, so the 10-point cap is reached at 40 seats.
        TmpUtility_inside = (QSR_INSIDE_SEATS + CST_SEATS) * 0.25
        If TmpUtility_inside > 10 Then TmpUtility_inside = 10
        QSR += TmpUtility_inside

        ' TmpUtility_out gathers the in-store items (inside appearance, cooler doors, food and
        ' drink extras, gondolas) and is added to QSR once, after the gondola count.
        TmpUtility_out = 0

        In_Appearance = CST_INSIDE_APPEARANCE

        ' Inside appearance values outside 0 to 5 add nothing.
        If In_Appearance = 0 Or In_Appearance = 1 Then
            TmpUtility_out += 0
        ElseIf In_Appearance = 2 Then
            TmpUtility_out += 2
        ElseIf In_Appearance = 3 Then
            TmpUtility_out += 4
        ElseIf In_Appearance = 4 Then
            TmpUtility_out += 6
        ElseIf In_Appearance = 5 Then
            TmpUtility_out += 8
        End If

        ' Cooler-door points rise in steps that shrink after 3 doors: 3 doors give 22 and 4 give
        ' 28. The Else branch catches every other value, so 8 or more doors, and also negative or
        ' fractional counts, give the top 40.
        Cooler_Score = CST_COOLER_DOORS

        If Cooler_Score = 0 Then
            TmpUtility_out += 0
        ElseIf Cooler_Score = 1 Then
            TmpUtility_out += 6
        ElseIf Cooler_Score = 2 Then
            TmpUtility_out += 13
        ElseIf Cooler_Score = 3 Then
            TmpUtility_out += 22
        ElseIf Cooler_Score = 4 Then
            TmpUtility_out += 28
        ElseIf Cooler_Score = 5 Then
            TmpUtility_out += 31
        ElseIf Cooler_Score = 6 Then
            TmpUtility_out += 34
        ElseIf Cooler_Score = 7 Then
            TmpUtility_out += 37
        Else
            TmpUtility_out += 40
        End If

        ' Each of these three extras counts only when its flag equals exactly 1.
        If CST_FF_MODULE = 1 Then TmpUtility_out += 8
        If CST_WINE_LIQUOR = 1 Then TmpUtility_out += 5
        If CST_HOT_DRINKS = 1 Then TmpUtility_out += 5

        gondolas = CST_GONDOLAS_SIZE

        If gondolas = 1 Then
            TmpUtility_out += 2
        ElseIf gondolas = 2 Then
            TmpUtility_out += 3
        ElseIf gondolas = 3 Then
            ' Gondola sizes outside 1 to 3 add nothing.
            TmpUtility_out += 5
        Else
            TmpUtility_out = TmpUtility_out
        End If

        ' Each gondola adds 2 points with no cap, on top of the size bonus.
        TmpUtility_out += (CST_GONDOLAS * 2)
        ' The in-store subtotal joins the seat and drive-up points here. Example: 2 cooler doors,
        ' appearance 3 and 4 gondolas of size 2 give 13 + 4 + 3 + 8 = 28.
        QSR = QSR + TmpUtility_out

        Acc = ACCESSIBILITY_RATING

        ' A rating of 1 costs 5 points, while 0 and any value outside 0 to 5 leave the score
        ' unchanged, so an unrated site scores above a poorly rated one.
        If Acc = 0 Then
            QSR = QSR
        ElseIf Acc = 1 Then  ' Poor
            QSR = QSR - 5
        ElseIf Acc = 2 Then ' Fair
            QSR = QSR + 5
        ElseIf Acc = 3 Then  'Good
            QSR = QSR + 10
        ElseIf Acc = 4 Then ' Very Good
            QSR = QSR + 14
        ElseIf Acc = 5 Then
            QSR = QSR + 17
        End If

        Visi = VISIBILITY_RATING

        ' Visibility follows the same pattern: 1 subtracts 3, and 0 or any unlisted value adds
        ' nothing.
        If Visi = 1 Then
            QSR = QSR - 3
        ElseIf Visi = 2 Then
            QSR = QSR + 3
        ElseIf Visi = 3 Then
            QSR = QSR + 8
        ElseIf Visi = 4 Then
            QSR = QSR + 12
        ElseIf Visi = 5 Then
            QSR = QSR + 15
        End If

        Appear = APPEARANCE_RATING

        ' Appearance carries the widest spread of the site ratings, from minus 5 to plus 30; the
        ' step from 3 to 4 alone is worth 12 points.
        If Appear = 1 Then
            QSR = QSR - 5
        ElseIf Appear = 2 Then
            QSR = QSR + 6
        ElseIf Appear = 3 Then
            QSR = QSR + 14
        ElseIf Appear = 4 Then
            QSR = QSR + 26
        ElseIf Appear = 5 Then
            QSR = QSR + 30
        End If

        INTER = INTERSTATE_AWARENESS_RATING

        ' Ratings 1 and 4 add half points (2.5 and 5.5); 0 and values outside 0 to 5 add nothing.
        If INTER = 0 Then
            QSR = QSR
        ElseIf INTER = 1 Then
            QSR = QSR + 2.5
        ElseIf INTER = 2 Then
            QSR = QSR + 3
        ElseIf INTER = 3 Then
            QSR = QSR + 4
        ElseIf INTER = 4 Then
            QSR = QSR + 5.5
        ElseIf INTER = 5 Then
            QSR = QSR + 7.5
        End If

        CONVE = INTERSTATE_CONVENIENCE_RATING

        ' Convenience adds between 3 and 9 points for ratings 1 to 5; unlike accessibility, no
        ' rating subtracts.
        If CONVE = 0 Then
            QSR = QSR
        ElseIf CONVE = 1 Then
            QSR = QSR + 3
        ElseIf CONVE = 2 Then
            QSR = QSR + 4
        ElseIf CONVE = 3 Then
            QSR = QSR + 5
        ElseIf CONVE = 4 Then
            QSR = QSR + 7
        ElseIf CONVE = 5 Then
            QSR = QSR + 9
        End If

        TOTALFAC = NO_OF_REGISTERS

        ' Registers beyond 2 add nothing more: every value other than 0 and 1, negatives included,
        ' falls to the Else and adds 6.
        If TOTALFAC = 0 Then
            QSR = QSR + 0
        ElseIf TOTALFAC = 1 Then
            QSR = QSR + 3
        ElseIf TOTALFAC = 2 Then
            QSR = QSR + 6
        Else
            QSR = QSR + 6
        End If

        ' The same variable is reused for the four fuel-position counts in turn, and each Select
        ' applies the identical tier curve, so a change to the curve must be made in all four.
        FUEL_POSITIONS = GAS_ATTD_CANOPY_FP
        Select Case FUEL_POSITIONS

            Case 0
                GasAttdInside = 0

            ' Tiers join without jumps: 10 positions score 10, 18 score 16 and 22 score 18. Any
            ' value not listed, including negatives, fractions and counts above 22, scores 18.
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10

                GasAttdInside = FUEL_POSITIONS * 1

            Case 11, 12, 13, 14, 15, 16, 17, 18

                ' Example: 14 positions give 10 + 4 * 0.75 = 13.
                GasAttdInside = 10 + ((FUEL_POSITIONS - 10) * 0.75)

            Case 19, 20, 21, 22

                GasAttdInside = 16 + ((FUEL_POSITIONS - 18) * 0.5)

            Case Else

                GasAttdInside = 18

        End Select

        ' Attended positions without a canopy, scored on the same curve as above.
        FUEL_POSITIONS = GAS_ATTD_NO_CANOPY_FP
        Select Case FUEL_POSITIONS

            Case 0
                GasAttdNoInside = 0

            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10

                GasAttdNoInside = FUEL_POSITIONS * 1

            Case 11, 12, 13, 14, 15, 16, 17, 18

                GasAttdNoInside = 10 + ((FUEL_POSITIONS - 10) * 0.75)

            Case 19, 20, 21, 22

                GasAttdNoInside = 16 + ((FUEL_POSITIONS - 18) * 0.5)

            Case Else

                GasAttdNoInside = 18

        End Select

        ' Self-service positions under a canopy.
        FUEL_POSITIONS = GAS_SELF_CANOPY_FP
        Select Case FUEL_POSITIONS

            Case 0
                gasself = 0

            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10

                gasself = FUEL_POSITIONS * 1

            Case 11, 12, 13, 14, 15, 16, 17, 18

                gasself = 10 + ((FUEL_POSITIONS - 10) * 0.75)

            Case 19, 20, 21, 22

                gasself = 16 + ((FUEL_POSITIONS - 18) * 0.5)

            Case Else

                gasself = 18

        End Select

        ' Self-service positions without a canopy.
        FUEL_POSITIONS = GAS_SELF_NO_CANOPY_FP
        Select Case FUEL_POSITIONS

            Case 0
                gasselfno = 0

            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10

                gasselfno = FUEL_POSITIONS * 1

            Case 11, 12, 13, 14, 15, 16, 17, 18

                gasselfno = 10 + ((FUEL_POSITIONS - 10) * 0.75)

            Case 19, 20, 21, 22

                gasselfno = 16 + ((FUEL_POSITIONS - 18) * 0.5)

            Case Else

                gasselfno = 18

        End Select

        TOTLASCORE = 0

        Dim TOTLASCORE_TMP As Object = 0

        ' A position under a canopy is worth twice one without. Example: 10 self-service canopy
        ' positions give 70.
        TOTLASCORE = (gasself * 7) + (gasselfno * 3.5)

        ' Attended positions carry the same weights as self-service ones, so the split between
        ' them changes nothing; only canopy or no canopy does.
        TOTLASCORE_TMP = (GasAttdInside * 7) + (GasAttdNoInside * 3.5)

        ' Example: 10 self-service canopy and 10 attended canopy positions give 70 + 70 = 140,
        ' which the cap below cuts to 126.
        TOTLASGAS = TOTLASCORE + TOTLASCORE_TMP

        TOTLASPOINTS = TOTLASGAS

        ' The cap applies to the combined total before halving, so fuel adds at most 63 points
        ' before the pump factor.
        If TOTLASPOINTS > 126 Then
            TOTLASPOINTS = 126
        End If

        ' Continuing the example, the capped 126 halves to 63, and pump type 2 then leaves 63 *
        ' 0.9 = 56.7.
        TOTLASPOINTS = TOTLASPOINTS * 0.5

        ' Pump types other than 1 to 3 keep the full points; type 1 cuts them by 15%.
        If Type_Of_Pumps = 1 Then
            TOTLASPOINTS = TOTLASPOINTS * 0.85
        ElseIf Type_Of_Pumps = 2 Then
            TOTLASPOINTS = TOTLASPOINTS * 0.9
        ElseIf Type_Of_Pumps = 3 Then
            TOTLASPOINTS = TOTLASPOINTS * 0.95
        End If

        ' Fuel points join the raw score here, before the layout points and the final scaling.
        QSR = QSR + TOTLASPOINTS

        '-----------------------------------------FORE COURT LAYOUT---------------------------------------------------------------------------------------------
        Dim TOTLFOREOURT As Object
        Dim QSR_POINTS As Object

        TOTLFOREOURT = (FORECOURT_LAYOUT)

        ' Layout codes are not ranked by value: 3 scores highest and 5 lowest. Codes outside 0 to
        ' 5 add nothing.
        If TOTLFOREOURT = 0 Then
            QSR = QSR
        ElseIf TOTLFOREOURT = 1 Then
            QSR = QSR + 3
        ElseIf TOTLFOREOURT = 2 Then
            QSR = QSR + 2
        ElseIf TOTLFOREOURT = 3 Then
            QSR = QSR + 5
        ElseIf TOTLFOREOURT = 4 Then
            QSR = QSR + 4
        ElseIf TOTLFOREOURT = 5 Then
            QSR = QSR + 1
        End If

        ' Parking and selling area scale the score; a value of zero in either gives a factor of 1.
        ' Example: raw 50, 9 spaces, 99 m² gives 50 * 10^0.3 (about 1.995) * 100^0.5 (10) / 2.5,
        ' about 399.
        QSR = (((QSR * (((CST_DED_PARK_SPACES) + 1) ^ 0.3))) * (((CST_SELLING_AREA) + 1) ^ 0.5)) / 2.5

        ' The returned value is the scaled score; the raw point total is not kept once the scaling
        ' above has replaced it.
        QSR_POINTS = QSR

        Return QSR_POINTS
    End Function

End Module
