' Turns the module's shared survey answers into site scores for a merchandising and traffic model.
' The answers include lookup codes, yes/no answers coded as 1, and whole-number market
' percentages. Point functions return additive scores, which Merch_46_SumPoints totals. Multiplier
' functions return factors near 1, which other functions combine by multiplying, as
' Merch_51_AdjustedPayLoc and Merch_55_CreditPoints do. Nothing is cached, so each call re-reads
' the module-level variables and recomputes its dependencies, and the result reflects the values
' current at that moment.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Data.OleDb


Partial Public Module NA_VAR_SCRS


    '  === STEP 33 - OVERALL VISIBILITY (Dynamic Input)
    Public Function fac_33_Visib() As Double   '0 - 5

        ' A HYPTYP_CODE of 0 uses the wider scale and any positive code uses the compressed one. A
        ' negative code matches neither case, so the function returns the Double default of 0. For
        ' example, VIS_RATE 4 scores 14 at code 0 but 5.6 otherwise.
        Select Case HYPTYP_CODE
            Case 0
                Select Case VIS_RATE
                    Case 1 : fac_33_Visib = -5.0
                    Case 2 : fac_33_Visib = 5.0
                    Case 3 : fac_33_Visib = 10.0
                    Case 4 : fac_33_Visib = 14.0
                    Case 5 : fac_33_Visib = 17.0
                    Case Else : fac_33_Visib = 0
                End Select
            Case Is > 0
                Select Case VIS_RATE
                    Case 1 : fac_33_Visib = -2.0
                    Case 2 : fac_33_Visib = 2.0
                    Case 3 : fac_33_Visib = 4.0
                    Case 4 : fac_33_Visib = 5.6
                    Case 5 : fac_33_Visib = 6.8
                    Case Else : fac_33_Visib = 0
                End Select
        End Select

    End Function


    '  === STEP 34 - OVERALL EASE OF APPROACH (Dynamic Input)
    Public Function fac_34_appear() As Double  '1 - 5

        ' Rating 1 is the only negative score, and ratings outside 1 to 5 contribute 0.
        Select Case APP_RATE
            Case 1 : fac_34_appear = -5.0
            Case 2 : fac_34_appear = 6.0
            Case 3 : fac_34_appear = 14.0
            Case 4 : fac_34_appear = 26.0
            Case 5 : fac_34_appear = 30.0
            Case Else : fac_34_appear = 0
        End Select

    End Function

    '  ================    GAS TYPE SALES FORCASTING (Dynamic Input) ==========================================
    Public Function Merch_Pct_AtOct2() As Double
        ' Each percentage is a whole number, so scaling both by 0.01 gives the fraction of volume
        ' for this service type and octane pair. For example, 60 and 30 give 0.6 * 0.3 = 0.18.
        Merch_Pct_AtOct2 = MKT_Gas_AT_Pct * 0.01 * MKT_Gas_OCT2_Pct * 0.01
    End Function

    Public Function Merch_Pct_AtOct1() As Double
        Merch_Pct_AtOct1 = MKT_Gas_AT_Pct * 0.01 * MKT_Gas_OCT1_Pct * 0.01
    End Function

    Public Function Merch_Pct_AtOct3() As Double
        Merch_Pct_AtOct3 = MKT_Gas_AT_Pct * 0.01 * MKT_Gas_OCT3_Pct * 0.01
    End Function

    Public Function Merch_Pct_SfOct1() As Double
        Merch_Pct_SfOct1 = MKT_Gas_SF_Pct * 0.01 * MKT_Gas_OCT1_Pct * 0.01
    End Function

    Public Function Merch_Pct_SfOct2() As Double
        Merch_Pct_SfOct2 = MKT_Gas_SF_Pct * 0.01 * MKT_Gas_OCT2_Pct * 0.01
    End Function

    Public Function Merch_Pct_SfOct3() As Double
        Merch_Pct_SfOct3 = MKT_Gas_SF_Pct * 0.01 * MKT_Gas_OCT3_Pct * 0.01
    End Function

    Public Function Merch_Pct_AmOct2() As Double
        Merch_Pct_AmOct2 = MKT_Gas_AM_Pct * 0.01 * MKT_Gas_OCT2_Pct * 0.01
    End Function

    Public Function Merch_Pct_AmOct3() As Double
        Merch_Pct_AmOct3 = MKT_Gas_AM_Pct * 0.01 * MKT_Gas_OCT3_Pct * 0.01
    End Function


    '  === STEP 42 - STORE IS AWARE FROM STREET (Dynamic Input)
    Public Function Merch_42_IntAwareRate() As Double

        ' Ratings 2 and 3 share 3 points, and ratings 4 and 5 share 4 points.
        Select Case INTERSTATE_AWARE_RATE
            Case 1 : Merch_42_IntAwareRate = 2.0
            Case 2 : Merch_42_IntAwareRate = 3.0
            Case 3 : Merch_42_IntAwareRate = 3.0
            Case 4 : Merch_42_IntAwareRate = 4.0
            Case 5 : Merch_42_IntAwareRate = 4.0
            Case Else : Merch_42_IntAwareRate = 0
        End Select

    End Function

    '  === STEP 44 - STORE APPEARANCE FROM STREET (Dynamic Input)

    Public Function Merch_44_IMV() As Double

        ' Both ratings must be above zero before Merch_IMV_Calc is consulted; otherwise this step
        ' adds nothing to the sum.
        If INTERSTATE_AWARE_RATE > 0 And INTERSTATE_CONV_RATE > 0 Then
            Merch_44_IMV = Merch_IMV_Calc()
        Else
            Merch_44_IMV = 0
        End If

    End Function

    '  === STEP 45 - NUMBER OF PULLIN CUSTOMER PER PULLIN (Dynamic Input)
    Public Function Merch_Tot_FPos() As Double
        ' Counts a C and an NC figure for each of the three service types; Merch_AttdPct divides
        ' by this total.
        Merch_Tot_FPos = GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT + GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT _
            + GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT
    End Function
    Public Function Merch_AttdPct() As Double
        ' When the total is zero the assignment is skipped and the function returns 0, which
        ' avoids a division by zero. For example, 4 AT positions out of 10 gives 0.4.
        If Merch_Tot_FPos() > 0 Then Merch_AttdPct = (GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT) / Merch_Tot_FPos()
    End Function
    Public Function Merch_45_AttdPts() As Double
        ' Ranges from 0 to 25, so an attended share of 0.4 yields 10 points.
        Merch_45_AttdPts = 25 * Merch_AttdPct()
    End Function

    '  === STEP 46 - SUM CONVENIENCE POINTS (Calculated)

    Public Function Merch_46_SumPoints() As Double

        ' Plain addition: Merch_14_NoProdPenalty is zero or negative, so it lowers the total.
        Merch_46_SumPoints = Merch_10_PostPts() + Merch_14_NoProdPenalty() + Merch_17_ExtraProd() _
            + Merch_23_AddlServices() + Merch_27_CreditCardPoints() + Merch_29_Hours() + Merch_32_Wash() _
            + Merch_41_CstProdPts() + Merch_42_IntAwareRate() + Merch_43_IntConvRate() _
            + Merch_44_IMV() + Merch_45_AttdPts()

    End Function

    '  === STEP 51 - PAY LOCATION (Calculated)

    Public Function Merch_AutoAfterHrsMult() As Double

        If AM_AFT_HRS_ANS = 1 Then Merch_AutoAfterHrsMult = 1 Else Merch_AutoAfterHrsMult = 1

    End Function

    Public Function Merch_PrePayMult() As Double

        ' Prepay without postpay gives 0.86, prepay with postpay gives 0.97, and any other
        ' combination leaves 1.
        If PRE_PAY_ANS = 1 And POST_PAY_ANS <> 1 Then Merch_PrePayMult = 0.86 _
        Else If PRE_PAY_ANS = 1 And POST_PAY_ANS = 1 Then Merch_PrePayMult = 0.97 _
        Else Merch_PrePayMult = 1

    End Function

    Public Function Merch_ExactChgMult() As Double

        If EXACT_CHG_AFT_HRS_ANS = 1 Then Merch_ExactChgMult = 0.97 Else Merch_ExactChgMult = 1

    End Function


    Public Function Merch_51_AdjustedPayLoc() As Double
        ' Multiplies the factors together. For example, prepay-only with the exact-change answer
        ' gives Merch_PayLoc * 0.86 * 0.97, about 0.834 times the base value.
        Merch_51_AdjustedPayLoc = Merch_PayLoc() * Merch_AutoAfterHrsMult() * Merch_PrePayMult() * Merch_ExactChgMult()

    End Function

    '  === STEP 55 - PUMP CREDIT CARD ACCEPTOR (Dynamic Input)
    Public Function Merch_CCardAccept() As Double

        If PAY_AT_PUMP_ANS = 1 Then Merch_CCardAccept = 1.1 Else Merch_CCardAccept = 1

    End Function

    '  === STEP 56 - ADDRESS 1 BARRIER VARIABLES (Dynamic Input)

    Public Function Traf_18_Adr1BarrierMult() As Double

        ' Barrier codes 1 and 3 halve the value, code 2 gives 0.75, and every other code,
        ' including 0, leaves 1. Traf_Adr1Barrier only returns ADDR1_BARR_LK, so calling it again
        ' in each branch gives the same value.
        If Traf_Adr1Barrier() = 1 Then Traf_18_Adr1BarrierMult = 0.5 _
        Else If Traf_Adr1Barrier() = 2 Then Traf_18_Adr1BarrierMult = 0.75 _
        Else If Traf_Adr1Barrier() = 3 Then Traf_18_Adr1BarrierMult = 0.5 Else Traf_18_Adr1BarrierMult = 1

    End Function


    '  === STEP 61 - PUMP BILL ACCEPTOR (Dynamic Input)

    Public Function Merch_BillAcept() As Double
        If BILL_ACPTR_ANS = 1 Then Merch_BillAcept = 1.05 Else Merch_BillAcept = 1
    End Function


    '  === STEP 64 - PUMP DEBIT CARD ACCEPTOR (Dynamic Input)

    Public Function Merch_DebitAccept() As Double

        If DEBT_CARD_ACPTR_ANS = 1 Then
            ' Debit acceptance with pay-at-pump gives 1.05, a pay-at-pump answer of 0 gives 1.01,
            ' and any other answer value gives 1.
            If PAY_AT_PUMP_ANS = 1 Then Merch_DebitAccept = 1.05 _
            Else If PAY_AT_PUMP_ANS = 0 Then Merch_DebitAccept = 1.01 _
            Else Merch_DebitAccept = 1
        Else
            Merch_DebitAccept = 1
        End If

    End Function


    '  === STEP 66 - MERCHANDISE ACCEPTORS (Calculated)

    Public Function Merch_55_CreditPoints() As Double

        ' Each input multiplier is 1 or greater. With all three accepted the product is 1.1 * 1.05
        ' * 1.05 = 1.21275.
        Merch_55_CreditPoints = Merch_CCardAccept() * Merch_BillAcept() * Merch_DebitAccept()
        ' The cap of 1.13 binds whenever credit is combined with either other acceptor, since 1.1
        ' * 1.05 = 1.155. Bill plus debit alone gives 1.1025 and stays below the cap.
        If Merch_55_CreditPoints > 1.13 Then Merch_55_CreditPoints = 1.13

    End Function

    '  === STEP 69 - ADDRESS 1 DEDICATED TURN LANE (Dynamic Input)

    Public Function Traf_Adr1DedTurn() As Double

        ' Starts at the neutral 1 and drops to 0.94 only when the answer is 1.
        Traf_Adr1DedTurn = 1
        If ADDR1_DED_TURN_LANE_ANS = 1 Then Traf_Adr1DedTurn = 0.94

    End Function

    '  === STEP 70 - ADDRESS 2 DEDICATED TURN LANE (Dynamic Input)

    Public Function Traf_Adr2DedTurn() As Double

        Traf_Adr2DedTurn = 1
        If ADDR2_DED_TURN_LANE_ANS = 1 Then Traf_Adr2DedTurn = 0.94

    End Function

    '  === STEP 71 - ADDRESS 1 TRAFFIC CONTROLS (Dynamic Input)

    Public Function Traf_Adr1TrafCtrl() As Double
        Traf_Adr1TrafCtrl = 1
        ' A nearby traffic control raises the factor to 1.2; any other answer keeps 1.
        If ADDR1_NR_TRAF_CTRL_ANS = 1 Then Traf_Adr1TrafCtrl = 1.2
    End Function

    '  === STEP 72 - ADDRESS 2 TRAFFIC CONTROLS (Dynamic Input)
    Public Function Traf_Adr2TrafCtrl() As Double

        If ADDR2_NR_TRAF_CTRL_ANS = 1 Then
            Traf_Adr2TrafCtrl = 1.2
        Else
            Traf_Adr2TrafCtrl = 1
        End If

    End Function

    '  === STEP 73 - ADDRESS 1 BARRIER VARIABLES (Dynamic Input)
    Public Function Traf_Adr1Barrier() As Double
        ' Returns the raw lookup code, which Traf_18_Adr1BarrierMult maps to a multiplier.
        Traf_Adr1Barrier = ADDR1_BARR_LK
    End Function

    '  === STEP 74 - ADDRESS 2 BARRIER VARIABLES (Dynamic Input)
    Public Function Traf_Adr2Barrier() As Double

        Traf_Adr2Barrier = ADDR2_BARR_LK
        ' Applies only when OUTLLOC_LK is 4 and address 2 has traffic. In that case codes 0 and 2
        ' are reported as 1, and codes 1 and 3 pass through unchanged.
        If OUTLLOC_LK = 4 And ADDR2_TRAF_CNT > 0 Then
            If ADDR2_BARR_LK = 2 Or ADDR2_BARR_LK = 0 Then Traf_Adr2Barrier = 1
        End If

    End Function

    '  === STEP 78 Part II - ADDRESS 2 TRAFFIC COUNT (Dynamic Inputs)
    Public Function Traf_Adr2TrafCount() As Double

        Traf_Adr2TrafCount = ADDR2_TRAF_CNT

        ' Uses the same condition as Traf_Adr2Barrier but for the complementary codes 1 and 3, so
        ' one of the two functions adjusts each of codes 0 to 3.
        If OUTLLOC_LK = 4 And ADDR2_TRAF_CNT > 0 Then
            ' Halves the count, so 20000 becomes 10000.
            If ADDR2_BARR_LK = 1 Or ADDR2_BARR_LK = 3 Then Traf_Adr2TrafCount = ADDR2_TRAF_CNT / 2
        End If

    End Function

    '  === STEP 79 Part III - ADDRESS 1 TRAFFIC COUNT (Dynamic Inputs)
    Public Function Traf_Adr1TrafCount() As Double
        Traf_Adr1TrafCount = ADDR1_TRAF_CNT
    End Function

    '  === STEP 80 - SPEED LIMIT CONTROLS (Dynamic Inputs)
    Public Function Traf_SpeedLimit() As Double

        Traf_SpeedLimit = 45
        ' Country codes 2 and 4 use a reference of 72 instead of 45.
        If MKT_Cntry_Code = 2 Or MKT_Cntry_Code = 4 Then Traf_SpeedLimit = 72

    End Function

    '  === STEP 81a - SPEED LIMIT PULLIN VARIABLE REDUCED TO 1.0 (Calculated)

    Public Function Traf_Adr1SpeedMult() As Double

        ' The ratio is used only when no nearby traffic control exists and a positive posted speed
        ' is recorded, which also avoids dividing by zero.
        If ADDR1_NR_TRAF_CTRL_ANS <> 1 And ADDR1_POSTED_SPEED_NUM > 0 Then
            Traf_Adr1SpeedMult = Traf_SpeedLimit() / ADDR1_POSTED_SPEED_NUM
        Else
            Traf_Adr1SpeedMult = 1
        End If
        ' Capped at 1, so only posted speeds above the reference reduce the factor. For example,
        ' 45/60 gives 0.75, while 45/30 gives 1.5 and is capped to 1.
        If Traf_Adr1SpeedMult > 1 Then Traf_Adr1SpeedMult = 1

    End Function


    '  === STEP 82 - PRODUCT PRICING PTS OCTANE (Calculated / Dynamic Input)

    Public Function Merch_10_PostPts() As Double


        ' Weights each attendant octane's volume share by its posting answer, used directly as the
        ' multiplier.
        Dim t1 As Double = Merch_Pct_AtOct1() * GAS_AT_OCT1_PRC_POST_ANS + Merch_Pct_AtOct2() _
        * GAS_AT_OCT2_PRC_POST_ANS + Merch_Pct_AtOct3() * GAS_AT_OCT3_PRC_POST_ANS

        ' An octane counts as posted for the other two service types if either of them posts it,
        ' and then both of their shares are included.
        Dim sf1 As Double = If(GAS_SF_OCT1_PRC_POST_ANS = 1 Or GAS_AM_OCT1_PRC_POST_ANS = 1, 1, 0)
        Dim sf2 As Double = If(GAS_SF_OCT2_PRC_POST_ANS = 1 Or GAS_AM_OCT2_PRC_POST_ANS = 1, 1, 0)
        Dim sf3 As Double = If(GAS_SF_OCT3_PRC_POST_ANS = 1 Or GAS_AM_OCT3_PRC_POST_ANS = 1, 1, 0)
        Dim t2 As Double = (Merch_Pct_SfOct1() + Merch_Pct_AmOct1()) * sf1 + (Merch_Pct_SfOct2() + Merch_Pct_AmOct2()) * sf2 + (Merch_Pct_SfOct3() + Merch_Pct_AmOct3()) * sf3

        ' Scales the weighted share by 8. If every octane is posted and the shares cover the whole
        ' volume, the score is 8.
        Dim t3 As Double = 8 * (t1 + t2)

        Return t3

    End Function

    '  === STEP 83a, b, c - NO PRICE SOLD PENALTY (Dynamic Inputs / Calculated)

    Public Function Merch_Oct1_Sold() As Double

        ' The penalty applies only when none of the three service types has a price for the
        ' octane. For example, a 30 percent share gives -15; otherwise the function returns the
        ' default 0.
        If GAS_AT_OCT1_PRC_AMT = 0 And GAS_SF_OCT1_PRC_AMT = 0 And GAS_AM_OCT1_PRC_AMT = 0 Then
            Merch_Oct1_Sold = -50 * MKT_Gas_OCT1_Pct * 0.01
        End If

    End Function


    Public Function Merch_Oct2_Sold() As Double

        If GAS_AT_OCT2_PRC_AMT = 0 And GAS_SF_OCT2_PRC_AMT = 0 And GAS_AM_OCT2_PRC_AMT = 0 Then
            Merch_Oct2_Sold = -50 * MKT_Gas_OCT2_Pct * 0.01
        End If

    End Function

    Public Function Merch_Oct3_Sold() As Double

        If GAS_AT_OCT3_PRC_AMT = 0 And GAS_SF_OCT3_PRC_AMT = 0 And GAS_AM_OCT3_PRC_AMT = 0 Then
            Merch_Oct3_Sold = -50 * MKT_Gas_OCT3_Pct * 0.01
        End If

    End Function

    Public Function Merch_14_NoProdPenalty() As Double
        ' Zero or negative. It reaches -50 when none of the three octanes is priced and their
        ' shares sum to 100.
        Merch_14_NoProdPenalty = Merch_Oct1_Sold() + Merch_Oct2_Sold() + Merch_Oct3_Sold()
    End Function


    '  === STEP 87a, b - ADDITIONAL PRODUCTS SOLD (Dynamic Inputs / Calculated)

    Public Function Merch_17_ExtraProd() As Double
        Merch_17_ExtraProd = Merch_Oct4_Offr_Ans() + Merch_Oct5_Offr_Ans()
    End Function

    '  === STEP 89a - ADDITIONAL SERVICES AVAILABLE (Dynamic Inputs / Calculated)

    Public Function Merch_Lottery() As Double

        Merch_Lottery = 0
        If LOTTO_TICKET_ANS = 1 Then Merch_Lottery = 10

    End Function

    Public Function Merch_Postal() As Double

        Merch_Postal = 0
        If POSTAL_SERV_ANS = 1 Then Merch_Postal = 3

    End Function

    Public Function Merch_CheckCash() As Double

        Merch_CheckCash = 0
        If CHECK_CASH_ANS = 1 Then Merch_CheckCash = 4

    End Function

    Public Function Merch_MoneyOrders() As Double

        Merch_MoneyOrders = 0
        If MONEY_ORDER_ANS = 1 Then Merch_MoneyOrders = 2

    End Function

    Public Function Merch_23_AddlServices() As Double
        ' Each service adds a fixed amount, up to 25 points when all five are offered.
        Merch_23_AddlServices = Merch_Lottery() + Merch_Postal() + Merch_CheckCash() + Merch_MoneyOrders() + Merch_ATM()
    End Function


    Public Function Merch_ATM() As Double

        Merch_ATM = 0
        If ATM_ANS = 1 Then Merch_ATM = 6

    End Function


    Public Function QSR_BakeryPts() As Double

        QSR_BakeryPts = 0
        If CST_BAKERY_ANS = 1 Then QSR_BakeryPts = 10

    End Function

    Public Function QSR_Cstore() As Double

        QSR_Cstore = 0
        ' Codes 1 to 7 rise from -5 to 35. Code 0 scores 7 only when P3_OFFR_ANS is 1, and any
        ' other value leaves 0.
        If CST_SELL_AREA_LK = 1 Then QSR_Cstore = -5 _
        Else If CST_SELL_AREA_LK = 2 Then QSR_Cstore = 3 _
        Else If CST_SELL_AREA_LK = 3 Then QSR_Cstore = 12 _
        Else If CST_SELL_AREA_LK = 4 Then QSR_Cstore = 18 _
        Else If CST_SELL_AREA_LK = 5 Then QSR_Cstore = 24 _
        Else If CST_SELL_AREA_LK = 6 Then QSR_Cstore = 30 _
        Else If CST_SELL_AREA_LK = 7 Then QSR_Cstore = 35 _
        Else If CST_SELL_AREA_LK = 0 And P3_OFFR_ANS = 1 Then QSR_Cstore = 7

    End Function

    Public Function QSR_DeliPts() As Double

        QSR_DeliPts = 0
        If CST_DELI_ANS = 1 Then QSR_DeliPts = 10

    End Function

    Public Function QSR_CoffeeDisp() As Double

        QSR_CoffeeDisp = 0
        ' Codes outside 1 to 4 keep the initial 0.
        Select Case CST_COFFEE_DISP_LK
            Case 1 : QSR_CoffeeDisp = 5
            Case 2 : QSR_CoffeeDisp = 9
            Case 3 : QSR_CoffeeDisp = 14
            Case 4 : QSR_CoffeeDisp = 17
        End Select

    End Function


    '  === STEP 91 - COMPANY CARD ACCEPTOR (Dynamic Input)

    Public Function Merch_CompanyCard() As Double

        Merch_CompanyCard = 0
        If COMP_CARD_ACCPT_ANS = 1 Then Merch_CompanyCard = 10

    End Function

    '  === STEP 92 - BANK CARD ACCEPTOR (Dynamic Input)

    Public Function Merch_BankCard() As Double

        Merch_BankCard = 0
        If BANK_CARD_ACCPT_ANS = 1 Then Merch_BankCard = 8

    End Function

    '  === STEP 93 - OTHER CARDS ACCEPTED (Dynamic Input)

    Public Function Merch_OtherCards() As Double

        Merch_OtherCards = 0
        If OTH_OIL_CARD_ACCPT_ANS = 1 Then Merch_OtherCards = 3

    End Function


    '  === STEP 97 SUMMARY - CREDIT CARD POINTS (Calculated)

    Public Function Merch_27_CreditCardPoints() As Double

        ' Ranges from 0 to 21 points.
        Merch_27_CreditCardPoints = Merch_CompanyCard() + Merch_BankCard() + Merch_OtherCards()

    End Function

    '  === STEP 99 - MON - FRI HOURS (Dynamic Input)
    Public Function Merch_MonFriHrsPts() As Double

        Dim t1 As Double

        ' The six tests are piecewise linear and continuous at each breakpoint: 3 hours give 18,
        ' 10 give 46, 13 give 70, 16 give 89.5 and 18 give 98.5, with 2.5 points per hour beyond
        ' that. The ranges do not overlap, so only one assignment runs. For example, 12 hours
        ' gives 46 + 2 * 8 = 62.
        If Merch_MonFriHrs() <= 3 Then t1 = Merch_MonFriHrs() * 6
        If 3 < Merch_MonFriHrs() And Merch_MonFriHrs() <= 10 Then t1 = 18 + (Merch_MonFriHrs() - 3) * 4
        If 10 < Merch_MonFriHrs() And Merch_MonFriHrs() <= 13 Then t1 = 46 + (Merch_MonFriHrs() - 10) * 8
        If 13 < Merch_MonFriHrs() And Merch_MonFriHrs() <= 16 Then t1 = 70 + (Merch_MonFriHrs() - 13) * 6.5
        If 16 < Merch_MonFriHrs() And Merch_MonFriHrs() <= 18 Then t1 = 89.5 + (Merch_MonFriHrs() - 16) * 4.5
        If 18 < Merch_MonFriHrs() Then t1 = 98.5 + (Merch_MonFriHrs() - 18) * 2.5

        Return t1
    End Function

End Module
