' Validates the diesel answers of one survey row and turns each broken rule into an error entry.
' Diesel_Error_Checks reads counts, prices, flags and fueling-position columns from the DataRow.
' For every rule that fails, it writes a message into the module-level Error_Message_Lat and
' passes it, with the column to blame, to Fill_In_List. Most rules run only when the row reports
' diesel volume and an offer answer of 1; inside that gate, attendant and self-service rules each
' run only when their own pumps or nozzles are present, and the module-level Version picks between
' two sets of pump-type rules. A last rule, skipped for tactic rows, flags diesel details given
' with zero volume.
Partial Module QCONTROL_LA

    ''' <summary>
    ''' Returns nothing; its output is the series of Fill_In_List calls, one per failed check, made
    ''' in the order the checks appear. No check stops the later ones, so one row can yield many
    ''' messages, and one column can be blamed by several rules (five different rules name
    ''' DSL_GRD1_SFP). The main body runs only when P2_VOL is above 0 and P2_OFFR_ANS equals 1,
    ''' while the closing tactic check needs P2_VOL equal to 0, so for any row at most one of the
    ''' two parts reports. Error_Message_Lat is overwritten before each call, so afterwards it holds
    ''' the text of the last failed check, or its earlier value if none failed.
    ''' </summary>
    Sub Diesel_Error_Checks(ByVal dr_erroecheck As DataRow, ByVal IS_THIS_A_TACTIC As Boolean)

        '------ELSE PERFORM DIESEL CHECKS
        If (NZ(dr_erroecheck("P2_VOL"), 0) > 0 And NZ(dr_erroecheck("P2_OFFR_ANS"), 0) = 1) Then


            ' An access rating of 0 counts as missing, so a row that offers diesel must carry a
            ' nonzero rating.
            If NZ(dr_erroecheck("DSL_Access_Rate"), 0) = 0 Then
                Error_Message_Lat = "Outlet sells diesel but no accessibility rating indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ACCESS_RATE")
            End If


            ' Pumps are required across both service types together: 0 attendant and 3 self pumps
            ' passes here, and per-type gaps are left to the attendant and self blocks further
            ' down.
            If (NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) = 0 And NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) = 0) Then
                Error_Message_Lat = "Outlet sells diesel but no pumps indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_PUMPS")
            End If


            ' Same pattern as the pump check, applied to the attendant and self nozzle counts.
            If (NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) = 0 And NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) = 0) Then
                Error_Message_Lat = "Outlet sells diesel but no nozzles indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_NOZ")
            End If
            'DSL_SELF_GRD1_PRICE
            If (NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) = 0 _
            And NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) = 0) Then
                ' Fires only if all four grade prices are zero, so one positive price in any
                ' service type and grade satisfies it. The blame goes to DSL_ATTD_GRD1_PRICE even
                ' when the row is self-service only.
                Error_Message_Lat = "Outlet sells diesel but no prices indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD1_PRICE")
            End If


            If (NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) = 0 And NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) = 0 _
            And NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) = 0 And NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) = 0) Then
                ' Needs at least one of the four canopy and no-canopy position counts to be
                ' nonzero.
                Error_Message_Lat = "Outlet sells diesel but no SFP indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_CANOPY_SFP")
            End If


            'SFP by Grade
            If (NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) = 0 And NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) = 0) Then
                ' The per-grade position counts must not both be zero; the next four checks then
                ' pair each grade's positions with that grade's prices in both directions.
                Error_Message_Lat = "Outlet has diesel but no SFP by Grade indicated"
                Fill_In_List(Error_Message_Lat, "DSL_GRD1_SFP")
            End If
            If (NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) = 0) And (NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) > 0) Then
                ' Either service type's grade 1 price being positive demands grade 1 positions, so
                ' a self-only price still triggers it.
                Error_Message_Lat = "Outlet has Diesel Grade 1 prices but no fueling positions indicated"
                Fill_In_List(Error_Message_Lat, "DSL_GRD1_SFP")
            End If
            If (NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) = 0) And (NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) > 0 Or NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) > 0) Then
                Error_Message_Lat = "Outlet has Diesel Grade 2 prices but no fueling positions indicated"
                Fill_In_List(Error_Message_Lat, "DSL_GRD2_SFP")
            End If
            If (NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) > 0) And (NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) = 0) Then
                ' The reverse pairing: grade 1 positions with both the attendant and self grade 1
                ' prices at zero.
                Error_Message_Lat = "Outlet has Diesel Grade 1 fueling positions but no prices indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD1_PRICE")
            End If
            If (NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) > 0) And (NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) = 0 And NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) = 0) Then
                Error_Message_Lat = "Outlet has Diesel Grade 2 fueling positions but no prices indicated"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD2_PRICE")
            End If
            '3.105

            If NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) + NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) >
             NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) + NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) Then
                ' The grade position total is capped by the nozzle total: DSL_GRD1_SFP 4 plus
                ' DSL_GRD2_SFP 2 gives 6, against 3 attendant plus 2 self nozzles giving 5, and 6
                ' > 5 fires.
                Error_Message_Lat = "The Sum of all Diesel fueling positions by grade is > than the total number of nozzles"
                Fill_In_List(Error_Message_Lat, "DSL_GRD1_SFP")
            End If

            If NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) + NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) <
             NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) Then
                ' The grade total is also bounded below by the sum of the four canopy and
                ' no-canopy counts: grades 3 + 2 = 5 against positions 2 + 1 + 2 + 1 = 6 fires,
                ' because 5 < 6. With the nozzle check that follows, a passing row has grade total
                ' at least the position total and position total at most the nozzle total.
                Error_Message_Lat = "The Sum of all Diesel fueling positions by grade is < than the total number of SFPs. Please correct."
                Fill_In_List(Error_Message_Lat, "DSL_GRD1_SFP")
            End If


            If (NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) > _
               NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) + NZ(dr_erroecheck("DSL_SELF_NOZ"), 0)) Then
                ' The position total must not exceed the nozzle total: 6 positions against 3 + 2
                ' nozzles fires.
                Error_Message_Lat = "The Sum of all Diesel fueling positions is > than the total number of nozzles"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_CANOPY_SFP")
            End If


            If (NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) <
               NZ(dr_erroecheck("DSL_GRD1_SFP"), 0)) Then
                ' Each grade alone is capped by the position total, which can fail even when the
                ' grade-sum check above passes: 4 positions with DSL_GRD1_SFP 5 and DSL_GRD2_SFP 0
                ' gives 5 ≥ 4 there, but 4 < 5 here.
                Error_Message_Lat = "Grade 1 Simultaneous fueling positions is > than all Diesel fueling positions"
                Fill_In_List(Error_Message_Lat, "DSL_GRD1_SFP")
            End If


            If (NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) <
              NZ(dr_erroecheck("DSL_GRD2_SFP"), 0)) Then
                ' Same cap applied to grade 2 on its own.
                Error_Message_Lat = "Grade 2 Simultaneous fueling positions is > than all Diesel fueling positions"
                Fill_In_List(Error_Message_Lat, "DSL_GRD2_SFP")
            End If


            If NZ(dr_erroecheck("DSL_BSNS_CREDIT_PCT"), 0) > 0 And NZ(dr_erroecheck("DSL_BSNS_CREDIT_DAYS"), 0) = 0 Then
                ' Credit percentage and credit days must be both zero or both positive; this check
                ' and the next each catch one half missing.
                Error_Message_Lat = "Outlet has diesel credit percentage but no days"
                Fill_In_List(Error_Message_Lat, "DSL_BSNS_CREDIT_DAYS")
            End If


            If NZ(dr_erroecheck("DSL_BSNS_CREDIT_DAYS"), 0) > 0 And NZ(dr_erroecheck("DSL_BSNS_CREDIT_PCT"), 0) = 0 Then
                Error_Message_Lat = "Outlet has diesel credit days but no percentage"
                Fill_In_List(Error_Message_Lat, "DSL_BSNS_CREDIT_PCT")
            End If


            ' Entered when either attendant pumps or attendant nozzles is positive, so the first
            ' two checks inside can find the other half at 0. When both are 0 this block is
            ' skipped, and the check after it covers any other attendant data.
            If NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) > 0 Or NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) > 0 Then

                If NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has no diesel nozzles indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_NOZ")
                End If


                If NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has no diesel pumps indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_PUMPS")
                End If


                ' Each attendant pump needs at least one nozzle: 3 pumps with 2 nozzles fires,
                ' while 2 pumps with 2 nozzles passes.
                If NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) > NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) Then
                    Error_Message_Lat = "Outlet has more diesel attendant pumps than nozzles"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_PUMPS")
                End If


                ' Within the attendant block, one positive attendant grade price is enough; self
                ' prices do not count here.
                If NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) = 0 Then
                    Error_Message_Lat = "Outlet sells attendant diesel but no prices indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD1_PRICE")
                End If


                If (NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) = 0) And (NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) = 0) Then
                    ' Either attendant position count being positive satisfies this check.
                    Error_Message_Lat = "Outlet sells attendant diesel but no simultaneous fueling positions are indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_CANOPY_SFP")
                End If



                'Check for mechanical/elecgtronic/Multi hose

                If Version <= 5 Then
                    ' Version at or below 5 reads the separate MULTI_HOSE_MPD, MECHANICAL_PUMPS
                    ' and ELECTRONIC_PUMPS flags; higher versions read the single TYPE_OF_PUMP
                    ' code instead. Here the cap is 4 nozzles per pump unless MULTI_HOSE_MPD is
                    ' set: 9 nozzles on 2 pumps gives 9 > 8 and fires.
                    If NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) > 4 * NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then
                        Error_Message_Lat = "Outlet does not have Multi Hose MPD and number of Diesel nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "DSL_ATTD_PUMPS")
                    End If


                    ' The tighter cap of 2 nozzles per pump applies only when the row is marked
                    ' mechanical, not electronic and not multi-hose: 5 nozzles on 2 pumps gives 5
                    ' > 4 and fires. With 9 nozzles on 2 such pumps, both this check and the
                    ' 4-per-pump check report.
                    If NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) > 2 * NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) And NZ(dr_erroecheck("MECHANICAL_PUMPS"), 0) = 1 And NZ(dr_erroecheck("ELECTRONIC_PUMPS"), 0) = 0 And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then
                        Error_Message_Lat = "Outlet has mechanical pumps and the number of Diesel attendant nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "MECHANICAL_PUMPS")
                    End If
                Else
                    ' TYPE_OF_PUMP equal to 3 lifts the 4-per-pump cap, matching the multi-hose
                    ' wording of the message; any other code, 0 included, keeps the cap.
                    If NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) > 4 * NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) And NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) <> 3 Then
                        Error_Message_Lat = "Outlet does not have Multi Hose MPD and number of Diesel nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "DSL_ATTD_PUMPS")
                    End If

                    ' Only TYPE_OF_PUMP equal to 1 brings in the 2-per-pump cap, matching the
                    ' mechanical wording of the message. A row with code 1 and 9 nozzles on 2
                    ' pumps gets both messages.
                    If NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) > 2 * NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) And NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) = 1 Then
                        Error_Message_Lat = "Outlet has mechanical pumps and the number of Diesel attendant nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "TYPE_OF_PUMP")
                    End If

                End If

                '3.105
                If NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) > NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) Then
                    ' The attendant position sum must not exceed the attendant nozzle count: 2
                    ' canopy plus 1 no-canopy against 2 nozzles fires.
                    Error_Message_Lat = "The Sum of attendant Diesel fueling positions is > than the attendant number of nozzles"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_CANOPY_SFP ")
                End If


                If NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) > 2 * NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) Then
                    ' Attendant positions are capped at twice the attendant pumps: 2 pumps with 3
                    ' canopy and 2 no-canopy positions gives 5 > 4 and fires. With pumps at 0 but
                    ' nozzles present, any positive position count fires here alongside the
                    ' missing-pump message.
                    Error_Message_Lat = "Outlet has more than 2 diesel attendant fueling positions per pump"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_CANOPY_SFP")
                End If


                ' A posted flag of 1 requires a nonzero price for that grade; a flag with any
                ' other value is not checked.
                If NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE_POST"), 0) = 1 Then
                    Error_Message_Lat = "Outlet has diesel attendant Grade 1 price posted but no price indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD1_PRICE")
                End If


                If NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) = 0 And NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE_POST"), 0) = 1 Then
                    Error_Message_Lat = "Outlet has diesel attendant Grade 2 price posted but no price indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD2_PRICE")
                End If


                ' The two attendant grade prices are compared only when both are positive, so a
                ' missing grade never trips it; equal prices pass, and only grade 1 above grade 2
                ' fires.
                If NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) > 0 And NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) > 0 Then
                    If NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) > NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) Then
                        Error_Message_Lat = "Outlet has Diesel Attendant Grade 1 price higher than Grade 2"
                        Fill_In_List(Error_Message_Lat, "DSL_ATTD_GRD1_PRICE")
                    End If
                End If

            End If

            ' Covers attendant positions or prices given while attendant pumps and nozzles are
            ' both 0, a case the attendant block above never reaches.
            If (NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) > 0 Or NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) > 0 _
             Or NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) > 0) _
             And (NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) = 0 And NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) = 0) Then
                Error_Message_Lat = "Outlet is missing Diesel attendant pumps and nozzles"
                Fill_In_List(Error_Message_Lat, "DSL_ATTD_PUMPS")

            End If

            ' Mirrors the attendant block for the self-service columns, with the same gate on
            ' pumps or nozzles being positive.
            If NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) > 0 Or NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) > 0 Then

                If NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has no diesel self nozzles indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_NOZ")
                End If


                If NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has no diesel self pumps indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_PUMPS")
                End If


                ' Each self pump needs at least one self nozzle, checked the same way as for
                ' attendant.
                If NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) > NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) Then
                    Error_Message_Lat = "Outlet has more diesel self pumps than nozzles"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_PUMPS")
                End If


                If NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) = 0 Then
                    Error_Message_Lat = "Outlet sells self diesel but no prices indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_GRD1_PRICE")
                End If


                If NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) = 0 And NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) = 0 Then
                    Error_Message_Lat = "Outlet has self diesel but no simultaneous fueling positions indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_CANOPY_SFP")
                End If

                '3.0.42
                If Version <= 5 Then
                    ' Same Version split and the same 4-per-pump and 2-per-pump caps as for
                    ' attendant, applied to self pumps and nozzles: 5 self nozzles on 2 mechanical
                    ' pumps fires the 2-per-pump check.
                    If NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) > 4 * NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then
                        Error_Message_Lat = "Outlet does not have Multi Hose MPD and number of nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "DSL_SELF_PUMPS")
                    End If


                    If NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) > 2 * NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) And NZ(dr_erroecheck("MECHANICAL_PUMPS"), 0) = 1 And NZ(dr_erroecheck("ELECTRONIC_PUMPS"), 0) = 0 And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then
                        Error_Message_Lat = "Outlet has mechanical pumps and the number of Diesel self nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "MECHANICAL_PUMPS")
                    End If
                Else
                    If NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) > 4 * NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) And NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) <> 3 Then
                        Error_Message_Lat = "Outlet does not have Multi Hose MPD and number of nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "TYPE_OF_PUMP")
                    End If

                    If NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) > 2 * NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) And NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) = 1 Then
                        Error_Message_Lat = "Outlet has mechanical pumps and the number of Diesel self nozzles is too large"
                        Fill_In_List(Error_Message_Lat, "TYPE_OF_PUMP")
                    End If
                End If

                '3.105
                If (NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0)) > NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) Then
                    ' The self position sum must not exceed the self nozzle count: 2 canopy plus 2
                    ' no-canopy against 3 nozzles fires.
                    Error_Message_Lat = "The Sum of self Diesel fueling positions is > than the self number of nozzles"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_CANOPY_SFP ")
                End If


                ' Same 2-per-pump cap as for attendant: 3 self pumps allow up to 6 self positions,
                ' and 7 fires.
                If NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) + NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) > 2 * NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) Then
                    Error_Message_Lat = "Outlet has more than 2 diesel self fueling positions per pump"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_CANOPY_SFP")
                End If


                ' As for attendant, a posted flag of 1 with a zero price fires for that grade.
                If NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) = 0 And NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE_POST"), 0) = 1 Then
                    Error_Message_Lat = "Outlet has diesel Self Grade 1 price posted but no price indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_GRD1_PRICE")
                End If


                If NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) = 0 And NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE_POST"), 0) = 1 Then
                    Error_Message_Lat = "Outlet has diesel Self Grade 2 price posted but no price indicated"
                    Fill_In_List(Error_Message_Lat, "DSL_SELF_GRD2_PRICE")
                End If


                ' Self grade 1 above self grade 2 fires only when both are positive; equal prices
                ' pass.
                If NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) > 0 And NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) > 0 Then
                    If NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) > NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) Then
                        Error_Message_Lat = "Outlet has Diesel Self Grade 1 price higher than Grade 2"
                        Fill_In_List(Error_Message_Lat, "DSL_SELF_GRD1_PRICE")
                    End If
                End If


                ' The cross-service comparison sits inside the self block, so it runs only when
                ' self pumps or nozzles are positive, and it also needs both grade 1 prices
                ' positive. Attendant 1.10 against self 1.20 fires, while equal prices pass; the
                ' blame goes to the self price column.
                If NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) > 0 And NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) > 0 Then
                    If NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) < NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) Then
                        Error_Message_Lat = "Outlet has Diesel Attendant Grade 1 price lower than Self Grade 1"
                        Fill_In_List(Error_Message_Lat, "DSL_SELF_GRD1_PRICE")
                    End If
                End If
                If NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) > 0 And NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) > 0 Then
                    If NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) < NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) Then
                        Error_Message_Lat = "Outlet has Diesel Attendant Grade 2 price lower than Self Grade 2"
                        Fill_In_List(Error_Message_Lat, "DSL_SELF_GRD2_PRICE")
                    End If
                End If

            End If

            ' Self counterpart of the missing attendant pumps and nozzles check, reached for data
            ' the self block above skipped.
            If (NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) > 0 Or NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) > 0 _
            Or NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) > 0) _
            And (NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) = 0 And NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) = 0) Then
                Error_Message_Lat = "Outlet is missing Diesel self pumps and nozzles"
                Fill_In_List(Error_Message_Lat, "DSL_SELF_PUMPS")

            End If
        End If

        ' Runs whatever the outer gate decided, but only for rows that are not tactics; this is
        ' the only place IS_THIS_A_TACTIC is read.
        If Not IS_THIS_A_TACTIC Then
            '----- If any diesel data, then must have volume indicated
            If (NZ(dr_erroecheck("P2_VOL"), 0) = 0) And (NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) > 0 Or NZ(dr_erroecheck("DSL_SELF_PUMPS"), 0) > 0 _
           Or NZ(dr_erroecheck("DSL_ATTD_NOZ"), 0) > 0 Or NZ(dr_erroecheck("DSL_SELF_NOZ"), 0) > 0 _
           Or NZ(dr_erroecheck("DSL_ATTD_CANOPY_SFP"), 0) > 0 Or NZ(dr_erroecheck("DSL_ATTD_NO_CANOPY_SFP"), 0) > 0 _
           Or NZ(dr_erroecheck("DSL_SELF_CANOPY_SFP"), 0) > 0 Or NZ(dr_erroecheck("DSL_SELF_NO_CANOPY_SFP"), 0) > 0 _
           Or NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE"), 0) > 0 _
           Or NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE"), 0) > 0 Or NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE"), 0) > 0 _
           Or NZ(dr_erroecheck("DSL_ATTD_GRD1_PRICE_POST"), 0) = 1 Or NZ(dr_erroecheck("DSL_ATTD_GRD2_PRICE_POST"), 0) = 1 _
           Or NZ(dr_erroecheck("DSL_SELF_GRD1_PRICE_POST"), 0) = 1 Or NZ(dr_erroecheck("DSL_SELF_GRD2_PRICE_POST"), 0) = 1 _
           Or NZ(dr_erroecheck("DSL_Access_Rate"), 0) > 0 Or NZ(dr_erroecheck("DSL_BSNS_CREDIT_PCT"), 0) > 0 _
           Or NZ(dr_erroecheck("DSL_BSNS_CREDIT_DAYS"), 0) > 0 Or NZ(dr_erroecheck("DSL_GRD1_SFP"), 0) > 0 _
           Or NZ(dr_erroecheck("DSL_GRD2_SFP"), 0) > 0) Then

                ' Reached only with P2_VOL at 0, which the main diesel checks exclude, so a row
                ' with diesel details but zero volume gets this single volume message instead of
                ' the detailed checks. Any one positive count, price, rating, credit value or
                ' per-grade position, or any posted flag equal to 1, is enough to trigger it.
                Error_Message_Lat = "One or more Diesel items available but no survey volume indicated"
                Fill_In_List(Error_Message_Lat, "P2_VOL")

            End If
        End If

    End Sub


End Module
