' Validates one survey record held in a DataRow, covering the convenience-store fields and the
' traffic fields. Each check that fails first sets the shared Error_Message_Lat and then passes it
' to Fill_In_List with the name of the column to blame, so the message and the column always
' travel together. The checks are independent of one another, and one row can produce several
' entries. NZ replaces null column values with the default given, so a missing value compares as 0
' or as an empty string.
Imports Microsoft.Office.Interop
Imports System.Net.Mail



Partial Module QCONTROL_LA


    ''' <summary>
    ''' The checks split on P3_VOL. A positive volume together with P3_OFFR_ANS = 1 runs the
    ''' completeness checks, and a zero or null volume runs the leftover-data checks. A positive
    ''' volume whose P3_OFFR_ANS is not 1 runs no checks, and neither does a negative volume.
    ''' IS_THIS_A_TACTIC affects only the missing-volume entry.
    ''' </summary>
    Public Sub CStore_Error_Checks(dr_erroecheck As DataRow, ByVal IS_THIS_A_TACTIC As Boolean)

        ' VB's And does not short-circuit, so both columns are read, and both must exist in the
        ' row even when the first test fails.
        If (NZ(dr_erroecheck.Item("P3_VOL"), 0) > 0 And NZ(dr_erroecheck.Item("P3_OFFR_ANS"), 0) = 1) Then

            ' CHECK CSTORE DATA
            If NZ(dr_erroecheck.Item("P3_BR_NAME"), "") = "" Then
                Error_Message_Lat = "C-Store volume surveyed but no brand name indicated"
                Call Fill_In_List(Error_Message_Lat, "P3_BR_NAME")
            End If

            If NZ(dr_erroecheck.Item("CST_STORE_TYPE"), 0) = 0 Then
                Error_Message_Lat = "C-Store volume surveyed but no store type indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_STORE_TYPE")
            End If

            If NZ(dr_erroecheck.Item("CST_SELLING_AREA"), 0) = 0 Then
                Error_Message_Lat = "C-Store volume surveyed but no selling space indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_SELLING_AREA")
            End If

            If NZ(dr_erroecheck.Item("CST_INSIDE_APPEARANCE"), 0) = 0 Then
                Error_Message_Lat = "C-Store volume surveyed but no inside appearance rating indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_INSIDE_APPEARANCE")
            End If

            If NZ(dr_erroecheck.Item("CST_PED_RATE"), 0) = 0 Then
                Error_Message_Lat = "C-Store volume surveyed but no pedestrian rating indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_PED_RATE")
            End If

            ' This check and the next one mirror each other. Each blames the gondola field that is
            ' zero while its partner is positive: gondolas 4 with size 0 flags CST_GONDOLAS_SIZE,
            ' and gondolas 0 with size 10 flags CST_GONDOLAS.
            If NZ(dr_erroecheck.Item("CST_GONDOLAS"), 0) > 0 _
            And NZ(dr_erroecheck.Item("CST_GONDOLAS_SIZE"), 0) = 0 Then
                Error_Message_Lat = "C-Store has gondolas but no gondolas size indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_GONDOLAS_SIZE")
            End If

            If NZ(dr_erroecheck.Item("CST_GONDOLAS"), 0) = 0 _
            And NZ(dr_erroecheck.Item("CST_GONDOLAS_SIZE"), 0) > 0 Then
                Error_Message_Lat = "C-Store has gondolas size but no gondolas indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_GONDOLAS")
            End If

            ' Checks if it is added in error and not removed properly
            If NZ(dr_erroecheck.Item("CST_STORE_TYPE"), 0) = 3 _
            And (NZ(dr_erroecheck.Item("P1_VOL"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_ATTD_PUMPS"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_SELF_PUMPS"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_ATTD_NOZZLES"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_SELF_NOZZLES"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_ATTD_CANOPY_FP"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_ATTD_NO_CANOPY_FP"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_SELF_CANOPY_FP"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_SELF_NO_CANOPY_FP"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_ATTD_GRD1_PRICE"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_ATTD_GRD2_PRICE"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_ATTD_GRD3_PRICE"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_SELF_GRD1_PRICE"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_SELF_GRD2_PRICE"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_SELF_GRD3_PRICE"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_ATTD_OCT1_POSTED"), 0) = 1 _
                Or NZ(dr_erroecheck.Item("GAS_ATTD_OCT2_POSTED"), 0) = 1 _
                Or NZ(dr_erroecheck.Item("GAS_ATTD_OCT3_POSTED"), 0) = 1 _
                Or NZ(dr_erroecheck.Item("GAS_SELF_OCT1_POST"), 0) = 1 _
                Or NZ(dr_erroecheck.Item("GAS_SELF_OCT2_POST"), 0) = 1 _
                Or NZ(dr_erroecheck.Item("GAS_SELF_OCT3_POST"), 0) = 1 _
                Or NZ(dr_erroecheck.Item("ACCESSIBILITY_RATING"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_CREDIT_PCT"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_CREDIT_DAYS"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_OCT1_SFP"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_OCT2_SFP"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("GAS_OCT3_SFP"), 0) > 0) Then

                ' Store type 3 is flagged if any count or price is positive, or if any posted flag
                ' equals exactly 1. For example, GAS_SELF_GRD1_PRICE = 0.5 triggers it, but
                ' GAS_ATTD_OCT1_POSTED = 2 alone does not. The entry is blamed on the store type
                ' rather than on the gasoline field.
                Error_Message_Lat = "C-Store is a Standalone but certain gasoline items are indicated"
                Call Fill_In_List(Error_Message_Lat, "CST_STORE_TYPE")

            End If


        End If


        ' A null P3_VOL becomes 0 through NZ, so a record that was never keyed is handled the same
        ' as one with a volume of zero.
        If NZ(dr_erroecheck.Item("P3_VOL"), 0) = 0 Then
            ' Closed hours are questioned only when the brand is empty and the store type is 0 as
            ' well. A leftover brand or store type suppresses this entry, but the next check
            ' catches it.
            If NZ(dr_erroecheck.Item("P3_BR_NAME"), "") = "" _
            And NZ(dr_erroecheck.Item("CST_STORE_TYPE"), 0) = 0 _
            And NZ(dr_erroecheck.Item("HOURS_CST_NOT_OFRD"), 0) > 0 Then

                Error_Message_Lat = "Hours C-store closed should be 0 since no C-store offered"
                Call Fill_In_List(Error_Message_Lat, "HOURS_CST_NOT_OFRD")

            End If


            ' ToString.Trim runs before NZ. A DBNull brand becomes an empty string, and a brand of
            ' only spaces also counts as empty.
            If NZ(dr_erroecheck.Item("P3_BR_NAME").ToString.Trim, "") <> "" _
            Or NZ(dr_erroecheck.Item("CST_STORE_TYPE"), 0) > 0 _
            Or NZ(dr_erroecheck.Item("CST_SELLING_AREA"), 0) > 0 _
            Or NZ(dr_erroecheck.Item("CST_GONDOLAS_SIZE"), 0) > 0 _
            Or NZ(dr_erroecheck.Item("CST_GONDOLAS"), 0) > 0 _
            Or NZ(dr_erroecheck.Item("CST_COOLER_DOORS"), 0) > 0 _
            Or NZ(dr_erroecheck.Item("CST_HOT_DRINKS"), 0) = 1 _
            Or NZ(dr_erroecheck.Item("CST_WINE_LIQUOR"), 0) = 1 _
            Or NZ(dr_erroecheck.Item("CST_FF_MODULE"), 0) = 1 _
            Or NZ(dr_erroecheck.Item("CST_INSIDE_APPEARANCE"), 0) > 0 _
            Or NZ(dr_erroecheck.Item("CST_PRICE_2"), 0) > 0 _
            Or NZ(dr_erroecheck.Item("CST_SEATS"), 0) > 0 _
            Or NZ(dr_erroecheck.Item("CST_PED_RATE"), 0) > 0 _
            Or NZ(dr_erroecheck.Item("CST_PRICE_1"), 0) > 0 _
            Or NZ(dr_erroecheck.Item("CST_PRICE_3"), 0) > 0 Then

                ' When IS_THIS_A_TACTIC is True, the message is still assigned to
                ' Error_Message_Lat but is not passed to Fill_In_List, so no entry is recorded.
                Error_Message_Lat = "One or more C-Store items available but no survey volume indicated"
                If Not IS_THIS_A_TACTIC Then
                    Call Fill_In_List(Error_Message_Lat, "P3_VOL")
                End If

            End If

            ' Registers or dedicated parking are accepted only when a store type, a first QSR
            ' chain or QSR sales are present. For example, NO_OF_REGISTERS = 2 with everything
            ' else blank is flagged, and it is reported against CST_DED_PARK_SPACES even though
            ' the parking value is zero.
            If NZ(dr_erroecheck.Item("CST_STORE_TYPE"), 0) = 0 _
            And NZ(dr_erroecheck.Item("QSR_CHAIN1"), "") = "" _
            And NZ(dr_erroecheck.Item("QSR_SALES"), 0) = 0 _
            And (NZ(dr_erroecheck.Item("NO_OF_REGISTERS"), 0) > 0 _
                Or NZ(dr_erroecheck.Item("CST_DED_PARK_SPACES"), 0) > 0) Then

                Error_Message_Lat = "Outlet does not have a C-Store or QSR surveyed but there are parking spaces/registers indicated. Please check."
                Call Fill_In_List(Error_Message_Lat, "CST_DED_PARK_SPACES")

            End If

        End If


    End Sub

    ''' <summary>
    ''' Primary gasoline and diesel traffic are required for every row. GNV traffic is required only
    ''' when P4_OFFR_ANS = 1. SITE_LOCATION 2 then requires the secondary traffic values, and
    ''' SITE_LOCATION 1 forbids them. Any other value, including null, skips both site checks.
    ''' </summary>
    Public Sub Traffic_Error_Checks(dr_erroecheck As DataRow)


        If NZ(dr_erroecheck.Item("ADDRESS1_TRAFFIC"), 0) = 0 Then

            Error_Message_Lat = "No primary gasoline Traffic indicated "
            Call Fill_In_List(Error_Message_Lat, "ADDRESS1_TRAFFIC")

        End If

        If NZ(dr_erroecheck.Item("DSL_ADR1_AADT_TRAFF"), 0) = 0 Then

            Error_Message_Lat = "No primary diesel traffic indicated "
            Call Fill_In_List(Error_Message_Lat, "DSL_ADR1_AADT_TRAFF")

        End If

        'GNV
        If NZ(dr_erroecheck.Item("P4_OFFR_ANS"), 0) = 1 And NZ(dr_erroecheck.Item("CNG_ADDR1_TRAFF"), 0) = 0 Then
            Error_Message_Lat = "No primary GNV traffic indicated "
            Call Fill_In_List(Error_Message_Lat, "CNG_ADDR1_TRAFF")
        End If

        'IF THERE IS A SECOND ADDRESS BUT VOLUME AT ONLY 1 - WARNING FOR NOT KEYING VOLUME AT 2
        ' OR THE SITE IS NOT MARKED AS 2 GASOLINE LOCATIONS.
        If NZ(dr_erroecheck.Item("SITE_LOCATION"), 0) = 2 Then

            ' A null secondary value counts as 0 and is reported as missing.
            If NZ(dr_erroecheck.Item("ADDRESS2_TRAFFIC"), 0) = 0 Then

                Error_Message_Lat = "Site Location requires secondary gasoline Traffic "
                Call Fill_In_List(Error_Message_Lat, "ADDRESS2_TRAFFIC")

            End If

            ' The secondary GNV requirement depends only on the offer answer and ignores P4_VOL.
            ' The matching site-location 1 check below needs both.
            If NZ(dr_erroecheck.Item("P4_OFFR_ANS"), 0) = 1 _
            And NZ(dr_erroecheck.Item("CNG_ADDR2_TRAFF"), 0) = 0 Then

                Error_Message_Lat = "Site Location requires secondary GNV Traffic (Warning for T-Int)"
                Call Fill_In_List(Error_Message_Lat, "CNG_ADDR2_TRAFF")

            End If

            If NZ(dr_erroecheck.Item("DSL_ADR2_AADT_TRAFF"), 0) = 0 Then

                Error_Message_Lat = "Site Location requires secondary diesel Traffic (Warning for T-Int)"
                Call Fill_In_List(Error_Message_Lat, "DSL_ADR2_AADT_TRAFF")

            End If


        End If

        'IF IT IS NOT A 2 GASOLINE LOCATION BUT 2 ADDRESS HAD VOLUMES ENTERED

        If NZ(dr_erroecheck.Item("SITE_LOCATION"), 0) = 1 Then

            ' Any positive secondary value is an entry here. For example, ADDRESS2_TRAFFIC = 1500
            ' with SITE_LOCATION = 1 is flagged against ADDRESS2_TRAFFIC.
            If NZ(dr_erroecheck.Item("ADDRESS2_TRAFFIC"), 0) > 0 Then
                Error_Message_Lat = "Site Location does not require secondary gasoline Traffic"
                Call Fill_In_List(Error_Message_Lat, "ADDRESS2_TRAFFIC")
            End If

            If NZ(dr_erroecheck.Item("DSL_ADR2_AADT_TRAFF"), 0) > 0 Then
                Error_Message_Lat = "Site Location does not require secondary diesel Traffic"
                Call Fill_In_List(Error_Message_Lat, "DSL_ADR2_AADT_TRAFF")
            End If


            ' Secondary GNV traffic is questioned only when GNV volume is positive and GNV is
            ' offered. Without both, a stray CNG_ADDR2_TRAFF passes unreported.
            If NZ(dr_erroecheck.Item("P4_VOL"), 0) > 0 _
            And NZ(dr_erroecheck.Item("P4_OFFR_ANS"), 0) = 1 Then

                If NZ(dr_erroecheck.Item("CNG_ADDR2_TRAFF"), 0) > 0 Then
                    Error_Message_Lat = "Site Location does not require secondary GNV Traffic"
                    Call Fill_In_List(Error_Message_Lat, "CNG_ADDR2_TRAFF")
                End If

            End If

        End If

Exit_Traffic_Checks:
        Exit Sub
        MsgBox(Err.Description, MsgBoxStyle.OkOnly)
        Resume Exit_Traffic_Checks

    End Sub


End Module
