' Recomputes facing, merchandising, price and traffic scores for each outlet and each of up to
' four reference products, then writes them back to the database in one batch.
' Calc_LA_Scores_Updates walks every OUTL row and edits the VVSR table, gated by each product's
' modeled flag and the module's offer-answer fields. Calc_LA_Scores handles only outlets of one
' tactic and edits VVSR_PROCESSING, also copying survey volume and brand name. Both load the
' target table into a DataSet and the first MKT row into drMKT, then for each outlet set drVarScr,
' call InitGlobalVars and the no-argument score functions, and edit matching rows. An error in one
' outlet is reported and the loop moves on; the batch update runs once after the loop.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports BCGbd
Partial Public Module LatinAmerica
    ''' <summary>
    ''' Read only by Calc_LA_Scores_Updates: a value equal to 1 makes that product's scores
    ''' computed, any other value zeroes them. They are Object, so the comparison with 1 is
    ''' late-bound.
    ''' </summary>
    Dim P1_OFFR_ANS, P2_OFFR_ANS, P3_OFFR_ANS, P4_OFFR_ANS As Object
    
#Region "Variable Score Routine"

    ''' <summary>
    ''' Full refresh over all outlets. It loads all of VVSR in memory, edits the row for each outlet
    ''' and product, then sends the whole table to BD.BatchUpdate_VVSR in one call. Rows it never
    ''' reaches keep their loaded values.
    ''' </summary>
    Public Sub Calc_LA_Scores_Updates()
        ' Reused for every product without reset; each branch assigns all four before use. mmscr
        ' (VS4) is written to Fac_Scr, pscr (VS5) to Merch_SCR, fscr (VS6) to Price_SCR and mtscr
        ' (VS7) to Traffic_SCR.
        Dim mmscr, pscr, fscr, mtscr As Double
        Dim DSOuts As New DataSet()
    
        '*****************************************************
        '******** Calculate for ALL outlets
        '*****************************************************
        DSOuts = BD.queryDataSet("Select * From VVSR;")

        '  Get MKT parameters
        dtMKT = BD.queryDataTable("Select * From MKT;")
        ' An empty MKT table aborts before OUTL is read, so nothing is written to VVSR.
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        Else
            MsgBox("Market table is empty.  Execution terminates...")
            Exit Sub
        End If

        '   Get OUTL parameters for snapshot creation
        dt = BD.queryDataTable("Select * from OUTL;")

        'Perform Snapshot
        If dt.Rows.Count > 0 Then
            drVarScr = dt.Rows(0)
            InitGlobalVars()

            If dt.Rows.Count > 0 Then
                ' The loop runs once per OUTL row, and the PRODS modeled flags are queried again
                ' for every outlet and product.
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' drVarScr must be set, and InitGlobalVars called, before any score function
                    ' runs for this outlet. The score functions take no arguments, so this order
                    ' is what moves them to the next outlet.
                    drVarScr = dt.Rows(i)
                    Call InitGlobalVars()
                    ' One Try spans all four products. If product 2 throws, products 3 and 4 of
                    ' the same outlet keep their loaded values.
                    Try

                        '*****************************************************
                        '********Calculate P1 variable scores
                        '*****************************************************
                        If BD.QueryView("Select modeled from PRODS Where Ref_Prod=1;").Rows(0).Item(0) = 1 Then
                            ' Reached only when PRODS marks product 1 as modeled; unmodeled
                            ' products leave their VVSR columns untouched.
                            If P1_OFFR_ANS = 1 Then
                                '******* Compute P1VS4 (Merchandasing sale transfer)
                                mmscr = limit_Var_Range(P1VS4_VAR_SCR_Result())
                                '******* Compute P1VS5 (Price transfer)
                                pscr = limit_Var_Range(P1VS5_VAR_SCR_Result())
                                '******* Compute P1VS6 (Facing transfer)
                                fscr = limit_Var_Range(P1VS6_VAR_SCR_Result())
                                '******* Compute P1VS7 (Traffic transfer)
                                mtscr = limit_Var_Range(P1VS7_VAR_SCR_Result())

                                Dim Rows() As DataRow
                                ' Finds the VVSR row for this outlet and product 1. If none
                                ' exists, Rows(0) throws and the Catch below reports it.
                                Rows = DSOuts.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 1")

                                ' Floor of 10: a limited score of 7.5 is stored as 10, 12.3 stays
                                ' 12.3, and exactly 10 gives 10. So a computed score is never
                                ' below 10, and only the offer-answer branch below stores 0.
                                Rows(0).Item("Fac_Scr") = If(mmscr > 10, mmscr, 10)
                                Rows(0).Item("Merch_SCR") = If(pscr > 10, pscr, 10)
                                Rows(0).Item("Price_SCR") = If(fscr > 10, fscr, 10)
                                Rows(0).Item("Traffic_SCR") = If(mtscr > 10, mtscr, 10)
                            Else
                                Dim Rows() As DataRow
                                Rows = DSOuts.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 1")
                                ' When the product is modeled but the offer answer is not 1, all
                                ' four columns are set to 0. This is the only way a 0 gets into
                                ' them here.
                                Rows(0).Item("Merch_SCR") = 0
                                Rows(0).Item("Price_SCR") = 0
                                Rows(0).Item("Fac_Scr") = 0
                                Rows(0).Item("Traffic_SCR") = 0
                            End If

                        End If
                        'End of IF product 1 modeled

                        '*****************************************************
                        '********Calculate P2 variable scores
                        '*****************************************************
                        If BD.QueryView("Select modeled from PRODS Where Ref_Prod=2;").Rows(0).Item(0) = 1 Then
                            ' Products 2 to 4 repeat the product-1 steps with their own offer
                            ' field and Ref_Prod filter, and use the same floor of 10 and the same
                            ' column mapping.
                            If P2_OFFR_ANS = 1 Then
                                '******* Compute P2VS4 (Merchandasing sale transfer)
                                mmscr = limit_Var_Range(P2VS4_VAR_SCR_Result())
                                '******* Compute P2VS5 (Price transfer)
                                pscr = limit_Var_Range(P2VS5_VAR_SCR_Result())
                                '******* Compute P2VS6 (Facing transfer)
                                fscr = limit_Var_Range(P2VS6_VAR_SCR_Result())
                                '******* Compute P2VS7 (Traffic transfer)
                                mtscr = limit_Var_Range(P2VS7_VAR_SCR_Result())


                                Dim Rows() As DataRow
                                Rows = DSOuts.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 2")

                                ' Same mapping as product 1: the VS4 result goes to Fac_Scr, and a
                                ' value of 10 or below becomes 10.
                                Rows(0).Item("Fac_Scr") = If(mmscr > 10, mmscr, 10)
                                Rows(0).Item("Merch_SCR") = If(pscr > 10, pscr, 10)
                                Rows(0).Item("Price_SCR") = If(fscr > 10, fscr, 10)
                                Rows(0).Item("Traffic_SCR") = If(mtscr > 10, mtscr, 10)
                            Else
                                Dim Rows() As DataRow
                                Rows = DSOuts.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 2")
                                Rows(0).Item("Merch_SCR") = 0
                                Rows(0).Item("Price_SCR") = 0
                                Rows(0).Item("Fac_Scr") = 0
                                Rows(0).Item("Traffic_SCR") = 0
                            End If

                        End If
                        'End of IF product 2 modeled

                        '*****************************************************
                        '********Calculate P3 variable scores
                        '*****************************************************
                        If BD.QueryView("Select modeled from PRODS Where Ref_Prod=3;").Rows(0).Item(0) = 1 Then
                            ' Product 3 runs only if products 1 and 2 finished without an
                            ' exception for this outlet.
                            If P3_OFFR_ANS = 1 Then

                                '******* Compute P3VS4 (Merchandasing sale transfer)
                                mmscr = limit_Var_Range(P3VS4_VAR_SCR_Result())
                                '******* Compute P3VS5 (Price transfer)
                                pscr = limit_Var_Range(P3VS5_VAR_SCR_Result())
                                '******* Compute P3VS6 (Facing transfer)
                                fscr = limit_Var_Range(P3VS6_VAR_SCR_Result())
                                '******* Compute P3VS7 (Traffic transfer)
                                mtscr = limit_Var_Range(P3VS7_VAR_SCR_Result())


                                Dim Rows() As DataRow
                                Rows = DSOuts.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " AND Ref_Prod= 3")

                                Rows(0).Item("Fac_Scr") = If(mmscr > 10, mmscr, 10)
                                Rows(0).Item("Merch_SCR") = If(pscr > 10, pscr, 10)
                                Rows(0).Item("Price_SCR") = If(fscr > 10, fscr, 10)
                                Rows(0).Item("Traffic_SCR") = If(mtscr > 10, mtscr, 10)
                            Else
                                Dim Rows() As DataRow
                                Rows = DSOuts.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 3")
                                Rows(0).Item("Merch_SCR") = 0
                                Rows(0).Item("Price_SCR") = 0
                                Rows(0).Item("Fac_Scr") = 0
                                Rows(0).Item("Traffic_SCR") = 0
                            End If

                        End If
                        'End of IF product 3 modeled

                        '*****************************************************
                        '********Calculate P4 variable scores
                        '*****************************************************
                        If BD.QueryView("Select modeled from PRODS Where Ref_Prod=4;").Rows(0).Item(0) = 1 Then
                            ' Product 4 is the last step of the per-outlet Try. An exception
                            ' anywhere above skips it for this outlet.
                            If P4_OFFR_ANS = 1 Then
                                '******* Compute P4VS4 (Merchandasing sale transfer)
                                mmscr = limit_Var_Range(P4VS4_VAR_SCR_Result())
                                '******* Compute P4VS5 (Price transfer)
                                pscr = limit_Var_Range(P4VS5_VAR_SCR_Result())
                                '******* Compute P4VS6 (Facing transfer)
                                fscr = limit_Var_Range(P4VS6_VAR_SCR_Result())
                                '******* Compute P4VS7 (Traffic transfer)
                                mtscr = limit_Var_Range(P4VS7_VAR_SCR_Result())


                                Dim Rows() As DataRow
                                Rows = DSOuts.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 4")

                                Rows(0).Item("Fac_Scr") = If(mmscr > 10, mmscr, 10)
                                Rows(0).Item("Merch_SCR") = If(pscr > 10, pscr, 10)
                                Rows(0).Item("Price_SCR") = If(fscr > 10, fscr, 10)
                                Rows(0).Item("Traffic_SCR") = If(mtscr > 10, mtscr, 10)
                            Else
                                Dim Rows() As DataRow
                                Rows = DSOuts.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 4")
                                Rows(0).Item("Merch_SCR") = 0
                                Rows(0).Item("Price_SCR") = 0
                                Rows(0).Item("Fac_Scr") = 0
                                Rows(0).Item("Traffic_SCR") = 0
                            End If

                        End If
                        'End of IF product 4 modeled

                    Catch myex As Exception
                        ' Shows the full exception and carries on with the next outlet. Edits
                        ' already made for this outlet stay in DSOuts and are saved.
                        MessageBox.Show(myex.ToString, "Error in variable calculation.  Please check your data...")
                    End Try
                Next i
            End If
        End If

        '*****************************************************
        '********Send new variable scores to DB
        '*****************************************************
        Try
            ' Saves every edited row in one batch, after all outlets are done. A False result
            ' shows a message and leaves at once.
            If Not BD.BatchUpdate_VVSR(DSOuts.Tables(0)) Then
                MsgBox("error updating VVSR")
                ' Leaving here skips the two Dispose calls below.
                Exit Sub
            End If
        Catch myex As Exception
            MsgBox(myex.Message)
        End Try
        ' Runs after a successful update and also after an exception caught just above.
        dt.Dispose()
        dtMKT.Dispose()
    End Sub

    ''' <summary>
    ''' Per-tactic refresh. Only VVSR_PROCESSING rows of outlets linked to MyTacticID are loaded and
    ''' edited, with no modeled or offer-answer gating, and the table is saved through
    ''' Modelo.BatchUpdate_VVSR_PROCESSING.
    ''' </summary>
    Public Sub Calc_LA_Scores(ByVal MyTacticID As Integer)
        Dim m As String

        Dim DSOuts As New DataSet()
        ' The inner join keeps only outlets that have an OUTL_TAC row for this tactic. An outlet
        ' with several such rows gets its VVSR_PROCESSING rows repeated, and each Select below
        ' updates only the first copy.
        DSOuts = BD.queryDataSet("Select VVSR_PROCESSING.* From VVSR_PROCESSING inner join OUTL_TAC on (VVSR_PROCESSING.OUTL_ID=OUTL_TAC.OUTL_ID and OUTL_TAC.TACTIC_ID=" & MyTacticID & ") ;")

        m = "Select * From MKT;"
        dtMKT = BD.queryDataTable(m)
        ' Unlike Calc_LA_Scores_Updates, an empty MKT does not stop the run; drMKT then keeps
        ' whatever it held before.
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        End If

        ' Skips tactic rows whose Tac_Type is 0 or less or exactly 3. Only the remaining rows
        ' drive score calculation.
        m = "Select * from OUTL_TAC Where (Tac_Type>0) and (Tac_Type<>3) And TACTIC_ID=" & MyTacticID & ";"
        dt = BD.queryDataTable(m)

        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ' As in the other routine, drVarScr and InitGlobalVars must come before the score
                ' calls for this outlet.
                drVarScr = dt.Rows(i)
                InitGlobalVars()
                Try
                    '*****************************************************
                    '********Calculate P1 variable scores
                    '*****************************************************
                    Dim Rows() As DataRow
                    ' A product with no VVSR_PROCESSING row for this outlet is skipped quietly
                    ' here rather than throwing.
                    Rows = DSOuts.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod=1")
                    If Rows.Length > 0 Then
                        ' Scores are stored exactly as limit_Var_Range returns them, with no floor
                        ' of 10. VS4 goes to Fac_Scr, VS5 to Merch_SCR, VS6 to Price_SCR and VS7
                        ' to Traffic_SCR.
                        Rows(0).Item("Fac_Scr") = limit_Var_Range(P1VS4_VAR_SCR_Result())
                        Rows(0).Item("Merch_SCR") = limit_Var_Range(P1VS5_VAR_SCR_Result())
                        Rows(0).Item("Price_SCR") = limit_Var_Range(P1VS6_VAR_SCR_Result())
                        Rows(0).Item("Traffic_SCR") = limit_Var_Range(P1VS7_VAR_SCR_Result())

                        ' Survey volume and brand name are copied from the product-1 columns of
                        ' the OUTL_TAC row.
                        Rows(0).Item("Survey_Vol") = drVarScr("P1_VOL")
                        Rows(0).Item("Br_Name") = drVarScr("P1_BR_NAME")
                    End If

                    '*****************************************************
                    '********Calculate P2 variable scores
                    '*****************************************************
                    Rows = DSOuts.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 2")
                    ' Product 2 uses the same steps, copying from P2_VOL and P2_BR_NAME.
                    If Rows.Length > 0 Then
                        Rows(0).Item("Fac_Scr") = limit_Var_Range(P2VS4_VAR_SCR_Result())
                        Rows(0).Item("Merch_SCR") = limit_Var_Range(P2VS5_VAR_SCR_Result())
                        Rows(0).Item("Price_SCR") = limit_Var_Range(P2VS6_VAR_SCR_Result())
                        Rows(0).Item("Traffic_SCR") = limit_Var_Range(P2VS7_VAR_SCR_Result())

                        Rows(0).Item("Survey_Vol") = drVarScr("P2_VOL")
                        Rows(0).Item("Br_Name") = drVarScr("P2_BR_NAME")
                    End If

                    '*****************************************************
                    '********Calculate P3 variable scores
                    '*****************************************************
                    Rows = DSOuts.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 3")
                    ' Product 3 uses the same steps, copying from P3_VOL and P3_BR_NAME.
                    If Rows.Length > 0 Then
                        Rows(0).Item("Fac_Scr") = limit_Var_Range(P3VS4_VAR_SCR_Result())
                        Rows(0).Item("Merch_SCR") = limit_Var_Range(P3VS5_VAR_SCR_Result())
                        Rows(0).Item("Price_SCR") = limit_Var_Range(P3VS6_VAR_SCR_Result())
                        Rows(0).Item("Traffic_SCR") = limit_Var_Range(P3VS7_VAR_SCR_Result())

                        Rows(0).Item("Survey_Vol") = drVarScr("P3_VOL")
                        Rows(0).Item("Br_Name") = drVarScr("P3_BR_NAME")
                    End If

                    '*****************************************************
                    '********Calculate P4 variable scores
                    '*****************************************************
                    Rows = DSOuts.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 4")
                    ' Product 4 uses the same steps. An exception in any earlier product of this
                    ' outlet skips this one.
                    If Rows.Length > 0 Then
                        Rows(0).Item("Fac_Scr") = limit_Var_Range(P4VS4_VAR_SCR_Result())
                        Rows(0).Item("Merch_SCR") = limit_Var_Range(P4VS5_VAR_SCR_Result())
                        Rows(0).Item("Price_SCR") = limit_Var_Range(P4VS6_VAR_SCR_Result())
                        Rows(0).Item("Traffic_SCR") = limit_Var_Range(P4VS7_VAR_SCR_Result())

                        Rows(0).Item("Survey_Vol") = drVarScr("P4_VOL")
                        Rows(0).Item("Br_Name") = drVarScr("P4_BR_NAME")
                    End If
                Catch myex As Exception
                    ' Reports the error and moves on to the next tactic outlet. Rows already
                    ' edited for this outlet are still saved.
                    MessageBox.Show(myex.ToString, "Calculating Variable Scores :-(...")
                End Try
            Next
        End If
        Try
            ' A False return sets BD.erroresCount to 1 and shows a message. Unlike the other
            ' routine, it does not exit early, so the disposals below still run.
            If Not Modelo.BatchUpdate_VVSR_PROCESSING(DSOuts.Tables(0), 1) Then
                BD.erroresCount = 1
                MsgBox("ERROR: calculating variables")
            End If
        Catch myex As Exception
            MsgBox(myex.Message)
        End Try
        ' Releases the OUTL_TAC and MKT tables loaded for this run.
        dt.Dispose()
        dtMKT.Dispose()

    End Sub


#End Region
End Module
