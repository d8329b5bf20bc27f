' Runs quality-control checks on one outlet record held in a DataRow and collects each failed rule
' as a message and field-name pair in the module-level Errorlist_Lat array. LogicChecks_Lat resets
' the shared error state and then tests required fields and cross-field consistency. It calls
' Fill_In_List for each failure, which writes at Error_Index_Lat and then advances it. After a
' run, Error_Index_Lat holds the number of entries and Error_Message_Lat holds the last message
' written. Product and traffic checks are handed to other routines with the same row, and only
' when TYPE_OF_OPERATION is greater than 0 and less than 5.
Partial Module QCONTROL_LA
    ''' <summary>
    ''' Cleared to an empty string at the start of each LogicChecks_Lat run; nothing in this module
    ''' writes to it otherwise.
    ''' </summary>
    Public ListOfErrors_Lat As String
    ''' <summary>
    ''' Holds the most recent message passed to Fill_In_List, so after a run it reflects only the
    ''' last failure, not all of them.
    ''' </summary>
    Public Error_Message_Lat As String

    'To record any errors in data input. 
    Public Errorlist_Lat(40, 2) As String
    ''' <summary>
    ''' Next free row of Errorlist_Lat and, after a run, the count of recorded errors. Rows fill
    ''' from 0 upward, with column 1 taking the message and column 2 the field name, while column 0
    ''' is left unset. With bounds 40 and 2 the array has 41 rows, indices 0 to 40.
    ''' </summary>
    Public Error_Index_Lat As Integer = 0

    ''' <summary>
    ''' Appends one error at the current index and then advances it, so entries keep call order.
    ''' There is no bounds check: a 42nd entry in one run, at index 41, throws
    ''' IndexOutOfRangeException, which LogicChecks_Lat catches and shows, ending the remaining
    ''' checks for that run.
    ''' </summary>
    Public Sub Fill_In_List(ByVal Error_Stng As String, ByVal Variable As String)

        Errorlist_Lat(Error_Index_Lat, 1) = Error_Stng
        Errorlist_Lat(Error_Index_Lat, 2) = Variable
        Error_Index_Lat += 1

    End Sub

    ''' <summary>
    ''' Validates one record. IS_THIS_A_TACTIC is consulted here only to skip the missing-volume
    ''' checks and is otherwise passed on to the product routines. Any exception inside, including
    ''' one from a column name the row lacks, is shown in a message box instead of being raised to
    ''' the caller.
    ''' </summary>
    Public Sub LogicChecks_Lat(ByVal dr_erroecheck As DataRow, ByVal IS_THIS_A_TACTIC As Boolean)

        Try

            'Initialize Global Variables and Forms
            ListOfErrors_Lat = ""
            Error_Message_Lat = ""
            ' Resetting the index is what makes each run start a fresh list; rows left from an
            ' earlier, longer run stay in the array and are overwritten only as new errors arrive,
            ' so readers must stop at Error_Index_Lat.
            Error_Index_Lat = 0

            ' Each missing value adds one entry and the checks keep running, so every gap in the
            ' row is reported in a single pass.
            If NZ(dr_erroecheck("OUTL_ID"), 0) = 0 Then

                Error_Message_Lat = "Outlet number missing"
                Fill_In_List(Error_Message_Lat, "OUTL_ID")

            End If

            If NZ(dr_erroecheck("ADDRESS_PRIMARY"), "") = "" Then

                Error_Message_Lat = "No Primary street indicated"
                Fill_In_List(Error_Message_Lat, "ADDRESS_PRIMARY")

            End If

            If NZ(dr_erroecheck("SUBURB"), "") = "" Then

                Error_Message_Lat = "No Neighborhood indicated"
                Fill_In_List(Error_Message_Lat, "SUBURB")

            End If

            If NZ(dr_erroecheck("TYPE_LOCATION"), 0) = 0 Then

                Error_Message_Lat = "No type location indicated "
                Fill_In_List(Error_Message_Lat, "TYPE_LOCATION")

            End If

            ' This check and the next make the two fields agree both ways: type 5 needs a
            ' hypermarket type, and any other type must not have one. For example, TYPE_LOCATION 3
            ' with HYPERMARKET_TYPE 2 is flagged by the second check.
            If NZ(dr_erroecheck("TYPE_LOCATION"), 0) = 5 And NZ(dr_erroecheck("HYPERMARKET_TYPE"), 0) = 0 Then

                Error_Message_Lat = "Outlet is a Hypermarket but no hypermarket type selected"
                Fill_In_List(Error_Message_Lat, "HYPERMARKET_TYPE")

            End If

            If NZ(dr_erroecheck("TYPE_LOCATION"), 0) <> 5 And NZ(dr_erroecheck("HYPERMARKET_TYPE"), 0) > 0 Then

                Error_Message_Lat = "Outlet is not a Hypermarket but hypermarket type selected"
                Fill_In_List(Error_Message_Lat, "HYPERMARKET_TYPE")

            End If

            If NZ(dr_erroecheck("ADDRESS1_THRU_LANES"), 0) = 0 Then

                Error_Message_Lat = "No number of thru lanes indicated for primary street"
                Fill_In_List(Error_Message_Lat, "ADDRESS1_THRU_LANES")

            End If

            If NZ(dr_erroecheck("TYPE_OF_OPERATION"), 0) = 0 Then

                Error_Message_Lat = "No type operation selected"
                Fill_In_List(Error_Message_Lat, "TYPE_OF_OPERATION")

            End If

            ' SITE_LOCATION 2 requires the secondary street details, while SITE_LOCATION 1, the
            ' inside location named in the messages below, forbids them. Any other value skips
            ' both blocks.
            If NZ(dr_erroecheck("SITE_LOCATION"), 0) = 2 Then

                If NZ(dr_erroecheck("ADDRESS_SECONDARY"), "") = "" Then

                    Error_Message_Lat = "No secondary street indicated and site location requires secondary"
                    Fill_In_List(Error_Message_Lat, "ADDRESS_SECONDARY")

                End If

                If NZ(dr_erroecheck("ADDRESS2_THRU_LANES"), 0) = 0 Then

                    Error_Message_Lat = "No number of thru lanes indicated for secondary street"
                    Fill_In_List(Error_Message_Lat, "ADDRESS2_THRU_LANES")

                End If

                ' A near/far corner is demanded only when the primary street is marked as near a
                ' traffic control with value 1.
                If NZ(dr_erroecheck("ADDRESS1_NEAR_TRAFFIC_CONTROL"), 0) = 1 And NZ(dr_erroecheck("NEAR_FAR_CORNER"), 0) = 0 Then

                    Error_Message_Lat = "No Near/Far corner indicated on primary street"
                    Fill_In_List(Error_Message_Lat, "NEAR_FAR_CORNER")

                End If

            End If

            If NZ(dr_erroecheck("SITE_LOCATION"), -1) = 1 Then

                If NZ(dr_erroecheck("ADDRESS_SECONDARY"), "") <> "" Then

                    Error_Message_Lat = "Secondary street indicated and site location does not require secondary"
                    Fill_In_List(Error_Message_Lat, "ADDRESS_SECONDARY")

                End If

                If NZ(dr_erroecheck("ADDRESS2_THRU_LANES"), 0) > 0 Then

                    Error_Message_Lat = "No number of thru lanes required for secondary street"
                    Fill_In_List(Error_Message_Lat, "ADDRESS2_THRU_LANES")

                End If

                If NZ(dr_erroecheck("ADDRESS2_NEAR_TRAFFIC_CONTROL"), 0) = 1 Then

                    Error_Message_Lat = "Inside location should not have a traffic control on secondary"
                    Fill_In_List(Error_Message_Lat, "ADDRESS2_NEAR_TRAFFIC_CONTROL")

                End If

                If NZ(dr_erroecheck("NEAR_FAR_CORNER"), 0) > 0 Then

                    Error_Message_Lat = "Inside location does not need Near/Far corner"
                    Fill_In_List(Error_Message_Lat, "NEAR_FAR_CORNER")

                End If

                If NZ(dr_erroecheck("ADDRESS2_BARRIER"), 0) > 0 Then

                    Error_Message_Lat = "Inside location should not have a barrier on secondary"
                    Fill_In_List(Error_Message_Lat, "ADDRESS2_BARRIER")

                End If

                If NZ(dr_erroecheck("ACCESS_TO_3RD_STREET"), 0) = 1 Then

                    Error_Message_Lat = "Inside location should not have access to a third street"
                    Fill_In_List(Error_Message_Lat, "ADR2_ACCESS_THIRD_STREET")

                End If

                If NZ(dr_erroecheck("ACCESS_2_PRIMARY_ST"), 0) = 1 Then

                    Error_Message_Lat = "Inside location should not have access to two primary streets"
                    Fill_In_List(Error_Message_Lat, "ACCESS_2_PRIMARY_ST")

                End If

            End If

            ' The same condition is tested again inside the open-outlet block. An open outlet with
            ' pay at the pump and no credit card option therefore gets two entries, one naming
            ' CREDIT_CARD_BANK and one naming ACPT_BANK_CARDS.
            If NZ(dr_erroecheck("PMT_CRED_CARD_ACCEPTOR"), 0) = 1 And NZ(dr_erroecheck("CREDIT_CARD_BANK"), 0) = 0 Then

                Error_Message_Lat = "Pay at the pump location is selected but Credit card option is not"
                Fill_In_List(Error_Message_Lat, "CREDIT_CARD_BANK")

            End If

            'QUALITY CONTROL: If outlet locations is either closed or under construction tehn the dataentry team shouldn't provide sales data

            If NZ(dr_erroecheck("TYPE_OF_OPERATION"), -1) >= 5 Then

                ' Operation types of 5 and above are handled as closed or under construction. Any
                ' positive value among the six volume fields adds a single entry, and that entry
                ' names P1_VOL whichever field triggered it; for example, WSH_VOL = 10 alone still
                ' records P1_VOL.
                If NZ(dr_erroecheck("P1_VOL"), 0) > 0 Or NZ(dr_erroecheck("P2_VOL"), 0) > 0 Or NZ(dr_erroecheck("P3_VOL"), 0) > 0 Or NZ(dr_erroecheck("QSR_SALES"), 0) > 0 Or NZ(dr_erroecheck("WSH_VOL"), 0) > 0 Or NZ(dr_erroecheck("OIL_CHANGE_VOL"), 0) > 0 Then

                    Error_Message_Lat = "Outlet is closed or under construction but volume(s) indicated"
                    Fill_In_List(Error_Message_Lat, "P1_VOL")

                End If

            End If


            'QUALITY CONTROL: If outlet locations are either RAR and SAR then the outlet profile section should match the station description.  It is going to be triggered based on the RAR,SAR logic

            If NZ(dr_erroecheck("TYPE_OF_OPERATION"), -1) > 0 And NZ(dr_erroecheck("TYPE_OF_OPERATION"), -1) < 5 Then

                ' This block is entered only for operation types 1 to 4. A type of 0 skips all
                ' profile, product and traffic checks here, having already been flagged for
                ' TYPE_OF_OPERATION above.
                If NZ(dr_erroecheck("LOTDEPTH"), 0) = 0 Then

                    Error_Message_Lat = "Outlet is open but no lot size depth indicated"
                    Fill_In_List(Error_Message_Lat, "LOTDEPTH")

                End If

                If NZ(dr_erroecheck("LOTFRONT"), 0) = 0 Then

                    Error_Message_Lat = "Outlet is open but no lot size front indicated"
                    Fill_In_List(Error_Message_Lat, "LOTFRONT")

                End If

                If NZ(dr_erroecheck("VISIBILITY_RATING"), 0) = 0 Then

                    Error_Message_Lat = "Outlet is open but no visibility rating indicated"
                    Fill_In_List(Error_Message_Lat, "VISIBILITY_RATING")

                End If

                If NZ(dr_erroecheck("APPEARANCE_RATING"), 0) = 0 Then

                    Error_Message_Lat = "Outlet is open but no appearance rating indicated"
                    Fill_In_List(Error_Message_Lat, "APPEARANCE_RATING")

                End If

                ' Version selects which pump fields are checked. At 5 or below, the three separate
                ' pump counts must not all be zero; above 5, only TYPE_OF_PUMP is checked. Both
                ' paths give the same message under different field names.
                If Version <= 5 Then


                    If NZ(dr_erroecheck("ELECTRONIC_PUMPS"), 0) = 0 And NZ(dr_erroecheck("MECHANICAL_PUMPS"), 0) = 0 And NZ(dr_erroecheck("MULTI_HOSE_MPD"), 0) = 0 Then

                        Error_Message_Lat = "Outlet is open but no type of pumps indicated"
                        Fill_In_List(Error_Message_Lat, "ELECTRONIC_PUMPS")

                    End If

                Else

                    If NZ(dr_erroecheck("TYPE_OF_PUMP"), 0) = 0 Then

                        Error_Message_Lat = "Outlet is open but no type of pumps indicated"
                        Fill_In_List(Error_Message_Lat, "TYPE_OF_PUMP")

                    End If

                End If

                ' A layout is demanded only for products with volume: gasoline volume needs
                ' FORECOURT_LAYOUT, and P4 volume needs the GNV island layout.
                If NZ(dr_erroecheck("P1_VOL"), 0) > 0 And NZ(dr_erroecheck("FORECOURT_LAYOUT"), 0) = 0 Then

                    Error_Message_Lat = "Outlet does not have a FUEL forecourt layout indicated"
                    Fill_In_List(Error_Message_Lat, "FORECOURT_LAYOUT")

                End If

                If NZ(dr_erroecheck("P4_VOL"), 0) > 0 And NZ(dr_erroecheck("Disposicion_Islas_GNV"), 0) = 0 Then

                    Error_Message_Lat = "Outlet does not have a GNV forecourt layout indicated"
                    Fill_In_List(Error_Message_Lat, "Disposicion_Islas_GNV")

                End If

                If NZ(dr_erroecheck("HOURS_OPEN_MON_FRI"), 0) = 0 Then

                    Error_Message_Lat = "Outlet is open but no Mon-Fri hours indicated"
                    Fill_In_List(Error_Message_Lat, "HOURS_OPEN_MON_FRI")

                End If

                If NZ(dr_erroecheck("PAYMENT_LOCATION"), 0) = 0 Then

                    Error_Message_Lat = "Outlet is open but no payment location indicated"
                    Fill_In_List(Error_Message_Lat, "PAYMENT_LOCATION")

                End If


                If NZ(dr_erroecheck("PMT_CRED_CARD_ACCEPTOR"), 0) = 1 And NZ(dr_erroecheck("CREDIT_CARD_BANK"), 0) = 0 Then

                    Error_Message_Lat = "Outlet has pay at the pump option but no credit cards accepted "
                    Fill_In_List(Error_Message_Lat, "ACPT_BANK_CARDS")

                End If

                ' Layout values 3 and 4 are the starting-gate layouts named in the message, and
                ' any bypass lanes with either of them are flagged.
                If NZ(dr_erroecheck("BYPASS_LANES"), 0) > 0 And (NZ(dr_erroecheck("FORECOURT_LAYOUT"), 0) = 3 Or NZ(dr_erroecheck("FORECOURT_LAYOUT"), 0) = 4) Then

                    Error_Message_Lat = "Outlet has a starting gate layout. No bypass lanes are necessary."
                    Fill_In_List(Error_Message_Lat, "BYPASS_LANES")

                End If

                ' Tactic records skip these checks. Otherwise each product marked as offered with
                ' answer 1 must have a nonzero volume; for example, P2_OFFR_ANS = 1 with P2_VOL =
                ' 0 adds a P2_VOL entry.
                If Not IS_THIS_A_TACTIC Then

                    If NZ(dr_erroecheck("P1_VOL"), 0) = 0 And NZ(dr_erroecheck("P1_OFFR_ANS"), 0) = 1 Then

                        Error_Message_Lat = "Outlet is open but no Gasoline volume indicated"
                        Fill_In_List(Error_Message_Lat, "P1_VOL")

                    End If
                    If NZ(dr_erroecheck("P2_VOL"), 0) = 0 And NZ(dr_erroecheck("P2_OFFR_ANS"), 0) = 1 Then

                        Error_Message_Lat = "Outlet is open but no DSL volume indicated"
                        Fill_In_List(Error_Message_Lat, "P2_VOL")

                    End If

                    If NZ(dr_erroecheck("P3_VOL"), 0) = 0 And NZ(dr_erroecheck("P3_OFFR_ANS"), 0) = 1 Then

                        Error_Message_Lat = "Outlet is open but no C-STORE volume indicated"
                        Fill_In_List(Error_Message_Lat, "P3_VOL")

                    End If

                    If NZ(dr_erroecheck("P4_VOL"), 0) = 0 And NZ(dr_erroecheck("P4_OFFR_ANS"), 0) = 1 Then

                        Error_Message_Lat = "Outlet is open but no GNV volume indicated"
                        Fill_In_List(Error_Message_Lat, "P4_VOL")

                    End If

                End If


                ' The attendant pump counts, GNV's included, are added together. For example, 2 + 0 + 1 = 3 is
                ' greater than 0, so a row with HOURS_ATTD_NOT_OFRD = 24 is flagged.
                If (NZ(dr_erroecheck("GAS_ATTD_PUMPS"), 0) + NZ(dr_erroecheck("DSL_ATTD_PUMPS"), 0) + NZ(dr_erroecheck("CNG_PUMPS"), 0)) > 0 And NZ(dr_erroecheck("HOURS_ATTD_NOT_OFRD"), 0) = 24 Then

                    Error_Message_Lat = "Outlet offers attendant fuel but has no attendant hours open"
                    Fill_In_List(Error_Message_Lat, "HOURS_ATTD_NOT_OFRD")

                End If

                ' Gasoline and diesel checks run for every open outlet with the same row and
                ' tactic flag. The GNV and C-store routines run only when their product is marked
                ' as offered.
                Gasoline_Error_Checks(dr_erroecheck, IS_THIS_A_TACTIC)
                Diesel_Error_Checks(dr_erroecheck, IS_THIS_A_TACTIC)


                If NZ(dr_erroecheck("P4_OFFR_ANS"), 0) = 1 Then
                    GNV_Product_Error_Checks(dr_erroecheck, IS_THIS_A_TACTIC)
                End If

                If NZ(dr_erroecheck("P3_OFFR_ANS"), 0) = 1 Then
                    CStore_Error_Checks(dr_erroecheck, IS_THIS_A_TACTIC)
                End If

                ' Traffic checks receive only the row, not the tactic flag, and run last in the
                ' open-outlet block.
                Traffic_Error_Checks(dr_erroecheck)

            End If
        Catch ex As Exception

            ' The message box is the only signal of a failure. The run stops at the failing check,
            ' and entries recorded before it stay in Errorlist_Lat with Error_Index_Lat counting
            ' them.
            MsgBox(ex.Message)

        End Try

    End Sub


End Module
