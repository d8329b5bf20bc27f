' Scores a station's gasoline prices against market averages for three grades under attended and
' self service, which gives six price slots. Each slot turns the gap between the market average
' and the station's own price into a score on an exponential curve, bounded by the market high and
' low percentages of the average. Slot weights come from the product-mix and service-mix ratios.
' Only slots with a positive own price enter the weight total R, and each contribution is scaled
' by 200/R so the priced slots share the full scale. The function reads module-level values only,
' changes no state and returns the sum as Object.
Imports System.Data.SqlClient
Imports System.Math

Partial Public Module LatinAmerica


    ''' <summary>
    ''' The six blocks below follow one pattern and differ only in their inputs, so a change to the
    ''' curve, clamps or contribution formula has to be made in all six to keep the slots
    ''' consistent; arithmetic on these Object values is late-bound.
    ''' </summary>
    Private Function Gas_PriceScore()
        Dim Result As Object

        Dim G1_FSPrice As Object = GAS_ATTD_GRD1_PRICE
        Dim G2_FSPrice As Object = GAS_ATTD_GRD2_PRICE
        Dim G3_FSPrice As Object = GAS_ATTD_GRD3_PRICE
        Dim G1_SSPrice As Object = GAS_SELF_GRD1_PRICE
        Dim G2_SSPrice As Object = GAS_SELF_GRD2_PRICE
        Dim G3_SSPrice As Object = GAS_SELF_GRD3_PRICE

        Dim FS_P As Object = MKT_SERVICE_RATIO_ATTD_GAS
        Dim SS_P As Object = MKT_SERVICE_RATIO_SELF_GAS
        Dim G1_P As Object = MKT_PRODUCT_RATIO_GAS_GRD1
        Dim G2_P As Object = MKT_PRODUCT_RATIO_GAS_GRD2
        Dim G3_P As Object = MKT_PRODUCT_RATIO_GAS_GRD3

        ' A missing market average becomes 0 here. That later skips the slot through the Avg > 0
        ' test, and it also makes the Hi and Lo limits below 0.
        Dim G1_FSAvg As Object = Class1.NZ(MKT_GAS_PRICE_ATTD_GRD1_AVG, 0)
        Dim G2_FSAvg As Object = Class1.NZ(MKT_GAS_PRICE_ATTD_GRD2_AVG, 0)
        Dim G3_FSAvg As Object = Class1.NZ(MKT_GAS_PRICE_ATTD_GRD3_AVG, 0)
        Dim G1_SSAvg As Object = Class1.NZ(MKT_GAS_PRICE_SELF_GRD1_AVG, 0)
        Dim G2_SSAvg As Object = Class1.NZ(MKT_GAS_PRICE_SELF_GRD2_AVG, 0)
        Dim G3_SSAvg As Object = Class1.NZ(MKT_GAS_PRICE_SELF_GRD3_AVG, 0)

        ' Hi is the market high price as a fraction of the average; with average 10 and percentage
        ' 1.1 it is 11.
        Dim G1_FSHi As Object = MKT_GAS_ATTD_GRD1_HI_PCT * Class1.NZ(MKT_GAS_PRICE_ATTD_GRD1_AVG, 0)
        Dim G2_FSHi As Object = MKT_GAS_ATTD_GRD2_HI_PCT * Class1.NZ(MKT_GAS_PRICE_ATTD_GRD2_AVG, 0)
        Dim G3_FSHi As Object = MKT_GAS_ATTD_GRD3_HI_PCT * Class1.NZ(MKT_GAS_PRICE_ATTD_GRD3_AVG, 0)
        Dim G1_SSHi As Object = MKT_GAS_SELF_GRD1_HI_PCT * Class1.NZ(MKT_GAS_PRICE_SELF_GRD1_AVG, 0)
        Dim G2_SSHi As Object = MKT_GAS_SELF_GRD2_HI_PCT * Class1.NZ(MKT_GAS_PRICE_SELF_GRD2_AVG, 0)
        Dim G3_SSHi As Object = MKT_GAS_SELF_GRD3_HI_PCT * Class1.NZ(MKT_GAS_PRICE_SELF_GRD3_AVG, 0)


        Dim G1_FSLo As Object = MKT_GAS_ATTD_GRD1_LO_PCT * Class1.NZ(MKT_GAS_PRICE_ATTD_GRD1_AVG, 0)
        Dim G2_FSLo As Object = MKT_GAS_ATTD_GRD2_LO_PCT * Class1.NZ(MKT_GAS_PRICE_ATTD_GRD2_AVG, 0)
        Dim G3_FSLo As Object = MKT_GAS_ATTD_GRD3_LO_PCT * Class1.NZ(MKT_GAS_PRICE_ATTD_GRD3_AVG, 0)
        Dim G1_SSLo As Object = MKT_GAS_SELF_GRD1_LO_PCT * Class1.NZ(MKT_GAS_PRICE_SELF_GRD1_AVG, 0)
        Dim G2_SSLo As Object = MKT_GAS_SELF_GRD2_LO_PCT * Class1.NZ(MKT_GAS_PRICE_SELF_GRD2_AVG, 0)
        Dim G3_SSLo As Object = MKT_GAS_SELF_GRD3_LO_PCT * Class1.NZ(MKT_GAS_PRICE_SELF_GRD3_AVG, 0)


        ' These are the curve's log-score anchors. Exp(Mu) is about 3.2 at the average price,
        ' Exp(TAU) is about 0.5 at the upper limit U, and Exp(Sig) is about 6.2 at the lower point
        ' L, which matches the clamps and the 3.2 fallback used below.
        Dim Sig As Object = 1.82547
        Dim Mu As Object = 1.164
        Dim TAU As Object = -0.6931

        ' L is the positive price gap at which the score reaches its 6.2 anchor; with average 10
        ' and low percentage 0.9, Lo is 9 and L is 1 * 0.62895, about 0.63.
        Dim G1_FSL As Object = (G1_FSAvg - G1_FSLo) * 0.62895
        Dim G1_FSL_Range As Object = 0
        ' U is the negative gap at which the score falls to about 0.5; average 10 with a high of
        ' 11 gives U = -1, so any price above 11 scores 0.
        Dim G1_FSU As Object = G1_FSAvg - G1_FSHi

        Dim G2_FSL As Object = (G2_FSAvg - G2_FSLo) * 0.62895
        Dim G2_FSL_Range As Object = 0
        Dim G2_FSU As Object = G2_FSAvg - G2_FSHi

        Dim G3_FSL As Object = (G3_FSAvg - G3_FSLo) * 0.62895
        Dim G3_FSL_Range As Object = 0
        Dim G3_FSU As Object = G3_FSAvg - G3_FSHi


        Dim G1_SSL As Object = (G1_SSAvg - G1_SSLo) * 0.62895
        Dim G1_SSL_Range As Object = 0
        Dim G1_SSU As Object = G1_SSAvg - G1_SSHi

        Dim G2_SSL As Object = (G2_SSAvg - G2_SSLo) * 0.62895
        Dim G2_SSL_Range As Object = 0
        Dim G2_SSU As Object = G2_SSAvg - G2_SSHi

        Dim G3_SSL As Object = (G3_SSAvg - G3_SSLo) * 0.62895
        Dim G3_SSL_Range As Object = 0
        Dim G3_SSU As Object = G3_SSAvg - G3_SSHi

        ' Each slot weight is its grade share times its service share times 0.02; grade ratio 0.5
        ' and service ratio 0.6 give 0.006.
        Dim G1_FSWeight As Object = G1_P * FS_P * 0.02
        Dim G2_FSWeight As Object = G2_P * FS_P * 0.02
        Dim G3_FSWeight As Object = G3_P * FS_P * 0.02
        Dim G1_SSWeight As Object = G1_P * SS_P * 0.02
        Dim G2_SSWeight As Object = G2_P * SS_P * 0.02
        Dim G3_SSWeight As Object = G3_P * SS_P * 0.02

        ' R is the total weight of priced slots, and A collects the weighted contributions.
        Dim R As Object = 0
        Dim A As Object = 0

        Dim X As Object
        Dim Score As Object
        Dim tmpScore As Object

        '//Calculate Weight Denominator for Reweighting
        If G1_FSPrice > 0 Then R = R + G1_FSWeight
        ' Slots without a positive own price add nothing to R, so the remaining slots are
        ' renormalised over the weights actually present.
        If G2_FSPrice > 0 Then R = R + G2_FSWeight
        If G3_FSPrice > 0 Then R = R + G3_FSWeight
        If G1_SSPrice > 0 Then R = R + G1_SSWeight
        If G2_SSPrice > 0 Then R = R + G2_SSWeight
        If G3_SSPrice > 0 Then R = R + G3_SSWeight

        ' VB And evaluates all three tests; the R > 0 test guards the division by R in the
        ' contribution line.
        If G1_FSPrice > 0 And G1_FSAvg > 0 And R > 0 Then
            Score = 0
            tmpScore = 0
            ' X is positive when the station is cheaper than the market average and negative when
            ' it is dearer.
            X = G1_FSAvg - G1_FSPrice
            If X < G1_FSU Then
                Score = 0
            ElseIf X <= 0 And G1_FSU <> 0 Then
                ' Interpolates the log score linearly from Mu at X = 0 to TAU at X = U; with U =
                ' -1 and X = -0.5 it is about 0.235, and the score is about 1.27.
                tmpScore = ((X * (TAU - Mu)) / G1_FSU + Mu)
                Score = Math.Exp(tmpScore)
                If Score < 0.5 Then Score = 0.5
                If Score > 6.2 Then Score = 6.2
            ElseIf X > 0 And X <= G1_FSL Then
                ' Interpolates from Mu at X = 0 to Sig at X = L; with L = 0.62895 and X = 0.5 the
                ' log score is about 1.69 and the score about 5.4, within the 0.5 to 6.2 clamp.
                tmpScore = X * ((Sig - Mu) / G1_FSL) + Mu
                Score = Math.Exp(tmpScore)
                If Score < 0.5 Then Score = 0.5
                If Score > 6.2 Then Score = 6.2
            ElseIf X > G1_FSL Then
                ' Past L the same line keeps rising beyond 6.2, and only an upper cap of 9.21
                ' applies.
                tmpScore = X * ((Sig - Mu) / G1_FSL) + Mu
                Score = Math.Exp(tmpScore)
                If Score > 9.21 Then Score = 9.21
            Else
                ' Reached only when X is 0 and U is 0, where the curve formula would divide by
                ' zero; 3.2 matches Exp(Mu).
                Score = 3.2
            End If
            ' The contribution is 0.05 of the weight plus a share that rises with Score, scaled by
            ' 200 / R. With only this slot priced, R equals its weight, and Score 6.2 gives 200,
            ' 3.2 gives 100, 0.5 gives 10 and 0 gives about -6.7.
            tmpScore = (0.05 * G1_FSWeight + (Score - 0.5) * (G1_FSWeight / 6)) * (200 / R)
            A = A + tmpScore
        End If

        ' Same scoring as the first slot, using grade 2 attended prices; its weight shares the
        ' common denominator R.
        If G2_FSPrice > 0 And G2_FSAvg > 0 And R > 0 Then
            Score = 0
            tmpScore = 0
            X = G2_FSAvg - G2_FSPrice
            If X < G2_FSU Then
                Score = 0
            ElseIf X <= 0 And G2_FSU <> 0 Then
                tmpScore = ((X * (TAU - Mu)) / G2_FSU + Mu)
                Score = Math.Exp(tmpScore)
                If Score < 0.5 Then Score = 0.5
                If Score > 6.2 Then Score = 6.2
            ElseIf X > 0 And X <= G2_FSL Then
                tmpScore = X * ((Sig - Mu) / G2_FSL) + Mu
                Score = Math.Exp(tmpScore)
                If Score < 0.5 Then Score = 0.5
                If Score > 6.2 Then Score = 6.2
            ElseIf X > G2_FSL Then
                tmpScore = X * ((Sig - Mu) / G2_FSL) + Mu
                Score = Math.Exp(tmpScore)
                If Score > 9.21 Then Score = 9.21
            Else
                Score = 3.2
            End If
            tmpScore = (0.05 * G2_FSWeight + (Score - 0.5) * (G2_FSWeight / 6)) * (200 / R)
            A = A + tmpScore
        End If

        ' Same scoring again for grade 3 attended prices.
        If G3_FSPrice > 0 And G3_FSAvg > 0 And R > 0 Then
            Score = 0
            tmpScore = 0
            X = G3_FSAvg - G3_FSPrice
            If X < G3_FSU Then
                Score = 0
            ElseIf X <= 0 And G3_FSU <> 0 Then
                tmpScore = ((X * (TAU - Mu)) / G3_FSU + Mu)
                Score = Math.Exp(tmpScore)
                If Score < 0.5 Then Score = 0.5
                If Score > 6.2 Then Score = 6.2
            ElseIf X > 0 And X <= G3_FSL Then
                tmpScore = X * ((Sig - Mu) / G3_FSL) + Mu
                Score = Math.Exp(tmpScore)
                If Score < 0.5 Then Score = 0.5
                If Score > 6.2 Then Score = 6.2
            ElseIf X > G3_FSL Then
                tmpScore = X * ((Sig - Mu) / G3_FSL) + Mu
                Score = Math.Exp(tmpScore)
                If Score > 9.21 Then Score = 9.21
            Else
                Score = 3.2
            End If
            tmpScore = (0.05 * G3_FSWeight + (Score - 0.5) * (G3_FSWeight / 6)) * (200 / R)
            A = A + tmpScore
        End If

        ' Self-service slots use the self-service averages, limits and service ratio but keep the
        ' same curve constants and clamps.
        If G1_SSPrice > 0 And G1_SSAvg > 0 And R > 0 Then
            Score = 0
            tmpScore = 0
            X = G1_SSAvg - G1_SSPrice
            If X < G1_SSU Then
                Score = 0
            ElseIf X <= 0 And G1_SSU <> 0 Then
                tmpScore = ((X * (TAU - Mu)) / G1_SSU + Mu)
                Score = Math.Exp(tmpScore)
                If Score < 0.5 Then Score = 0.5
                If Score > 6.2 Then Score = 6.2
            ElseIf X > 0 And X <= G1_SSL Then
                tmpScore = X * ((Sig - Mu) / G1_SSL) + Mu
                Score = Math.Exp(tmpScore)
                If Score < 0.5 Then Score = 0.5
                If Score > 6.2 Then Score = 6.2
            ElseIf X > G1_SSL Then
                tmpScore = X * ((Sig - Mu) / G1_SSL) + Mu
                Score = Math.Exp(tmpScore)
                If Score > 9.21 Then Score = 9.21
            Else
                Score = 3.2
            End If
            tmpScore = (0.05 * G1_SSWeight + (Score - 0.5) * (G1_SSWeight / 6)) * (200 / R)
            A = A + tmpScore
        End If

        ' Grade 2 self-service slot, scored the same way.
        If G2_SSPrice > 0 And G2_SSAvg > 0 And R > 0 Then
            Score = 0
            tmpScore = 0
            X = G2_SSAvg - G2_SSPrice
            If X < G2_SSU Then
                Score = 0
            ElseIf X <= 0 And G2_SSU <> 0 Then
                tmpScore = ((X * (TAU - Mu)) / G2_SSU + Mu)
                Score = Math.Exp(tmpScore)
                If Score < 0.5 Then Score = 0.5
                If Score > 6.2 Then Score = 6.2
            ElseIf X > 0 And X <= G2_SSL Then
                tmpScore = X * ((Sig - Mu) / G2_SSL) + Mu
                Score = Math.Exp(tmpScore)
                If Score < 0.5 Then Score = 0.5
                If Score > 6.2 Then Score = 6.2
            ElseIf X > G2_SSL Then
                tmpScore = X * ((Sig - Mu) / G2_SSL) + Mu
                Score = Math.Exp(tmpScore)
                If Score > 9.21 Then Score = 9.21
            Else
                Score = 3.2
            End If
            tmpScore = (0.05 * G2_SSWeight + (Score - 0.5) * (G2_SSWeight / 6)) * (200 / R)
            A = A + tmpScore
        End If

        ' Grade 3 self-service slot, scored the same way.
        If G3_SSPrice > 0 And G3_SSAvg > 0 And R > 0 Then
            Score = 0
            tmpScore = 0
            X = G3_SSAvg - G3_SSPrice
            If X < G3_SSU Then
                Score = 0
            ElseIf X <= 0 And G3_SSU <> 0 Then
                tmpScore = ((X * (TAU - Mu)) / G3_SSU + Mu)
                Score = Math.Exp(tmpScore)
                If Score < 0.5 Then Score = 0.5
                If Score > 6.2 Then Score = 6.2
            ElseIf X > 0 And X <= G3_SSL Then
                tmpScore = X * ((Sig - Mu) / G3_SSL) + Mu
                Score = Math.Exp(tmpScore)
                If Score < 0.5 Then Score = 0.5
                If Score > 6.2 Then Score = 6.2
            ElseIf X > G3_SSL Then
                tmpScore = X * ((Sig - Mu) / G3_SSL) + Mu
                Score = Math.Exp(tmpScore)
                If Score > 9.21 Then Score = 9.21
            Else
                Score = 3.2
            End If
            tmpScore = (0.05 * G3_SSWeight + (Score - 0.5) * (G3_SSWeight / 6)) * (200 / R)
            A = A + tmpScore
        End If

        ' A is 0 when no slot has a positive price. If every slot counted in R scores 6.2, A is
        ' 200 whatever the weights. A priced slot whose average is 0 stays in R yet adds nothing,
        ' which lowers A.
        Result = A
        Return Result
    End Function

End Module
