' Checks one row of fuel outlet data for GNV fields that contradict each other, and reports each
' failed rule by setting the shared Error_Message_Lat and passing it to Fill_In_List with the
' column to blame. Every rule is tested in turn with no early exit, so one row can yield several
' messages, and the same column can be named more than once. Most rules run only when P4_VOL is
' positive and P4_OFFR_ANS is exactly 1. The last rule, which reports equipment with zero volume,
' runs only when IS_THIS_A_TACTIC is False. After the call, Error_Message_Lat holds the message of
' the last rule that failed.
Partial Module QCONTROL_LA
    ''' <summary>
    ''' Returns nothing; results leave only through Fill_In_List. Passing True for IS_THIS_A_TACTIC
    ''' skips only the final zero-volume rule.
    ''' </summary>
    Public Sub GNV_Product_Error_Checks(ByVal dr_erroecheck As DataRow, ByVal IS_THIS_A_TACTIC As Boolean)
        'GNV Errors
        If ((NZ(dr_erroecheck.Item("P4_VOL"), 0) > 0) And (NZ(dr_erroecheck.Item("P4_OFFR_ANS"), 0) = 0)) Then
            ' Only an offered flag of exactly 0 reaches this warning; a value other than 0 or 1
            ' matches neither this block nor the next, so no GNV rule fires apart from the final
            ' one.
            Error_Message_Lat = "Warning: GNV vol>0 but GNV offered flag is not indicated"
            Call Fill_In_List(Error_Message_Lat, "P4_OFFR_ANS")
        End If
        ' All equipment, price and position rules below depend on this block, so an outlet with
        ' zero volume is never checked for them.
        If ((NZ(dr_erroecheck.Item("P4_VOL"), 0) > 0) And (NZ(dr_erroecheck.Item("P4_OFFR_ANS"), 0) = 1)) Then

            If (NZ(dr_erroecheck.Item("P4_BR_NAME"), "")) = "" Then
                Error_Message_Lat = "No Brand name indicated"
                Call Fill_In_List(Error_Message_Lat, "P4_BR_NAME")
            End If
            If (NZ(dr_erroecheck.Item("CNG_PUMPS"), 0) = 0) Then
                Error_Message_Lat = "Outlet Sells GNV but no GNV Pumps indicated"
                Call Fill_In_List(Error_Message_Lat, "CNG_PUMPS")
            End If
            If (NZ(dr_erroecheck.Item("GNV_Accesibilidad"), 0) = 0) Then
                Error_Message_Lat = "Outlet sells GNV but no GNV accessibility  indicated"
                Call Fill_In_List(Error_Message_Lat, "GNV_Accesibilidad")
            End If
            If (NZ(dr_erroecheck.Item("Disposicion_Islas_GNV"), 0) = 0) Then
                Error_Message_Lat = "Outlet sells GNV but no Disposicion_Islas_GNV  indicated"
                Call Fill_In_List(Error_Message_Lat, "Disposicion_Islas_GNV")
            End If
            If (NZ(dr_erroecheck.Item("CNG_NOZ"), 0) = 0) Then
                Error_Message_Lat = "Outlet sells GNV but no nozzles indicated"
                Call Fill_In_List(Error_Message_Lat, "CNG_NOZ")
            End If
            If (NZ(dr_erroecheck.Item("CNG_PRICE"), 0) = 0) Then
                Error_Message_Lat = "Outlet sells GNV but no prices indicated"
                Call Fill_In_List(Error_Message_Lat, "CNG_PRICE")
            End If
            ' Fueling positions are split across two columns, and this fires only when both are
            ' zero; the message names the canopy column either way.
            If (NZ(dr_erroecheck.Item("CNG_CANOPY_SFP"), 0) = 0) And (NZ(dr_erroecheck.Item("CNG_NO_CANOPY_SFP"), 0) = 0) Then
                Error_Message_Lat = "Outlet sells GNV but no SFPs indicated"
                Call Fill_In_List(Error_Message_Lat, "CNG_CANOPY_SFP")
            End If

            If (NZ(dr_erroecheck.Item("CNG_PRICE"), 0) = 0) Then
                Error_Message_Lat = "Outlet has GNV fueling positions but no prices indicated"
                Call Fill_In_List(Error_Message_Lat, "CNG_PRICE")
            End If

            ' The two position columns are added and compared with nozzles; for example, 3 canopy
            ' plus 2 non-canopy positions against 4 nozzles gives 5 > 4, which raises the message.
            If ((NZ(dr_erroecheck.Item("CNG_CANOPY_SFP"), 0) + NZ(dr_erroecheck.Item("CNG_NO_CANOPY_SFP"), 0)) > (+NZ(dr_erroecheck.Item("CNG_NOZ"), 0))) Then
                Error_Message_Lat = "The Sum of all GNV fueling positions is > than the total number of nozzles"
                Call Fill_In_List(Error_Message_Lat, "CNG_CANOPY_SFP")
            End If
            ' These nested rules need pumps or nozzles above zero; the case where both are zero is
            ' left to the missing-equipment rule after this block.
            If ((NZ(dr_erroecheck.Item("CNG_PUMPS"), 0) > 0) Or (NZ(dr_erroecheck.Item("CNG_NOZ"), 0) > 0)) Then
                If (NZ(dr_erroecheck.Item("CNG_NOZ"), 0) = 0) Then
                    Error_Message_Lat = "Outlet has GNV attendant pumps but no nozzles indicated"
                    Call Fill_In_List(Error_Message_Lat, "CNG_NOZ")
                End If
                If (NZ(dr_erroecheck.Item("CNG_PUMPS"), 0) = 0) Then
                    Error_Message_Lat = "Outlet has GNV nozzles but no pumps indicated"
                    Call Fill_In_List(Error_Message_Lat, "CNG_PUMPS")
                End If
                ' For example, 3 pumps with 2 nozzles raises this message.
                If (NZ(dr_erroecheck.Item("CNG_PUMPS"), 0) > (NZ(dr_erroecheck.Item("CNG_NOZ"), 0))) Then
                    Error_Message_Lat = "Outlet has more GNV attendant pumps than nozzles"
                    Call Fill_In_List(Error_Message_Lat, "CNG_PUMPS")
                End If
                If ((NZ(dr_erroecheck.Item("CNG_CANOPY_SFP"), 0) = 0) And (NZ(dr_erroecheck.Item("CNG_NO_CANOPY_SFP"), 0) = 0)) Then
                    Error_Message_Lat = "Outlet sells GNV but no simultaneous fueling positions are indicated"
                    Call Fill_In_List(Error_Message_Lat, "CNG_CANOPY_SFP")
                End If
                If (NZ(dr_erroecheck.Item("CNG_PRICE"), 0) = 0) Then
                    Error_Message_Lat = "Outlet sells attendant GNV but no prices indicated"
                    Call Fill_In_List(Error_Message_Lat, "CNG_PRICE")
                End If

                ' Without the multi-hose flag, up to four nozzles per pump pass; with 2 pumps, 8
                ' nozzles pass and 9 trigger the message.
                If ((NZ(dr_erroecheck.Item("CNG_NOZ"), 0) > (4 * NZ(dr_erroecheck.Item("CNG_PUMPS"), 0))) _
                    And (NZ(dr_erroecheck.Item("MULTI_HOSE_MPD"), 0) = 0)) Then
                    Error_Message_Lat = "Outlet does not have Multi Hose MPD and number of GNV attendant nozzles is too large"
                    Call Fill_In_List(Error_Message_Lat, "CNG_PUMPS")
                End If
                ' A tighter limit of two nozzles per pump applies only when the mechanical flag is
                ' 1, the electronic flag is 0 and the multi-hose flag is 0; for example, 2 pumps
                ' with 5 nozzles trigger it.
                If ((NZ(dr_erroecheck.Item("CNG_NOZ"), 0) > (2 * NZ(dr_erroecheck.Item("CNG_PUMPS"), 0))) _
                    And (((NZ(dr_erroecheck.Item("MECHANICAL_PUMPS"), 0) = 1) And (NZ(dr_erroecheck.Item("ELECTRONIC_PUMPS"), 0) = 0)) And NZ(dr_erroecheck.Item("MULTI_HOSE_MPD"), 0) = 0)) Then
                    Error_Message_Lat = "Outlet has mechanical pumps and the number of GNV attendant nozzles is too large"
                    Call Fill_In_List(Error_Message_Lat, "MECHANICAL_PUMPS")
                End If
                If ((NZ(dr_erroecheck.Item("CNG_CANOPY_SFP"), 0) + NZ(dr_erroecheck.Item("CNG_NO_CANOPY_SFP"), 0)) >
                   NZ(dr_erroecheck.Item("CNG_NOZ"), 0)) Then
                    Error_Message_Lat = "The Sum of attendant GNV fueling positions is > than the number of attendant nozzles"
                    Call Fill_In_List(Error_Message_Lat, "CNG_CANOPY_SFP ")
                End If
                ' Total positions may be at most twice the pump count; 2 pumps with 3 canopy and 2
                ' non-canopy positions give 5 > 4.
                If ((NZ(dr_erroecheck.Item("CNG_CANOPY_SFP"), 0) + NZ(dr_erroecheck.Item("CNG_NO_CANOPY_SFP"), 0)) >
                    (2 * NZ(dr_erroecheck.Item("CNG_PUMPS"), 0))) Then
                    Error_Message_Lat = "Outlet has more than two GNV attendant fueling positions per pump"
                    Call Fill_In_List(Error_Message_Lat, "CNG_CANOPY_SFP")
                End If

                ' Fires when the posted-price flag is exactly 1 and the price is zero.
                If (NZ(dr_erroecheck.Item("CNG_PRICE"), 0) = 0) And (NZ(dr_erroecheck.Item("CNG_PRICE_POST"), 0) = 1) Then
                    Error_Message_Lat = "Outlet has GNV attendant Grade 1 price posted but no price indicated"
                    Call Fill_In_List(Error_Message_Lat, "CNG_PRICE")
                End If
            End If
            ' Positions or a price are present while pumps and nozzles are both zero, the one case
            ' the nested block above never tests.
            If ((NZ(dr_erroecheck.Item("CNG_CANOPY_SFP"), 0) > 0) Or (NZ(dr_erroecheck.Item("CNG_NO_CANOPY_SFP"), 0) > 0) Or (NZ(dr_erroecheck.Item("CNG_PRICE"), 0) > 0)) _
               And ((NZ(dr_erroecheck.Item("CNG_PUMPS"), 0) = 0) And (NZ(dr_erroecheck.Item("CNG_NOZ"), 0) = 0)) Then
                Error_Message_Lat = "Outlet is missing GNV attendant pumps and nozzles"
                Call Fill_In_List(Error_Message_Lat, "CNG_PUMPS")
            End If
        End If
        'MODIFIED 1/5/2011 TO NO CHECK FOR SURVEY VOLUMES FOR GNV ITEMS WHEN DOING SCORING
        If (IS_THIS_A_TACTIC = False) Then
            ' This rule ignores the offered flag. Any positive pump, nozzle, position or price
            ' count, or a posted flag of 1, together with zero volume, is reported against P4_VOL.
            If ((NZ(dr_erroecheck.Item("P4_VOL"), 0) = 0) And ((NZ(dr_erroecheck.Item("CNG_PUMPS"), 0) > 0) Or (NZ(dr_erroecheck.Item("CNG_NOZ"), 0) > 0) _
                Or (NZ(dr_erroecheck.Item("CNG_CANOPY_SFP"), 0) > 0) Or (NZ(dr_erroecheck.Item("CNG_NO_CANOPY_SFP"), 0) > 0) Or (NZ(dr_erroecheck.Item("CNG_PRICE"), 0) > 0) _
                Or (NZ(dr_erroecheck.Item("CNG_PRICE_POST"), 0) = 1))) Then
                Error_Message_Lat = "One or more GNV items available but no survey volume indicated"
                Call Fill_In_List(Error_Message_Lat, "P4_VOL")
            End If
        End If
    End Sub
End Module
