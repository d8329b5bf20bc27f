' Computes a single facility score for a site from module-level variables, with no parameters. It
' adds points for drive-up service and seating, builds a store subtotal from interior, cooler,
' food, drink and gondola fields, and applies lookup points for the site ratings and the register
' count. It then sums four fuel-position scores into a capped and halved gas score and adds
' forecourt-layout points. Finally it scales the whole sum by parking spaces and selling area, so
' those variables must already hold values before the call.
Imports BCGdb
Imports QuabeRo.Functions
Imports QuabeRo.Financial
Imports QuabeRo.Analysis
Imports QuabeRo.SGB_Constants
Imports QuabeRo.SGB_Variables
Imports GoogleDirections

Partial Public Module LatinAmerica

#Region "Calculations"
#Region "FacilityScore"
    ''' <summary>
    ''' Every step adds to or subtracts from ReturnValue, and the final sum is multiplied by the
    ''' parking and area factors, so a change to any single table shifts the result in proportion to
    ''' site size.
    ''' </summary>
    Private Function Cst_FacilityScore()
        'Compute the score
        'created 6/9/2015
        Dim ReturnValue As Object

        Dim SeatScore As Object
        Dim ntmp As Object
        Dim ntmp1 As Object
        Dim ntmp2 As Object
        Dim ntmp3 As Object
        Dim GasScore As Object

        Dim FuelPositions As Object
        Dim CanopiedSelf As Object
        Dim NoCanopiedSelf As Object

        Dim CanopiedGas As Object
        Dim NoCanopiedGas As Object

        ReturnValue = 0

        'QSR_Drive_Up
        If QSR_Drive_Up = 1 Then
            ReturnValue = ReturnValue + 3
        End If

        SeatScore = 0
        ' Seating earns 0.25 per combined seat, capped at 10: 30 seats give 7.5, while 50 seats
        ' give 12.5 and are cut to 10.
        SeatScore = (QSR_INSIDE_SEATS + CST_SEATS) * 0.25

        If SeatScore > 10 Then
            SeatScore = 10
        End If

        ReturnValue = ReturnValue + SeatScore


        ntmp = 0
        ' Appearance values outside 0 to 5 match no case and add nothing to the store subtotal.
        Select Case CST_INSIDE_APPEARANCE
            Case 0, 1
                ntmp = ntmp + 0
            Case 2
                ntmp = ntmp + 2
            Case 3
                ntmp = ntmp + 4
            Case 4
                ntmp = ntmp + 6
            Case 5
                ntmp = ntmp + 8
        End Select

        ' Gains per cooler door shrink after four doors, and any value not listed, including 8 or
        ' more or a negative count, falls to Case Else and earns the top 40.
        Select Case CST_COOLER_DOORS
            Case 0
                ntmp = ntmp + 0
            Case 1
                ntmp = ntmp + 6
            Case 2
                ntmp = ntmp + 13
            Case 3
                ntmp = ntmp + 22
            Case 4
                ntmp = ntmp + 28
            Case 5
                ntmp = ntmp + 31
            Case 6
                ntmp = ntmp + 34
            Case 7
                ntmp = ntmp + 37
            Case Else
                ntmp = ntmp + 40
        End Select

        If CST_FF_MODULE = 1 Then
            ntmp = ntmp + 8
        End If

        If CST_WINE_LIQUOR = 1 Then
            ntmp = ntmp + 5
        End If

        If CST_HOT_DRINKS = 1 Then
            ntmp = ntmp + 5
        End If


        ' Gondola sizes other than 1 to 3 add nothing here, but the gondola count below still adds
        ' 2 each.
        Select Case CST_GONDOLAS_SIZE
            Case 1
                ntmp = ntmp + 2
            Case 2
                ntmp = ntmp + 3
            Case 3
                ntmp = ntmp + 5
            Case Else
                ntmp = ntmp
        End Select

        ntmp = ntmp + (CST_GONDOLAS * 2)

        'add ntmp
        ReturnValue = ReturnValue + ntmp


        ' Rating 1 subtracts points and 0 or any unlisted value leaves the score unchanged; the
        ' visibility and appearance tables below follow the same pattern without a 0 case.
        Select Case ACCESSIBILITY_RATING
            Case 0
                ReturnValue = ReturnValue
            Case 1
                ReturnValue = ReturnValue - 5
            Case 2
                ReturnValue = ReturnValue + 5
            Case 3
                ReturnValue = ReturnValue + 10
            Case 4
                ReturnValue = ReturnValue + 14
            Case 5
                ReturnValue = ReturnValue + 17

        End Select

        Select Case VISIBILITY_RATING
            Case 1
                ReturnValue = ReturnValue - 3
            Case 2
                ReturnValue = ReturnValue + 3
            Case 3
                ReturnValue = ReturnValue + 8
            Case 4
                ReturnValue = ReturnValue + 12
            Case 5
                ReturnValue = ReturnValue + 15
        End Select

        Select Case APPEARANCE_RATING
            Case 1
                ReturnValue = ReturnValue - 5
            Case 2
                ReturnValue = ReturnValue + 6
            Case 3
                ReturnValue = ReturnValue + 14
            Case 4
                ReturnValue = ReturnValue + 26
            Case 5
                ReturnValue = ReturnValue + 30
        End Select

        Select Case INTERSTATE_AWARENESS_RATING
            Case 0
                ReturnValue = ReturnValue
            Case 1
                ReturnValue = ReturnValue + 2.5
            Case 2
                ReturnValue = ReturnValue + 3
            Case 3
                ReturnValue = ReturnValue + 4
            Case 4
                ReturnValue = ReturnValue + 5.5
            Case 5
                ReturnValue = ReturnValue + 7.5
        End Select

        Select Case INTERSTATE_CONVENIENCE_RATING
            Case 0
                ReturnValue = ReturnValue
            Case 1
                ReturnValue = ReturnValue + 3
            Case 2
                ReturnValue = ReturnValue + 4
            Case 3
                ReturnValue = ReturnValue + 5
            Case 4
                ReturnValue = ReturnValue + 7
            Case 5
                ReturnValue = ReturnValue + 9
        End Select

        ' Any register count other than 0 or 1 falls to 2 or Case Else, so every larger count, and
        ' a negative one, adds the same 6.
        Select Case NO_OF_REGISTERS
            Case 0
                ReturnValue = ReturnValue + 0
            Case 1
                ReturnValue = ReturnValue + 3
            Case 2
                'case statement says = > 2 so everything goes to 2
                ReturnValue = ReturnValue + 6
            Case Else
                ReturnValue = ReturnValue + 6

        End Select

        'CanopiedGasAttd / C78
        FuelPositions = GAS_ATTD_CANOPY_FP
        ' Fuel positions earn 1 point each up to 10, 0.75 each from 11 to 18 and 0.5 each from 19
        ' to 22, so 14 gives 10 + 4 × 0.75 = 13 and 20 gives 16 + 2 × 0.5 = 17. Any value not
        ' listed, including a negative or fractional count, gets the flat 18.
        Select Case FuelPositions
            Case 0
                CanopiedGas = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                CanopiedGas = FuelPositions * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                CanopiedGas = 10 + ((FuelPositions - 10) * 0.75)
            Case 19, 20, 21, 22
                CanopiedGas = 16 + ((FuelPositions - 18) * 0.5)
            Case Else
                CanopiedGas = 18
        End Select

        'NoCanopiedGasAttd / C80
        FuelPositions = GAS_ATTD_NO_CANOPY_FP
        ' Uses the same tiers as the canopied attended positions, so a tier change must be made in
        ' all four tables.
        Select Case FuelPositions
            Case 0
                NoCanopiedGas = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                NoCanopiedGas = FuelPositions * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                NoCanopiedGas = 10 + ((FuelPositions - 10) * 0.75)
            Case 19, 20, 21, 22
                NoCanopiedGas = 16 + ((FuelPositions - 18) * 0.5)
            Case Else
                NoCanopiedGas = 18
        End Select

        'CanopiedSelf / C84
        FuelPositions = GAS_SELF_CANOPY_FP
        ' Uses the same tiers again for canopied self-serve positions.
        Select Case FuelPositions
            Case 0
                CanopiedSelf = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                CanopiedSelf = FuelPositions * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                CanopiedSelf = 10 + ((FuelPositions - 10) * 0.75)
            Case 19, 20, 21, 22
                CanopiedSelf = 16 + ((FuelPositions - 18) * 0.5)
            Case Else
                CanopiedSelf = 18
        End Select

        'NoCanopiedSelf / C86
        FuelPositions = GAS_SELF_NO_CANOPY_FP
        ' Uses the same tiers for uncovered self-serve positions.
        Select Case FuelPositions
            Case 0
                NoCanopiedSelf = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                NoCanopiedSelf = FuelPositions * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                NoCanopiedSelf = 10 + ((FuelPositions - 10) * 0.75)
            Case 19, 20, 21, 22
                NoCanopiedSelf = 16 + ((FuelPositions - 18) * 0.5)
            Case Else
                NoCanopiedSelf = 18
        End Select

        ntmp1 = 0
        ntmp2 = 0

        ' Canopied positions weigh 7 and uncovered ones 3.5 for both self-serve and attended, so
        ' 10 canopied self-serve plus 4 uncovered self-serve give 70 + 14 = 84.
        ntmp1 = (CanopiedSelf * 7) + (NoCanopiedSelf * 3.5)
        ntmp2 = (CanopiedGas * 7) + (NoCanopiedGas * 3.5)
        ntmp3 = ntmp1 + ntmp2

        'Limit C93 to 126
        GasScore = ntmp3
        ' The cap at 126 followed by halving limits the gas score to 63 before the pump discount.
        If GasScore > 126 Then
            GasScore = 126
        End If

        'reduce the score value   
        GasScore = GasScore * 0.5

        'add percent for pump control type
        If Type_Of_Pump = 1 Then
            ' Pump types 1, 2 and 3 keep 85, 90 and 95 percent of the gas score, and any other
            ' value keeps it whole.
            GasScore = GasScore * 0.85
        ElseIf Type_Of_Pump = 2 Then
            GasScore = GasScore * 0.9
        ElseIf Type_Of_Pump = 3 Then
            GasScore = GasScore * 0.95
        End If

        ReturnValue = ReturnValue + GasScore

        ' Layout points are not ordered by code, since 3 earns the most, and 0 or unlisted values
        ' add nothing.
        Select Case FORECOURT_LAYOUT
            Case 0
                ReturnValue = ReturnValue
            Case 1
                ReturnValue = ReturnValue + 3
            Case 2
                ReturnValue = ReturnValue + 2
            Case 3
                ReturnValue = ReturnValue + 5
            Case 4
                ReturnValue = ReturnValue + 4
            Case 5
                ReturnValue = ReturnValue + 1
        End Select


        ' Adding 1 makes zero parking or zero area give a factor of 1 rather than 0. For example,
        ' a sum of 100 with 9 spaces and 99 units of area gives 100 × 10^0.3 × 10 / 2.5 ≈ 100 ×
        ' 1.995 × 10 / 2.5 ≈ 798.
        ReturnValue = (((ReturnValue * _
            ((CST_DED_PARK_SPACES + 1) ^ 0.3)) * _
            ((CST_SELLING_AREA + 1) ^ 0.5)) / 2.5)


        ' The value is returned as Object, so callers get whatever numeric type the late-bound
        ' arithmetic produced.
        Cst_FacilityScore = ReturnValue
    End Function
#End Region
#End Region

End Module
