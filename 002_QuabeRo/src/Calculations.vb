' Writes market averages into every row of MKT by running SQL UPDATE statements through BD, each
' computing an average over rows of OUTL. Column names are pasted straight into the SQL text, so
' each averaged column needs a matching target column. The Japan routine averages a fixed list of
' store attributes, counting only positive values and leaving out some business types. The other
' routine averages fuel prices, car wash, oil change, QSR and volume figures, and can be narrowed
' by a condition the caller supplies. The statements share no state except the Japan parking
' column, which is written twice, so their order matters.
Imports QuabeRo.basefnc
Imports QuabeRo.BCGlib

Imports QuabeRo.DORVANEXAnalytics.TJI

Imports BCGbd
Public Module JapanMktAvg
    Sub Calculate_Market_Atributes_JP()
        ' Each name X is read from OUTL.X and written to MKT.AVG_X, so adding a name needs both
        ' columns to exist.
        Dim ListOfAttributes() As String = {"DEDICATED_PARKING_CNT", "FREEZER_DOOR_CNT", "OPEN_CASE_WIDTH", "PRICE_BREAD", "PRICE_EGG", "PRICE_MILK", "PRICE_RICE", "PRICE_HAPPO_SHU", "REFRIGERATOR_DOOR_CNT", "SALES_AREA_SIZE", "HOTCHEF_WIDTH"}
        For i As Integer = 0 To ListOfAttributes.Length - 1
            ' Averages only positive values and skips business types 2 and 3, then rounds to a
            ' whole number. For example, values 0, 4 and 6 average over 4 and 6 to give 5. If no
            ' row qualifies, AVG yields NULL and that is what gets stored.
            BD.QueryUpdate("Update MKT Set AVG_" & ListOfAttributes(i) & "=Round((Select AVG(" & ListOfAttributes(i) & ") From OUTL Where " & _
    ListOfAttributes(i) & " >0    AND     (OUTL.TYPE_BUSINESS_LK<>3 And OUTL.TYPE_BUSINESS_LK<>2) ));")
        Next
        ' Runs after the loop and overwrites the parking average with a stricter filter that also
        ' drops types 13 and 14. If this line moved before the loop, the loop's looser value would
        ' win.
        BD.QueryUpdate("Update MKT Set AVG_DEDICATED_PARKING_CNT=Round((Select AVG(DEDICATED_PARKING_CNT) From OUTL Where DEDICATED_PARKING_CNT >0    AND     (OUTL.TYPE_BUSINESS_LK<>3 And OUTL.TYPE_BUSINESS_LK<>2  And OUTL.TYPE_BUSINESS_LK<>14  And OUTL.TYPE_BUSINESS_LK<>13) ));")
    End Sub
End Module

