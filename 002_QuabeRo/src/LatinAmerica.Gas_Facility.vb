' Scores a fuel site by adding points from separate features into one running total, which
' Gas_FacilityScore returns. It reads module-level inputs: lot size, 1-to-5 ratings, fueling
' position counts per service type and canopy, octane position counts, market product ratios,
' forecourt layout, store, car wash, service bays and registers. Fueling positions go through a
' diminishing-returns schedule. They are then weighted by canopy and capped. The capped figure is
' split by octane share and weighted by the market ratios. Most sections are capped on their own,
' so one large feature cannot dominate the score.
Partial Public Module LatinAmerica
    ''' <summary>
    ''' Has no As clause, so it returns Object. All the Object-typed locals are late bound, which
    ''' means their arithmetic and comparisons are resolved at run time.
    ''' </summary>
    Private Function Gas_FacilityScore()

        Dim My_Points_Total, Pump_Ratio As Object
        Dim LOT_FRONTAGE_Adj As Object

        Dim Oct1_Ratio, Oct2_Ratio, Oct3_Ratio As Double

        Oct1_Ratio = 0
        Oct2_Ratio = 0
        Oct3_Ratio = 0


        Dim Gas_Pumps_Total, Oct1_Total, Oct2_Total, Oct3_Total, Gas_Nozzles_Total As Object
        Dim Gas_Attd_Canopy_TOTAL, Gas_Attd_No_Canopy_Total, Gas_Self_Canopy_Total, Gas_Self_No_Canopy_Total As Object
        Dim Gas_FP_Count As Object
        ' The three market ratios are read once at the start and used only in the octane weighting
        ' further down.
        Dim Rack_Ratio_Gasoline_GRD1 = MKT_PRODUCT_RATIO_GAS_GRD1
        Dim Rack_Ratio_Gasoline_GRD2 = MKT_PRODUCT_RATIO_GAS_GRD2
        Dim Rack_Ratio_Gasoline_GRD3 = MKT_PRODUCT_RATIO_GAS_GRD3


        ' Every later section adds to or subtracts from this total, so the order of the sections
        ' does not change the result.
        My_Points_Total = 0


        '**************************LOT FRONTAGE AND DEPTH*********************
        LOT_FRONTAGE_Adj = (1.5 * ((LOTFRONT * 1.32) + (LOTDEPTH * 1.08)))


        ' Caps lot points at 21.6. For example, LOTFRONT 10 and LOTDEPTH 5 give 1.5 * (13.2 + 5.4)
        ' = 27.9, which is cut to 21.6.
        If LOT_FRONTAGE_Adj > 21.6 Then
            LOT_FRONTAGE_Adj = 21.6
        End If


        My_Points_Total = My_Points_Total + LOT_FRONTAGE_Adj
        '**************************END OF LOT FRONTAGE AND LOT DEPTH**********


        Select Case ACCESSIBILITY_RATING
            ' Rating 0 and any value outside 1 to 5 add nothing. Rating 1 is a penalty rather than
            ' a zero.
            Case 0
            Case 1
                My_Points_Total = My_Points_Total - 5
            Case 2
                My_Points_Total = My_Points_Total + 5
            Case 3
                My_Points_Total = My_Points_Total + 15
            Case 4
                My_Points_Total = My_Points_Total + 22
            Case 5
                My_Points_Total = My_Points_Total + 26
        End Select

        ' There is no Case 0 here, but 0 and any unlisted value still add nothing, as they would
        ' with an empty case.
        Select Case VISIBILITY_RATING
            Case 1
                My_Points_Total = My_Points_Total - 5
            Case 2
                My_Points_Total = My_Points_Total + 5
            Case 3
                My_Points_Total = My_Points_Total + 10
            Case 4
                My_Points_Total = My_Points_Total + 14
            Case 5
                My_Points_Total = My_Points_Total + 17
        End Select


        Select Case APPEARANCE_RATING
            Case 1
                My_Points_Total = My_Points_Total - 5
            Case 2
                My_Points_Total = My_Points_Total + 6
            Case 3
                My_Points_Total = My_Points_Total + 14
            Case 4
                My_Points_Total = My_Points_Total + 26
            Case 5
                My_Points_Total = My_Points_Total + 30
        End Select


        Select Case NZ(INTERSTATE_AWARENESS_RATING, 0)
            Case 0
            Case 1
                My_Points_Total = My_Points_Total + 2.5
            Case 2
                My_Points_Total = My_Points_Total + 3
            Case 3
                My_Points_Total = My_Points_Total + 4
            Case 4
                My_Points_Total = My_Points_Total + 5.5
            Case 5
                My_Points_Total = My_Points_Total + 7.5
        End Select

        Select Case NZ(INTERSTATE_CONVENIENCE_RATING, 0)
            Case 0
            Case 1
                My_Points_Total = My_Points_Total + 3
            Case 2
                My_Points_Total = My_Points_Total + 4
            Case 3
                My_Points_Total = My_Points_Total + 5
            Case 4
                My_Points_Total = My_Points_Total + 7
            Case 5
                My_Points_Total = My_Points_Total + 9
        End Select

        '*******************************************************************************
        '******************CALCULATE GAS PUMP POINTS***********************************
        '*******************************************************************************

        Gas_FP_Count = GAS_ATTD_CANOPY_FP
        ' Diminishing schedule: 1 point per position up to 10, 0.75 each from 11 to 18, and 0.5
        ' each from 19 to 22. For example, 15 positions give 10 + 5 * 0.75 = 13.75, and 20 give 16
        ' + 2 * 0.5 = 17. Any unlisted value, including counts above 22, falls to Case Else and
        ' gets the ceiling of 18. The ceiling matches what 22 produces.
        Select Case Gas_FP_Count
            Case 0
                Gas_Attd_Canopy_TOTAL = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                Gas_Attd_Canopy_TOTAL = Gas_FP_Count * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                Gas_Attd_Canopy_TOTAL = 10 + ((Gas_FP_Count - 10) * 0.75)
            Case 19, 20, 21, 22
                Gas_Attd_Canopy_TOTAL = 16 + ((Gas_FP_Count - 18) * 0.5)
            Case Else
                Gas_Attd_Canopy_TOTAL = 18
        End Select

        ' Same schedule as the block above, applied to attended positions without a canopy.
        Gas_FP_Count = GAS_ATTD_NO_CANOPY_FP
        Select Case Gas_FP_Count
            Case 0
                Gas_Attd_No_Canopy_Total = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                Gas_Attd_No_Canopy_Total = Gas_FP_Count * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                Gas_Attd_No_Canopy_Total = 10 + ((Gas_FP_Count - 10) * 0.75)
            Case 19, 20, 21, 22
                Gas_Attd_No_Canopy_Total = 16 + ((Gas_FP_Count - 18) * 0.5)
            Case Else
                Gas_Attd_No_Canopy_Total = 18
        End Select

        ' Same schedule, applied to self-service positions under a canopy.
        Gas_FP_Count = GAS_SELF_CANOPY_FP
        Select Case Gas_FP_Count
            Case 0
                Gas_Self_Canopy_Total = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                Gas_Self_Canopy_Total = Gas_FP_Count * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                Gas_Self_Canopy_Total = 10 + ((Gas_FP_Count - 10) * 0.75)
            Case 19, 20, 21, 22
                Gas_Self_Canopy_Total = 16 + ((Gas_FP_Count - 18) * 0.5)
            Case Else
                Gas_Self_Canopy_Total = 18
        End Select

        ' Same schedule, applied to self-service positions without a canopy.
        Gas_FP_Count = GAS_SELF_NO_CANOPY_FP
        Select Case Gas_FP_Count
            Case 0
                Gas_Self_No_Canopy_Total = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                Gas_Self_No_Canopy_Total = Gas_FP_Count * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                Gas_Self_No_Canopy_Total = 10 + ((Gas_FP_Count - 10) * 0.75)
            Case 19, 20, 21, 22
                Gas_Self_No_Canopy_Total = 16 + ((Gas_FP_Count - 18) * 0.5)
            Case Else
                Gas_Self_No_Canopy_Total = 18
        End Select


        Dim Full_Service_Total As Object
        Dim Self_Service_Total As Object
        Full_Service_Total = 0
        Self_Service_Total = 0
        ' Covered positions weigh 7 and uncovered ones 3.5, whatever the service type. All four
        ' categories at 18 would give 378, far above the cap below.
        Full_Service_Total = (Gas_Self_Canopy_Total * 7) + (Gas_Self_No_Canopy_Total * 3.5)       '7 = 14 / 2 and 3.5 = 7 / 2
        Self_Service_Total = (Gas_Attd_Canopy_TOTAL * 7) + (Gas_Attd_No_Canopy_Total * 3.5)

        Gas_Pumps_Total = Full_Service_Total + Self_Service_Total

        Pump_Ratio = Gas_Pumps_Total         'REACHED MAX AT 126
        ' Caps pump points at 126. For example, 10 covered self-service and 10 covered attended
        ' positions give 70 + 70 = 140, which becomes 126.
        If Pump_Ratio > 126 Then
            Pump_Ratio = 126
        End If
        Gas_Pumps_Total = Pump_Ratio
        '*************************END CALCULATE GAS PUMP POINTS ***********************************************



        Gas_Nozzles_Total = GAS_ATTD_CANOPY_FP + GAS_ATTD_NO_CANOPY_FP + GAS_SELF_CANOPY_FP + GAS_SELF_NO_CANOPY_FP

        '******NOW THAT WE HAVE NOZZLES TOTAL, we can divide out by %
        If Gas_Nozzles_Total <> 0 Then
            Oct1_Ratio = GAS_OCT1_SFP / Gas_Nozzles_Total
            Oct2_Ratio = GAS_OCT2_SFP / Gas_Nozzles_Total
            Oct3_Ratio = GAS_OCT3_SFP / Gas_Nozzles_Total
        End If

        ' The capped pump points are split by octane share. The shares come from separate inputs
        ' and are not forced to sum to 1.
        Oct1_Total = Gas_Pumps_Total * Oct1_Ratio
        Oct2_Total = Gas_Pumps_Total * Oct2_Ratio
        Oct3_Total = Gas_Pumps_Total * Oct3_Ratio

        ' Each octane share is weighted by its market ratio and scaled by 0.01. For example, 126
        ' pump points all in grade 1 with a grade 1 ratio of 100 give 126, and the 1.35 factor
        ' then makes 170.1.
        Pump_Ratio = 0.01 * ((Oct1_Total * Rack_Ratio_Gasoline_GRD1) + (Oct2_Total * Rack_Ratio_Gasoline_GRD2) + (Oct3_Total * Rack_Ratio_Gasoline_GRD3))       '(divided by 100)   Rack ratio for gas 91-GRD1, 89-grd2 etc.

        Pump_Ratio = Pump_Ratio * 1.35

        ' Caps the weighted result, so the 170.1 from the example above becomes 138.6.
        If Pump_Ratio > 138.6 Then
            Pump_Ratio = 138.6
        End If

        My_Points_Total = My_Points_Total + Pump_Ratio

        'NORMAL SERVICE STATION
        Select Case FORECOURT_LAYOUT
            ' Layout 3 scores highest and is also the one layout that gets no bypass-lane points
            ' below.
            Case 0
            Case 1
                My_Points_Total = My_Points_Total + 6
            Case 2
                My_Points_Total = My_Points_Total + 4
            Case 3
                My_Points_Total = My_Points_Total + 23
            Case 4
                My_Points_Total = My_Points_Total + 8
            Case 5
                My_Points_Total = My_Points_Total + 2
        End Select

        '************If Full serv and have bypass lanes - add 
        If FORECOURT_LAYOUT <> 3 Then
            ' Counts of 5 or more, and any unlisted value, fall to Case Else and get 13.
            Select Case BYPASS_LANES
                Case 0
                Case 1
                    My_Points_Total = My_Points_Total + 2
                Case 2
                    My_Points_Total = My_Points_Total + 5
                Case 3
                    My_Points_Total = My_Points_Total + 8
                Case 4
                    My_Points_Total = My_Points_Total + 11
                Case Else
                    My_Points_Total = My_Points_Total + 13
            End Select

        End If


        'Pump Parking points
        Dim Parking_Total As Object
        Parking_Total = 0

        ' Store area, inside appearance, cooler doors and the FF module flag build a separate
        ' subtotal, which is added to the main total once at the end of this section.
        Select Case CST_SELLING_AREA
            Case 1
                Parking_Total = Parking_Total + 1
            Case 2
                Parking_Total = Parking_Total + 3
            Case 3
                Parking_Total = Parking_Total + 5
            Case 4
                Parking_Total = Parking_Total + 6
            Case 5
                Parking_Total = Parking_Total + 6
        End Select

        Select Case CST_INSIDE_APPEARANCE
            Case 0, 1
                Parking_Total = Parking_Total + 0
            Case 2
                Parking_Total = Parking_Total + 1
            Case 3
                Parking_Total = Parking_Total + 2
            Case 4
                Parking_Total = Parking_Total + 3
            Case 5
                Parking_Total = Parking_Total + 3
        End Select

        ' Cooler doors give the biggest store points. Each added door is worth less once there are
        ' more than 3, and 8 or more doors give the 40 maximum.
        Select Case CST_COOLER_DOORS
            Case 0 : Parking_Total = Parking_Total + 0   'We don't know
            Case 1 : Parking_Total = Parking_Total + 6    'One Cooler Door
            Case 2 : Parking_Total = Parking_Total + 13   '2 Cooler DOORS
            Case 3 : Parking_Total = Parking_Total + 22
            Case 4 : Parking_Total = Parking_Total + 28
            Case 5 : Parking_Total = Parking_Total + 31
            Case 6 : Parking_Total = Parking_Total + 34
            Case 7 : Parking_Total = Parking_Total + 37
            Case Else : Parking_Total = Parking_Total + 40

        End Select

        ' Only the exact value 1 counts, as with the wash flags below.
        If CST_FF_MODULE = 1 Then
            Parking_Total = Parking_Total + 3
        End If

        My_Points_Total = My_Points_Total + Parking_Total

        '*********************END OF FORECOURT LAYOUT AND CSTs***********************


        '***************************************************************
        '***********************SERVICE FACILITY************************
        '***************************************************************


        Dim WSH_total As Object
        WSH_total = 0

        ' Each wash feature flag adds points only when it equals 1. For example, brush + cloth +
        ' brushless give 3 + 4 + 5 = 12, which is capped to 8.
        If WSH_BY_HAND = 1 Then
            WSH_total = WSH_total + 1
        End If
        If WSH_BRUSH = 1 Then
            WSH_total = WSH_total + 3
        End If
        If WSH_CLOTH = 1 Then
            WSH_total = WSH_total + 4
        End If
        If WSH_BRUSHLESS = 1 Then
            WSH_total = WSH_total + 5
        End If
        If WSH_DRYER = 1 Then
            WSH_total = WSH_total + 1
        End If
        If WSH_UNDERBODY = 1 Then
            WSH_total = WSH_total + 1
        End If
        If WSH_WAX = 1 Then
            WSH_total = WSH_total + 1
        End If

        If WSH_total > 8 Then
            WSH_total = 8                'capped at the 8
        End If

        ' The facility type scales the capped feature points: type 2 by 1.25, type 1 by 0.75, and
        ' any other type leaves them unchanged.
        If WSH_FAC_TYPE = 2 Then
            WSH_total = WSH_total * 1.25
        ElseIf WSH_FAC_TYPE = 1 Then
            WSH_total = WSH_total * 0.75
        End If


        ' Zero or one bay leaves the points unchanged, 2 bays multiply them by 1.2, and 3 or more
        ' by 1.3. The full chain 8 * 1.25 * 1.3 reaches 13, the final cap.
        Select Case WSH_BAYS
            Case 0, 1
                WSH_total = WSH_total
            Case 2
                WSH_total = WSH_total * 1.2
            Case Else
                WSH_total = WSH_total * 1.3
        End Select

        If WSH_total > 13 Then
            WSH_total = 13
        End If

        My_Points_Total = My_Points_Total + WSH_total


        'Auto Repair/QUICK OIL/NORMAL OIL
        If SERV_AUTO_REPAIR_BAYS > 0 Then
            My_Points_Total = My_Points_Total - 5
        End If

        If QUICK_OIL_CHANGE_BAYS > 0 Then
            My_Points_Total = My_Points_Total + 2
        End If

        ' Normal oil change bays count only when there are no quick oil change bays, so the two
        ' never stack. The most oil change points possible is 2.
        If QUICK_OIL_CHANGE_BAYS = 0 Then
            If NORMAL_OIL_CHANGE_BAYS > 0 Then
                My_Points_Total = My_Points_Total + 1
            End If
        End If

        ' Registers score only when there are self-service nozzles. Any count of 2 or more gives
        ' the same 6 points.
        If GAS_SELF_NOZZLES > 0 Then

            Select Case NO_OF_REGISTERS
                Case 1
                    My_Points_Total = My_Points_Total + 3
                Case 0
                    My_Points_Total = My_Points_Total + 0
                Case 2
                    My_Points_Total = My_Points_Total + 6
                Case Else
                    My_Points_Total = My_Points_Total + 6
            End Select

        End If

        If QSR_Drive_Up = 1 Then
            My_Points_Total = My_Points_Total + 3
        End If

        ' Returns the unrounded sum. Depending on the ratings, it can include the negative
        ' adjustments applied above.
        Gas_FacilityScore = My_Points_Total
    End Function


  End Module
