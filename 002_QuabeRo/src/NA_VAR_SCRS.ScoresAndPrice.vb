' Computes per-outlet scores for two reference products and writes them back to the VVSR table,
' together with the formula functions that build a fuel price score and convenience-store facility
' points. Calc_NA_Scores loads the first MKT row and then walks every OUTL row. For each row it
' points drVarScr at that row and calls InitGlobalVars before any score is read, because the
' formula functions read only the module-level fields and each other, never their own arguments.
' Price scores follow a piecewise-linear curve that passes through 150 at a zero weighted price
' difference and is clamped to the range 10 to 999. All VVSR edits are held in memory and sent in
' one batch at the end.
Imports System.Math
Imports BCGbd.BD

Partial Public Module NA_VAR_SCRS

    '****************************************************
    '   NA Variable Score ** General Globals 1 **
    '****************************************************

#Region " NA Variables Tab Variables "
    ''' <summary>
    ''' Declared As Object, so every comparison and every piece of arithmetic on these fields below
    ''' is late bound and depends on the runtime type of whatever value is stored in them.
    ''' </summary>
    Dim P1_OFFR_ANS, _
            GAS_SF_C_FPOS_CNT, _
            GAS_SF_NC_FPOS_CNT, _
            GAS_AM_C_FPOS_CNT, _
            GAS_AM_NC_FPOS_CNT, _
            GAS_AT_NC_FPOS_CNT, _
            CST_FOUNTAIN_DRINK_SPG_CNT, _
            P2_OFFR_ANS, _
            AVG_DFC_CREDIT_DIFF_NUM, _
            CREDIT_CARD_PCT, _
            ACC_RATE, _
            VIS_RATE, _
            APP_RATE, _
            CST_DELI_ANS, _
            CST_INSIDE_APP_RATE, _
            CST_COOL_DOOR_CNT, _
            CST_SELL_AREA_LK, _
            REGISTER_CNT, _
            GAS_AT_C_FPOS_CNT, _
            GAS_AM_OCT3_PRC_AMT, _
            OUTL_ID, _
            MKT_Gas_Base_AM_Oct3_Prc_AMT, _
            MKT_Gas_Base_Prc_Slope_AT_Hi_Num, _
            MKT_Gas_Base_Prc_Slope_AT_Low_Num, _
            MKT_Gas_Base_Prc_Slope_AT_Mid_Num, _
            MKT_Gas_Base_Prc_Slope_SF_Hi_Num, _
            MKT_Gas_Base_Prc_Slope_SF_Low_Num, _
            MKT_Gas_Base_Prc_Slope_SF_Mid_Num, _
            MKT_Gas_OCT3_Pct, _
            MKT_P1_Aggr_Prc_Diff_Num, _
            MKT_P1_Aggr_Prc_Slope_Num As Object

#End Region

#Region " Variables defined as datatables and datasets "

