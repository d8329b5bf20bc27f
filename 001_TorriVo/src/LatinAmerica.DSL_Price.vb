Imports TorriVo.Scripts

Partial Module LatinAmerica




    ''' <summary>
    ''' Returns the weighted attraction of the four DSL offers. Only offers with both an own price
    ''' and a market average above zero add a term. If all four sit exactly at market price, the
    ''' total is 100, since each term is then 100 × weight / Z1.
    ''' </summary>
    Private Function Dsl_PriceScore()
        'Here we are going as this:
        'FG=DSL_CGP50
        'CDE=DSL_SELF

        'Non-Bundled Indices

        Dim ATTD11 As Object = DSL_ATTD_GRD1_PRICE
        Dim ATTD12 As Object = DSL_ATTD_GRD2_PRICE

        Dim SELF11 As Object = DSL_SELF_GRD1_PRICE
        Dim SELF12 As Object = DSL_SELF_GRD2_PRICE

        Dim MIX1 As Object = MKT_SERVICE_RATIO_ATTD_DSL
        Dim MIX2 As Object = MKT_SERVICE_RATIO_SELF_DSL

        Dim PR1 As Object = MKT_PRODUCT_RATIO_DSL_GRD1
        Dim PR2 As Object = MKT_PRODUCT_RATIO_DSL_GRD2
        Dim MktSpd As Object = 0
        Dim PD11 As Object = Utilitarios.NZ(MKT_DSL_PRICE_ATTD_GRD1_AVG, 0)
        Dim PD12 As Object = Utilitarios.NZ(MKT_DSL_PRICE_ATTD_GRD2_AVG, 0)
        Dim PD13 As Object = Utilitarios.NZ(MKT_DSL_PRICE_SELF_GRD1_AVG, 0)
        Dim PD14 As Object = Utilitarios.NZ(MKT_DSL_PRICE_SELF_GRD2_AVG, 0)

        'Calcular Highest Speed indices

        Dim C19 As Object = Utilitarios.NZ(MKT_DSL_PRICE_ATTD_GRD1_AVG, 0) * Utilitarios.NZ(MKT_DSL_ATTD_GRD1_HI_PCT, 0)
        Dim C20 As Object = Utilitarios.NZ(MKT_DSL_PRICE_ATTD_GRD2_AVG, 0) * Utilitarios.NZ(MKT_DSL_ATTD_GRD2_HI_PCT, 0)
        Dim C21 As Object = Utilitarios.NZ(MKT_DSL_PRICE_SELF_GRD1_AVG, 0) * Utilitarios.NZ(MKT_DSL_SELF_GRD1_HI_PCT, 0)
        Dim C22 As Object = Utilitarios.NZ(MKT_DSL_PRICE_SELF_GRD2_AVG, 0) * Utilitarios.NZ(MKT_DSL_SELF_GRD2_HI_PCT, 0)
        'Calcular Lowest Speed indices
        Dim D19 As Object = Utilitarios.NZ(MKT_DSL_PRICE_ATTD_GRD1_AVG, 0) * Utilitarios.NZ(MKT_DSL_ATTD_GRD1_LO_PCT, 0)
        Dim D20 As Object = Utilitarios.NZ(MKT_DSL_PRICE_ATTD_GRD2_AVG, 0) * Utilitarios.NZ(MKT_DSL_ATTD_GRD2_LO_PCT, 0)
        Dim D21 As Object = Utilitarios.NZ(MKT_DSL_PRICE_SELF_GRD1_AVG, 0) * Utilitarios.NZ(MKT_DSL_SELF_GRD1_LO_PCT, 0)
        Dim D22 As Object = Utilitarios.NZ(MKT_DSL_PRICE_SELF_GRD2_AVG, 0) * Utilitarios.NZ(MKT_DSL_SELF_GRD2_LO_PCT, 0)


        ' These constants match the clamps below: Exp(1.164) ≈ 3.2 at price parity, Exp(-0.6931) =
        ' 0.5 at the P edge and Exp(1.82547) ≈ 6.2 at the U edge.
        Dim MaxVPrice As Object = 1.82547  '=1.82547
        Dim FctB1 As Object = 1.164        '=1.164
        Dim LnPricePoint4 As Object = -0.6931  ' =LN(0.5)


        ' U is how far below the market average a price may go while W stays inside 0.5 to 6.2.
        ' Past U, W keeps extrapolating up to 9.21.
        Dim U19 As Object = (PD11 - D19) * 0.62895  'Letter V in Excel
        Dim Fa19 As Object = 0
        ' P is the signed margin below which an overpriced offer gets W = 0. It is negative only
        ' when the high percentage exceeds 1.
        Dim P19 As Object = PD11 - C19
        Dim U20 As Object = (PD12 - D20) * 0.62895
        Dim Fa20 As Object = 0
        Dim P20 As Object = PD12 - C20
        Dim U21 As Object = (PD13 - D21) * 0.62895
        Dim Fa21 As Object = 0
        Dim P21 As Object = PD13 - C21
        Dim U22 As Object = (PD14 - D22) * 0.62895
        Dim Fa22 As Object = 0
        Dim P22 As Object = PD14 - C22


        'Hallar DSL SCORE WEB

        'Definiendo Attached
        Dim X1 As Object = (PR1 * MIX1 * 0.02)
        ' The 0.02 scale cancels out, because each term is later divided by Z1, which is built
        ' from these same weights.
        Dim X2 As Object = (PR2 * MIX1 * 0.02)

        'Definiendo Self Install
        Dim Y1 As Object = (PR1 * MIX2 * 0.02)
        Dim Y2 As Object = (PR2 * MIX2 * 0.02)

        ' Z1 counts every offer priced above zero, even one whose market average is zero and so
        ' adds no score term. Such offers pull the total below what the priced offers alone would
        ' give.
        Dim Z1 As Object = 0
        Dim Z2 As Object = 0

        Dim W As Object
        Dim Attr As Object
        Dim FACTOR As Object
        Dim TOTALSCORE As Object

        'GRADE 1  CALCULATIONS
        If (ATTD11 > 0) Then
            Z1 = Z1 + X1
        End If

        'GRADE 2  CALCULATIONS
        If (ATTD12 > 0) Then
            Z1 = Z1 + X2
        End If

        'GRADE 1  CALCULATIONS
        If (SELF11 > 0) Then
            Z1 = Z1 + Y1
        End If

        'GRADE 2  CALCULATIONS
        If (SELF12 > 0) Then
            Z1 = Z1 + Y2
        End If


        'GRADE 1 SCORE CALCULATIONS
        If (ATTD11 > 0 And PD11 > 0 And Z1 > 0) Then
            W = 0   'W
            Attr = 0   'V
            ' A positive FACTOR means the offer is cheaper than the market average.
            FACTOR = PD11 - ATTD11
            If (FACTOR < P19) Then
                ' W = 0 makes the term negative: 0.05X − X/12 ≈ −0.033X, about −6.7 × X / Z1 after
                ' scaling.
                W = 0     'If margin measures in $, no extrapolation
                'If negative, the distance extrapolates towards INDEX = 0
            ElseIf (FACTOR <= 0 And P19 <> 0) Then
                ' This is linear in log space, running from ln 0.5 at FACTOR = P up to 1.164 at
                ' FACTOR = 0.
                W = (((FACTOR * (LnPricePoint4 - FctB1)) / P19) + FctB1) 'Calcula el numerador de la Integral
                W = Math.Exp(W)  'Calcula la Integral
                If (W < 0.5) Then W = 0.5
                If (W > 6.2) Then W = 6.2

            ElseIf ((FACTOR > 0) And (FACTOR <= U19)) Then
                W = (((FACTOR * ((MaxVPrice - FctB1) / U19)) + FctB1))
                W = Math.Exp(W)
                If (W < 0.5) Then W = 0.5
                If (W > 6.2) Then W = 6.2


            ElseIf (FACTOR > U19) Then
                W = (((FACTOR * ((MaxVPrice - FctB1) / U19)) + FctB1))
                W = Math.Exp(W)
                If (W > 9.21) Then W = 9.21


            Else
                ' Reached when every comparison above fails, as with a NaN FACTOR or a zero P at
                ' FACTOR 0. 3.2 equals the parity value Exp(1.164).
                W = 3.2

            End If


            ' Maps W onto a score: W = 3.2 gives 0.5 × X1 and W = 9.21 about 1.5 × X1, and 200 /
            ' Z1 normalises across the offered products. For example, X1 = 0.006, Z1 = 0.012 and W
            ' = 3.2 give 0.003 × 200 / 0.012 = 50.
            Attr = ((0.05 * X1 + ((W - 0.5) * (X1 / 6))) * (200 / Z1))


            MktSpd = MktSpd + Attr
        End If

        'GRADE 2 SCORE CALCULATIONS

        If (ATTD12 > 0 And PD12 > 0 And Z1 > 0) Then
            W = 0   'W
            Attr = 0   'V

            ' Same curve as attended grade 1, with this offer's P20 and U20 as the edges.
            FACTOR = PD12 - ATTD12
            If (FACTOR < P20) Then
                W = 0     'If margin measures in $, no extrapolation
                'If negative, the distance extrapolates towards INDEX = 0
            ElseIf (FACTOR <= 0 And P20 <> 0) Then
                W = (((FACTOR * (LnPricePoint4 - FctB1)) / P20) + FctB1) 'Calcula el numerador de la Integral
                W = Math.Exp(W)  'Calcula la Integral
                If (W < 0.5) Then W = 0.5
                If (W > 6.2) Then W = 6.2

            ElseIf ((FACTOR > 0) And (FACTOR <= U20)) Then

                W = (((FACTOR * ((MaxVPrice - FctB1) / U20)) + FctB1))
                W = Math.Exp(W)
                If (W < 0.5) Then W = 0.5
                If (W > 6.2) Then W = 6.2


            ElseIf (FACTOR > U20) Then
                W = (((FACTOR * ((MaxVPrice - FctB1) / U20)) + FctB1))
                W = Math.Exp(W)
                If (W > 9.21) Then W = 9.21


            Else
                W = 3.2

            End If

            Attr = ((0.05 * X2 + ((W - 0.5) * (X2 / 6))) * (200 / Z1))


            MktSpd = MktSpd + Attr

        End If


        ' GRADE 1 SCORE CALCULATIONS
        If (SELF11 > 0 And PD13 > 0 And Z1 > 0) Then
            W = 0   'W
            Attr = 0   'V
            FACTOR = PD13 - SELF11
            If (FACTOR < P21) Then
                W = 0     'If margin measures in $, no extrapolation
                'If negative, the distance extrapolates towards INDEX = 0
            ElseIf (FACTOR <= 0 And P21 <> 0) Then
                W = (((FACTOR * (LnPricePoint4 - FctB1)) / P21) + FctB1) 'Calcula el numerador de la Integral
                W = Math.Exp(W)  'Calcula la Integral
                If (W < 0.5) Then W = 0.5
                If (W > 6.2) Then W = 6.2

            ElseIf ((FACTOR > 0) And (FACTOR <= U21)) Then
                W = (((FACTOR * ((MaxVPrice - FctB1) / U21)) + FctB1))
                W = Math.Exp(W)
                If (W < 0.5) Then W = 0.5
                If (W > 6.2) Then W = 6.2


            ElseIf (FACTOR > U21) Then
                W = (((FACTOR * ((MaxVPrice - FctB1) / U21)) + FctB1))
                W = Math.Exp(W)
                If (W > 9.21) Then W = 9.21

            Else
                W = 3.2

            End If

            Attr = ((0.05 * Y1 + ((W - 0.5) * (Y1 / 6))) * (200 / Z1))


            MktSpd = MktSpd + Attr
        End If


        ' GRADE 2 SCORE CALCULATIONS
        If (SELF12 > 0 And PD14 > 0 And Z1 > 0) Then
            W = 0   'W
            Attr = 0   'V
            FACTOR = PD14 - SELF12
            If (FACTOR < P22) Then
                W = 0     'If margin measures in $, no extrapolation
                'If negative, the distance extrapolates towards INDEX = 0
            ElseIf (FACTOR <= 0 And P22 <> 0) Then
                W = (((FACTOR * (LnPricePoint4 - FctB1)) / P22) + FctB1) 'Calcula el numerador de la Integral
                W = Math.Exp(W)  'Calcula la Integral
                If (W < 0.5) Then W = 0.5
                If (W > 6.2) Then W = 6.2

            ElseIf ((FACTOR > 0) And (FACTOR <= U22)) Then
                W = (((FACTOR * ((MaxVPrice - FctB1) / U22)) + FctB1))
                W = Math.Exp(W)
                If (W < 0.5) Then W = 0.5
                If (W > 6.2) Then W = 6.2


            ElseIf (FACTOR > U22) Then
                W = (((FACTOR * ((MaxVPrice - FctB1) / U22)) + FctB1))
                W = Math.Exp(W)
                If (W > 9.21) Then W = 9.21
            Else
                W = 3.2

            End If
            Attr = ((0.05 * Y2 + ((W - 0.5) * (Y2 / 6))) * (200 / Z1))

            MktSpd = MktSpd + Attr

        End If



        TOTALSCORE = MktSpd

        Return TOTALSCORE

    End Function


End Module
