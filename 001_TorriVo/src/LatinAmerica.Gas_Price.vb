' Turns the station's six gasoline prices (attended and self-service, three grades each) into one
' price score by comparing each price with its market average. Each cell's gap to the average is
' mapped onto an exponential curve between a lower limit and an upper breakpoint, both set from
' market percentages. Each cell's value is then weighted by its share of estimated volume. Prices,
' averages, percentages and ratios are all read from module-level values, which this function
' never modifies. The result is the sum of the per-cell contributions.
Partial Module LatinAmerica

    Private Function Gas_PriceScore()
        '============================================================================
        ' PRICE SCORE
        '----------------------------------------------------------------------------------------------
        Dim a, M1x, M2x, M3x, SAx, SBx, SCx As Object
        Dim SDx, SEx, SFx, SGx, SHx, SIx, BAx, BBx, BCx, BDx, BEx, BFx As Object

        ' The station's own prices only decide which cells count toward total volume and which get
        ' scored; a price of zero or less leaves that cell out entirely.
        Dim att_grd1_price As Object = GAS_ATTD_GRD1_PRICE
        Dim att_grd2_price As Object = GAS_ATTD_GRD2_PRICE
        Dim att_grd3_price As Object = GAS_ATTD_GRD3_PRICE
        Dim self_grd1_price As Object = GAS_SELF_GRD1_PRICE
        Dim self_grd2_price As Object = GAS_SELF_GRD2_PRICE
        Dim self_grd3_price As Object = GAS_SELF_GRD3_PRICE

        Dim RAx, RBx, RCx, RDx, ST1x, ST2x, ST3x As Object


        ' Attended and self-service shares of the market, used only as volume weights below.
        RAx = MKT_SERVICE_RATIO_ATTD_GAS
        RDx = MKT_SERVICE_RATIO_SELF_GAS
        '----------------------------------------------------------------------------------------------
        ST1x = MKT_PRODUCT_RATIO_GAS_GRD1
        ST2x = MKT_PRODUCT_RATIO_GAS_GRD2
        ST3x = MKT_PRODUCT_RATIO_GAS_GRD3
        '----------------------------------------------------------------------------------------------
        BAx = NZ(MKT_GAS_PRICE_ATTD_GRD1_AVG, 0)
        BBx = NZ(MKT_GAS_PRICE_ATTD_GRD2_AVG, 0)
        BCx = NZ(MKT_GAS_PRICE_ATTD_GRD3_AVG, 0)
        BDx = NZ(MKT_GAS_PRICE_SELF_GRD1_AVG, 0)
        BEx = NZ(MKT_GAS_PRICE_SELF_GRD2_AVG, 0)
        BFx = NZ(MKT_GAS_PRICE_SELF_GRD3_AVG, 0)

        ' High-percentage multiples of each average; subtracted from the average, they give the
        ' most negative gap that still scores (b_grd1 and similar).
        M1x = MKT_GAS_ATTD_GRD1_HI_PCT * MKT_GAS_PRICE_ATTD_GRD1_AVG
        M2x = MKT_GAS_ATTD_GRD2_HI_PCT * MKT_GAS_PRICE_ATTD_GRD2_AVG
        M3x = MKT_GAS_ATTD_GRD3_HI_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD3_AVG, 0)
        SAx = MKT_GAS_SELF_GRD1_HI_PCT * MKT_GAS_PRICE_SELF_GRD1_AVG
        SBx = MKT_GAS_SELF_GRD2_HI_PCT * MKT_GAS_PRICE_SELF_GRD2_AVG
        SCx = MKT_GAS_SELF_GRD3_HI_PCT * NZ(MKT_GAS_PRICE_SELF_GRD3_AVG, 0)

        ' Low-percentage multiples of each average; they give the upper breakpoint B1x and
        ' similar.
        SDx = MKT_GAS_ATTD_GRD1_LO_PCT * MKT_GAS_PRICE_ATTD_GRD1_AVG
        SEx = MKT_GAS_ATTD_GRD2_LO_PCT * MKT_GAS_PRICE_ATTD_GRD2_AVG
        SFx = MKT_GAS_ATTD_GRD3_LO_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD3_AVG, 0)
        SGx = MKT_GAS_SELF_GRD1_LO_PCT * MKT_GAS_PRICE_SELF_GRD1_AVG
        SHx = MKT_GAS_SELF_GRD2_LO_PCT * MKT_GAS_PRICE_SELF_GRD2_AVG
        SIx = MKT_GAS_SELF_GRD3_LO_PCT * NZ(MKT_GAS_PRICE_SELF_GRD3_AVG, 0)
        '----------------------------------------------------------------------------------------------

        Dim HP As Object = 1.82547
        Dim LP As Object = 1.164
        Dim T As Object = -0.6931
        '----------------------------------------------------------------------------------------------
        Dim B1x As Object = (BAx - SDx) * 0.62895
        ' Lower limit of the gap. Example: an average of 10 with a high percentage of 2 gives 10 -
        ' 20 = -10.
        Dim ux As Object = 0, b_grd1 As Object = BAx - M1x
        Dim B2x As Object = (BBx - SEx) * 0.62895
        Dim vx As Object = 0, b_grd2 As Object = BBx - M2x
        Dim B3x As Object = (BCx - SFx) * 0.62895
        Dim wx As Object = 0, b_grd3 As Object = BCx - M3x
        '----------------------------------------------------------------------------------------------
        Dim B4x As Object = (BDx - SGx) * 0.62895
        Dim px As Object = 0, s_grd1 As Object = BDx - SAx
        Dim B5x As Object = (BEx - SHx) * 0.62895
        Dim qx As Object = 0, s_grd2 As Object = BEx - SBx
        Dim B6x As Object = (BFx - SIx) * 0.62895
        Dim tx As Object = 0, s_grd3 As Object = BFx - SCx
        '----------------------------------------------------------------------------------------------
        Dim vol_att_grd1 As Object = ST1x * RAx * 0.02
        Dim vol_att_grd2 As Object = ST2x * RAx * 0.02
        Dim vol_att_grd3 As Object = ST3x * RAx * 0.02
        Dim vol_self_grd1 As Object = ST1x * RDx * 0.02
        Dim vol_self_grd2 As Object = ST2x * RDx * 0.02
        Dim vol_self_grd3 As Object = ST3x * RDx * 0.02
        '----------------------------------------------------------------------------------------------
        Dim total_vol As Object = 0, PRICE_SCORE As Object = 0
        Dim price_score_cell As Object, total_score As Object
        If att_grd1_price > 0 Then total_vol += vol_att_grd1
        If att_grd2_price > 0 Then total_vol += vol_att_grd2
        If att_grd3_price > 0 Then total_vol += vol_att_grd3
        If self_grd1_price > 0 Then total_vol += vol_self_grd1
        If self_grd2_price > 0 Then total_vol += vol_self_grd2
        If self_grd3_price > 0 Then total_vol += vol_self_grd3
        '----------------------------------------------------------------------------------------------
        If att_grd1_price > 0 And BAx > 0 And total_vol > 0 Then
            price_score_cell = 0 : total_score = 0
            Dim P1x As Object = BAx - att_grd1_price
            ' P1x is the average minus our price, so a positive gap means we are cheaper. A gap
            ' below the lower limit scores 0.
            If P1x < b_grd1 Then
                price_score_cell = 0
            ElseIf P1x <= 0 And b_grd1 <> 0 Then
                a = ((P1x * (T - LP)) / b_grd1) + LP
                price_score_cell = Math.Exp(a)
                If price_score_cell < 0.5 Then price_score_cell = 0.5
                If price_score_cell > 6.2 Then price_score_cell = 6.2
            ElseIf (P1x > 0 And P1x <= B1x) Then
                a = ((P1x * ((HP - LP) / B1x)) + LP)
                price_score_cell = Math.Exp(a)
                If price_score_cell < 0.5 Then price_score_cell = 0.5
                If price_score_cell > 6.2 Then price_score_cell = 6.2
            ElseIf P1x > B1x Then
                a = ((P1x * ((HP - LP) / B1x)) + LP)
                price_score_cell = Math.Exp(a)
                If price_score_cell > 9.21 Then price_score_cell = 9.21
            Else : price_score_cell = 3.2
            End If
            ' The cell adds 0.05 * vol plus (score - 0.5) times vol / 6, rescaled so the volumes
            ' sum to 200. With a single priced cell this is 10 + 33.33 * (score - 0.5): a score of
            ' 3.2 gives 100, 6.2 gives 200, 9.21 gives about 300.3, and 0 gives about -6.7.
            total_score = ((0.05 * vol_att_grd1) + ((price_score_cell - 0.5) * (vol_att_grd1 / 6))) * (200 / total_vol)
            PRICE_SCORE += total_score
        End If
        '----------------------------------------------------------------------------------------------
        If att_grd2_price > 0 And BBx > 0 And total_vol > 0 Then
            price_score_cell = 0 : total_score = 0
            Dim P2x As Object = BBx - att_grd2_price
            If P2x < b_grd2 Then
                price_score_cell = 0
            ElseIf P2x <= 0 And b_grd2 <> 0 Then
                a = ((P2x * (T - LP)) / b_grd2) + LP
                price_score_cell = Math.Exp(a)
                If price_score_cell < 0.5 Then price_score_cell = 0.5
                If price_score_cell > 6.2 Then price_score_cell = 6.2
            ElseIf (P2x > 0 And P2x <= B2x) Then
                a = ((P2x * ((HP - LP) / B2x)) + LP)
                price_score_cell = Math.Exp(a)
                If price_score_cell < 0.5 Then price_score_cell = 0.5
                If price_score_cell > 6.2 Then price_score_cell = 6.2
            ElseIf P2x > B2x Then
                a = ((P2x * ((HP - LP) / B2x)) + LP)
                price_score_cell = Math.Exp(a)
                If price_score_cell > 9.21 Then price_score_cell = 9.21
            Else : price_score_cell = 3.2
            End If
            total_score = ((0.05 * vol_att_grd2) + ((price_score_cell - 0.5) * (vol_att_grd2 / 6))) * (200 / total_vol)
            PRICE_SCORE += total_score
        End If
        '----------------------------------------------------------------------------------------------
        If att_grd3_price > 0 And BCx > 0 And total_vol > 0 Then
            price_score_cell = 0 : total_score = 0
            Dim P3x As Object = BCx - att_grd3_price
            If P3x < b_grd3 Then
                price_score_cell = 0
            ElseIf P3x <= 0 And b_grd3 <> 0 Then
                a = ((P3x * (T - LP)) / b_grd3) + LP
                price_score_cell = Math.Exp(a)
                If price_score_cell < 0.5 Then price_score_cell = 0.5
                If price_score_cell > 6.2 Then price_score_cell = 6.2
            ElseIf (P3x > 0 And P3x <= B3x) Then
                a = ((P3x * ((HP - LP) / B3x)) + LP)
                price_score_cell = Math.Exp(a)
                If price_score_cell < 0.5 Then price_score_cell = 0.5
                If price_score_cell > 6.2 Then price_score_cell = 6.2
            ElseIf P3x > B3x Then
                a = ((P3x * ((HP - LP) / B3x)) + LP)
                price_score_cell = Math.Exp(a)
                If price_score_cell > 9.21 Then price_score_cell = 9.21
            Else : price_score_cell = 3.2
            End If
            total_score = ((0.05 * vol_att_grd3) + ((price_score_cell - 0.5) * (vol_att_grd3 / 6))) * (200 / total_vol)
            PRICE_SCORE += total_score
        End If
        '----------------------------------------------------------------------------------------------
        If self_grd1_price > 0 And BDx > 0 And total_vol > 0 Then
            price_score_cell = 0 : total_score = 0
            Dim P4x As Object = BDx - self_grd1_price
            If P4x < s_grd1 Then
                price_score_cell = 0
            ElseIf P4x <= 0 And s_grd1 <> 0 Then
                a = ((P4x * (T - LP)) / s_grd1) + LP
                price_score_cell = Math.Exp(a)
                If price_score_cell < 0.5 Then price_score_cell = 0.5
                If price_score_cell > 6.2 Then price_score_cell = 6.2
            ElseIf (P4x > 0 And P4x <= B4x) Then
                a = ((P4x * ((HP - LP) / B4x)) + LP)
                price_score_cell = Math.Exp(a)
                If price_score_cell < 0.5 Then price_score_cell = 0.5
                If price_score_cell > 6.2 Then price_score_cell = 6.2
            ElseIf P4x > B4x Then
                a = ((P4x * ((HP - LP) / B4x)) + LP)
                price_score_cell = Math.Exp(a)
                If price_score_cell > 9.21 Then price_score_cell = 9.21
            Else : price_score_cell = 3.2
            End If
            total_score = ((0.05 * vol_self_grd1) + ((price_score_cell - 0.5) * (vol_self_grd1 / 6))) * (200 / total_vol)
            PRICE_SCORE += total_score
        End If
        '----------------------------------------------------------------------------------------------
        If self_grd2_price > 0 And BEx > 0 And total_vol > 0 Then
            price_score_cell = 0 : total_score = 0
            Dim P5x As Object = BEx - self_grd2_price
            If P5x < s_grd2 Then
                price_score_cell = 0
            ElseIf P5x <= 0 And s_grd2 <> 0 Then
                a = ((P5x * (T - LP)) / s_grd2) + LP
                price_score_cell = Math.Exp(a)
                If price_score_cell < 0.5 Then price_score_cell = 0.5
                If price_score_cell > 6.2 Then price_score_cell = 6.2
            ElseIf (P5x > 0 And P5x <= B5x) Then
                a = ((P5x * ((HP - LP) / B5x)) + LP)
                price_score_cell = Math.Exp(a)
                If price_score_cell < 0.5 Then price_score_cell = 0.5
                If price_score_cell > 6.2 Then price_score_cell = 6.2
            ElseIf P5x > B5x Then
                a = ((P5x * ((HP - LP) / B5x)) + LP)
                price_score_cell = Math.Exp(a)
                If price_score_cell > 9.21 Then price_score_cell = 9.21
            Else : price_score_cell = 3.2
            End If
            total_score = ((0.05 * vol_self_grd2) + ((price_score_cell - 0.5) * (vol_self_grd2 / 6))) * (200 / total_vol)
            PRICE_SCORE += total_score
        End If
        '----------------------------------------------------------------------------------------------
        If self_grd3_price > 0 And BFx > 0 And total_vol > 0 Then
            price_score_cell = 0 : total_score = 0
            Dim P6x As Object = BFx - self_grd3_price
            If P6x < s_grd3 Then
                price_score_cell = 0
            ElseIf P6x <= 0 And s_grd3 <> 0 Then
                a = ((P6x * (T - LP)) / s_grd3) + LP
                price_score_cell = Math.Exp(a)
                If price_score_cell < 0.5 Then price_score_cell = 0.5
                If price_score_cell > 6.2 Then price_score_cell = 6.2
            ElseIf (P6x > 0 And P6x <= B6x) Then
                a = ((P6x * ((HP - LP) / B6x)) + LP)
                price_score_cell = Math.Exp(a)
                If price_score_cell < 0.5 Then price_score_cell = 0.5
                If price_score_cell > 6.2 Then price_score_cell = 6.2
            ElseIf P6x > B6x Then
                a = ((P6x * ((HP - LP) / B6x)) + LP)
                price_score_cell = Math.Exp(a)
                If price_score_cell > 9.21 Then price_score_cell = 9.21
            Else : price_score_cell = 3.2
            End If
            ' Because every contribution is scaled by 200 / total_vol, cells that all score 3.2
            ' sum to 100 whatever mix of cells is priced.
            total_score = ((0.05 * vol_self_grd3) + ((price_score_cell - 0.5) * (vol_self_grd3 / 6))) * (200 / total_vol)
            PRICE_SCORE += total_score
        End If
        '----------------------------------------------------------------------------------------------
        Return PRICE_SCORE
    End Function

End Module