#End Region

    ''' <summary>
    ''' For each outlet, and for each of products 1 and 2 whose PRODS.modeled equals 1, fills the
    ''' Fac, Merch, Price and Traffic score columns of the matching VVSR row. Offered products get
    ''' scores floored at 10 and others get zeros. The changed rows are then written back in one
    ''' batch update.
    ''' </summary>
    Public Sub Calc_NA_Scores()

        'read market table
        Dim ds As New DataSet
        ' VVSR is kept as an in-memory DataSet so its rows can be edited during the loop and
        ' written back together by BatchUpdate_VVSR; only ds.Tables(0) is used.
        ds = queryDataSet("Select * From VVSR;")
        dtMKT = queryDataTable("Select * From MKT;")
        ' Only the first MKT row is used. An empty market table stops the run before any outlet is
        ' read, so nothing is written and nothing is disposed.
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        Else
            MsgBox("Market table is empty.  Execution terminates...")
            Exit Sub
        End If

        'Recorremos todos las filas de la tabla OUTL
        dt = queryDataTable("Select * from OUTL;")
        ' If OUTL has no rows, the loop is skipped, but the batch update still runs on the
        ' unchanged VVSR table.
        If dt.Rows.Count > 0 Then
            ' The loop below repeats this step for row 0, so the first outlet is initialised
            ' twice.
            drVarScr = dt.Rows(0)
            InitGlobalVars()

            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    ' Order matters here: drVarScr must point to the current row before
                    ' InitGlobalVars runs, and both must happen before any score function reads
                    ' the shared fields.
                    drVarScr = dt.Rows(i)
                    InitGlobalVars()

                    ' An exception for one outlet is shown and the loop moves on to the next
                    ' outlet. Any column already set for that outlet stays in ds and is still
                    ' written by the batch update.
                    Try
                        Dim drs() As DataRow
                        Dim f, g, h, j As Double

                        ' PRODS is queried again for every outlet. If no row exists for the
                        ' product, Rows(0) throws, and the Catch below reports the error for this
                        ' outlet.
                        If QueryView("Select modeled from PRODS Where Ref_Prod=1;").Rows(0)(0) = 1 Then
                            If P1_OFFR_ANS = 1 Then
                                ' limit_Var_Range results are floored at 10 just below, in the
                                ' order f to Fac_Scr, g to Merch_SCR, h to Price_SCR and j to
                                ' Traffic_SCR. For example, f = 4.2 gives Fac_Scr 10, and f = 57
                                ' gives 57.
                                f = limit_Var_Range(P1VS4_VAR_SCR_Result)
                                g = limit_Var_Range(P1VS5_VAR_SCR_Result)
                                h = limit_Var_Range(P1VS6_VAR_SCR_Result)
                                j = limit_Var_Range(P1VS7_VAR_SCR_Result)

                                ' The filter is built by concatenating OUTL_ID without quotes, and
                                ' only drs(0) is written. If no VVSR row matches, drs(0) throws
                                ' and the outlet is reported through the Catch.
                                drs = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 1")
                                drs(0)("Fac_Scr") = If(f > 10, f, 10)
                                drs(0)("Merch_SCR") = If(g > 10, g, 10)
                                drs(0)("Price_SCR") = If(h > 10, h, 10)
                                drs(0)("Traffic_SCR") = If(j > 10, j, 10)
                            Else
                                drs = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 1")
                                drs(0)("Merch_SCR") = 0
                                drs(0)("Price_SCR") = 0
                                drs(0)("Fac_Scr") = 0
                                drs(0)("Traffic_SCR") = 0
                            End If
                        End If

                        ' Product 2 is handled independently of product 1's result. It shares the
                        ' same Try, though, so an exception in the product 1 block skips product 2
                        ' for that outlet.
                        If QueryView("Select modeled from PRODS Where Ref_Prod=2;").Rows(0)(0) = 1 Then
                            If P2_OFFR_ANS = 1 Then
                                f = limit_Var_Range(P2VS4_VAR_SCR_Result)
                                g = limit_Var_Range(P2VS5_VAR_SCR_Result)
                                h = limit_Var_Range(P2VS6_VAR_SCR_Result)
                                j = limit_Var_Range(P2VS7_VAR_SCR_Result)
                                drs = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 2")
                                drs(0)("Fac_Scr") = If(f > 10, f, 10)
                                drs(0)("Merch_SCR") = If(g > 10, g, 10)
                                drs(0)("Price_SCR") = If(h > 10, h, 10)
                                drs(0)("Traffic_SCR") = If(j > 10, j, 10)
                            Else
                                drs = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 2")
                                drs(0)("Merch_SCR") = 0
                                drs(0)("Price_SCR") = 0
                                drs(0)("Fac_Scr") = 0
                                drs(0)("Traffic_SCR") = 0
                            End If

                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString, "Error in variable calculation.  Please check your data...")
                    End Try
                Next i
            End If
        End If
        Try
            ' A False result shows a message and leaves the sub before dt and dtMKT are disposed.
            ' An exception is only shown, and disposal still follows.
            If BatchUpdate_VVSR(ds.Tables(0)) = False Then
                MsgBox("error updating VVSR")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        dt.Dispose()
        dtMKT.Dispose()
    End Sub

    '*************************************************************************
    '   Direct & Indirect Variables
    '*************************************************************************

    '   Automotive Formula Functions:
    '   =IF(P1_OFFR_ANS=0,MKT_Gas_Base_AM_Oct3_Prc_AMT,IF(GAS_AM_OCT3_PRC_AMT>0,(MKT_Gas_Base_AM_Oct3_Prc_AMT-GAS_AM_OCT3_PRC_AMT)*Ropaut3_AUOct3Ratio,0))     Automlt3_AUOct3PrcDiffWtOct3Ratio

    Function Automlt3_AUOct3PrcDiffWtOct3Ratio() As Double
        ' When P1_OFFR_ANS is 0, this returns the market base price itself rather than a
        ' difference. When that field is nonzero but the outlet price is 0 or less, it returns 0.
        ' Otherwise it returns (market minus outlet) times Ropaut3_AUOct3Ratio; for example, (1.50
        ' - 1.40) * 0.5 = 0.05.
        Dim result As Double = 0
        If P1_OFFR_ANS = 0 Then
            result = MKT_Gas_Base_AM_Oct3_Prc_AMT
        Else
            If GAS_AM_OCT3_PRC_AMT > 0 Then
                result = (MKT_Gas_Base_AM_Oct3_Prc_AMT - GAS_AM_OCT3_PRC_AMT) * Ropaut3_AUOct3Ratio()
            End If
        End If
        Return result
    End Function

    '   Attended Formula Functions:
    '   =(Attdmlt1_AtOct1PrcDiffWtOct1Ratio+Attdmlt2_AtOct2PrcDiffWtOct2Ratio+Attdmlt3_AtOct3PrcDiffWtOct3Ratio)    Attdmlt_AtWtDiff

    Function Attdmlt_AtWtDiff() As Double
        Dim result As Double

        ' Sums the three grade-weighted attended price differences. This sum is the x value of the
        ' attended price curve below.
        result = Attdmlt1_AtOct1PrcDiffWtOct1Ratio() +
                 Attdmlt2_AtOct2PrcDiffWtOct2Ratio() +
                 Attdmlt3_AtOct3PrcDiffWtOct3Ratio()

        Return result
    End Function

    '   Self serv. Formula Functions:
    '   =(Selfmlt1_SfOct1PrcDiffWtOct1Ratio+Selfmlt2_SFOct2PrcDiffWtOct2Ratio+Selfmlt3_SfOct3PrcDiffWtOct3Ratio)     Selfmlt_SfWtDiff

    Function Selfmlt_SfWtDiff() As Double
        Dim result As Double

        ' The self-serve counterpart of Attdmlt_AtWtDiff; it feeds the self-serve curve.
        result = Selfmlt1_SfOct1PrcDiffWtOct1Ratio() +
                 Selfmlt2_SFOct2PrcDiffWtOct2Ratio() +
                 Selfmlt3_SfOct3PrcDiffWtOct3Ratio()

        Return result
    End Function

    '   =(Automlt1_AUOct1PrcDiffWtOct1Ratio+Automlt2_AUOct2PrcDiffWtOct2Ratio+Automlt3_AUOct3PrcDiffWtOct3Ratio)     Automlt_AuWtDiff

    Function Automlt_AuWtDiff() As Double
        Dim result As Double

        ' The x value of the curve used by Auto_Score_AUPrcScr and AU_Slope.
        result = Automlt1_AUOct1PrcDiffWtOct1Ratio() +
                 Automlt2_AUOct2PrcDiffWtOct2Ratio() +
                 Automlt3_AUOct3PrcDiffWtOct3Ratio()

        Return result
    End Function


    '*************************************************************************
    '   INTERCEPT / HIGH SLOPE
    '*************************************************************************

