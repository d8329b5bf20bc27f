' Computes a single site score as a running sum of point contributions taken from ratings and
' counts held in shared variables of the LatinAmerica module. Each rating maps to fixed points
' through a Select Case table, and unlisted values add nothing unless a Case Else exists. The lot,
' sales-area, sales and wash contributions are curves or products with their own caps. Version
' decides which appearance rating is read and whether a location-type bonus applies. Nothing is
' written back; the total is returned through the function name.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Math
Imports System
Imports MySql.Data.MySqlClient


Partial Module LatinAmerica

    ''' <summary>
    ''' No return type is declared and Option Strict is Off, so the result and the Object locals use
    ''' late-bound arithmetic.
    ''' </summary>
    Private Function CNG_FacilityScore()

        'INITIALIZE REGIONAL PRODUCT RATIO
        Dim MKT_PRODUCT_RATIO = MKT_PRODUCT_RATIO_CNG

        '=======INITIALIZE STORE SCORE
        Dim Total_Score As Object



        'ADD GROSS LOT SCORE
        Total_Score = 0
        Dim store_lot_score As Object
        ' Front is weighted 1.32 and depth 1.08. For example, a front of 10 and a depth of 5 give
        ' 1.5 × (13.2 + 5.4) = 27.9, which the next line caps at 21.6.
        store_lot_score = 1.5 * (LOTFRONT * 1.32 + LOTDEPTH * 1.08)
        If store_lot_score > 21.6 Then store_lot_score = 21.6
        Total_Score += store_lot_score


        'ADD GNVA ACCESS SCORE
        Select Case Utilitarios.NZ(GNV_ACCESS_RATE, 0)
            ' A rating of 1 subtracts points. Values above 5 match no case and leave the total
            ' unchanged.
            Case 0
                Total_Score = Total_Score
            Case 1
                Total_Score -= 5
            Case 2
                Total_Score += 5
            Case 3
                Total_Score += 15
            Case 4
                Total_Score += 22
            Case 5
                Total_Score += 26
        End Select

        'ADD VISIBILITY RATING SCORE
        Select Case VISIBILITY_RATING
            ' Zero or any value outside 1–5 matches no case, so it adds nothing.
            Case 1
                Total_Score -= 5
            Case 2
                Total_Score += 5
            Case 3
                Total_Score += 10
            Case 4
                Total_Score += 14
            Case 5
                Total_Score += 17
        End Select

        'ADD APPEARANCE SCORE
        If Version >= 5 Then
            ' From Version 5 onward the score reads GNV_APPEARANCE instead of APPEARANCE_RATING.
            ' Both use the same point table.
            Select Case GNV_APPEARANCE
                Case 1
                    Total_Score -= 5
                Case 2
                    Total_Score += 6
                Case 3
                    Total_Score += 14
                Case 4
                    Total_Score += 26
                Case 5
                    Total_Score += 30
            End Select
        Else
            Select Case APPEARANCE_RATING
                Case 1
                    Total_Score -= 5
                Case 2
                    Total_Score += 6
                Case 3
                    Total_Score += 14
                Case 4
                    Total_Score += 26
                Case 5
                    Total_Score += 30
            End Select
        End If


        'GNV Visibility/Access for poor Location types in v5
        If (Version >= 5 And TYPE_LOCATION = 6) Then Total_Score += 10


        'ADD INTERSTATE AWARENESS SCORE
        Select Case INTERSTATE_AWARENESS_RATING
            Case 0
                Total_Score = Total_Score
            Case 1
                Total_Score += 2.5
            Case 2
                Total_Score += 3
            Case 3
                Total_Score += 4
            Case 4
                Total_Score += 5.5
            Case 5
                Total_Score += 7.5
        End Select

        'ADD INTERSTATE CONVENIENCE SCORE
        Select Case INTERSTATE_CONVENIENCE_RATING
            Case 0
                Total_Score = Total_Score
            Case 1
                Total_Score += 3
            Case 2
                Total_Score += 4
            Case 3
                Total_Score += 5
            Case 4
                Total_Score += 7
            Case 5
                Total_Score += 9
        End Select

        'ADD SFP STORE class score
        Dim SFP_Score As Object

        ' Tiered curve: 1 point each up to 10, 0.75 each from 11 to 18, 0.5 each from 19 to 22,
        ' then a flat 18. For example, 14 gives 10 + 4 × 0.75 = 13 and 20 gives 16 + 2 × 0.5 = 17.
        ' A value that is not a whole number in these lists, or is negative, falls to Case Else
        ' and gets 18.
        Dim selling_sf = CNG_CANOPY_SFP
        Select Case selling_sf
            Case 0
                SFP_Score = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                SFP_Score = selling_sf * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                SFP_Score = 10 + (selling_sf - 10) * 0.75
            Case 19, 20, 21, 22
                SFP_Score = 16 + (selling_sf - 18) * 0.5
            Case Else
                SFP_Score = 18
        End Select
        ' selling_sf is reused so the second value passes through the same curve.
        selling_sf = CNG_NO_CANOPY_SFP
        Dim SFP_Score_no_cng As Object
        Select Case selling_sf
            Case 0
                SFP_Score_no_cng = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                SFP_Score_no_cng = selling_sf * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                SFP_Score_no_cng = 10 + (selling_sf - 10) * 0.75
            Case 19, 20, 21, 22
                SFP_Score_no_cng = 16 + (selling_sf - 18) * 0.5
            Case Else
                SFP_Score_no_cng = 18
        End Select

        ' ASSIGN WEIGHTS
        Dim weighted_SFP_Score As Object = 0


        ' The first curve weighs twice the second. The maximum is 18 × 7 + 18 × 3.5 = 189, which
        ' the cap below cuts to 126.
        weighted_SFP_Score = SFP_Score * 7 + SFP_Score_no_cng * 3.5
        Dim store_sfp_score As Object = weighted_SFP_Score
        Dim store_sales As Object = store_sfp_score

        'per the new Canopy SFP model approved prior to CDB launch in 2014
        If store_sales > 126 Then store_sales = 126

        'ADD SUGGESSTED SALES GAL PER PRODUCT SCORE
        Dim sfp_sales As Object = store_sales
        ' MKT_PRODUCT_RATIO acts as a percentage. For example, 126 with a ratio of 80 gives 100.8,
        ' times 1.35 is 136.08, under the 138.6 cap. A ratio of 100 gives 170.1, which is capped.
        store_sales = 0.01 * (sfp_sales * MKT_PRODUCT_RATIO)
        store_sales = store_sales * 1.35
        If store_sales > 138.6 Then store_sales = 138.6
        Total_Score += store_sales


        'ADD FORECOURT LAYOUT SCORE
        Select Case Utilitarios.NZ(GNV_FORECOURT_LAYOUT, 0)
            ' Layout 3 is worth the most (23), well above the other layouts.
            Case 0
                Total_Score = Total_Score
            Case 1
                Total_Score += 6
            Case 2
                Total_Score += 4
            Case 3
                Total_Score += 23
            Case 4
                Total_Score += 8
            Case 5
                Total_Score += 2
        End Select

        ' This test reads FORECOURT_LAYOUT, a different variable from the GNV_FORECOURT_LAYOUT
        ' scored above. Any value other than 3 allows bypass-lane points.
        If FORECOURT_LAYOUT <> 3 Then
            'bypass lanes
            Select Case BYPASS_LANES
                Case 0
                    Total_Score = Total_Score
                Case 1
                    Total_Score += 2
                Case 2
                    Total_Score += 5
                Case 3
                    Total_Score += 8
                Case 4
                    Total_Score += 11
                Case Else
                    Total_Score += 13
            End Select
        End If


        '==============ADD INSIDE SCORE



        Dim Inside_Score As Object = 0

        'selling area
        'selling area

        Select Case CST_SELLING_AREA
            ' Ratings 4 and 5 earn the same 6 points.
            Case 1
                Inside_Score += 1
            Case 2
                Inside_Score += 3
            Case 3
                Inside_Score += 5
            Case 4
                Inside_Score += 6
            Case 5
                Inside_Score += 6
        End Select


        Select Case CST_INSIDE_APPEARANCE
            Case 0, 1
                Inside_Score += 0
            Case 2
                Inside_Score += 1
            Case 3
                Inside_Score += 2
            Case 4
                Inside_Score += 3
            Case 5
                Inside_Score += 3
        End Select

        'cooler doors
        Select Case CST_COOLER_DOORS
            ' Eight or more doors, or any other unlisted value, add the maximum 40. With the other
            ' inside items, the inside score tops out at 6 + 3 + 40 + 3 = 52.
            Case 0
                Inside_Score += 0
            Case 1
                Inside_Score += 6
            Case 2
                Inside_Score += 13
            Case 3
                Inside_Score += 22
            Case 4
                Inside_Score += 28
            Case 5
                Inside_Score += 31
            Case 6
                Inside_Score += 34
            Case 7
                Inside_Score += 37
            Case Else
                Inside_Score += 40
        End Select

        'Food Service Module
        If CST_FF_MODULE = 1 Then Inside_Score += 3

        Total_Score += Inside_Score

        'Wash Boost Score
        Dim WSH_BOOST_SCORE As Object = 0

        'washbyhand
        If WSH_BY_HAND = 1 Then WSH_BOOST_SCORE += 1

        'automatic brush
        If WSH_BRUSH = 1 Then WSH_BOOST_SCORE += 3

        'friction
        If WSH_CLOTH = 1 Then WSH_BOOST_SCORE += 4


        'brushless
        If WSH_BRUSHLESS = 1 Then WSH_BOOST_SCORE += 5

        'DRYER
        If WSH_DRYER = 1 Then WSH_BOOST_SCORE += 1

        'UNDERBODY
        If WSH_UNDERBODY = 1 Then WSH_BOOST_SCORE += 1

        'WAX

        If WSH_WAX = 1 Then WSH_BOOST_SCORE += 1

        ' The feature points can reach 16, so the cap to 8 is applied before the type and bay
        ' multipliers.
        If WSH_BOOST_SCORE > 8 Then WSH_BOOST_SCORE = 8

        'Wash type
        If WSH_FAC_TYPE = 2 Then
            ' Type 2 raises the score and type 1 lowers it. Any other type leaves it unchanged.
            WSH_BOOST_SCORE = WSH_BOOST_SCORE * 1.25
        ElseIf WSH_FAC_TYPE = 1 Then
            WSH_BOOST_SCORE = WSH_BOOST_SCORE * 0.75
        End If

        'wash no of bays
        Select Case WSH_BAYS
            Case 0, 1
                WSH_BOOST_SCORE = WSH_BOOST_SCORE
            Case 2
                WSH_BOOST_SCORE = WSH_BOOST_SCORE * 1.2
            Case Else
                ' Three or more bays multiply by 1.3. For example, 8 raw points with type 2 and
                ' three bays give 8 × 1.25 × 1.3 = 13.
                WSH_BOOST_SCORE = WSH_BOOST_SCORE * 1.3
        End Select

        If WSH_BOOST_SCORE > 13 Then WSH_BOOST_SCORE = 13
        Total_Score += WSH_BOOST_SCORE


        'AUTOMOTIVE FACILITY score
        If SERV_AUTO_REPAIR_BAYS > 0 Then Total_Score -= 5
        ' Normal oil-change bays only count when there are no quick bays, so this block adds at
        ' most 2.
        If QUICK_OIL_CHANGE_BAYS > 0 Then Total_Score += 2
        If QUICK_OIL_CHANGE_BAYS = 0 Then
            If NORMAL_OIL_CHANGE_BAYS > 0 Then Total_Score += 1
        End If

        'CONTROL LOCATION SCORE
        If CNG_NOZ > 0 Then
            ' Registers are scored only when CNG_NOZ is positive. Two or more registers add 6.
            Select Case NO_OF_REGISTERS
                Case 1
                    Total_Score += 3
                Case 0
                    Total_Score += 0
                Case 2
                    Total_Score += 6
                Case Else
                    Total_Score += 6
            End Select
        End If
        ' The drive-up bonus applies regardless of the nozzle count.
        If (QSR_Drive_Up = 1) Then
            Total_Score += 3
        End If
        'return score
        CNG_FacilityScore = Total_Score
    End Function



End Module
