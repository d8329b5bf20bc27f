' Scores a site on three measures: a CNG price score, a traffic score from the site's two
' addresses, and a credit score from business credit days and percent. Each function reads
' module-level fields and other members of the partial module, and each returns a number. They do
' not call one another or share working state, so they can be called in any order.
Partial Public Module LatinAmerica
  ''' <summary>
  ''' Module-level inputs read by the functions below. They are typed Object, so all arithmetic on
  ''' them is late-bound.
  ''' </summary>
  Private DSL_BSNS_CREDIT_PCT As Object
  Private CNG_ADDR1_TRAFF As Object
  Private CNG_ADDR2_TRAFF As Object
  Private MKT_CNG_HI_PCT As Object
  Private MKT_CNG_LO_PCT As Object
  Private MKT_CNG_PRICE_AVG As Object
  Private DSL_BSNS_CREDIT_DAYS As Object

  Private Function CNG_PriceScore()
    Dim Price As Object = CNG_PRICE
    Dim Service_Ratio As Object = MKT_SERVICE_RATIO_CNG
    Dim Product_Ratio As Object = MKT_PRODUCT_RATIO_CNG
    Dim Price_Avg As Object = MKT_CNG_PRICE_AVG
    ' The high and low prices are the market average scaled by percentages. They bound the band
    ' that the price is scored against.
    Dim Price_Hi As Object = MKT_CNG_HI_PCT * MKT_CNG_PRICE_AVG
    Dim Price_Lo As Object = MKT_CNG_LO_PCT * MKT_CNG_PRICE_AVG

    Dim CNG_Price_SC_MAX_DIFF As Object = 1.82547
    Dim CNG_PRICE_SC_MIN_DIFF As Object = 1.164
    Dim CNG_PRICE_Default As Object = -0.6931
    Dim CNG_PRICE_SC_CUT1 As Object = (Price_Avg - Price_Lo) * 0.62895

    Dim CNG_PRICE_DIFFERENCE As Object = 0
    ' Substraction falls below this denominator exactly when Price exceeds Price_Hi, and such
    ' prices get priceValue 0.
    Dim CNG_PRICE_DENOMINATOR As Object = Price_Avg - Price_Hi
    Dim Mercado As Object = Product_Ratio * Service_Ratio * 0.02
    Dim Credit_Sum_Denom_Diffinv As Object = 0
    Dim priceSc1_Sum As Object = 0
    ' The divisor used in the final formula equals Mercado, so Mercado cancels and only priceValue
    ' decides the score.
    If Price > 0 Then Credit_Sum_Denom_Diffinv += Mercado
    ' Without a positive price, a positive market average and a nonzero Mercado, the score stays 0.
    If Price > 0 And Price_Avg > 0 And Mercado <> 0 Then
      Dim priceValue As Object = 0
      Dim Credit_PriceSC As Object = 0
      Dim Substraction As Object = Price_Avg - Price
      Dim priceSc_Exp As Object
      If Substraction < CNG_PRICE_DENOMINATOR Then
        priceValue = 0
      ElseIf Substraction <= 0 And CNG_PRICE_DENOMINATOR <> 0 Then
        priceSc_Exp = Substraction * (CNG_PRICE_Default - CNG_PRICE_SC_MIN_DIFF) / CNG_PRICE_DENOMINATOR + CNG_PRICE_SC_MIN_DIFF
        priceValue = Math.Exp(CDbl(priceSc_Exp))
        If priceValue < 0.5 Then priceValue = 0.5
        If priceValue > 6.2 Then priceValue = 6.2
      ElseIf Substraction > 0 And Substraction <= CNG_PRICE_SC_CUT1 Then
        priceSc_Exp = Substraction * ((CNG_Price_SC_MAX_DIFF - CNG_PRICE_SC_MIN_DIFF) / CNG_PRICE_SC_CUT1) + CNG_PRICE_SC_MIN_DIFF
        priceValue = Math.Exp(CDbl(priceSc_Exp))
        If priceValue < 0.5 Then priceValue = 0.5
        If priceValue > 6.2 Then priceValue = 6.2
      ElseIf Substraction > CNG_PRICE_SC_CUT1 Then
        priceSc_Exp = Substraction * ((CNG_Price_SC_MAX_DIFF - CNG_PRICE_SC_MIN_DIFF) / CNG_PRICE_SC_CUT1) + CNG_PRICE_SC_MIN_DIFF
        priceValue = Math.Exp(CDbl(priceSc_Exp))
        If priceValue > 9.21 Then priceValue = 9.21
      Else
        priceValue = 3.2
      End If
      ' This reduces to 10 + (priceValue − 0.5) × 200/6. For example, priceValue 0.5 gives 10, 6.2
      ' gives 200, and 0 gives about −6.67.
      Credit_PriceSC = (0.05 * Mercado + (priceValue - 0.5) * (Mercado / 6)) * (200 / Credit_Sum_Denom_Diffinv)
      priceSc1_Sum = priceSc1_Sum + Credit_PriceSC

    End If
    CNG_PriceScore = priceSc1_Sum

  End Function

  Private Function CNG_Traffic()

    Dim B1, B2, B3 As Object
    Dim Y1, Y2, Y3, Y4, Y5, Y6 As Object
    Dim A5, A6, A7, A8, A9 As Object

    Dim Convenience_Rating As Object = INTERSTATE_CONVENIENCE_RATING
    Dim NEAR_FAR As Object = NEAR_FAR_CORNER
    Dim BAR1 As Object = ADDRESS1_BARRIER
    Dim BAR2 As Object = ADDRESS2_BARRIER
    Dim DATA1 As Object = CNG_ADDR1_TRAFF
    Dim LANES1 As Object = ADDRESS1_THRU_LANES
    Dim DATA2 As Object = CNG_ADDR2_TRAFF
    Dim LANES2 As Object = ADDRESS2_THRU_LANES
    Dim NTC1 As Object = ADDRESS1_NEAR_TRAFFIC_CONTROL
    Dim NTC2 As Object = ADDRESS2_NEAR_TRAFFIC_CONTROL
    Dim LOC2 As Object = SITE_LOCATION
    Dim ACC2PS As Object = ACCESS_2_PRIMARY_ST
    Dim ACCSTR3 As Object = ACCESS_TO_3RD_STREET


    B1 = 1.0
    B2 = 1.0
    B3 = 0.0
    ' The halving test must run before the remap. A barrier code of 0 or 2 becomes 1, which gives
    ' the 0.5 factor without halving DATA2.
    If LOC2 = 4 And DATA2 > 0 Then
      'borrar, o medio, si porcion surtidor 3x1
      If BAR2 = 1 Or BAR2 = 3 Then DATA2 = DATA2 / 2
      If BAR2 = 2 Or BAR2 = 0 Then
        BAR2 = 1
      End If
    End If
    If BAR1 = 1 Then
      B1 = 0.5
    ElseIf BAR1 = 2 Then
      B1 = 0.75
    ElseIf BAR1 = 3 Then
      B1 = 0.5
    End If
    ' Barrier codes 1 and 3 halve an address's weight, code 2 gives 0.75, and any other code
    ' leaves 1.
    If BAR2 = 1 Then
      B2 = 0.5
    ElseIf BAR2 = 2 Then
      B2 = 0.75
    ElseIf BAR2 = 3 Then
      B2 = 0.5
    End If
    Y1 = 1.0
    Y2 = 1.0
    Y3 = 1.0
    Y4 = 1.0
    Y5 = 1.0
    Y6 = 1.0
    If LANES1 = 2 Then
      Y1 = Y1 * 0.9
    ElseIf LANES1 = 3 Then
      Y1 = Y1 * 0.8
    ElseIf LANES1 = 4 Then
      Y1 = Y1 * 0.7
    ElseIf LANES1 > 4 Then
      Y1 = Y1 * 0.6
    End If
    If LANES2 = 2 Then
      Y2 = Y2 * 0.9
    ElseIf LANES2 = 3 Then
      Y2 = Y2 * 0.8
    ElseIf LANES2 = 4 Then
      Y2 = Y2 * 0.7
    ElseIf LANES2 > 4 Then
      Y2 = Y2 * 0.6
    End If
    ' When NEAR_FAR is 1 and address 1 has traffic control, Y5 ends as 0.8 × 1.2 = 0.96 rather
    ' than 1.2.
    If NEAR_FAR = 1 And NTC1 = 1 Then
      Y5 = Y5 * 0.8
    End If
    If NTC1 = 1 Then Y5 = Y5 * 1.2
    If NTC2 = 1 Then Y6 = Y6 * 1.2
    Y1 = Y1 * Y5
    Y2 = Y2 * Y6

    A5 = 0.0
    A6 = 0.0
    A7 = 1.0
    If Convenience_Rating = 0 Then
      A7 = 1.0
    ElseIf Convenience_Rating = 1 Then
      A7 = 1.1
    ElseIf Convenience_Rating = 2 Then
      A7 = 1.2
    ElseIf Convenience_Rating = 3 Then
      A7 = 1.4
    ElseIf Convenience_Rating = 4 Then
      A7 = 1.7
    ElseIf Convenience_Rating = 5 Then
      A7 = 1.0
    End If

    A8 = A7 * Y1
    A9 = A7 * Y2
    ' For each rating from 0 to 5, A5 equals DATA1 × A7 × Y1. A rating outside 0–5 leaves A5 and
    ' A6 at 0.
    If Convenience_Rating = 0 Then
      A5 = DATA1 * 1.0 * Y1
    ElseIf Convenience_Rating = 1 Then
      A5 = DATA1 * 1.1 * Y1
    ElseIf Convenience_Rating = 2 Then
      A5 = DATA1 * 1.2 * Y1
    ElseIf Convenience_Rating = 3 Then
      A5 = DATA1 * 1.4 * Y1
    ElseIf Convenience_Rating = 4 Then
      A5 = DATA1 * 1.7 * Y1
    ElseIf Convenience_Rating = 5 Then
      A5 = DATA1 * 1.0 * Y1
    End If
    If Convenience_Rating = 0 Then
      A6 = DATA2 * 1.0 * Y2
    ElseIf Convenience_Rating = 1 Then
      A6 = DATA2 * 1.1 * Y2
    ElseIf Convenience_Rating = 2 Then
      A6 = DATA2 * 1.2 * Y2
    ElseIf Convenience_Rating = 3 Then
      A6 = DATA2 * 1.4 * Y2
    ElseIf Convenience_Rating = 4 Then
      A6 = DATA2 * 1.7 * Y2
    ElseIf Convenience_Rating = 5 Then
      A6 = DATA2 * 1.0 * Y2
    End If

    ' From Version1 5 onward, traffic counts are divided by 1000. For example, A5 = 1000, B1 = 1
    ' and A6 = 0 give (30)^0.7 ≈ 10.8, and ACCSTR3 = 1 then adds 5.
    If Version1 < 5 Then
      B3 = (30 * ((A5 * B1 * 1) + 1 * (A6 * B2) * (0.5 + ACCESS_2_PRIMARY_ST * 0.5))) ^ 0.7
    Else
      B3 = (30 * ((A5 / 1000 * B1 * 1) + 1 * (A6 / 1000 * B2) * (0.5 + ACCESS_2_PRIMARY_ST * 0.5))) ^ 0.7
    End If
    If ACCSTR3 = 1 Then B3 = B3 + 5
    CNG_Traffic = B3

  End Function

  Private Function Credit_New() As Object

    Const MaxValue = 45
    Dim current As Object
    If DSL_BSNS_CREDIT_DAYS > MaxValue Then
      current = MaxValue
    Else
      current = DSL_BSNS_CREDIT_DAYS
    End If
    ' Days are capped at 45. For example, 20 days at 30 percent gives exactly 30, and 60 days at
    ' 30 percent uses 45, giving 2.25^0.3 × 30 ≈ 38.3.
    Dim Credit_Score As Object = (current / 20) ^ 0.3 * (30 * (DSL_BSNS_CREDIT_PCT / 30) ^ 0.55)
    Return Credit_Score
  End Function


End Module