#Region " Attended - Aggressive "

    '   Intercept/HighSlopes

    '   =IF(MKT_Gas_Base_Prc_Slope_AT_Mid_Num<>0,MKT_Gas_Base_Prc_Slope_AT_Mid_Num,6)  IntSlp1

    Function IntSlp1() As Double
        Dim result As Double

        ' The fallback of 6 applies only when the market value is exactly 0; negative slopes pass
        ' through unchanged.
        If MKT_Gas_Base_Prc_Slope_AT_Mid_Num <> 0 Then
            result = MKT_Gas_Base_Prc_Slope_AT_Mid_Num
        Else
            result = 6
        End If

        Return result

    End Function

    '   =IF(MKT_Gas_Base_Prc_Slope_AT_Hi_Num<>0,MKT_Gas_Base_Prc_Slope_AT_Hi_Num,6)    AHighSlp

    Function AHighSlp() As Double
        Dim result As Double

        If MKT_Gas_Base_Prc_Slope_AT_Hi_Num <> 0 Then
            result = MKT_Gas_Base_Prc_Slope_AT_Hi_Num
        Else
            result = 6
        End If

        Return result

    End Function

    Function Result_28() As Double
        Dim result As Double

        ' Has no fallback of its own, so the default of 6 from AHighSlp is not used here. For
        ' example, Hi = 0 and Aggr = 3 give 3, not 9.
        result = MKT_Gas_Base_Prc_Slope_AT_Hi_Num + MKT_P1_Aggr_Prc_Slope_Num

        Return result
    End Function

    '   =IF(Result_28<>0,Result_28,6)   AHighSl2

    Function AHighSl2() As Double
        Dim result As Double

        ' Returns 6 only when the sum itself is exactly 0, for example Hi = 4 and Aggr = -4.
        If Result_28() <> 0 Then
            result = Result_28()
        Else
            result = 6
        End If

        Return result

    End Function