Public Module LAMKTAVG

    ''' <summary>
    ''' Limit_REGION_STR is placed directly in front of the rest of each WHERE clause, so it must be
    ''' empty or a condition that ends in "And ". The empty default covers all outlets.
    ''' </summary>
    Sub CalcLaMktAverages(Optional ByVal Limit_REGION_STR As String = "")
        '#GasPrice Survey
        BD.QueryUpdate("Update MKT Set DSL_PRICE_ATTD_GRD1_AVG=Round((Select SUM(DSL_ATTD_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_ATTD_GRD1_PRICE >0 And P2_OFFR_ANS=1 )/(Select Count(DSL_ATTD_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_ATTD_GRD1_PRICE >0  And P2_OFFR_ANS=1))")
        ' Average as SUM/COUNT over positive prices where P2_OFFR_ANS=1, rounded. The attended
        ' diesel grades run without the count check used for the self-service grades below, so a
        ' region with no qualifying rows divides by a zero count.
        BD.QueryUpdate("Update MKT Set DSL_PRICE_ATTD_GRD2_AVG=Round((Select SUM(DSL_ATTD_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_ATTD_GRD2_PRICE >0  And P2_OFFR_ANS=1)/(Select Count(DSL_ATTD_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_ATTD_GRD2_PRICE >0  And P2_OFFR_ANS=1))")

        ' This count check has no Limit_REGION_STR, so it tests all outlets. The update runs if
        ' any outlet has a positive price, even when the chosen region has none. If the check
        ' fails, the MKT column keeps its previous value.
        If BD.QueryView("Select Count(DSL_SELF_GRD1_PRICE) From OUTL WHERE  DSL_SELF_GRD1_PRICE >0 And P2_OFFR_ANS=1").Rows(0).Item(0) > 0 Then
            BD.QueryUpdate("Update MKT Set DSL_PRICE_SELF_GRD1_AVG=Round((Select SUM(DSL_SELF_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_SELF_GRD1_PRICE >0 And P2_OFFR_ANS=1)/(Select Count(DSL_SELF_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_SELF_GRD1_PRICE >0 And P2_OFFR_ANS=1))")
        End If
        If BD.QueryView("Select Count(DSL_SELF_GRD2_PRICE) From OUTL WHERE  DSL_SELF_GRD2_PRICE >0 And P2_OFFR_ANS=1").Rows(0).Item(0) > 0 Then
            BD.QueryUpdate("Update MKT Set DSL_PRICE_SELF_GRD2_AVG=Round((Select SUM(DSL_SELF_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_SELF_GRD2_PRICE >0 And P2_OFFR_ANS=1)/(Select Count(DSL_SELF_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  DSL_SELF_GRD2_PRICE >0 And P2_OFFR_ANS=1))")
        End If

        ' Gasoline averages use P1_OFFR_ANS where diesel uses P2_OFFR_ANS.
        If BD.QueryView("Select Count(GAS_ATTD_GRD1_PRICE) From OUTL WHERE  GAS_ATTD_GRD1_PRICE >0 And P1_OFFR_ANS=1").Rows(0).Item(0) > 0 Then
            BD.QueryUpdate("Update MKT Set GAS_PRICE_ATTD_GRD1_AVG=Round((Select SUM(GAS_ATTD_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD1_PRICE >0  And P1_OFFR_ANS=1)/(Select Count(GAS_ATTD_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD1_PRICE >0  And P1_OFFR_ANS=1))")
        End If
        ' Attended gasoline grades 2 and 3 run without a count check.
        BD.QueryUpdate("Update MKT Set GAS_PRICE_ATTD_GRD2_AVG=Round((Select SUM(GAS_ATTD_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD2_PRICE >0 And P1_OFFR_ANS=1)/(Select Count(GAS_ATTD_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD2_PRICE >0  And P1_OFFR_ANS=1))")
        BD.QueryUpdate("Update MKT Set GAS_PRICE_ATTD_GRD3_AVG=Round((Select SUM(GAS_ATTD_GRD3_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD3_PRICE >0 And P1_OFFR_ANS=1)/(Select Count(GAS_ATTD_GRD3_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_ATTD_GRD3_PRICE >0  And P1_OFFR_ANS=1))")

        If BD.QueryView("Select Count(GAS_SELF_GRD1_PRICE) From OUTL WHERE  GAS_SELF_GRD1_PRICE >0 And P1_OFFR_ANS=1").Rows(0).Item(0) > 0 Then
            BD.QueryUpdate("Update MKT Set GAS_PRICE_SELF_GRD1_AVG=Round((Select SUM(GAS_SELF_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD1_PRICE >0 And P1_OFFR_ANS=1)/(Select Count(GAS_SELF_GRD1_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD1_PRICE >0 And P1_OFFR_ANS=1))")
        End If
        If BD.QueryView("Select Count(GAS_SELF_GRD2_PRICE) From OUTL WHERE  GAS_SELF_GRD2_PRICE >0 And P1_OFFR_ANS=1").Rows(0).Item(0) > 0 Then
            BD.QueryUpdate("Update MKT Set GAS_PRICE_SELF_GRD2_AVG=Round((Select SUM(GAS_SELF_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD2_PRICE >0 And P1_OFFR_ANS=1)/(Select Count(GAS_SELF_GRD2_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD2_PRICE >0 And P1_OFFR_ANS=1))")
        End If

        If BD.QueryView("Select Count(GAS_SELF_GRD3_PRICE) From OUTL WHERE  GAS_SELF_GRD3_PRICE >0 And P1_OFFR_ANS=1").Rows(0).Item(0) > 0 Then
            BD.QueryUpdate("Update MKT Set GAS_PRICE_SELF_GRD3_AVG=Round((Select SUM(GAS_SELF_GRD3_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD3_PRICE >0 And P1_OFFR_ANS=1)/(Select Count(GAS_SELF_GRD3_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  GAS_SELF_GRD3_PRICE >0 And P1_OFFR_ANS=1))")
        End If
        '#Car Wash

        BD.QueryUpdate("Update MKT Set CST_PRICE_1_AVG=if(((Select SUM(CST_PRICE_1) From OUTL WHERE " & Limit_REGION_STR & " P3_VOL >0)/(Select Count(CST_PRICE_1) From OUTL WHERE " & Limit_REGION_STR & "  P3_VOL >0 And CST_PRICE_1>0)) is null,0,((Select SUM(CST_PRICE_1) From OUTL WHERE " & Limit_REGION_STR & " P3_VOL >0)/(Select Count(CST_PRICE_1) From OUTL WHERE " & Limit_REGION_STR & "  P3_VOL >0 And CST_PRICE_1>0)))")
        ' The sum takes every row with P3_VOL>0, but the count takes only rows with a positive
        ' price. Zero prices add nothing to the sum, so prices 0, 10 and 20 give 30/2 = 15, the
        ' average of the positive prices. IF turns a NULL result into 0, and the value is not
        ' rounded.
        BD.QueryUpdate("Update MKT Set CST_PRICE_2_AVG=if(((Select SUM(CST_PRICE_2) From OUTL WHERE " & Limit_REGION_STR & " P3_VOL >0)/(Select Count(CST_PRICE_2) From OUTL WHERE " & Limit_REGION_STR & "  P3_VOL >0 And CST_PRICE_2>0)) is null,0,((Select SUM(CST_PRICE_2) From OUTL WHERE " & Limit_REGION_STR & " P3_VOL >0)/(Select Count(CST_PRICE_2) From OUTL WHERE " & Limit_REGION_STR & "  P3_VOL >0 And CST_PRICE_2>0)))")
        BD.QueryUpdate("Update MKT Set CST_PRICE_3_AVG=if(((Select SUM(CST_PRICE_3) From OUTL WHERE " & Limit_REGION_STR & " P3_VOL >0)/(Select Count(CST_PRICE_3) From OUTL WHERE " & Limit_REGION_STR & "  P3_VOL >0 And CST_PRICE_3>0)) is null,0,((Select SUM(CST_PRICE_3) From OUTL WHERE " & Limit_REGION_STR & " P3_VOL >0)/(Select Count(CST_PRICE_3) From OUTL WHERE " & Limit_REGION_STR & "  P3_VOL >0 And CST_PRICE_3>0)))")

        ' This average and the oil change and QSR averages below count only positive values, are
        ' not rounded, and take no offer flag.
        BD.QueryUpdate("Update MKT Set WSH_VOL_AVG=((Select SUM(WSH_VOL) from OUTL WHERE " & Limit_REGION_STR & "  WSH_VOL >0)/(Select count(WSH_VOL) From OUTL WHERE " & Limit_REGION_STR & "  WSH_VOL >0)) ")
        '#Oil Change

        BD.QueryUpdate("Update MKT Set OIL_CHANGE_AVG=((Select SUM(OIL_CHANGE_VOL) from OUTL WHERE " & Limit_REGION_STR & "  OIL_CHANGE_VOL >0)/(Select count(OIL_CHANGE_VOL) From OUTL WHERE " & Limit_REGION_STR & "  OIL_CHANGE_VOL >0)) ")
        '# QSR
        BD.QueryUpdate("Update MKT Set QSR_SALES_AVG=((Select SUM(QSR_SALES) from OUTL WHERE " & Limit_REGION_STR & "  QSR_SALES >0)/(Select count(QSR_SALES) From OUTL WHERE " & Limit_REGION_STR & "  QSR_SALES >0)) ")
        '#Vol


        BD.QueryUpdate("Update MKT Set GAS_OBS_VOL_AVG=((Select SUM(P1_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P1_VOL >0 And P1_OFFR_ANS=1)/(Select Count(P1_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P1_VOL >0 And P1_OFFR_ANS=1))")
        ' Each volume average for products P1 to P4 counts only outlets whose own offer flag,
        ' P1_OFFR_ANS to P4_OFFR_ANS, equals 1.
        BD.QueryUpdate("Update MKT Set DSL_OBS_VOL_AVG=((Select SUM(P2_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P2_VOL >0 And P2_OFFR_ANS=1)/(Select Count(P2_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P2_VOL >0 And P2_OFFR_ANS=1))")
        BD.QueryUpdate("Update MKT Set CST_SALES_AVG=((Select SUM(P3_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P3_VOL >0 And P3_OFFR_ANS=1)/(Select Count(P3_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P3_VOL >0 And P3_OFFR_ANS=1))")
        BD.QueryUpdate("Update MKT Set CNG_OBS_VOL_AVG=((Select SUM(P4_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P4_VOL >0 And P4_OFFR_ANS=1)/(Select Count(P4_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P4_VOL >0 And P4_OFFR_ANS=1))")
        ' CNG_PRICE is summed but the count is taken from rows with a positive P4_VOL, so outlets
        ' with no price still add to the count. For example, prices 100, 110 and 0 give 210/3 =
        ' 70.
        BD.QueryUpdate("Update MKT Set CNG_PRICE_AVG=((Select SUM(CNG_PRICE) From OUTL WHERE " & Limit_REGION_STR & "  P4_VOL >0  And P4_OFFR_ANS=1)/(Select Count(P4_VOL) From OUTL WHERE " & Limit_REGION_STR & "  P4_VOL >0 And P4_OFFR_ANS=1))")
    End Sub

End Module
