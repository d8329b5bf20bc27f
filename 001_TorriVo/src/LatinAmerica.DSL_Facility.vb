' Builds one numeric score from module-level inputs and returns it. It starts from the lot
' frontage and depth, then adds or subtracts fixed amounts chosen by rating codes, pump and nozzle
' counts, store features, wash equipment, oil-change bays, registers and a drive-up flag. Every
' step adds to a single local running total, and no input is changed here. The order of the blocks
' does not affect the result, because the wash cap and the register cap are applied inside their
' own blocks before those blocks add to the total.
Partial Module LatinAmerica

#Region "variables DECLARED"
#End Region

#Region "score calculations"
    ''' <summary>
    ''' The function has no declared return type, so it returns Object, and the untyped locals make
    ''' all of the arithmetic below late-bound.
    ''' </summary>
    Private Function DSL_FAC_SCR()

        Dim ATTD_PUMPS, SELF_PUMPS, ATTD_NOZ, SELF_NOZ, PUMPS, NOZ, ACCESS, VISIBILITY, APPEARANCE, TOTAL_SCORE_DSL, WASH_SCORE
        Dim LAND_SCORE As Object = 0
        Dim TEMP
        ' The base amount comes from the lot size alone; for example, LOTFRONT 100 and LOTDEPTH
        ' 200 give 1.8 * (132 + 216) = 626.4.
        TEMP = 1.8 * ((LOTFRONT * 1.32) + (LOTDEPTH * 1.08))
        LAND_SCORE = LAND_SCORE + TEMP

        ' ''''' C R I T E R I A ##### 1 STARTS  ######'' ACCESS TO PUMP AREA ''''''

        Select Case DSL_ACCESS_RATE
            'UNSURE
            Case 0
                ' Codes 0 and 2 leave the total unchanged and code 1 is the only penalty; any code
                ' outside 0 to 5 matches no case and also adds nothing.
                LAND_SCORE = LAND_SCORE
            'TRUCK DIFFICULTY
            Case 1
                LAND_SCORE = LAND_SCORE - 15
            'ADEQUATE
            Case 2
                LAND_SCORE = LAND_SCORE + 0
            ' HEAVY TRAFFIC OR DIFFICULT IN NARROW STREET
            Case 3
                LAND_SCORE = LAND_SCORE + 15
            'MAJOR STREET CONGESTION KEEPS
            Case 4
                LAND_SCORE = LAND_SCORE + 27
            ' MAJOR STREET CONGESTION WITH TRAFFIC JAMS
            Case 5
                LAND_SCORE = LAND_SCORE + 33
        End Select


        ''''''*** VRS SCORE ****************'
        Select Case VISIBILITY_RATING

            'RESTRICTED
            Case 1
                ' Only code 1 subtracts here, and higher codes add larger amounts, up to 21.25.
                LAND_SCORE = LAND_SCORE - 6.25
            'POOR
            Case 2
                LAND_SCORE = LAND_SCORE + 6.25
            'ADEQUATE
            Case 3
                LAND_SCORE = LAND_SCORE + 12.5
            'GOOD
            Case 4
                LAND_SCORE = LAND_SCORE + 17.5
            'EXCELLENT
            Case 5
                LAND_SCORE = LAND_SCORE + 21.25

            ' Any other code, including 0, falls into this empty branch and contributes nothing.
            Case Else
        End Select
        ''''''*** ARS SCORE  *************'
        Select Case APPEARANCE_RATING
            'POOR
            Case 1
                ' Code 1 is the only deduction; codes 2 to 5 add between 3 and 15.
                LAND_SCORE = LAND_SCORE - 2.5
            'ADEQUATE
            Case 2
                LAND_SCORE = LAND_SCORE + 3
            'GOOD
            Case 3
                LAND_SCORE = LAND_SCORE + 7
            'EXCELLENT
            Case 4
                LAND_SCORE = LAND_SCORE + 13
            'PRIMA
            Case 5
                LAND_SCORE = LAND_SCORE + 15
            Case Else
        End Select


        'CRITERIA 2 (iv). INTERSTATE TRAFFIC AWARENESS
        Select Case INTERSTATE_AWARENESS_RATING
            'UNSURE
            Case 0
                ' Code 0 and unlisted codes add nothing, and codes 1 to 5 add between 2.5 and 7.5.
                LAND_SCORE = LAND_SCORE
            'MINIMAL
            Case 1
                LAND_SCORE = LAND_SCORE + 2.5
            'MODERATE
            Case 2
                LAND_SCORE = LAND_SCORE + 3
            'SUBSTANTIAL
            Case 3
                LAND_SCORE = LAND_SCORE + 4
            'SIGNIFICANT
            Case 4
                LAND_SCORE = LAND_SCORE + 5.5
            'VERY SIGNIFICANT
            Case 5
                LAND_SCORE = LAND_SCORE + 7.5
            Case Else
        End Select

        'CRITERIA 2 (v). STORE VISIVILITY AND INTERSTATE CONVENIENCE
        Select Case INTERSTATE_CONVENIENCE_RATING
            'UNSURE
            Case 0
                LAND_SCORE = LAND_SCORE
            'CONVENIENT ACCESS FROM ALL LANES
            Case 1
                ' The amount rises with the code, from 4.5 for code 1 to 13.5 for code 5; unlisted
                ' codes add nothing.
                LAND_SCORE = LAND_SCORE + 4.5
            'CONVENIENT ACCESS FROM ONE LANE
            Case 2
                LAND_SCORE = LAND_SCORE + 6
            'INCONVENIENT ACCESS & NO INTERAHCHANGE ENTRY/EXIT
            Case 3
                LAND_SCORE = LAND_SCORE + 7.5
            'INCONVENIENT ACCESS & NO INTERAHCHANGE ENTRY/EXIT
            Case 4
                LAND_SCORE = LAND_SCORE + 10.5
            'INCONVENIENT ACCESS & NO INTERAHCHANGE ENTRY/EXIT
            Case 5
                LAND_SCORE = LAND_SCORE + 13.5
            Case Else
        End Select

        ' Only the exact whole numbers 0 to 10 are used as given; any other value, such as a
        ' negative or 10.5, falls to Case Else and counts as 10.
        Select Case DSL_ATTD_CANOPY_SFP
            Case 0
                ATTD_PUMPS = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                ATTD_PUMPS = DSL_ATTD_CANOPY_SFP * 1
            Case Else
                ATTD_PUMPS = 1 * 10
        End Select

        ' This uses the same clamp as above, so a count outside 0 to 10, or a non-integer count,
        ' becomes 10.
        Select Case DSL_ATTD_NO_CANOPY_SFP
            Case 0
                ATTD_NOZ = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                ATTD_NOZ = DSL_ATTD_NO_CANOPY_SFP * 1
            Case Else
                ATTD_NOZ = 1 * 10
        End Select

        Select Case DSL_SELF_CANOPY_SFP
            Case 0
                SELF_PUMPS = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                SELF_PUMPS = DSL_SELF_CANOPY_SFP * 1
            Case Else
                SELF_PUMPS = 1 * 10
        End Select

        Select Case DSL_SELF_NO_CANOPY_SFP
            Case 0
                SELF_NOZ = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                SELF_NOZ = DSL_SELF_NO_CANOPY_SFP * 1
            Case Else
                SELF_NOZ = 1 * 10
        End Select

        PUMPS = 0
        NOZ = 0
        ' PUMPS holds the self-service side and NOZ holds the attended side; each canopy unit is
        ' worth 7 and each no-canopy unit 3.5, so 4 and 2 on the self side give 28 + 7 = 35.
        PUMPS = (SELF_PUMPS * 7) + (SELF_NOZ * 3.5)
        NOZ = (ATTD_PUMPS * 7) + (ATTD_NOZ * 3.5)
        ''''    STRATEGIC CRITERIA 4 STARTS ''''''''
        VISIBILITY = (PUMPS + NOZ) * 2.5
        ' Codes 1 to 3 scale the pump amount down, and any other code keeps it in full; for
        ' example, (35 + 0) * 2.5 = 87.5, which code 2 reduces to 78.75.
        Select Case Type_Of_Pumps
            Case 1
                VISIBILITY = VISIBILITY * 0.85
            Case 2
                VISIBILITY = VISIBILITY * 0.9
            Case 3
                VISIBILITY = VISIBILITY * 0.95
        End Select
        LAND_SCORE = LAND_SCORE + VISIBILITY

        ''''''BYPASS LANES '''''''''
        Select Case BYPASS_LANES
            Case 0
                LAND_SCORE = LAND_SCORE
            Case 1
                LAND_SCORE = LAND_SCORE + 2
            Case 2
                LAND_SCORE = LAND_SCORE + 5
            Case 3
                LAND_SCORE = LAND_SCORE + 8
            Case 4
                LAND_SCORE = LAND_SCORE + 11
            ' Counts of 5 or more, and any value not listed, including a negative one, add the
            ' maximum of 13.
            Case Else
                LAND_SCORE = LAND_SCORE + 13
        End Select


        ' CAR WASH SCORE CALCULATION STARTS ''''
        ACCESS = 0
        ' Despite its name, ACCESS collects store points from selling area, inside appearance,
        ' cooler doors and the module flag, and these are halved before they are added.
        Select Case CST_SELLING_AREA
            ' <= 1000
            Case 1
                ACCESS = ACCESS + 1
            ' 1001 - 1200
            Case 2
                ACCESS = ACCESS + 3
            '1201 - 1400 
            Case 3
                ACCESS = ACCESS + 5
            '1401 - 1800 
            Case 4
                ACCESS = ACCESS + 6
            '> 1800
            Case 5
                ACCESS = ACCESS + 6
            Case Else
        End Select

        ' FOR INSIDE APPERANCE
        Select Case CST_INSIDE_APPEARANCE
            'POOR
            Case 0, 1
                ACCESS = ACCESS + 0
            'ADEQUATE
            Case 2
                ACCESS = ACCESS + 1
            'GOOD 
            Case 3
                ACCESS = ACCESS + 2
            'EXCELLENT
            Case 4
                ACCESS = ACCESS + 3
            'PRIMA
            Case 5
                ACCESS = ACCESS + 3
            Case Else
        End Select
        'COOLER DOORS
        Select Case CST_COOLER_DOORS
            'NONE
            Case 0
                ACCESS = ACCESS + 0
            '1-5
            Case 1
                ACCESS = ACCESS + 3
            '6-10
            Case 2
                ACCESS = ACCESS + 6
            '11-15 
            Case 3
                ACCESS = ACCESS + 9
            '16-20 
            Case 4
                ACCESS = ACCESS + 12
            '21-25
            Case 5
                ACCESS = ACCESS + 14
            '26-30 
            Case 6
                ACCESS = ACCESS + 16
            ' 31-35
            Case 7
                ACCESS = ACCESS + 17
            '> 35
            Case Else
                ' Code 8 and any unlisted code get the top value of 18.
                ACCESS = ACCESS + 18
        End Select
        If CST_FF_MODULE = 1 Then
            ACCESS = ACCESS + 3
        End If
        ' For example, selling area 3 (5) + appearance 3 (2) + cooler code 2 (6) + module flag (3)
        ' = 16, which is halved to 8.
        ACCESS = ACCESS * 0.5
        LAND_SCORE = LAND_SCORE + ACCESS
        ''''''  CAR WASH SCORE CALCULATION ENDS   ''''''''

        ''''' WASH BAY START '''''
        WASH_SCORE = 0
        ' The wash points apply only when WSH_TRUCKS is 1; otherwise WASH_SCORE stays 0 and adds
        ' nothing.
        If WSH_TRUCKS = 1 Then



            If WSH_BY_HAND = 1 Then
                WASH_SCORE = WASH_SCORE + 1
            End If

            If WSH_BRUSH = 1 Then
                WASH_SCORE = WASH_SCORE + 3
            End If

            If WSH_CLOTH = 1 Then
                WASH_SCORE = WASH_SCORE + 4
            End If

            If WSH_BRUSHLESS = 1 Then
                WASH_SCORE = WASH_SCORE + 5
            End If

            If WSH_DRYER = 1 Then
                WASH_SCORE = WASH_SCORE + 1
            End If

            If WSH_UNDERBODY = 1 Then
                WASH_SCORE = WASH_SCORE + 1
            End If

            If WSH_WAX = 1 Then
                WASH_SCORE = WASH_SCORE + 1
            End If

            ' The cap is applied before the bay multiplier, so the wash can add at most 8 * 1.3 =
            ' 10.4; brush, cloth and brushless give 12, which is capped to 8 and becomes 9.6 with
            ' 2 bays.
            If WASH_SCORE > 8 Then
                WASH_SCORE = 8
            End If

            ' Zero or one bay leaves the capped points unchanged.
            Select Case WSH_BAYS
                Case 0, 1
                    WASH_SCORE = WASH_SCORE
                Case 2
                    WASH_SCORE = WASH_SCORE * 1.2
                Case Else
                    WASH_SCORE = WASH_SCORE * 1.3
            End Select

        End If
        ''''''  WASH BAY EDN   ''''''''

        LAND_SCORE = LAND_SCORE + WASH_SCORE

        ''''''''''''MINI OIL CHANGE STARTS ''''
        If SERV_TRUCK_OIL_CHG = 1 Then
            ' The two bay checks are independent, so a site with both kinds of bay gains 4.
            If QUICK_OIL_CHANGE_BAYS > 0 Then
                LAND_SCORE = LAND_SCORE + 3
            End If
            If NORMAL_OIL_CHANGE_BAYS > 0 Then
                LAND_SCORE = LAND_SCORE + 1
            End If

        End If

        Dim RESBy
        ' Register points depend on DSL_SELF_NOZ, not on the clamped counts above; each register
        ' is worth 3, capped at 6, so 2 or more registers give the maximum.
        If DSL_SELF_NOZ > 0 Then
            RESBy = NO_OF_REGISTERS * 3
            If RESBy > 6 Then RESBy = 6
            LAND_SCORE = LAND_SCORE + RESBy
        End If


        ' A drive-up flag of exactly 1 adds a fixed 3, and any other value adds nothing.
        If QSR_Drive_Up = 1 Then
            LAND_SCORE = LAND_SCORE + 3
        End If
        'CRITERIA 1 (B) TOTAL LAND SCORE ENDS  

        TOTAL_SCORE_DSL = LAND_SCORE

        ' The caller receives the accumulated total as an Object, with no rounding or bounds
        ' applied.
        Return TOTAL_SCORE_DSL
    End Function
#End Region

End Module