#End Region

#Region " Self Serve - Aggressive "

    '   =IF(MKT_Gas_Base_Prc_Slope_SF_Mid_Num<>0,MKT_Gas_Base_Prc_Slope_SF_Mid_Num,9)  IntSlp2

    Function IntSlp2() As Double
        Dim result As Double

        ' Same rule as IntSlp1 for self-serve, but with a default of 9.
        If MKT_Gas_Base_Prc_Slope_SF_Mid_Num <> 0 Then
            result = MKT_Gas_Base_Prc_Slope_SF_Mid_Num
        Else
            result = 9
        End If

        Return result

    End Function

    '   =IF(MKT_Gas_Base_Prc_Slope_SF_Hi_Num<>0,MKT_Gas_Base_Prc_Slope_SF_Hi_Num,9)    SHighSlp

    Function SHighSlp() As Double
        Dim result As Double

        If MKT_Gas_Base_Prc_Slope_SF_Hi_Num <> 0 Then
            result = MKT_Gas_Base_Prc_Slope_SF_Hi_Num
        Else
            result = 9
        End If

        Return result

    End Function

    Function Result_32() As Double
        Dim result As Double

        ' Like Result_28 but with the self-serve high slope; SHighSl2 substitutes 9 when this is
        ' 0.
        result = MKT_Gas_Base_Prc_Slope_SF_Hi_Num + MKT_P1_Aggr_Prc_Slope_Num

        Return result
    End Function

    '   =IF(Result_32<>0,Result_32,9)   SHighSl2

    Function SHighSl2() As Double
        Dim result As Double

        If Result_32() <> 0 Then
            result = Result_32()
        Else
            result = 9
        End If

        Return result

    End Function

#End Region

#Region " Auto "

    '   =IF(MKT_P1_Aggr_Prc_Diff_Num=0,2,MKT_P1_Aggr_Prc_Diff_Num)     BaseDiff

    Function BaseDiff() As Double
        Dim result As Double

        ' BaseDiff is the breakpoint between the two upper segments of each price curve. If it is
        ' 2 or less, the middle segment can never be chosen. For example, with BaseDiff 1 a
        ' difference of 1.5 takes the first, high-slope branch.
        If MKT_P1_Aggr_Prc_Diff_Num = 0 Then
            result = 2
        Else
            result = MKT_P1_Aggr_Prc_Diff_Num
        End If

        Return result

    End Function

