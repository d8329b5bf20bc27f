' Computes a traffic score for a site from module-level inputs about its two streets, and returns
' rounded whole-number results for four groups of scores. New_Traffic reads the shared
' ADDRESS1_TRAFFIC and ADDRESS2_TRAFFIC fields along with other module-level values for barriers,
' thru lanes, nearby traffic controls, site location, street access and interstate convenience
' rating, so all of these must be set before it runs. It scales each street's traffic by barrier,
' lane, sign and convenience factors, then combines the two into one score whose formula depends
' on MainModule.Version. The P1 to P4 result functions each round one score to the nearest whole
' number, and P1VS7 recomputes New_Traffic on every call.
Imports TorriVo.Utilitarios
Imports TorriVo.ConnectDb
Imports TorriVo.UnitConv
Imports TorriVo.Main_CNG

Partial Module LatinAmerica

    ''' <summary>
    ''' These hold the primary and secondary street traffic counts. They are late-bound Objects used
    ''' in arithmetic, so they need numeric values before New_Traffic runs. New_Traffic copies them
    ''' into locals, so its halving of secondary traffic never changes these fields.
    ''' </summary>
    Dim ADDRESS1_TRAFFIC As Object, ADDRESS2_TRAFFIC As Object

    Private Function New_Traffic() As Object

        Dim Condition_Sign, Location_Sign As Object

        Dim Primary_Direction_Traffic, Secondary_Direction_Traffic As Object

        Dim Primary_Direction_Traffic_Status, Secondary_Direction_Traffic_Status As Object

        Dim Gas_Sq_Ft, Lube_Sq_ft, Other_Sq_Ft, Pump_Island, Status_Factor, Convenience_Rating As Object

        Dim Primary_Reduction_Factor, Secondary_Reduction_Factor, Anch_Adj_Factor, i, Anchor_Tenant_Name, _
            Barrier1, Barrier2, Near_Far_Factor, Primary_Direction_Traffic_Adjustment_Factor, _
            Secondary_Direction_Traffic_Adjustment_Factor, Primary_Direction, Secondary_Direction, Primary_Direction_Lanes, _
            Secondary_Direction_Lanes, Near_Far, Far_Away, Site_Loc, Access_to_Secondary_St, Access_to_3rd_St, _
            Condition_Sign_Factor, Location_Sign_Factor As Object

        Dim Pri_Traffic_Condition_Status_Factor, Sec_Traffic_Condition_Status_Factor As Object
        Dim Pri_Traffic_Flow_Status_Factor, Sec_Traffic_Flow_Status_Factor As Object
        Dim Info_Sign_Adjustment, Traffic_Control_Adjustment, New_Score As Object

        ' ACCESS_2_PRIMARY_ST is copied into Access_to_Secondary_St, which sets how much the
        ' secondary street weighs in the final formula.
        Convenience_Rating = Nz(INTERSTATE_CONVENIENCE_RATING, 0)
        Near_Far = NEAR_FAR_CORNER
        Barrier1 = ADDRESS1_BARRIER
        Barrier2 = ADDRESS2_BARRIER
        Primary_Direction_Traffic = ADDRESS1_TRAFFIC
        Primary_Direction_Lanes = ADDRESS1_THRU_LANES
        Secondary_Direction_Traffic = ADDRESS2_TRAFFIC
        Secondary_Direction_Lanes = ADDRESS2_THRU_LANES
        Condition_Sign = ADDRESS1_NEAR_TRAFFIC_CONTROL
        Location_Sign = ADDRESS2_NEAR_TRAFFIC_CONTROL
        Site_Loc = SITE_LOCATION
        Access_to_Secondary_St = ACCESS_2_PRIMARY_ST
        Access_to_3rd_St = ACCESS_TO_3RD_STREET
        ' Every factor starts at 1, so a code outside the handled values leaves traffic unscaled.
        Primary_Reduction_Factor = 1
        Secondary_Reduction_Factor = 1
        New_Score = 0

        ' When Site_Loc is 4 and there is secondary traffic, barrier codes 1 and 3 halve the
        ' traffic here, and the 0.5 reduction below halves it again, leaving a quarter. Codes 0
        ' and 2 become 1, so they get only the 0.5 reduction. With no secondary traffic, the
        ' barrier code is left unchanged.
        If Site_Loc = 4 And Secondary_Direction_Traffic > 0 Then
            If Barrier2 = 1 Or Barrier2 = 3 Then Secondary_Direction_Traffic = Secondary_Direction_Traffic / 2
            If Barrier2 = 2 Or Barrier2 = 0 Then Barrier2 = 1
        End If

        'locacion frent
        If Barrier1 = 1 Then Primary_Reduction_Factor = 0.5 _
        Else If Barrier1 = 2 Then Primary_Reduction_Factor = 0.75 _
        Else If Barrier1 = 3 Then Primary_Reduction_Factor = 0.5

        ' The secondary street uses the same barrier mapping: 1 and 3 give 0.5, 2 gives 0.75, and
        ' any other code keeps 1.
        If Barrier2 = 1 Then Secondary_Reduction_Factor = 0.5 _
        Else If Barrier2 = 2 Then Secondary_Reduction_Factor = 0.75 _
        Else If Barrier2 = 3 Then Secondary_Reduction_Factor = 0.5

        Pri_Traffic_Condition_Status_Factor = 1
        Sec_Traffic_Condition_Status_Factor = 1
        Pri_Traffic_Flow_Status_Factor = 1
        Sec_Traffic_Flow_Status_Factor = 1
        Traffic_Control_Adjustment = 1
        Info_Sign_Adjustment = 1

        ' Each lane from two up to four lowers the flow factor by 0.1, and more than four lanes
        ' stays at 0.6. One lane, zero or any other value keeps 1.
        If Primary_Direction_Lanes = 2 Then Pri_Traffic_Flow_Status_Factor = Pri_Traffic_Flow_Status_Factor * 0.9 _
        Else If Primary_Direction_Lanes = 3 Then Pri_Traffic_Flow_Status_Factor = Pri_Traffic_Flow_Status_Factor * 0.8 _
        Else If Primary_Direction_Lanes = 4 Then Pri_Traffic_Flow_Status_Factor = Pri_Traffic_Flow_Status_Factor * 0.7 _
        Else If Primary_Direction_Lanes > 4 Then Pri_Traffic_Flow_Status_Factor = Pri_Traffic_Flow_Status_Factor * 0.6

        If Secondary_Direction_Lanes = 2 Then Sec_Traffic_Flow_Status_Factor = Sec_Traffic_Flow_Status_Factor * 0.9 _
        Else If Secondary_Direction_Lanes = 3 Then Sec_Traffic_Flow_Status_Factor = Sec_Traffic_Flow_Status_Factor * 0.8 _
        Else If Secondary_Direction_Lanes = 4 Then Sec_Traffic_Flow_Status_Factor = Sec_Traffic_Flow_Status_Factor * 0.7 _
        Else If Secondary_Direction_Lanes > 4 Then Sec_Traffic_Flow_Status_Factor = Sec_Traffic_Flow_Status_Factor * 0.6

        ' When Near_Far is 1 and Condition_Sign is 1, this gives 0.8 and the next line multiplies
        ' by 1.2, for a net 0.96. With any other Near_Far, the sign alone gives 1.2.
        If Near_Far = 1 And Condition_Sign = 1 Then Info_Sign_Adjustment = Info_Sign_Adjustment * 0.8

        If Condition_Sign = 1 Then Info_Sign_Adjustment = Info_Sign_Adjustment * 1.2

        If Location_Sign = 1 Then Traffic_Control_Adjustment = Traffic_Control_Adjustment * 1.2

        ' The sign adjustments are folded into the flow factors. For example, three primary lanes
        ' with Condition_Sign 1 and Near_Far 0 give 0.8 * 1.2 = 0.96.
        Pri_Traffic_Flow_Status_Factor = Pri_Traffic_Flow_Status_Factor * Info_Sign_Adjustment

        Sec_Traffic_Flow_Status_Factor = Sec_Traffic_Flow_Status_Factor * Traffic_Control_Adjustment

        Primary_Direction_Traffic_Status = 0
        Secondary_Direction_Traffic_Status = 0

        Status_Factor = 1
        ' Ratings 0 and 5 both map to 1, and so does any rating outside 0 to 5, because of the
        ' initial value.
        If Convenience_Rating = 0 Then Status_Factor = 1 _
        Else If Convenience_Rating = 1 Then Status_Factor = 1.1 _
        Else If Convenience_Rating = 2 Then Status_Factor = 1.2 _
        Else If Convenience_Rating = 3 Then Status_Factor = 1.4 _
        Else If Convenience_Rating = 4 Then Status_Factor = 1.7 _
        Else If Convenience_Rating = 5 Then Status_Factor = 1

        Primary_Direction_Traffic_Adjustment_Factor = Status_Factor * Pri_Traffic_Flow_Status_Factor
        Secondary_Direction_Traffic_Adjustment_Factor = Status_Factor * Sec_Traffic_Flow_Status_Factor

        ' The same rating multipliers are applied directly to the traffic. A rating outside 0 to 5
        ' leaves both statuses at 0, so only the third-street bonus can add to the score.
        If Convenience_Rating = 0 Then Primary_Direction_Traffic_Status = Primary_Direction_Traffic * 1 * Pri_Traffic_Flow_Status_Factor _
            Else If Convenience_Rating = 1 Then Primary_Direction_Traffic_Status = Primary_Direction_Traffic * 1.1 * Pri_Traffic_Flow_Status_Factor _
            Else If Convenience_Rating = 2 Then Primary_Direction_Traffic_Status = Primary_Direction_Traffic * 1.2 * Pri_Traffic_Flow_Status_Factor _
            Else If Convenience_Rating = 3 Then Primary_Direction_Traffic_Status = Primary_Direction_Traffic * 1.4 * Pri_Traffic_Flow_Status_Factor _
            Else If Convenience_Rating = 4 Then Primary_Direction_Traffic_Status = Primary_Direction_Traffic * 1.7 * Pri_Traffic_Flow_Status_Factor _
            Else If Convenience_Rating = 5 Then Primary_Direction_Traffic_Status = Primary_Direction_Traffic * 1 * Pri_Traffic_Flow_Status_Factor

        If Convenience_Rating = 0 Then Secondary_Direction_Traffic_Status = Secondary_Direction_Traffic * 1 * Sec_Traffic_Flow_Status_Factor _
            Else If Convenience_Rating = 1 Then Secondary_Direction_Traffic_Status = Secondary_Direction_Traffic * 1.1 * Sec_Traffic_Flow_Status_Factor _
            Else If Convenience_Rating = 2 Then Secondary_Direction_Traffic_Status = Secondary_Direction_Traffic * 1.2 * Sec_Traffic_Flow_Status_Factor _
            Else If Convenience_Rating = 3 Then Secondary_Direction_Traffic_Status = Secondary_Direction_Traffic * 1.4 * Sec_Traffic_Flow_Status_Factor _
            Else If Convenience_Rating = 4 Then Secondary_Direction_Traffic_Status = Secondary_Direction_Traffic * 1.7 * Sec_Traffic_Flow_Status_Factor _
            Else If Convenience_Rating = 5 Then Secondary_Direction_Traffic_Status = Secondary_Direction_Traffic * 1 * Sec_Traffic_Flow_Status_Factor

        ' Version 5 works in thousands of vehicles and raises 30 times the weighted sum to the
        ' power 0.7. Version 6 and above multiply that result by 1.3, and lower versions use raw
        ' counts without dividing by 1000. Secondary traffic counts half when
        ' Access_to_Secondary_St is 0 and fully when it is 1. For example, in version 6, statuses
        ' of 20000 and 10000 with factors of 1 and access 0 give 30 * (20 + 5) = 750; 750 ^ 0.7 ≈
        ' 102.9, and times 1.3 ≈ 133.8.
        If MainModule.Version = 5 Then New_Score = (30 * ((((Primary_Direction_Traffic_Status / 1000) * Primary_Reduction_Factor * 1) + (((Secondary_Direction_Traffic_Status / 1000) * Secondary_Reduction_Factor) * (0.5 + (Access_to_Secondary_St * 0.5)))))) ^ 0.7 _
        Else If MainModule.Version >= 6 Then New_Score = 1.3 * ((30 * (((Primary_Direction_Traffic_Status / 1000) * Primary_Reduction_Factor * 1) + (((Secondary_Direction_Traffic_Status / 1000) * Secondary_Reduction_Factor) * (0.5 + (Access_to_Secondary_St * 0.5))))) ^ 0.7) _
        Else New_Score = (30 * (((Primary_Direction_Traffic_Status * Primary_Reduction_Factor * 1) + ((Secondary_Direction_Traffic_Status * Secondary_Reduction_Factor) * (0.5 + (Access_to_Secondary_St * 0.5)))))) ^ 0.7
        ' The bonus is added after the power and the 1.3 multiplier, so it is neither compressed
        ' nor scaled.
        If Access_to_3rd_St = 1 Then New_Score = New_Score + 5

        ' The value returned here is not rounded; P1VS7_VAR_SCR_Result does the rounding.
        New_Traffic = New_Score

    End Function
    ''' <summary>
    ''' Int rounds down, so adding 0.5 first rounds to the nearest whole number with halves going
    ''' up: 7.5 gives 8, 7.4 gives 7, and -2.5 gives -2.
    ''' </summary>
    Private Function P1VS4_VAR_SCR_Result() As Object

        P1VS4_VAR_SCR_Result = Int(Gas_FacilityScore + 0.5)

    End Function
    Private Function P1VS5_VAR_SCR_Result() As Object

        P1VS5_VAR_SCR_Result = Int(Gas_MerchScore + 0.5)

    End Function
    Private Function P1VS6_VAR_SCR_Result() As Object

        P1VS6_VAR_SCR_Result = Int(Gas_PriceScore + 0.5)

    End Function
    ''' <summary>
    ''' This calls New_Traffic each time, so the result reflects the module-level inputs at the
    ''' moment of the call.
    ''' </summary>
    Private Function P1VS7_VAR_SCR_Result() As Object

        P1VS7_VAR_SCR_Result = Int(New_Traffic + 0.5)

    End Function
    ''' <summary>
    ''' The P2 results round the DSL scores with the same half-up rule.
    ''' </summary>
    Private Function P2VS4_VAR_SCR_Result() As Object

        P2VS4_VAR_SCR_Result = Int(DSL_FAC_SCR + 0.5)

    End Function
    Private Function P2VS5_VAR_SCR_Result() As Object

        P2VS5_VAR_SCR_Result = Int(DSL_MERCH_SCR + 0.5)

    End Function
    Private Function P2VS6_VAR_SCR_Result() As Object

        P2VS6_VAR_SCR_Result = Int(Dsl_PriceScore + 0.5)

    End Function
    Private Function P2VS7_VAR_SCR_Result() As Object

        P2VS7_VAR_SCR_Result = Int(New_Dsl_Traffic + 0.5)

    End Function
    ''' <summary>
    ''' The P3 results round the Cst scores with the same half-up rule.
    ''' </summary>
    Private Function P3VS4_VAR_SCR_Result() As Object

        P3VS4_VAR_SCR_Result = Int(Cst_FacilityScore + 0.5)

    End Function
    Private Function P3VS5_VAR_SCR_Result() As Object

        P3VS5_VAR_SCR_Result = Int(Cst_MerchScore + 0.5)

    End Function
    Private Function P3VS6_VAR_SCR_Result() As Object

        P3VS6_VAR_SCR_Result = Int(Cst_PriceScore + 0.5)

    End Function
    Private Function P3VS7_VAR_SCR_Result() As Object

        P3VS7_VAR_SCR_Result = Int(Cst_TrafficScore + 0.5)

    End Function
    ''' <summary>
    ''' The P4 results round the CNG scores with the same half-up rule.
    ''' </summary>
    Private Function P4VS4_VAR_SCR_Result() As Object

        P4VS4_VAR_SCR_Result = Int(CNG_FacilityScore + 0.5)

    End Function
    Private Function P4VS5_VAR_SCR_Result() As Object

        P4VS5_VAR_SCR_Result = Int(CNG_MerchScore + 0.5)

    End Function
    Private Function P4VS6_VAR_SCR_Result() As Object

        P4VS6_VAR_SCR_Result = Int(CNG_PriceScore + 0.5)

    End Function
    Private Function P4VS7_VAR_SCR_Result() As Object

        P4VS7_VAR_SCR_Result = Int(CNG_Traffic + 0.5)

    End Function

End Module
