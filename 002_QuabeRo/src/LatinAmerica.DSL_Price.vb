' Combines four DSL prices (attended and self service, grades 1 and 2) into one price score. Each
' price is compared with its market average and with hi and lo bounds derived from that average.
' Dsl_PriceScore reads the module fields and the market service and product ratios, and builds one
' weight per segment. It maps each segment's gap to the average through a piecewise exponential
' curve. It then sums the weighted results, scaled so that the weights share 200 points. The
' fields are read here but not assigned.
Imports System.Math
Imports BCGbd
Partial Public Module LatinAmerica

    Private DSL_SELF_GRD1_PRICE, DSL_SELF_GRD2_PRICE, DSL_ATTD_GRD1_PRICE, MKT_DSL_PRICE_ATTD_GRD1_AVG As Object
    ''' <summary>
    ''' Each hi and lo percentage is multiplied by the matching market average to give a band bound.
    ''' A hi percentage above 1 puts the hi bound above the average.
    ''' </summary>
    Private MKT_DSL_ATTD_GRD1_HI_PCT, MKT_DSL_ATTD_GRD1_LO_PCT, MKT_DSL_ATTD_GRD2_HI_PCT, MKT_DSL_ATTD_GRD2_LO_PCT As Object


    Private DSL_ATTD_GRD2_PRICE, MKT_DSL_PRICE_ATTD_GRD2_AVG, MKT_DSL_PRICE_SELF_GRD1_AVG As Object
    Private MKT_DSL_PRICE_SELF_GRD2_AVG, MKT_DSL_SELF_GRD1_HI_PCT, MKT_DSL_SELF_GRD1_LO_PCT As Object
    Private MKT_DSL_SELF_GRD2_HI_PCT, MKT_DSL_SELF_GRD2_LO_PCT As Object

    Private Function Dsl_PriceScore()
        ' At maxConst a segment earns exactly its full weight share, because 0.05 + (6.2 - 0.5) /
        ' 6 = 1.
        Const maxConst As Double = 6.2
        Dim myCount As Integer = 0
        ' myExp is used only in the fallback branch. It is about equal to Exp(y), which is roughly
        ' 3.20.
        Const myExp As Double = 3.2
        Dim expTemp, expPower As Object
        Dim myscoreTemp As Object
        Dim mySc1 As Integer = 0
        Dim myResidual As Object
        Try

            Dim ATTD_PRICE_GRD1, ATTD_PRICE_GRD2, SELF_PRICE_GRD1, SELF_PRICE_GRD2 As Object
            Dim ATTD_RATIO, SELF_RATIO, MYTCO_GRD1_RATIO, MYTCO_GRD2_RATIO As Object
            Dim MyMin As Object
            ATTD_PRICE_GRD1 =
            DSL_ATTD_GRD1_PRICE
            ATTD_PRICE_GRD2 = DSL_ATTD_GRD2_PRICE
            SELF_PRICE_GRD1 = DSL_SELF_GRD1_PRICE
            SELF_PRICE_GRD2 = DSL_SELF_GRD2_PRICE
            ATTD_RATIO = MKT_SERVICE_RATIO_ATTD_DSL
                SELF_RATIO = MKT_SERVICE_RATIO_SELF_DSL
            MYTCO_GRD1_RATIO = MKT_PRODUCT_RATIO_DSL_GRD1
            MYTCO_GRD2_RATIO = MKT_PRODUCT_RATIO_DSL_GRD2
            MyMin = 0
            Dim dblATTD_GRD1_AVG_PRICE,
             dblATTD_GRD2_AVG_PRICE, dblSELF_GRD1_AVG_PRICE,
            dblSELF_GRD2_AVG_PRICE, dblATTD_GRD1_HI As Object
            Dim dblATTD_GRD2_HI, dblSELF_GRD1_HI, dblSELF_GRD2_HI As Object
            Dim dblATTD_GRD1_LO, dblATTD_GRD2_LO As Object
            Dim dblSELF_GRD1_LO, dblSELF_GRD2_LO As Object
            dblATTD_GRD1_AVG_PRICE =
            NZ(MKT_DSL_PRICE_ATTD_GRD1_AVG, 0)
            dblATTD_GRD2_AVG_PRICE = NZ(MKT_DSL_PRICE_ATTD_GRD2_AVG, 0)
            dblSELF_GRD1_AVG_PRICE = NZ(MKT_DSL_PRICE_SELF_GRD1_AVG, 0)
            dblSELF_GRD2_AVG_PRICE = NZ(MKT_DSL_PRICE_SELF_GRD2_AVG, 0)
            ' Band bounds are the average times the percentage. For example, average 100 with hi
            ' pct 1.2 gives hi 120, and lo pct 0.8 gives lo 80.
            dblATTD_GRD1_HI = NZ(MKT_DSL_PRICE_ATTD_GRD1_AVG, 0) * NZ(MKT_DSL_ATTD_GRD1_HI_PCT, 0)
            dblATTD_GRD2_HI = NZ(MKT_DSL_PRICE_ATTD_GRD2_AVG, 0) * NZ(MKT_DSL_ATTD_GRD2_HI_PCT, 0)
            dblSELF_GRD1_HI = NZ(MKT_DSL_PRICE_SELF_GRD1_AVG, 0) * NZ(MKT_DSL_SELF_GRD1_HI_PCT, 0)
            dblSELF_GRD2_HI = NZ(MKT_DSL_PRICE_SELF_GRD2_AVG, 0) * NZ(MKT_DSL_SELF_GRD2_HI_PCT, 0)
            dblATTD_GRD1_LO = NZ(MKT_DSL_PRICE_ATTD_GRD1_AVG, 0) * NZ(MKT_DSL_ATTD_GRD1_LO_PCT, 0)
            dblATTD_GRD2_LO = NZ(MKT_DSL_PRICE_ATTD_GRD2_AVG, 0) * NZ(MKT_DSL_ATTD_GRD2_LO_PCT, 0)
            dblSELF_GRD1_LO = NZ(MKT_DSL_PRICE_SELF_GRD1_AVG, 0) * NZ(MKT_DSL_SELF_GRD1_LO_PCT, 0)
            dblSELF_GRD2_LO = NZ(MKT_DSL_PRICE_SELF_GRD2_AVG, 0) * NZ(MKT_DSL_SELF_GRD2_LO_PCT, 0)

            Dim x, y, z, d, a, AttdResidual1 As Object
            Dim dAttd2, aAttd2, AttdResidual2 As Object
            Dim dSelf1, aSelf1, SelfResidual1 As Object
            Dim dSelf2, aSelf2, SelfResidual2 As Object
            Dim ATTD_INV1, ATTD_INV2, SELF_INV1, SELF_INV2 As Object
            ' The curve works in exponents. Exp(z) is about 0.50 at the hi bound, Exp(y) about
            ' 3.20 at the average price, and Exp(x) about 6.21 at distance d below the average.
            x = 1.82547
            y = 1.164
            z = -0.6931
            ' d is the distance below the average where the curve reaches x. With average 100 and
            ' lo 80, d = 20 * 0.62895, about 12.58. The hi residual is negative when hi lies above
            ' the average, for example 100 - 120 = -20.
            d = (dblATTD_GRD1_AVG_PRICE - dblATTD_GRD1_LO) * 0.62895
            a = 0
            AttdResidual1 = dblATTD_GRD1_AVG_PRICE - dblATTD_GRD1_HI
            dAttd2 = (dblATTD_GRD2_AVG_PRICE - dblATTD_GRD2_LO) * 0.62895
            aAttd2 = 0
            AttdResidual2 = dblATTD_GRD2_AVG_PRICE - dblATTD_GRD2_HI
            dSelf1 = (dblSELF_GRD1_AVG_PRICE - dblSELF_GRD1_LO) * 0.62895
            aSelf1 = 0
            SelfResidual1 = dblSELF_GRD1_AVG_PRICE - dblSELF_GRD1_HI
            dSelf2 = (dblSELF_GRD2_AVG_PRICE - dblSELF_GRD2_LO) * 0.62895
            aSelf2 = 0
            SelfResidual2 = dblSELF_GRD2_AVG_PRICE - dblSELF_GRD2_HI

            ' Each segment weight is product ratio * service ratio * 0.02. For example, ratios 50
            ' and 40 give a weight of 40.
            ATTD_INV1 = MYTCO_GRD1_RATIO * ATTD_RATIO * 0.02
            ATTD_INV2 = MYTCO_GRD2_RATIO * ATTD_RATIO * 0.02
            SELF_INV1 = MYTCO_GRD1_RATIO * SELF_RATIO * 0.02
            SELF_INV2 = MYTCO_GRD2_RATIO * SELF_RATIO * 0.02
            ' myCount totals the weights of segments with a positive own price. A segment that has
            ' a price but no positive market average still adds its weight here but scores nothing
            ' below. That lowers every other segment's share.
            myCount = 0
            mySc1 = 0
            If ATTD_PRICE_GRD1 > 0 Then
                myCount = myCount + ATTD_INV1
            End If
            If ATTD_PRICE_GRD2 > 0 Then
                myCount = myCount + ATTD_INV2
            End If
            If SELF_PRICE_GRD1 > 0 Then
                myCount = myCount + SELF_INV1
            End If
            If SELF_PRICE_GRD2 > 0 Then
                myCount = myCount + SELF_INV2
            End If

            ' A segment is scored only when its price and its average are both positive. The
            ' myCount > 0 test keeps 200 / myCount from dividing by zero.
            If ATTD_PRICE_GRD1 > 0 And dblATTD_GRD1_AVG_PRICE > 0 And myCount > 0 Then
                expTemp = 0
                myscoreTemp = 0
                ' A positive residual means the price is below the market average.
                myResidual = dblATTD_GRD1_AVG_PRICE - ATTD_PRICE_GRD1

                ' When the price is above the hi bound, expTemp is 0. The term then turns
                ' negative: 0.05 - 0.5 / 6, about -0.033 of the weight.
                If myResidual < AttdResidual1 Then
                    expTemp = 0
                ElseIf myResidual <= 0 And AttdResidual1 <> 0 Then

                    ' Between the average and the hi bound, the exponent moves linearly from y to
                    ' z. For example, price 110, average 100 and hi 120 give residual -10,
                    ' exponent about 0.235 and expTemp about 1.27.
                    expPower = myResidual * (z - y) / AttdResidual1 + y
                    expTemp = Exp(expPower)
                    ' In this branch the curve already stays between about 0.5 and 3.2, so these
                    ' clamps only guard the ends.
                    If expTemp < 0.5 Then
                        expTemp = 0.5
                    End If
                    If expTemp > maxConst Then
                        expTemp = maxConst
                    End If
                ElseIf myResidual > 0 And myResidual <= d Then
                    ' Below the average by up to d, the exponent rises from y toward x. Residual
                    ' 6.29 with d 12.58 gives an exponent of about 1.49 and expTemp about 4.46. At
                    ' residual d, Exp(x) of about 6.21 is cut to 6.2.
                    expPower = myResidual * ((x - y) / d) + y
                    expTemp = Exp(expPower)
                    If expTemp < 0.5 Then
                        expTemp = 0.5
                    End If
                    If expTemp > maxConst Then
                        expTemp = maxConst
                    End If
                ElseIf myResidual > d Then
                    ' Beyond d the same line continues with no lower clamp and a 9.21 ceiling.
                    ' Deep undercutting can therefore earn about 1.5 times the weight share, since
                    ' 0.05 + 8.71 / 6 is about 1.50.
                    expPower = myResidual * ((x - y) / d) + y
                    expTemp = Exp(expPower)
                    If expTemp > 9.21 Then
                        expTemp = 9.21
                    End If

                Else
                    ' This branch is reached only when the residual is 0 and the hi bound equals
                    ' the average. The curve would give Exp(y) there, and myExp supplies nearly
                    ' the same value.
                    expTemp = myExp
                End If
                ' The term is (0.05 + (expTemp - 0.5) / 6) * weight * 200 / myCount. For a lone
                ' segment priced at its average, expTemp is about 3.2, giving 0.05 + 0.45 = 0.5,
                ' or about 100 points. The 0.5 floor gives 10 points and the 6.2 cap gives 200.
                myscoreTemp = (0.05 * ATTD_INV1 + (expTemp - 0.5) * (ATTD_INV1 / 6)) * (200 / myCount)
                mySc1 += myscoreTemp
            End If
            ' Attended grade 2 uses the same curve and scoring, with its own d, hi residual and
            ' weight.
            If ATTD_PRICE_GRD2 > 0 And dblATTD_GRD2_AVG_PRICE > 0 And myCount > 0 Then

                expTemp = 0
                myscoreTemp = 0
                myResidual = dblATTD_GRD2_AVG_PRICE - ATTD_PRICE_GRD2

                If myResidual < AttdResidual2 Then
                    expTemp = 0
                ElseIf myResidual <= 0 And AttdResidual2 <> 0 Then

                    expPower = myResidual * (z - y) / AttdResidual2 + y
                    expTemp = Exp(expPower)
                    If expTemp < 0.5 Then
                        expTemp = 0.5
                    End If
                    If expTemp > maxConst Then
                        expTemp = maxConst
                    End If
                ElseIf myResidual > 0 And myResidual <= dAttd2 Then
                    expPower = myResidual * ((x - y) / dAttd2) + y
                    expTemp = Exp(expPower)
                    If expTemp < 0.5 Then
                        expTemp = 0.5
                    End If
                    If expTemp > maxConst Then
                        expTemp = maxConst
                    End If
                ElseIf myResidual > dAttd2 Then
                    expPower = myResidual * ((x - y) / dAttd2) + y
                    expTemp = Exp(expPower)
                    If expTemp > 9.21 Then
                        expTemp = 9.21
                    End If

                Else
                    expTemp = myExp
                End If
                myscoreTemp = (0.05 * ATTD_INV2 + (expTemp - 0.5) * (ATTD_INV2 / 6)) * (200 / myCount)
                mySc1 += myscoreTemp
            End If
            ' Self service grade 1 repeats these steps with the self service bounds and the
            ' SELF_INV1 weight.
            If SELF_PRICE_GRD1 > 0 And dblSELF_GRD1_AVG_PRICE > 0 And myCount > 0 Then

                expTemp = 0
                myscoreTemp = 0
                myResidual = dblSELF_GRD1_AVG_PRICE - SELF_PRICE_GRD1

                If myResidual < SelfResidual1 Then
                    expTemp = 0
                ElseIf myResidual <= 0 And SelfResidual1 <> 0 Then

                    expPower = myResidual * (z - y) / SelfResidual1 + y
                    expTemp = Exp(expPower)
                    If expTemp < 0.5 Then
                        expTemp = 0.5
                    End If
                    If expTemp > maxConst Then
                        expTemp = maxConst
                    End If
                ElseIf myResidual > 0 And myResidual <= dSelf1 Then
                    expPower = myResidual * ((x - y) / dSelf1) + y
                    expTemp = Exp(expPower)
                    If expTemp < 0.5 Then
                        expTemp = 0.5
                    End If
                    If expTemp > maxConst Then
                        expTemp = maxConst
                    End If
                ElseIf myResidual > dSelf1 Then
                    expPower = myResidual * ((x - y) / dSelf1) + y
                    expTemp = Exp(expPower)
                    If expTemp > 9.21 Then
                        expTemp = 9.21
                    End If

                Else
                    expTemp = myExp
                End If
                myscoreTemp = (0.05 * SELF_INV1 + (expTemp - 0.5) * (SELF_INV1 / 6)) * (200 / myCount)
                mySc1 += myscoreTemp
            End If
            ' Self service grade 2 is scored last, with dSelf2, SelfResidual2 and the SELF_INV2
            ' weight.
            If SELF_PRICE_GRD2 > 0 And dblSELF_GRD2_AVG_PRICE > 0 And myCount > 0 Then

                expTemp = 0
                myscoreTemp = 0
                myResidual = dblSELF_GRD2_AVG_PRICE - SELF_PRICE_GRD2
                If myResidual < SelfResidual2 Then
                    expTemp = 0
                ElseIf myResidual <= 0 And SelfResidual2 <> 0 Then

                    expPower = myResidual * (z - y) / SelfResidual2 + y
                    expTemp = Exp(expPower)
                    If expTemp < 0.5 Then
                        expTemp = 0.5
                    End If
                    If expTemp > maxConst Then
                        expTemp = maxConst
                    End If
                ElseIf myResidual > 0 And myResidual <= dSelf2 Then
                    expPower = myResidual * ((x - y) / dSelf2) + y
                    expTemp = Exp(expPower)
                    If expTemp < 0.5 Then
                        expTemp = 0.5
                    End If
                    If expTemp > maxConst Then
                        expTemp = maxConst
                    End If
                ElseIf myResidual > dSelf2 Then
                    expPower = myResidual * ((x - y) / dSelf2) + y
                    expTemp = Exp(expPower)
                    If expTemp > 9.21 Then
                        expTemp = 9.21
                    End If

                Else
                    expTemp = myExp
                End If
                myscoreTemp = (0.05 * SELF_INV2 + (expTemp - 0.5) * (SELF_INV2 / 6)) * (200 / myCount)
                mySc1 += myscoreTemp
            End If


        Catch ex As Exception
            ' On any exception, including a late-bound conversion failure on an Object input, the
            ' message is shown and execution falls through. The function then returns the partial
            ' sum of the segments already scored.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
        ' Assigning to the function name sets the untyped return value. mySc1 stays 0 when no
        ' segment qualifies.
        Dsl_PriceScore = mySc1
    End Function
End Module