#End Region

    '*************************************************************************
    '   SCORE CALCULATION FOR Attended Offered
    '*************************************************************************

    Function Attd_Score_InitAtPrc() As Double
        ' Piecewise-linear in d = Attdmlt_AtWtDiff: slope IntSlp1 on [-2,2] through 150 at 0,
        ' AHighSlp on (2,BaseDiff], AHighSl2 above BaseDiff and the raw AT low slope below -2. The
        ' constant terms make the segments meet at each breakpoint. For example, with IntSlp1 6,
        ' AHighSlp 6, AHighSl2 8, BaseDiff 3 and d 5: 40 + 18 - 24 + 12 - 12 + 150 = 184.
        Dim result As Double

        If Attd_Offered() = 1 Then
            If Attdmlt_AtWtDiff() > BaseDiff() Then
                result = AHighSl2() * Attdmlt_AtWtDiff() +
                         AHighSlp() * BaseDiff() -
                         AHighSl2() * BaseDiff() +
                         2 * IntSlp1() -
                         2 * AHighSlp() + 150
            ElseIf Attdmlt_AtWtDiff() > 2 And Attdmlt_AtWtDiff() <= BaseDiff() Then
                result = AHighSlp() * Attdmlt_AtWtDiff() +
                         2 * IntSlp1() -
                         2 * AHighSlp() + 150
            ElseIf Attdmlt_AtWtDiff() >= -2 And Attdmlt_AtWtDiff() <= 2 Then
                result = Attdmlt_AtWtDiff() * IntSlp1() + 150
            ElseIf Attdmlt_AtWtDiff() < -2 Then
                ' The low slope is used as stored, with no default. At d = -2 this gives 150 - 2 *
                ' IntSlp1, matching the centre segment.
                result = MKT_Gas_Base_Prc_Slope_AT_Low_Num * Attdmlt_AtWtDiff() -
                         2 * IntSlp1() +
                         2 * MKT_Gas_Base_Prc_Slope_AT_Low_Num + 150
            End If
        End If
        ' Also turns the not-offered case, where result stays 0, into 10.
        If result < 10 Then result = 10
        If result > 999 Then result = 999

        Return result
    End Function


    '   =IF(Attd_Offered=1,IF(Attdmlt_AtWtDiff>BaseDiff,AHighSl2,IF(AND(Attdmlt_AtWtDiff>2,Attdmlt_AtWtDiff<=BaseDiff),AHighSlp,IF(AND(Attdmlt_AtWtDiff>=-2,Attdmlt_AtWtDiff<=2),IntSlp1,IF(Attdmlt_AtWtDiff<-2,MKT_Gas_Base_Prc_Slope_AT_Low_Num)))))    A_Slope

    Function A_Slope() As Double
        ' Picks the slope of the segment that Attd_Score_InitAtPrc uses, with the same thresholds
        ' in the same order. It returns 0 when attended is not offered or when a stored low slope
        ' of 0 applies.
        Dim result As Double

        If Attd_Offered() = 1 Then
            If Attdmlt_AtWtDiff() > BaseDiff() Then
                result = AHighSl2()
            ElseIf Attdmlt_AtWtDiff() > 2 And Attdmlt_AtWtDiff() <= BaseDiff() Then
                result = AHighSlp()
            ElseIf Attdmlt_AtWtDiff() >= -2 And Attdmlt_AtWtDiff() <= 2 Then
                result = IntSlp1()
            ElseIf Attdmlt_AtWtDiff() < -2 Then
                result = MKT_Gas_Base_Prc_Slope_AT_Low_Num
            End If
        End If

        Return result
    End Function

    Function Attd_Scr() As Double
        Dim result As Double

        If Attd_Offered() = 1 Then
            ' Adds a credit adjustment of credit difference times local slope times card
            ' percentage over 100. For example, 2 * 6 * 50 * 0.01 = 6 is added to an initial score
            ' already clamped to 10 to 999, and the total is clamped again.
            result = Attd_Score_InitAtPrc() +
                     AVG_DFC_CREDIT_DIFF_NUM * A_Slope() * CREDIT_CARD_PCT * 0.01
        End If

        If result < 10 Then result = 10
        If result > 999 Then result = 999

        Return result

    End Function

    '*************************************************************************
    '   SCORE CALCULATION FOR SELF SERVE
    '*************************************************************************

    Function Self_Score_InitSfPrc() As Double
        ' Same curve as Attd_Score_InitAtPrc, built from the self-serve slopes IntSlp2, SHighSlp,
        ' SHighSl2 and the SF low slope, applied to Selfmlt_SfWtDiff.
        Dim result As Double

        If Self_Offered() = 1 Then
            If Selfmlt_SfWtDiff() > BaseDiff() Then
                result = SHighSl2() * Selfmlt_SfWtDiff() +
                         SHighSlp() * BaseDiff() -
                         SHighSl2() * BaseDiff() +
                         2 * IntSlp2() -
                         2 * SHighSlp() + 150
            ElseIf Selfmlt_SfWtDiff() > 2 And Selfmlt_SfWtDiff() <= BaseDiff() Then
                result = SHighSlp() * Selfmlt_SfWtDiff() +
                         2 * IntSlp2() -
                         2 * SHighSlp() + 150
            ElseIf Selfmlt_SfWtDiff() >= -2 And Selfmlt_SfWtDiff() <= 2 Then
                result = Selfmlt_SfWtDiff() * IntSlp2() + 150
            ElseIf Selfmlt_SfWtDiff() < -2 Then
                result = MKT_Gas_Base_Prc_Slope_SF_Low_Num * Selfmlt_SfWtDiff() -
                         2 * IntSlp2() +
                         2 * MKT_Gas_Base_Prc_Slope_SF_Low_Num + 150
            End If
        End If
        If result < 10 Then result = 10
        If result > 999 Then result = 999

        Return result
    End Function

    '   =IF(Self_Offered=1,IF(Selfmlt_SfWtDiff>BaseDiff,SHighSl2,IF(AND(Selfmlt_SfWtDiff>2,Selfmlt_SfWtDiff<=BaseDiff),SHighSlp,IF(AND(Selfmlt_SfWtDiff>=-2,Selfmlt_SfWtDiff<=2),IntSlp2,IF(Selfmlt_SfWtDiff<-2,MKT_Gas_Base_Prc_Slope_SF_Low_Num)))))   S_Slope

    Function S_Slope() As Double
        ' Self-serve counterpart of A_Slope; it returns 0 when self-serve is not offered.
        Dim result As Double

        If Self_Offered() = 1 Then
            If Selfmlt_SfWtDiff() > BaseDiff() Then
                result = SHighSl2()
            ElseIf Selfmlt_SfWtDiff() > 2 And Selfmlt_SfWtDiff() <= BaseDiff() Then
                result = SHighSlp()
            ElseIf Selfmlt_SfWtDiff() >= -2 And Selfmlt_SfWtDiff() <= 2 Then
                result = IntSlp2()
            ElseIf Selfmlt_SfWtDiff() < -2 Then
                result = MKT_Gas_Base_Prc_Slope_SF_Low_Num
            End If
        End If

        Return result

    End Function

    Function Self_Scr() As Double
        Dim result As Double

        If Self_Offered() = 1 Then
            result = Self_Score_InitSfPrc() +
                     AVG_DFC_CREDIT_DIFF_NUM * S_Slope() * CREDIT_CARD_PCT * 0.01
        End If

        ' When Auto_Only is 1, the auto score replaces any self-serve result computed above.
        If Auto_Only() = 1 Then result = Auto_Score_AUPrcScr()

        If result < 10 Then result = 10
        If result > 999 Then result = 999

        Return result

    End Function


    '*************************************************************************
    '   SCORE CALCULATION FOR AUTO ONLY
    '*************************************************************************

    '   =IF(Auto_Only=1,IF(Automlt_AuWtDiff>BaseDiff,SHighSl2,IF(AND(Automlt_AuWtDiff>2,Automlt_AuWtDiff<=BaseDiff),SHighSlp,IF(AND(Automlt_AuWtDiff>=-2,Automlt_AuWtDiff<=2),IntSlp2,IF(Automlt_AuWtDiff<-2,MKT_Gas_Base_Prc_Slope_SF_Low_Num)))))+(AVG_DFC_CREDIT_DIFF_NUM*AU_Slope*CREDIT_CARD_PCT*0.01)   Auto_Score_AUPrcScr

    Function Auto_Score_AUPrcScr() As Double
        ' Uses the self-serve slopes but takes Automlt_AuWtDiff as x. The credit adjustment is
        ' added inside the Auto_Only branch before clamping, so a non-auto outlet gets 10.
        Dim result As Double

        If Auto_Only() = 1 Then

            If Automlt_AuWtDiff() > BaseDiff() Then
                result = SHighSl2() * Automlt_AuWtDiff() +
                         SHighSlp() * BaseDiff() -
                         SHighSl2() * BaseDiff() +
                         2 * IntSlp2() -
                         2 * SHighSlp() + 150
            ElseIf Automlt_AuWtDiff() > 2 And Automlt_AuWtDiff() <= BaseDiff() Then
                result = SHighSlp() * Automlt_AuWtDiff() +
                         2 * IntSlp2() -
                         2 * SHighSlp() + 150
            ElseIf Automlt_AuWtDiff() >= -2 And Automlt_AuWtDiff() <= 2 Then
                result = Automlt_AuWtDiff() * IntSlp2() + 150
            ElseIf Automlt_AuWtDiff() < -2 Then
                result = MKT_Gas_Base_Prc_Slope_SF_Low_Num * Automlt_AuWtDiff() -
                         2 * IntSlp2() +
                         2 * MKT_Gas_Base_Prc_Slope_SF_Low_Num + 150
            End If

            ' AU_Slope repeats the branch choice above, so the adjustment uses the slope of the
            ' segment just applied.
            result = result + (AVG_DFC_CREDIT_DIFF_NUM * AU_Slope() * CREDIT_CARD_PCT * 0.01)

        End If

        If result < 10 Then result = 10
        If result > 999 Then result = 999

        Return result

    End Function


    '   =IF(Auto_Only=1,IF(Automlt_AuWtDiff>BaseDiff,SHighSl2,IF(AND(Automlt_AuWtDiff>2,Automlt_AuWtDiff<=BaseDiff),SHighSlp,IF(AND(Automlt_AuWtDiff>=-2,Automlt_AuWtDiff<=2),IntSlp2,IF(Automlt_AuWtDiff<-2,MKT_Gas_Base_Prc_Slope_SF_Low_Num)))))     AU_Slope

    Function AU_Slope() As Double
        ' Self-serve slopes chosen on Automlt_AuWtDiff with the same thresholds as
        ' Auto_Score_AUPrcScr.
        Dim result As Double

        If Auto_Only() = 1 Then
            If Automlt_AuWtDiff() > BaseDiff() Then
                result = SHighSl2()
            ElseIf Automlt_AuWtDiff() > 2 And Automlt_AuWtDiff() <= BaseDiff() Then
                result = SHighSlp()
            ElseIf Automlt_AuWtDiff() >= -2 And Automlt_AuWtDiff() <= 2 Then
                result = IntSlp2()
            ElseIf Automlt_AuWtDiff() < -2 Then
                result = MKT_Gas_Base_Prc_Slope_SF_Low_Num
            End If
        End If

        Return result

    End Function


    '*************************************************************************
    '   SCORE CALCULATION - COMMON PRICE SCORE
    '*************************************************************************

    Function Tot_Fuel_TotFpos() As Double
        Dim result As Double

        ' The sum of all six fueling-position counts, used as the denominator for both position
        ' shares below.
        result = GAS_AT_C_FPOS_CNT +
                 GAS_AT_NC_FPOS_CNT +
                 GAS_SF_C_FPOS_CNT +
                 GAS_SF_NC_FPOS_CNT +
                 GAS_AM_C_FPOS_CNT +
                 GAS_AM_NC_FPOS_CNT

        Return result
    End Function

    Function At_Fpos_Pct() As Double
        Dim result As Double

        ' A total of 0 gives a share of 0 instead of dividing by zero. With a positive total, this
        ' share and Sf_Fpos_Pct add up to 1, because their numerators split the six counts between
        ' them.
        If Tot_Fuel_TotFpos() > 0 Then
            result = (GAS_AT_C_FPOS_CNT + GAS_AT_NC_FPOS_CNT) / Tot_Fuel_TotFpos()
        Else
            result = 0
        End If

        Return result
    End Function

    Function Sf_Fpos_Pct() As Double
        Dim result As Double

        If Tot_Fuel_TotFpos() > 0 Then
            ' The AM counts belong to this share. For example, AT 4, SF 6 and AM 2 give 8 / 12 =
            ' 0.667 here and 4 / 12 = 0.333 for attended.
            result = (GAS_SF_C_FPOS_CNT + GAS_SF_NC_FPOS_CNT + GAS_AM_C_FPOS_CNT + GAS_AM_NC_FPOS_CNT) / Tot_Fuel_TotFpos()
        Else
            result = 0
        End If

        Return result
    End Function

    ''' <summary>
    ''' When both are offered, blends the two scores by position share; for example, 0.333 * 160 +
    ''' 0.667 * 180 = 173.3. It returns 0, unclamped, when neither is offered and Auto_Only is not
    ''' 1, or when both are offered but the position total is 0.
    ''' </summary>
    Function Price_Scr_CommonPriceScr() As Double
        Dim result As Double

        If Attd_Offered() = 1 And Self_Offered() <> 1 Then
            result = Attd_Scr()
        ElseIf Attd_Offered() <> 1 And Self_Offered() = 1 Then
            result = Self_Scr()
        ElseIf Attd_Offered() = 1 And Self_Offered() = 1 Then
            result = At_Fpos_Pct() * Attd_Scr() + Sf_Fpos_Pct() * Self_Scr()
        ElseIf Auto_Only() = 1 Then
            result = Auto_Score_AUPrcScr()
        End If

        Return result
    End Function

    '*************************************************************************
    '   SCORE WTS - PRICE SCORE WEIGHTS
    '   To be used only if both Att and Self both or neither are offered(if MKT_Gas_Base_Prc_Slope_AT_Mid_Num TRUE)
    '*************************************************************************

    '   =MKT_Gas_OCT3_Pct//Ropslf_SFGradesOffr     Ropslf3_SFOct3Ratio

    Function Ropslf3_SFOct3Ratio() As Double
        Dim result As Double

        ' Guards the division; no self-serve grades gives a ratio of 0.
        If Ropslf_SFGradesOffr() > 0 Then
            result = MKT_Gas_OCT3_Pct / Ropslf_SFGradesOffr()
        Else
            result = 0
        End If

        Return result
    End Function

    '*************************************************************************
    '   OUTLET VARIABLES
    '*************************************************************************

#Region " FACILITIES - CONVENIENCE STORE "

    Function Cst_Fac_01_Access() As Double
        Dim result As Double
        ' Interaction.Switch checks the pairs in order and returns the value of the first true
        ' condition. The final True, 0 covers any rating outside 1 to 5; for example, rating 3
        ' gives 16 points.
        result = Interaction.Switch(ACC_RATE = 1, -31, _
                     ACC_RATE = 2, -4, _
                     ACC_RATE = 3, 16, _
                     ACC_RATE = 4, 24, _
                     ACC_RATE = 5, 30, _
                     True, 0)
        Return result
    End Function

    Function Cst_Fac_03_Appear() As Double
        Dim result As Double
        ' A five-level rating table, with 0 for any other value.
        result = Interaction.Switch(APP_RATE = 1, -5, _
                     APP_RATE = 2, 2, _
                     APP_RATE = 3, 9, _
                     APP_RATE = 4, 15, _
                     APP_RATE = 5, 20, _
                     True, 0)
        Return result
    End Function

    Function Cst_Fac_02_Vis() As Double
        Dim result As Double
        ' Ratings 1 to 5 give -5 to 9 points, and any other value gives 0.
        result = Interaction.Switch(VIS_RATE = 1, -5, _
                     VIS_RATE = 2, 0, _
                     VIS_RATE = 3, 4, _
                     VIS_RATE = 4, 7, _
                     VIS_RATE = 5, 9, _
                     True, 0)
        Return result
    End Function

    Function Cst_Fac_04_Fueling() As Double
        Return fac_03_fueling()
    End Function


    Function Cst_Fac_05_Registers() As Double
        Dim result As Double
        ' Two points per register, capped at 6, so three or more registers score 6. There is no
        ' lower bound.
        result = 2 * REGISTER_CNT
        If result > 6 Then result = 6
        Return result
    End Function

    Function Cst_Fac_06_SellSpace() As Double
        Dim result As Double
        ' Seven selling-area levels from -5 to 35 points, with 0 for any other value.
        result = Interaction.Switch(CST_SELL_AREA_LK = 1, -5, _
                     CST_SELL_AREA_LK = 2, 3, _
                     CST_SELL_AREA_LK = 3, 12, _
                     CST_SELL_AREA_LK = 4, 18, _
                     CST_SELL_AREA_LK = 5, 24, _
                     CST_SELL_AREA_LK = 6, 30, _
                     CST_SELL_AREA_LK = 7, 35, _
                     True, 0)
        Return result
    End Function

    Function Cst_Fac_07_Spigots() As Double
        Dim result As Double
        ' The spigot count itself is the point value, capped at 20; lower values, including 0,
        ' pass through unchanged.
        result = If(CST_FOUNTAIN_DRINK_SPG_CNT > 20, 20, CST_FOUNTAIN_DRINK_SPG_CNT)
        Return result
    End Function

    Function Cst_Fac_08_InsideApp() As Double
        Dim result As Double
        ' Inside-appearance ratings 1 to 5 give -5 to 14 points, and any other value gives 0.
        result = Interaction.Switch(CST_INSIDE_APP_RATE = 1, -5, _
                     CST_INSIDE_APP_RATE = 2, 0, _
                     CST_INSIDE_APP_RATE = 3, 5, _
                     CST_INSIDE_APP_RATE = 4, 10, _
                     CST_INSIDE_APP_RATE = 5, 14, _
                     True, 0)
        Return result
    End Function

    Function Cst_Fac_09_CoolerDoors() As Double
        Dim result As Double

        ' Gives 2.5 points per door up to 12 doors, which is 30, then 1 point per extra door; the
        ' two parts meet at 12. For example, 15 doors give 33, and the cap of 43 is reached at 25
        ' doors.
        If CST_COOL_DOOR_CNT <= 12 Then
            result = 2.5 * CST_COOL_DOOR_CNT
        Else
            result = 30 + ((CST_COOL_DOOR_CNT - 12) * 1.0)
        End If

        If result > 43 Then result = 43

        Return result

    End Function

    Function Cst_Fac_10_Deli() As Double
        Dim result As Double

        ' Any deli answer other than 1 scores 0.
        result = If(CST_DELI_ANS = 1, 10, 0)

        Return result

    End Function

#End Region


End Module
