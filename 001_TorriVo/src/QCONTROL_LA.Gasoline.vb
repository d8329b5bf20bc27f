' Checks one survey row's gasoline fields for missing, inconsistent or out-of-order values, and
' reports each problem by calling Fill_In_List with a message and the column to blame.
' Gasoline_Error_Checks first warns when a volume is given without the offered flag. It runs the
' detailed checks only when the volume is positive and the offered flag is 1: general checks,
' totals across service modes, then an attendant block and a self-serve block. Which pump-type
' rules apply depends on the Version value, which is not a parameter and is resolved outside the
' method. Last, for rows not marked as a tactic, it flags gasoline data that has no volume.
Partial Module QCONTROL_LA

    ''' <summary>
    ''' Reads every field through NZ with a default (0, or an empty string for the brand name). A
    ''' field that NZ maps to its default therefore counts as absent. Checks are independent, so one
    ''' row can produce many messages, and they reach Fill_In_List in the order written here. VB's
    ''' And/Or do not short-circuit, so every column named in a condition is read even when an
    ''' earlier operand already decides the result. A column missing from the row's table makes the
    ''' DataRow indexer throw.
    ''' </summary>
    Public Sub Gasoline_Error_Checks(ByVal dr_erroecheck As DataRow, ByVal IS_THIS_A_TACTIC As Boolean)

        ' Reused for every check: each condition overwrites it before its If, so no result carries
        ' over from one check to the next.
        Dim FAIL As Boolean
        ' Holds the message text for the current failure only; it is overwritten before each
        ' Fill_In_List call and never read afterwards.
        Dim bad_element_name As String


        'Gasoline Error Checks
        FAIL = NZ(dr_erroecheck("P1_VOL"), 0) > 0 And NZ(dr_erroecheck("P1_OFFR_ANS"), 0) = 0
        ' Only an offered flag of exactly 0 gives this warning. A flag of 1 enters the detailed
        ' checks below, and any other value, for example 2 with volume 5, takes neither path.
        If FAIL Then
            bad_element_name = "Warning: Gasoline vol>0 but Gasoline offered flag is not indicated"
            Call Fill_In_List(bad_element_name, "P1_OFFR_ANS")
        End If
        ' This is the gate for everything up to the matching End If. For example, volume 120 with
        ' flag 1 runs all the checks, while volume 0 or flag 0 skips them all.
        FAIL = NZ(dr_erroecheck("P1_VOL"), 0) > 0 And NZ(dr_erroecheck("P1_OFFR_ANS"), 0) = 1
        If FAIL Then

            '********** GENERAL ERROR CHECKS  **********
            FAIL = NZ(dr_erroecheck("P1_BR_NAME"), "") = ""
            ' The brand name is read with an empty-string default, so a missing value and a blank
            ' value are reported the same way.
            If FAIL Then
                bad_element_name = "No Brand name indicated"
                Call Fill_In_List(bad_element_name, "P1_BR_NAME")
            End If
            FAIL = NZ(dr_erroecheck("ACCESSIBILITY_RATING"), 0) = 0

            ' A rating of 0 is treated as not given, so the rating scale must start at 1 or above
            ' for a real rating to pass.
            If FAIL Then
                bad_element_name = "Outlet sells gasoline but no accessibility rating indicated"
                Call Fill_In_List(bad_element_name, "ACCESSIBILITY_RATING")
            End If
            '********** End of GENERAL ERROR CHECKS  **********

            '********** Gasoline ERROR CHECKS  **********

            FAIL = NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) = 0
            ' Fails only when both modes report zero pumps; one mode alone having pumps is enough.
            ' Each mode is checked further in its own block below.
            If FAIL Then
                bad_element_name = "Outlet sells gasoline but no pumps indicated"
                Call Fill_In_List(bad_element_name, "GAS_ATTD_PUMPS")
            End If


            FAIL = NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) = 0
            ' Same both-modes-zero rule as the pump check, applied to nozzles; the message is
            ' attached to the attendant column even if self-serve is the side expected to be
            ' filled.
            If FAIL Then
                bad_element_name = "Outlet sells gasoline but no nozzles indicated"
                Call Fill_In_List(bad_element_name, "GAS_ATTD_NOZZLES")
            End If

            FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) = 0 _
           And NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) = 0 _
           And NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) = 0
            ' All six grade prices (three grades times two modes) must be zero to fail, so a
            ' single positive price, such as self grade 2 only, passes.
            If FAIL Then
                bad_element_name = "Outlet has gasoline sold but no prices indicated"
                Call Fill_In_List(bad_element_name, "GAS_ATTD_GRD1_PRICE")
            End If

            FAIL = NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) = 0 And NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) = 0 _
            And NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) = 0
            ' All four fueling-position counts (attendant and self, with and without canopy) must
            ' be zero to fail.
            If FAIL Then
                bad_element_name = "Outlet has no gasoline fueling positions indicated"
                Call Fill_In_List(bad_element_name, "GAS_ATTD_CANOPY_FP")
            End If

            'Added 3292010
            FAIL = NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) = 0 And NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) = 0 _
            And NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) = 0

            ' Per-grade simultaneous fueling positions are a separate breakdown from the canopy
            ' counts above; this fails only when all three grades are zero.
            If FAIL Then
                bad_element_name = "Outlet has has no per Grade gasoline fueling positions indicated"
                Call Fill_In_List(bad_element_name, "GAS_OCT1_SFP")
            End If
            ' 6/16/2011

            FAIL = NZ(dr_erroecheck("GAS_CREDIT_PCT"), 0) > 0 And NZ(dr_erroecheck("GAS_CREDIT_DAYS"), 0) = 0
            ' Credit percentage and credit days must be given together: percentage 2 with days 0
            ' fails here, and the reverse case is caught by the next check.
            If FAIL Then
                bad_element_name = "Outlet has Gasoline credit percentage but no days"
                Call Fill_In_List(bad_element_name, "GAS_CREDIT_DAYS")
            End If

            FAIL = NZ(dr_erroecheck("GAS_CREDIT_DAYS"), 0) > 0 And NZ(dr_erroecheck("GAS_CREDIT_PCT"), 0) = 0
            ' Mirror of the previous check, so a row with days 30 and percentage 0 is blamed on
            ' the percentage column. Both zero passes both checks.
            If FAIL Then
                bad_element_name = "Outlet has Gasoline credit days but no percentage"
                Call Fill_In_List(bad_element_name, "GAS_CREDIT_PCT")
            End If

            FAIL = NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) = 0 And (NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0)
            ' A grade counts as priced if either service mode has a positive price for it.
            ' Example: attendant grade 1 price 0, self grade 1 price 3.05 and grade 1 positions 0
            ' fails.
            If FAIL Then
                bad_element_name = "Outlet has Gasoline Grade 1 prices but no fueling positions indicated"
                Call Fill_In_List(bad_element_name, "GAS_OCT1_SFP")
            End If

            FAIL = NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) = 0 And (NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0)
            ' Same rule as grade 1, applied to grade 2 prices and grade 2 fueling positions.
            If FAIL Then
                bad_element_name = "Outlet has Gasoline Grade 2 prices but no fueling positions indicated"
                Call Fill_In_List(bad_element_name, "GAS_OCT2_SFP")
            End If

            FAIL = NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) = 0 And (NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0)
            ' Same rule as grade 1, applied to grade 3 prices and grade 3 fueling positions.
            If FAIL Then
                bad_element_name = "Outlet has Gasoline Grade 3 prices but no fueling positions indicated"
                Call Fill_In_List(bad_element_name, "GAS_OCT3_SFP")
            End If

            FAIL = NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) > 0 And NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) = 0
            ' Reverse of the grade 1 price check: positions exist but both modes' grade 1 prices
            ' are zero. Together the two checks require positions and prices for a grade to be
            ' present or absent together.
            If FAIL Then
                bad_element_name = "Outlet has Gasoline Grade 1 fueling positions but no prices indicated"
                Call Fill_In_List(bad_element_name, "GAS_ATTD_GRD1_PRICE")
            End If

            FAIL = NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) > 0 And NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) = 0
            ' Reverse check for grade 2, blamed on the attendant grade 2 price column.
            If FAIL Then
                bad_element_name = "Outlet has Gasoline Grade 2 fueling positions but no prices indicated"
                Call Fill_In_List(bad_element_name, "GAS_ATTD_GRD2_PRICE")
            End If

            FAIL = NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) > 0 And NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) = 0
            ' Reverse check for grade 3, blamed on the attendant grade 3 price column.
            If FAIL Then
                bad_element_name = "Outlet has Gasoline Grade 3 fueling positions but no prices indicated"
                Call Fill_In_List(bad_element_name, "GAS_ATTD_GRD3_PRICE")
            End If


            'Added 3/26/2010.  The Sum of all Gasoline fueling positions by grade must not be more than the total number of nozzles
            FAIL = NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) + NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) + NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) > NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) + NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0)
            ' The sum of the three per-grade position counts is compared with attendant plus self
            ' nozzles. Example: 4+4+2 = 10 against 3+6 = 9 nozzles fails, blamed on the grade 1
            ' column.
            If FAIL Then
                bad_element_name = "The Sum of all Gasoline fueling positions by grade is > than the total number of nozzles"
                Call Fill_In_List(bad_element_name, "GAS_OCT1_SFP")
            End If

            ' Added 6/16/2011. The Sum of all Gasoline fueling positions by grade must not be less than the total number of SFPs
            FAIL = NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) + NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) + NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) < NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0)
            ' The per-grade sum must not be less than the four fueling-position counts added
            ' together. Example: grades 2+2+0 = 4 against positions 2+0+3+1 = 6 fails. With the
            ' previous check, the grade sum must lie between the position total and the nozzle
            ' total.
            If FAIL Then
                bad_element_name = "The Sum of all Gasoline fueling positions by grade is < than the total number of SFPs. Please correct."
                Call Fill_In_List(bad_element_name, "GAS_OCT1_SFP")
            End If

            FAIL = NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) > NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) + NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0)
            ' The total fueling positions across both modes, with and without canopy, must not
            ' exceed the total nozzles. Example: 8 positions with 3+4 = 7 nozzles fails.
            If FAIL Then
                bad_element_name = "The Sum of all Gasoline fueling positions is > than the total number of nozzles"
                Call Fill_In_List(bad_element_name, "GAS_ATTD_CANOPY_FP")
            End If

            FAIL = NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) < NZ(dr_erroecheck("GAS_OCT1_SFP"), 0)
            ' Written as the position total being less than the grade count, which means the same
            ' as grade 1 positions exceeding the total. Example: total 6 with grade 1 at 7 fails,
            ' and equal values pass.
            If FAIL Then
                bad_element_name = "Grade 1 Simultaneous fueling positions is > than all Gasoline fueling positions"
                Call Fill_In_List(bad_element_name, "GAS_OCT1_SFP")
            End If

            FAIL = NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) < NZ(dr_erroecheck("GAS_OCT2_SFP"), 0)
            ' Same bound for grade 2: no single grade may have more positions than all gasoline
            ' fueling positions together.
            If FAIL Then
                bad_element_name = "Grade 2 Simultaneous fueling positions is > than all Gasoline fueling positions"
                Call Fill_In_List(bad_element_name, "GAS_OCT2_SFP")
            End If

            FAIL = NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) < NZ(dr_erroecheck("GAS_OCT3_SFP"), 0)
            ' Same bound for grade 3, blamed on the grade 3 position column.
            If FAIL Then
                bad_element_name = "Grade 3 Simultaneous fueling positions is > than all Gasoline fueling positions"
                Call Fill_In_List(bad_element_name, "GAS_OCT3_SFP")
            End If


            '********** Gasoline Attendant ERROR CHECKS  **********

            FAIL = NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 0
            ' The attendant block runs when either attendant pumps or attendant nozzles are
            ' positive, so the next two checks catch a one-sided entry. Rows where both are zero
            ' are handled by the check after this block.
            If FAIL Then
                ' Example: 2 pumps and 0 nozzles fails here, and also fails the
                ' pumps-versus-nozzles check below because 2 > 0.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) = 0
                If FAIL Then
                    bad_element_name = "Outlet has gasoline attendant pumps but no nozzles indicated"
                    Call Fill_In_List(bad_element_name, "GAS_ATTD_NOZZLES")
                End If

                ' Reachable only when nozzles are positive (the block was entered through them),
                ' so this catches nozzles without pumps.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) = 0
                If FAIL Then
                    bad_element_name = "Outlet has no gasoline attendant pumps indicated"
                    Call Fill_In_List(bad_element_name, "GAS_ATTD_PUMPS")
                End If

                ' Each pump needs at least one nozzle: 3 pumps with 2 nozzles fails, 3 with 3
                ' passes.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) > NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0)
                If FAIL Then
                    bad_element_name = "Outlet has more gasoline attendant pumps than nozzles"
                    Call Fill_In_List(bad_element_name, "GAS_ATTD_PUMPS")
                End If

                ' Within the attendant block, all three attendant grade prices must be zero to
                ' fail; self-serve prices do not count here.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) = 0 _
                And NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) = 0
                If FAIL Then
                    bad_element_name = "Outlet has attendant gasoline sold but no prices indicated"
                    Call Fill_In_List(bad_element_name, "GAS_ATTD_GRD1_PRICE")
                End If

                ' The two nozzle-per-pump limits below read different columns depending on
                ' Version: three separate pump flag columns up to 5, and one TYPE_OF_PUMP code
                ' above 5. The message texts and blamed columns are the same in both branches.
                If Version <= 5 Then

                    ' Limit of four nozzles per pump unless MULTI_HOSE_MPD is nonzero. Example: 2
                    ' pumps with 9 nozzles gives 9 > 8 and fails. With 0 pumps, any positive
                    ' nozzle count fails.
                    FAIL = NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 4 * NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0
                    If FAIL Then
                        bad_element_name = "Outlet does not have Multi Hose MPD and number of attendant nozzles is too large"
                        Call Fill_In_List(bad_element_name, "GAS_ATTD_PUMPS")
                    End If

                    ' Tighter limit of two per pump that applies only when MECHANICAL_PUMPS is 1,
                    ' ELECTRONIC_PUMPS is 0 and MULTI_HOSE_MPD is 0. Example: 2 pumps with 9
                    ' nozzles fails both this check and the previous one.
                    FAIL = NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 2 * NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) And NZ(dr_erroecheck("MECHANICAL_PUMPS"), 0) = 1 And NZ(dr_erroecheck("ELECTRONIC_PUMPS"), 0) = 0 And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0
                    If FAIL Then
                        bad_element_name = "Outlet has mechanical pumps and the number of Gasoline attendant nozzles is too large"
                        Call Fill_In_List(bad_element_name, "MECHANICAL_PUMPS")
                    End If
                Else
                    ' Same four-per-pump limit, waived when TYPE_OF_PUMP equals 3 instead of
                    ' depending on the multi-hose flag.
                    FAIL = NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 4 * NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) And NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) <> 3
                    If FAIL Then
                        bad_element_name = "Outlet does not have Multi Hose MPD and number of attendant nozzles is too large"
                        Call Fill_In_List(bad_element_name, "GAS_ATTD_PUMPS")
                    End If

                    ' Same two-per-pump limit, applied when TYPE_OF_PUMP equals 1. A code of 1 is
                    ' not 3, so a row that fails this check also fails the four-per-pump check
                    ' above once nozzles exceed four per pump.
                    FAIL = NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 2 * NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) And NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) = 1
                    If FAIL Then
                        bad_element_name = "Outlet has mechanical pumps and the number of Gasoline attendant nozzles is too large"
                        Call Fill_In_List(bad_element_name, "MECHANICAL_PUMPS")
                    End If
                End If


                ' At most two attendant fueling positions per attendant pump. Example: 3 pumps
                ' allow 6, so canopy 4 plus no-canopy 3 = 7 fails.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) > 2 * NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0)
                If FAIL Then
                    bad_element_name = "Outlet has more than 2 gasoline attendant fueling positions per pump"
                    Call Fill_In_List(bad_element_name, "GAS_ATTD_CANOPY_FP")
                End If

                ' Attendant-specific version of the earlier all-modes fueling-position check: both
                ' attendant counts must be zero to fail.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) = 0 And NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) = 0
                If FAIL Then
                    bad_element_name = "Outlet has no gasoline attendant fueling positions indicated"
                    Call Fill_In_List(bad_element_name, "GAS_ATTD_CANOPY_FP")
                End If

                ' Attendant fueling positions (canopy plus no canopy) must not exceed attendant
                ' nozzles. Example: 4+2 = 6 positions with 5 nozzles fails.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) > NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0)
                If FAIL Then
                    bad_element_name = "The Sum of attendant Gasoline fueling positions is > than the attendant number of nozzles"
                    Call Fill_In_List(bad_element_name, "GAS_ATTD_CANOPY_FP ")
                End If

                ' A posted flag of exactly 1 requires a price, so posted 1 with price 0 fails. A
                ' price without the flag is not checked here.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_ATTD_OCT1_POSTED"), 0) = 1
                If FAIL Then
                    bad_element_name = "Outlet has Gasoline Attendant Grade 1 price posted but no price indicated"
                    Call Fill_In_List(bad_element_name, "GAS_ATTD_GRD1_PRICE")
                End If

                ' Same posted-without-price rule for attendant grade 2.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_ATTD_OCT2_POSTED"), 0) = 1
                If FAIL Then
                    bad_element_name = "Outlet has Gasoline Attendant Grade 2 price posted but no price indicated"
                    Call Fill_In_List(bad_element_name, "GAS_ATTD_GRD2_PRICE")
                End If

                ' Same posted-without-price rule for attendant grade 3.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_ATTD_OCT3_POSTED"), 0) = 1
                If FAIL Then
                    bad_element_name = "Outlet has Gasoline Attendant Grade 3 price posted but no price indicated"
                    Call Fill_In_List(bad_element_name, "GAS_ATTD_GRD3_PRICE")
                End If

                ' Prices are ordered only when both are positive, so a zero price, which counts as
                ' absent, is never compared. Grade 1 at 3.10 with grade 2 at 0 passes, and at 3.10
                ' versus 2.99 it fails.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0
                If FAIL Then
                    FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0)
                    If FAIL Then
                        bad_element_name = "Outlet has Gasoline Attendant Grade 1 price higher than Grade 2"
                        Call Fill_In_List(bad_element_name, "GAS_ATTD_GRD1_PRICE")
                    End If
                End If
                ' Same ordering rule for grade 1 against grade 3, still blamed on the grade 1
                ' column. Equal prices pass because the comparison is strict.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0
                If FAIL Then
                    FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0)
                    If FAIL Then
                        bad_element_name = "Outlet has Gasoline Attendant Grade 1 price higher than Grade 3"
                        Call Fill_In_List(bad_element_name, "GAS_ATTD_GRD1_PRICE")
                    End If
                End If

                ' Completes the ordering: grade 2 must not exceed grade 3 when both are positive.
                FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0
                If FAIL Then
                    FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0)
                    If FAIL Then
                        bad_element_name = "Outlet has Gasoline Attendant Grade 2 price higher than Grade 3"
                        Call Fill_In_List(bad_element_name, "GAS_ATTD_GRD2_PRICE")
                    End If
                End If

            End If

            ' Covers exactly the rows the attendant block skipped, where both attendant pumps and
            ' nozzles are zero. Any attendant fueling position or price then fails. Example:
            ' attendant grade 1 price 3.10 with 0 pumps and 0 nozzles.
            FAIL = (NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) > 0 _
                    Or NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0 _
                    Or NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0) And NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) = 0 And NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) = 0
            If FAIL Then
                bad_element_name = "Outlet is missing gasoline attendant pumps and nozzles"
                Call Fill_In_List(bad_element_name, "GAS_ATTD_PUMPS")
            End If


            '********** Gasoline SELF SERVE ERROR CHECKS  **********

            FAIL = NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 0
            ' The self-serve block mirrors the attendant block and is entered when self pumps or
            ' self nozzles are positive. Rows where both are zero go to the check after this
            ' block.
            If FAIL Then
                ' Reachable with pumps positive and nozzles zero, for example 2 pumps and 0
                ' nozzles. That row also fails the pumps-versus-nozzles check below.
                FAIL = NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) = 0
                If FAIL Then
                    bad_element_name = "Outlet has no gasoline self nozzles indicated"
                    Call Fill_In_List(bad_element_name, "GAS_SELF_NOZZLES")
                End If

                ' Reachable only through positive self nozzles, so this catches nozzles entered
                ' without pumps.
                FAIL = NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) = 0
                If FAIL Then
                    bad_element_name = "Outlet has no gasoline self pumps indicated"
                    Call Fill_In_List(bad_element_name, "GAS_SELF_PUMPS")
                End If

                ' Each self pump needs at least one self nozzle: 4 pumps with 3 nozzles fails.
                FAIL = NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) > NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0)
                If FAIL Then
                    bad_element_name = "Outlet has more gasoline self pumps than nozzles"
                    Call Fill_In_List(bad_element_name, "GAS_SELF_PUMPS")
                End If

                ' Both self fueling-position counts must be zero to fail.
                FAIL = NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) = 0
                If FAIL Then
                    bad_element_name = "Outlet has no gasoline self fueling positions indicated"
                    Call Fill_In_List(bad_element_name, "GAS_SELF_CANOPY_FP")
                End If

                ' All three self grade prices must be zero to fail; attendant prices do not count
                ' here.
                FAIL = NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) = 0
                If FAIL Then
                    bad_element_name = "Outlet sells self gasoline but no prices indicated"
                    Call Fill_In_List(bad_element_name, "GAS_SELF_GRD1_PRICE")
                End If

                ' Same Version split as the attendant block. In the branch above 5, the mechanical
                ' limit is checked before the multi-hose limit, so the messages reach Fill_In_List
                ' in the opposite order from the attendant block.
                If Version <= 5 Then
                    ' Four self nozzles per self pump unless MULTI_HOSE_MPD is nonzero. Example: 3
                    ' pumps with 13 nozzles gives 13 > 12 and fails.
                    FAIL = NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 4 * NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0
                    If FAIL Then
                        bad_element_name = "Outlet does not have Multi Hose MPD and number of self nozzles is too large"
                        Call Fill_In_List(bad_element_name, "GAS_SELF_NOZZLES")
                    End If

                    ' Two per pump when the mechanical flag is 1, the electronic flag is 0 and the
                    ' multi-hose flag is 0. Example: 3 pumps with 7 nozzles fails here only, since
                    ' 7 is not more than 12.
                    FAIL = NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 2 * NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) And NZ(dr_erroecheck("MECHANICAL_PUMPS"), 0) = 1 And NZ(dr_erroecheck("ELECTRONIC_PUMPS"), 0) = 0 And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0
                    If FAIL Then
                        bad_element_name = "Outlet has mechanical pumps and the number of Gasoline self nozzles is too large"
                        Call Fill_In_List(bad_element_name, "MECHANICAL_PUMPS")
                    End If
                Else
                    ' Code 1 gives the two-per-pump limit. Example: 3 pumps with 7 nozzles fails.
                    FAIL = NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 2 * NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) And NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) = 1
                    If FAIL Then
                        bad_element_name = "Outlet has mechanical pumps and the number of Gasoline self nozzles is too large"
                        Call Fill_In_List(bad_element_name, "MECHANICAL_PUMPS")
                    End If

                    ' Any code other than 3 gives the four-per-pump limit, blamed on the self
                    ' nozzle column.
                    FAIL = NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 4 * NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) And NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) <> 3
                    If FAIL Then
                        bad_element_name = "Outlet does not have Multi Hose MPD and number of self nozzles is too large"
                        Call Fill_In_List(bad_element_name, "GAS_SELF_NOZZLES")
                    End If
                End If


                ' Self fueling positions must not exceed self nozzles. Example: 3+3 = 6 positions
                ' with 5 nozzles fails.
                FAIL = NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) > NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0)
                If FAIL Then
                    bad_element_name = "The Sum of self Gasoline fueling positions is > than the self number of nozzles"
                    Call Fill_In_List(bad_element_name, "GAS_SELF_CANOPY_FP ")
                End If

                ' At most two self positions per self pump. Example: 2 pumps allow 4, so 3+2 = 5
                ' fails.
                FAIL = NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) + NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) > 2 * NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0)
                If FAIL Then
                    bad_element_name = "Outlet has more than 2 gasoline self fueling positions per pump"
                    Call Fill_In_List(bad_element_name, "GAS_SELF_CANOPY_FP")
                End If

                ' The self posted columns end in _POST, not _POSTED as on the attendant side. A
                ' value of 1 with price 0 fails.
                FAIL = NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_OCT1_POST"), 0) = 1
                If FAIL Then
                    bad_element_name = "Outlet has Gasoline Self Grade 1 price posted but no price indicated"
                    Call Fill_In_List(bad_element_name, "GAS_SELF_GRD1_PRICE")
                End If

                ' Same posted-without-price rule for self grade 2.
                FAIL = NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_OCT2_POST"), 0) = 1
                If FAIL Then
                    bad_element_name = "Outlet has Gasoline Self Grade 2 price posted but no price indicated"
                    Call Fill_In_List(bad_element_name, "GAS_SELF_GRD2_PRICE")
                End If

                ' Same posted-without-price rule for self grade 3.
                FAIL = NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_OCT3_POST"), 0) = 1
                If FAIL Then
                    bad_element_name = "Outlet has Gasoline Self Grade 3 price posted but no price indicated"
                    Call Fill_In_List(bad_element_name, "GAS_SELF_GRD3_PRICE")
                End If

                ' Self grade 1 must not exceed self grade 2 when both are positive; zero prices
                ' are skipped as absent.
                FAIL = NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0
                If FAIL Then
                    FAIL = NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0)
                    If FAIL Then
                        bad_element_name = "Outlet has Gasoline Self Grade 1 price higher than Grade 2"
                        Call Fill_In_List(bad_element_name, "GAS_SELF_GRD1_PRICE")
                    End If
                End If

                ' Same ordering for self grade 1 against grade 3; equal prices pass.
                FAIL = NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0
                If FAIL Then
                    FAIL = NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0)
                    If FAIL Then
                        bad_element_name = "Outlet has Gasoline Self Grade 1 price higher than Grade 3"
                        Call Fill_In_List(bad_element_name, "GAS_SELF_GRD1_PRICE")
                    End If
                End If

                ' Self grade 2 must not exceed self grade 3 when both are positive.
                FAIL = NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0
                If FAIL Then
                    FAIL = NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0)
                    If FAIL Then
                        bad_element_name = "Outlet has Gasoline Self Grade 2 price higher than Grade 3"
                        Call Fill_In_List(bad_element_name, "GAS_SELF_GRD2_PRICE")
                    End If
                End If


                ' Compares modes within one grade, and only when both prices are positive:
                ' attendant below self fails. Example: self 3.20 with attendant 3.10 is flagged on
                ' the self column. This runs inside the self block, so the attendant prices are
                ' read even when the attendant block was skipped.
                FAIL = NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0
                If FAIL Then
                    FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) < NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0)
                    If FAIL Then
                        bad_element_name = "Outlet has Gasoline Attendant Grade 1 price lower than Self Grade 1"
                        Call Fill_In_List(bad_element_name, "GAS_SELF_GRD1_PRICE")
                    End If
                End If

                ' Same cross-mode rule for grade 2: the attendant price must not be below the self
                ' price.
                FAIL = NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0
                If FAIL Then
                    FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) < NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0)
                    If FAIL Then
                        bad_element_name = "Outlet has Gasoline Attendant Grade 2 price lower than Self Grade 2"
                        Call Fill_In_List(bad_element_name, "GAS_SELF_GRD2_PRICE")
                    End If
                End If

                ' Same cross-mode rule for grade 3, blamed on the self grade 3 column.
                FAIL = NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0 And NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0
                If FAIL Then
                    FAIL = NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) < NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0)
                    If FAIL Then
                        bad_element_name = "Outlet has Gasoline Attendant Grade 3 price lower than Self Grade 3"
                        Call Fill_In_List(bad_element_name, "GAS_SELF_GRD3_PRICE")
                    End If
                End If

            End If

            ' Self-serve counterpart of the attendant missing-equipment check. It covers only rows
            ' with zero self pumps and zero self nozzles, which are exactly the rows the self
            ' block skipped.
            FAIL = (NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) > 0 _
                    Or NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0) _
                    And NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) = 0 And NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) = 0
            ' Example: a self fueling position of 2 with no self pumps or nozzles fails here and
            ' is blamed on the self pump column.
            If FAIL Then
                bad_element_name = "Outlet is missing self gasoline pumps and nozzles"
                Call Fill_In_List(bad_element_name, "GAS_SELF_PUMPS")
            End If

        End If
        'Added 04/04/2013

        If IS_THIS_A_TACTIC = False Then
            ' Runs whatever happened above, but only for rows not marked as a tactic; the tactic
            ' parameter affects nothing else in this method. It needs P1_VOL and P4_VOL both zero,
            ' so the detailed checks never ran for such a row. Any positive count, price, rating
            ' or credit value, or any posted flag of 1, then fails. Example: volumes 0 and 0 with
            ' self grade 1 price 3.05 is flagged on P1_VOL.
            FAIL = NZ(dr_erroecheck("P1_VOL"), 0) = 0 And NZ(dr_erroecheck("P4_VOL"), 0) = 0 And (NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_PUMPS"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_NOZZLES"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_NOZZLES"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_CANOPY_FP"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_NO_CANOPY_FP"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_CANOPY_FP"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_NO_CANOPY_FP"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_GRD2_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_GRD3_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_GRD2_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_SELF_GRD3_PRICE"), 0) > 0 Or NZ(dr_erroecheck("GAS_ATTD_OCT1_POSTED"), 0) = 1 Or NZ(dr_erroecheck("GAS_ATTD_OCT2_POSTED"), 0) = 1 Or NZ(dr_erroecheck("GAS_ATTD_OCT3_POSTED"), 0) = 1 Or NZ(dr_erroecheck("GAS_SELF_OCT1_POST"), 0) = 1 Or NZ(dr_erroecheck("GAS_SELF_OCT2_POST"), 0) = 1 Or NZ(dr_erroecheck("GAS_SELF_OCT3_POST"), 0) = 1 Or NZ(dr_erroecheck("ACCESSIBILITY_RATING"), 0) > 0 Or NZ(dr_erroecheck("GAS_CREDIT_PCT"), 0) > 0 Or NZ(dr_erroecheck("GAS_CREDIT_DAYS"), 0) > 0 Or NZ(dr_erroecheck("GAS_OCT1_SFP"), 0) > 0 Or NZ(dr_erroecheck("GAS_OCT2_SFP"), 0) > 0 Or NZ(dr_erroecheck("GAS_OCT3_SFP"), 0) > 0)
            If FAIL Then
                bad_element_name = "One or more Gasoline items available but no survey volume indicated"
                Call Fill_In_List(bad_element_name, "P1_VOL")
            End If
        End If

    End Sub

End Module
