' Scores a site's diesel facility by adding weighted points drawn from the site attributes held in
' this module's fields: lot size, access and rating levels, diesel pump counts and pump type,
' bypass lanes, store features, truck wash, oil change bays, registers and a drive-up. DSL_FAC_SCR
' only reads these fields, so they must be set before it is called, and it builds one running
' total step by step. Most steps map a small rating or count to a fixed number of points; a value
' outside the listed cases adds nothing unless a Case Else catches it.
Imports System.Math

Partial Public Module LatinAmerica

    ''' <summary>
    ''' Site attributes read by DSL_FAC_SCR. They are late-bound Object values, so each comparison
    ''' and sum below is resolved at run time from whatever numeric value was stored.
    ''' </summary>
    Private SERV_TRUCK_OIL_CHG As Object
    Private DSL_SELF_CANOPY_SFP As Object
    Private NORMAL_OIL_CHANGE_BAYS As Object
    Private WSH_TRUCKS As Object
    Private NO_OF_REGISTERS As Object
    Private DSL_SELF_NO_CANOPY_SFP As Object
    Private DSL_SELF_NOZ As Object
    Private CST_COOLER_DOORS As Object
    Private INTERSTATE_AWARENESS_RATING As Object
    Private BYPASS_LANES As Object
    Private LOTFRONT As Object
    Private LOTDEPTH As Object
    Private VISIBILITY_RATING As Object
    Private APPEARANCE_RATING As Object
    Private WSH_CLOTH As Object
    Private WSH_UNDERBODY As Object
    Private QUICK_OIL_CHANGE_BAYS As Object
    Private WSH_WAX As Object
    Private CST_FF_MODULE As Object
    Private CST_INSIDE_APPEARANCE As Object
    Private QSR_Drive_Up As Object
    Private WSH_BAYS As Object
    Private WSH_BY_HAND As Object
    Private WSH_BRUSH As Object
    Private DSL_ATTD_NO_CANOPY_SFP As Object
    Private DSL_ACCESS_RATE As Object
    Private WSH_BRUSHLESS As Object
    Private WSH_DRYER As Object
    Private DSL_ATTD_CANOPY_SFP As Object
    Private CST_SELLING_AREA As Object
    Private Type_Of_Pump As Object


    ''' <summary>
    ''' Returns the unbounded sum of all contributions as an Object. No cap or scaling is applied to
    ''' the total, so lot size and pump counts can outweigh every rating.
    ''' </summary>
    Private Function DSL_FAC_SCR() As Object
        Dim SFP_ATT As Object
        Dim SFP_ATT_NC As Object
        Dim SFP_SELF As Object
        Dim SFP_REF As Object
        Dim ATTSC As Object
        Dim SELFSC As Object
        Dim SFP_SCR As Object
        Dim SOp_SCR As Object
        Dim WSH_SCR As Object
        Dim SERV_BAY_SCR As Object
        Dim SERV_DSL_SELF_SCR As Object
        Dim TEMP_VAL As Object
        Dim MEAUSRMENT_UNIT As Object
        Dim MAX_WSH_REF As Object
        Dim MAX_DSLSELF_SCR As Object


        MAX_DSLSELF_SCR = 100
        MEAUSRMENT_UNIT = 0

        SOp_SCR = 0
        ' The lot term has no upper bound. With LOTFRONT 100 and LOTDEPTH 200 it is (132 + 216) *
        ' 1.8 = 626.4, which is far above any single rating adjustment below.
        SFP_REF = LOTFRONT * 1.32 + LOTDEPTH * 1.08
        SFP_REF = 1.8 * SFP_REF

        SOp_SCR = SOp_SCR + SFP_REF
        ' An access rate of 1 is the only case that lowers the total, by 15, and 2 is neutral. Any
        ' value outside 0 to 5 adds nothing.
        Select Case DSL_ACCESS_RATE
            Case 0
                SOp_SCR = SOp_SCR
            Case 1
                SOp_SCR = SOp_SCR - 15
            Case 2
                SOp_SCR = SOp_SCR + 0
            Case 3
                SOp_SCR = SOp_SCR + 15
            Case 4
                SOp_SCR = SOp_SCR + 27
            Case 5
                SOp_SCR = SOp_SCR + 33
        End Select
        ' There is no Case 0 here or in the appearance table, so a rating of 0 adds nothing.
        Select Case VISIBILITY_RATING
            Case 1
                SOp_SCR = SOp_SCR - 6.25
            Case 2
                SOp_SCR = SOp_SCR + 6.25
            Case 3
                SOp_SCR = SOp_SCR + 12.5
            Case 4
                SOp_SCR = SOp_SCR + 17.5
            Case 5
                SOp_SCR = SOp_SCR + 21.25
        End Select
        Select Case APPEARANCE_RATING
            Case 1
                SOp_SCR = SOp_SCR - 2.5
            Case 2
                SOp_SCR = SOp_SCR + 3
            Case 3
                SOp_SCR = SOp_SCR + 7
            Case 4
                SOp_SCR = SOp_SCR + 13
            Case 5
                SOp_SCR = SOp_SCR + 15
        End Select
        Select Case INTERSTATE_AWARENESS_RATING
            Case 0
                SOp_SCR = SOp_SCR
            Case 1
                SOp_SCR = SOp_SCR + 2.5
            Case 2
                SOp_SCR = SOp_SCR + 3
            Case 3
                SOp_SCR = SOp_SCR + 4
            Case 4
                SOp_SCR = SOp_SCR + 5.5
            Case 5
                SOp_SCR = SOp_SCR + 7.5
        End Select
        Select Case INTERSTATE_CONVENIENCE_RATING
            Case 0
                SOp_SCR = SOp_SCR
            Case 1
                SOp_SCR = SOp_SCR + 4.5
            Case 2
                SOp_SCR = SOp_SCR + 6
            Case 3
                SOp_SCR = SOp_SCR + 7.5
            Case 4
                SOp_SCR = SOp_SCR + 10.5
            Case 5
                SOp_SCR = SOp_SCR + 13.5
        End Select

        ' Each of the four pump counts is clamped the same way: 0 stays 0, whole numbers 1 to 10
        ' pass through, and anything else, including negatives and fractions such as 2.5, counts
        ' as 10.
        ATTSC = DSL_ATTD_CANOPY_SFP
        Select Case ATTSC
            Case 0
                SFP_ATT = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                SFP_ATT = ATTSC * 1
            Case Else
                SFP_ATT = 10
        End Select
        ATTSC = DSL_ATTD_NO_CANOPY_SFP
        Select Case ATTSC
            Case 0
                SFP_ATT_NC = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                SFP_ATT_NC = ATTSC * 1
            Case Else
                SFP_ATT_NC = 10
        End Select
        SELFSC = DSL_SELF_CANOPY_SFP
        Select Case SELFSC
            Case 0
                SFP_SELF = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                SFP_SELF = SELFSC * 1
            Case Else
                SFP_SELF = 10
        End Select

        SELFSC = DSL_SELF_NO_CANOPY_SFP
        Select Case SELFSC
            Case 0
                SFP_REF = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                SFP_REF = SELFSC * 1
            Case Else
                SFP_REF = 10
        End Select


        SFP_SCR = 0
        SERV_BAY_SCR = 0

            ' Canopied pumps weigh 7 and uncovered ones 3.5. For example, self canopy 4 and self
            ' no canopy 2 give 28 + 7 = 35, and attended canopy 3 with none uncovered gives 21.
            SFP_SCR = (SFP_SELF * 7) + (SFP_REF * 3.5)
            SERV_BAY_SCR = (SFP_ATT * 7) + (SFP_ATT_NC * 3.5)

            TEMP_VAL = SFP_SCR + SERV_BAY_SCR

            ' Continuing the example, (35 + 21) * 2.5 = 140.
            SERV_DSL_SELF_SCR = TEMP_VAL * 2.5

        ' Pump types 1 to 3 scale the pump score down to 85%, 90% or 95%, so type 2 turns 140 into
        ' 126. Any other type leaves it at full value.
        If Type_Of_Pump = 1 Then
            SERV_DSL_SELF_SCR = SERV_DSL_SELF_SCR * 0.85
        ElseIf Type_Of_Pump = 2 Then
            SERV_DSL_SELF_SCR = SERV_DSL_SELF_SCR * 0.9
        ElseIf Type_Of_Pump = 3 Then
            SERV_DSL_SELF_SCR = SERV_DSL_SELF_SCR * 0.95
        End If

        SOp_SCR = SOp_SCR + SERV_DSL_SELF_SCR
        ' Case Else awards 13 points to 5 or more lanes, and also to negative values.
        Select Case BYPASS_LANES
            Case 0
                SOp_SCR = SOp_SCR
            Case 1
                SOp_SCR = SOp_SCR + 2
            Case 2
                SOp_SCR = SOp_SCR + 5
            Case 3
                SOp_SCR = SOp_SCR + 8
            Case 4
                SOp_SCR = SOp_SCR + 11
            Case Else
                SOp_SCR = SOp_SCR + 13
        End Select

        TEMP_VAL = 0
        Select Case CST_SELLING_AREA
            Case 1
                TEMP_VAL = TEMP_VAL + 1
            Case 2
                TEMP_VAL = TEMP_VAL + 3
            Case 3
                TEMP_VAL = TEMP_VAL + 5
            Case 4
                TEMP_VAL = TEMP_VAL + 6
            Case 5
                TEMP_VAL = TEMP_VAL + 6
        End Select
        Select Case CST_INSIDE_APPEARANCE
            Case 0, 1
                TEMP_VAL = TEMP_VAL + 0
            Case 2
                TEMP_VAL = TEMP_VAL + 1
            Case 3
                TEMP_VAL = TEMP_VAL + 2
            Case 4
                TEMP_VAL = TEMP_VAL + 3
            Case 5
                TEMP_VAL = TEMP_VAL + 3
        End Select
        Select Case CST_COOLER_DOORS
            Case 0
                TEMP_VAL = TEMP_VAL + 0
            Case 1
                TEMP_VAL = TEMP_VAL + 3
            Case 2
                TEMP_VAL = TEMP_VAL + 6
            Case 3
                TEMP_VAL = TEMP_VAL + 9
            Case 4
                TEMP_VAL = TEMP_VAL + 12
            Case 5
                TEMP_VAL = TEMP_VAL + 14
            Case 6
                TEMP_VAL = TEMP_VAL + 16
            Case 7
                TEMP_VAL = TEMP_VAL + 17
            Case Else
                TEMP_VAL = TEMP_VAL + 18
        End Select

        If CST_FF_MODULE = 1 Then
            TEMP_VAL = TEMP_VAL + 3
        End If

        ' For example, selling area 3 (5), inside appearance 4 (3), 2 cooler doors (6) and a
        ' fast-food module (3) give 17, which halves to 8.5.
        TEMP_VAL = TEMP_VAL * 0.5

        SOp_SCR = SOp_SCR + TEMP_VAL

        ' Wash points count only when truck washing is flagged with exactly 1. Otherwise WSH_SCR
        ' stays 0, and the equipment flags and bay count are ignored.
        WSH_SCR = 0
        If WSH_TRUCKS = 1 Then
            If WSH_BY_HAND = 1 Then
                WSH_SCR = WSH_SCR + 1
            End If

            If WSH_BRUSH = 1 Then
                WSH_SCR = WSH_SCR + 3
            End If

            If WSH_CLOTH = 1 Then
                WSH_SCR = WSH_SCR + 4
            End If

            If WSH_BRUSHLESS = 1 Then
                WSH_SCR = WSH_SCR + 5
            End If

            If WSH_DRYER = 1 Then
                WSH_SCR = WSH_SCR + 1
            End If

            If WSH_UNDERBODY = 1 Then
                WSH_SCR = WSH_SCR + 1
            End If

            If WSH_WAX = 1 Then
                WSH_SCR = WSH_SCR + 1
            End If

            ' The equipment flags can add up to 16, but they are capped at 8 before the bay
            ' multiplier. Brush plus cloth plus dryer already reaches 8.
            If WSH_SCR > 8 Then
                WSH_SCR = 8
            End If

            ' The bay multiplier is applied after the cap, so the wash term tops out at 8 * 1.3 =
            ' 10.4 with three or more bays.
            Select Case WSH_BAYS
                Case 0, 1
                    WSH_SCR = WSH_SCR
                Case 2
                    WSH_SCR = WSH_SCR * 1.2
                Case Else
                    WSH_SCR = WSH_SCR * 1.3
            End Select
        End If

        SOp_SCR = SOp_SCR + WSH_SCR

        ' The bay counts matter only when truck oil change is flagged with 1. Quick bays add 3 and
        ' normal bays add 1, for at most 4 points.
        If SERV_TRUCK_OIL_CHG = 1 Then

            If QUICK_OIL_CHANGE_BAYS > 0 Then
                SOp_SCR = SOp_SCR + 3
            End If

            If NORMAL_OIL_CHANGE_BAYS > 0 Then
                SOp_SCR = SOp_SCR + 1
            End If
        End If


        ' The register bonus depends on self-service nozzles being present. It gives 3 points per
        ' register, capped at 6, so 1 register gives 3 and 2 or more give 6.
        If DSL_SELF_NOZ > 0 Then
            MAX_WSH_REF = NO_OF_REGISTERS * 3
            If MAX_WSH_REF > 6 Then
                MAX_WSH_REF = 6
            End If

            SOp_SCR = SOp_SCR + MAX_WSH_REF
        End If

        ' The drive-up flag must equal exactly 1 to earn its 3 points.
        If QSR_Drive_Up = 1 Then
            SOp_SCR = SOp_SCR + 3
        End If


        ' The running total is returned as it stands, with no rounding or clamping to a maximum.
        DSL_FAC_SCR = SOp_SCR

    End Function


End Module
