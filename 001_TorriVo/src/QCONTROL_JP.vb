' Runs data-quality checks on one outlet survey record held in a DataRow and collects every broken
' rule as a message paired with the column it concerns. LogicChecks_Japan resets the shared error
' state and calls InitGlobalVars to copy the row's columns into private module fields. It then
' evaluates a fixed sequence of checks, most of them rule functions that read those fields rather
' than the row and return True when the rule is broken. Each broken rule goes through Fill_In_List
' into Errorlist_JP, and callers read the results from the public fields after the call. Because
' all state lives in the module, the rule functions mean something only after InitGlobalVars has
' run, and two records cannot be checked at the same time.
Imports System.Math
Imports System.Data.OleDb
Imports System.Net.Mail
Imports TorriVo.Utilitarios


Module QCONTROL_JP
    ''' <summary>
    ''' Error table filled by Fill_In_List. Rows 0 through 50 give room for 51 entries; column 1
    ''' holds the message, column 2 the column name, and column 0 is never written here. Rows from
    ''' an earlier run are overwritten but never cleared, so read only the first Error_Index_JP
    ''' rows.
    ''' </summary>
    Public Errorlist_JP(50, 2) As String
    ''' <summary>
    ''' Number of entries written in the current run, which is also the next free row of
    ''' Errorlist_JP. LogicChecks_Japan sets it to 0 before checking.
    ''' </summary>
    Public Error_Index_JP As Integer = 0
    Public ListOfErrors_JP As String
    ''' <summary>
    ''' Holds the last message passed to Fill_In_List, so after a run it shows only the final
    ''' failure. It is empty when nothing failed, because LogicChecks_Japan clears it first.
    ''' </summary>
    Public Error_Message_JP As String

    ''' <summary>
    ''' Per-record copies of the row's columns, typed Object so they can hold DBNull. The rule
    ''' functions read them through NVL, which maps DBNull to Nothing.
    ''' </summary>
    Private P2_OFFR_ANS As Object
    Private LOT_FRONT_RANGE_LK As Object
    Private LOT_DEPTH_RANGE_LK As Object
    Private STREET_TYPE_LK As Object
    Private EX_TYPE_BUSINESS_ABBR_TEXT As Object
    Private ACC_RATE As Object
    Private VIS_RATE As Object
    Private BUILDING_APPEARANCE_RATE As Object
    Private CLNT_OUTL_ID As Object
    Private LICENSE_RICE As Object
    Private FF_FRIED_CHICKEN As Object
    Private FF_NOODLES As Object
    Private FF_OTHER As Object
    Private FF_HOTCHEF As Object
    Private LUXURY_GOODS_OFFR As Object
    Private MISC_GOODS_OFFR As Object
    Private EX_COMPANY_OUTLET As Object
    Private ADDRESS As Object
    Private P1_VOL As Object
    Private P2_VOL As Object
    Private P1_OFFR_ANS As Object
    Private P3_VOL As Object
    Private OPERATION_TYPE As Object
    Private TAC_TYPE As Object
    Private STRAT_LK As Object
    Private CLEANNESS_RATE As Object
    Private CLNT_OUTL_ANS As Object
    Private P4_VOL As Object
    Private P5_VOL As Object
    Private TYPE_BUSINESS_LK As Object
    Private CLERK_SERVICE_RATE As Object
    Private SEAWEEDS_OFFR As Object
    Private BREAD_OFFR As Object
    Private BREAD_PRODUCTS_RATE As Object
    Private MEAT_OFFR As Object
    Private FROZEN_OFFR As Object
    Private PRODUCE_OFFR As Object
    Private DELI_OFFR As Object
    Private P3_OFFR_ANS As Object
    Private P4_OFFR_ANS As Object
    Private P5_OFFR_ANS As Object
    Private PRICE_CARD_DISPLAY_RATE As Object
    Private APPARATUS_UTENSIL_RATE As Object
    Private P1_BR_NAME As Object
    Private P2_BR_NAME As Object
    Private P3_BR_NAME As Object
    Private P4_BR_NAME As Object
    Private P5_BR_NAME As Object
    Private MON_FRI_HOURS As Object
    Private SRVY_DATE As Object
    Private SAT_HOURS As Object
    Private P1_O_OVRD As Object
    Private LATY_NUM As Object
    Private LONX_NUM As Object
    Private NEW_ALTER_CLOSE_LK As Object
    Private OUTL_ID As Object
    Private SUBURB As Object
    Private OUTL_NAME As Object
    Private P1_A_OVRD As Object
    Private P2_OVRD_A_SCR As Object
    Private SHUKEI_CODE As Object
    Private P5_OVRD_A_SCR As Object
    Private P1_OVRD_B_SCR_B1_NUM As Object
    Private P2_OVRD_B_SCR_B1_NUM As Object
    Private NEATNESS_OF_ITEM_DISPLAY_RATE As Object
    Private REGION_CODE As Object
    Private EX_BRAND_CODE As Object
    Private SEC_TRAF_LK As Object
    Private LOCATION_CORNER As Object
    Private LICENSE_TOBACCO As Object
    Private LICENSE_LIQUOR As Object
    Private GONDOLA_SIZE_BENTO As Object
    Private GONDOLA_SIZE_FRESH_MEAT As Object
    Private GONDOLA_SIZE_ROOM_TEMP_LIQUORS As Object
    Private MULTIMEDIA_STATION_OFFR As Object
    Private UTILITY_PMT_OFFR As Object
    Private ATM_OFFR As Object
    Private FF_ODEN As Object
    Private FF_HAMBURGER As Object
    Private PRICE_HAPPO_SHU As Object
    Private PRICE_RICE As Object
    Private PRICE_EGG As Object
    Private PRICE_MILK As Object
    Private PRICE_BREAD As Object
    Private OUT_OF_STOCK_RATING As Object
    Private INSIDE_PROMO_MERCH_RATE As Object
    Private GONDOLA_SIZE_PRODUCE As Object
    Private GONDOLA_SIZE_FRESH_FISH As Object
    Private GONDOLA_SIZE_DAIRY As Object
    Private LOCATION_T_INT As Object
    Private LOCATION_INSIDE_OTHER As Object
    Private LOCATION_SHOPPING As Object
    Private LOCATION_RESIDENTIAL As Object
    Private PRI_TRAF_LK As Object
    Private SUN_HOURS As Object
    Private DAY_CLOSED_PER_WEEK As Object
    Private SALES_AREA_SIZE As Object
    Private REGULAR_REGISTER_CNT As Object
    Private EXPRESS_REGISTER_CNT As Object
    Private FREEZER_DOOR_CNT As Object
    Private REFRIGERATOR_DOOR_CNT As Object
    Private OPEN_CASE_WIDTH As Object
    Private GONDOLA_SIZE_DELI As Object
    Private GONDOLA_SIZE_COOKED_NOODLES As Object
    Private PROX_SUBWAY_RAIL_RATE As Object
    Private PROXIMITY_SCHOOLS_RATE As Object
    Private PROXIMITY_MAJOR_PARKING_RATE As Object
    Private PROXIMITY_OTHER_RATE As Object
    Private DEDICATED_PARKING_CNT As Object
    Private CURB_PARKING_RATE As Object
    Private PARKING_ACCESS_FRONT_CODE As Object
    Private PARKING_ACCESS_SIDE_CODE As Object
    Private DATE_OPENED As Object
    Private DATE_REHAB As Object
    Private DATE_CLOSED As Object
    Private SALES_LAST_YEAR As Object
    Private SALES_TWO_YEARS_AGO As Object
    Private COMMENT_TXT As Object
    Private SWEETS_OFFR As Object
    Private BEVERAGES_OFFR As Object
    Private SPICES_OFFR As Object
    Private DAIRY_OFFR As Object
    Private EX_TERRITORY As Object
    Private EX_CARDTYPE As Object
    Private EX_SUBURB_CODE As Object
    Private EX_TYPE_BUSINESS_NAME_TEXT As Object
    Private EX_OLD_CHAINCODE As Object
    Private EX_ORIG_OUTLET As Object
    Private EX_SHUKEI_NAME_TXT As Object
    Private EX_REGION_NAME_TXT As Object
    Private EX_KANJI_BRAND As Object
    Private FRONT_STREET_LANE_CNT As Object
    Private SIDE_STREET_LANE_CNT As Object
    Private PARKING_ENTRANCES_CNT As Object
    Private PARKING_CONVENIENCE_RATE As Object
    Private MAILBOX_OFFR As Object
    Private FF_MUSHI_MANJU As Object
    Private T_MPSI_DIV As Object
    Private SHIOBOSHI_OFFR As Object
    Private BENTO_OFFR As Object
    Private RAW_NOODLES_OFFR As Object
    Private ICECREAM_OFFR As Object
    Private LIQUOR_OFFR As Object

    ''' <summary>
    ''' Copies each needed column into its private field; the column TYPE_OF_OPERATION goes into
    ''' OPERATION_TYPE. The DataRow indexer throws when a name is missing from the table, so the row
    ''' must carry every column listed. STRAT_LK and SHIOBOSHI_OFFR are used by rules but never
    ''' assigned in this module, so they stay Nothing, which NVL treats as a missing value.
    ''' </summary>
    Public Sub InitGlobalVars(ByVal rsO As DataRow)

        LOT_FRONT_RANGE_LK = rsO("LOT_FRONT_RANGE_LK")
        LOT_DEPTH_RANGE_LK = rsO("LOT_DEPTH_RANGE_LK")
        STREET_TYPE_LK = rsO("STREET_TYPE_LK")
        EX_TYPE_BUSINESS_ABBR_TEXT = rsO("EX_TYPE_BUSINESS_ABBR_TEXT")
        ACC_RATE = rsO("ACC_RATE")
        VIS_RATE = rsO("VIS_RATE")
        BUILDING_APPEARANCE_RATE = rsO("BUILDING_APPEARANCE_RATE")
        LICENSE_RICE = rsO("LICENSE_RICE")
        FF_FRIED_CHICKEN = rsO("FF_FRIED_CHICKEN")
        FF_NOODLES = rsO("FF_NOODLES")
        FF_OTHER = rsO("FF_OTHER")
        FF_HOTCHEF = rsO("FF_HOTCHEF")
        LUXURY_GOODS_OFFR = rsO("LUXURY_GOODS_OFFR")
        MISC_GOODS_OFFR = rsO("MISC_GOODS_OFFR")
        ADDRESS = rsO("ADDRESS")
        P1_VOL = rsO("P1_VOL")

        P1_OFFR_ANS = rsO("P1_OFFR_ANS")
        OPERATION_TYPE = rsO("TYPE_OF_OPERATION")

        TAC_TYPE = rsO("TAC_TYPE")

        CLEANNESS_RATE = rsO("CLEANNESS_RATE")
        TYPE_BUSINESS_LK = rsO("TYPE_BUSINESS_LK")

        CLERK_SERVICE_RATE = rsO("CLERK_SERVICE_RATE")
        SEAWEEDS_OFFR = rsO("SEAWEEDS_OFFR")
        BREAD_OFFR = rsO("BREAD_OFFR")
        BREAD_PRODUCTS_RATE = rsO("BREAD_PRODUCTS_RATE")
        MEAT_OFFR = rsO("MEAT_OFFR")
        FROZEN_OFFR = rsO("FROZEN_OFFR")
        PRODUCE_OFFR = rsO("PRODUCE_OFFR")
        DELI_OFFR = rsO("DELI_OFFR")

        PRICE_CARD_DISPLAY_RATE = rsO("PRICE_CARD_DISPLAY_RATE")
        APPARATUS_UTENSIL_RATE = rsO("APPARATUS_UTENSIL_RATE")

        P1_BR_NAME = rsO("P1_BR_NAME")
        MON_FRI_HOURS = rsO("MON_FRI_HOURS")
        SRVY_DATE = rsO("SRVY_DATE")
        SAT_HOURS = rsO("SAT_HOURS")

        LATY_NUM = rsO("LATY_NUM")
        LONX_NUM = rsO("LONX_NUM")

        OUTL_ID = rsO("OUTL_ID")
        SUBURB = rsO("SUBURB")
        OUTL_NAME = rsO("OUTL_NAME")

        P1_A_OVRD = rsO("P1_A_OVRD")
        P1_O_OVRD = rsO("P1_O_OVRD")
        P1_OVRD_B_SCR_B1_NUM = rsO("P1_OVRD_B_SCR_B1_NUM")

        SHUKEI_CODE = rsO("SHUKEI_CODE")

        NEATNESS_OF_ITEM_DISPLAY_RATE = rsO("NEATNESS_OF_ITEM_DISPLAY_RATE")

        REGION_CODE = rsO("REGION_CODE")
        EX_BRAND_CODE = rsO("EX_BRAND_CODE")

        SEC_TRAF_LK = rsO("SEC_TRAF_LK")
        LOCATION_CORNER = rsO("LOCATION_CORNER")

        LICENSE_TOBACCO = rsO("LICENSE_TOBACCO")
        LICENSE_LIQUOR = rsO("LICENSE_LIQUOR")

        GONDOLA_SIZE_BENTO = rsO("GONDOLA_SIZE_BENTO")
        GONDOLA_SIZE_FRESH_MEAT = rsO("GONDOLA_SIZE_FRESH_MEAT")

        GONDOLA_SIZE_ROOM_TEMP_LIQUORS = rsO("GONDOLA_SIZE_ROOM_TEMP_LIQUORS")
        MULTIMEDIA_STATION_OFFR = rsO("MULTIMEDIA_STATION_OFFR")
        UTILITY_PMT_OFFR = rsO("UTILITY_PMT_OFFR")
        ATM_OFFR = rsO("ATM_OFFR")

        FF_ODEN = rsO("FF_ODEN")
        FF_HAMBURGER = rsO("FF_HAMBURGER")

        PRICE_HAPPO_SHU = rsO("PRICE_HAPPO_SHU")
        PRICE_RICE = rsO("PRICE_RICE")
        PRICE_EGG = rsO("PRICE_EGG")
        PRICE_MILK = rsO("PRICE_MILK")
        PRICE_BREAD = rsO("PRICE_BREAD")

        OUT_OF_STOCK_RATING = rsO("OUT_OF_STOCK_RATING")
        INSIDE_PROMO_MERCH_RATE = rsO("INSIDE_PROMO_MERCH_RATE")

        GONDOLA_SIZE_PRODUCE = rsO("GONDOLA_SIZE_PRODUCE")
        GONDOLA_SIZE_FRESH_FISH = rsO("GONDOLA_SIZE_FRESH_FISH")
        GONDOLA_SIZE_DAIRY = rsO("GONDOLA_SIZE_DAIRY")
        LOCATION_T_INT = rsO("LOCATION_T_INT")

        LOCATION_INSIDE_OTHER = rsO("LOCATION_INSIDE_OTHER")
        LOCATION_SHOPPING = rsO("LOCATION_SHOPPING")
        LOCATION_RESIDENTIAL = rsO("LOCATION_RESIDENTIAL")
        PRI_TRAF_LK = rsO("PRI_TRAF_LK")
        SUN_HOURS = rsO("SUN_HOURS")
        DAY_CLOSED_PER_WEEK = rsO("DAY_CLOSED_PER_WEEK")
        SALES_AREA_SIZE = rsO("SALES_AREA_SIZE")
        REGULAR_REGISTER_CNT = rsO("REGULAR_REGISTER_CNT")
        EXPRESS_REGISTER_CNT = rsO("EXPRESS_REGISTER_CNT")
        FREEZER_DOOR_CNT = rsO("FREEZER_DOOR_CNT")
        REFRIGERATOR_DOOR_CNT = rsO("REFRIGERATOR_DOOR_CNT")
        OPEN_CASE_WIDTH = rsO("OPEN_CASE_WIDTH")
        GONDOLA_SIZE_DELI = rsO("GONDOLA_SIZE_DELI")
        GONDOLA_SIZE_COOKED_NOODLES = rsO("GONDOLA_SIZE_COOKED_NOODLES")
        PROX_SUBWAY_RAIL_RATE = rsO("PROX_SUBWAY_RAIL_RATE")
        PROXIMITY_SCHOOLS_RATE = rsO("PROXIMITY_SCHOOLS_RATE")
        PROXIMITY_MAJOR_PARKING_RATE = rsO("PROXIMITY_MAJOR_PARKING_RATE")
        PROXIMITY_OTHER_RATE = rsO("PROXIMITY_OTHER_RATE")
        DEDICATED_PARKING_CNT = rsO("DEDICATED_PARKING_CNT")
        CURB_PARKING_RATE = rsO("CURB_PARKING_RATE")
        PARKING_ACCESS_FRONT_CODE = rsO("PARKING_ACCESS_FRONT_CODE")
        PARKING_ACCESS_SIDE_CODE = rsO("PARKING_ACCESS_SIDE_CODE")
        DATE_OPENED = rsO("DATE_OPENED")
        DATE_REHAB = rsO("DATE_REHAB")
        DATE_CLOSED = rsO("DATE_CLOSED")
        SALES_LAST_YEAR = rsO("SALES_LAST_YEAR")
        SALES_TWO_YEARS_AGO = rsO("SALES_TWO_YEARS_AGO")
        COMMENT_TXT = rsO("COMMENT_TXT")
        SWEETS_OFFR = rsO("SWEETS_OFFR")
        BEVERAGES_OFFR = rsO("BEVERAGES_OFFR")
        SPICES_OFFR = rsO("SPICES_OFFR")
        DAIRY_OFFR = rsO("DAIRY_OFFR")

        EX_KANJI_BRAND = rsO("EX_KANJI_BRAND")
        FRONT_STREET_LANE_CNT = rsO("FRONT_STREET_LANE_CNT")
        SIDE_STREET_LANE_CNT = rsO("SIDE_STREET_LANE_CNT")
        PARKING_ENTRANCES_CNT = rsO("PARKING_ENTRANCES_CNT")
        PARKING_CONVENIENCE_RATE = rsO("PARKING_CONVENIENCE_RATE")
        MAILBOX_OFFR = rsO("MAILBOX_OFFR")
        FF_MUSHI_MANJU = rsO("FF_MUSHI_MANJU")
        BENTO_OFFR = rsO("BENTO_OFFR")
        RAW_NOODLES_OFFR = rsO("RAW_NOODLES_OFFR")
        ICECREAM_OFFR = rsO("ICECREAM_OFFR")
        LIQUOR_OFFR = rsO("LIQUOR_OFFR")
    End Sub
    ''' <summary>
    ''' Writes the pair at the current index and then advances it, so entries keep the order in
    ''' which checks fail. The index must stay within 0 to 50, the first bound of Errorlist_JP, or
    ''' the write throws IndexOutOfRangeException.
    ''' </summary>
    Public Sub Fill_In_List(ByVal Error_Stng As String, ByVal Variable As String)
        Errorlist_JP(Error_Index_JP, 1) = Error_Stng
        Errorlist_JP(Error_Index_JP, 2) = Variable
        Error_Index_JP += 1
    End Sub
    ''' <summary>
    ''' Returns Def only for DBNull. Any other value that equals Nothing under late-bound
    ''' comparison, such as an empty string, yields "", and everything else becomes its text. For
    ''' example, NZ1(DBNull.Value, "x") gives "x" and NZ1(12, "") gives "12".
    ''' </summary>
    Public Function NZ1(ByVal S As Object, ByVal Def As Object) As Object
        'was NZ
        If IsDBNull(S) Then Return Def Else If S = Nothing Then Return "" Else Return S.ToString
    End Function
    ''' <summary>
    ''' Maps DBNull, Nothing and empty text to Nothing and returns any other value as a String.
    ''' Callers compare the result with numbers under late binding, where Nothing counts as 0 and
    ''' digit text is converted. A missing field therefore behaves as 0 in numeric rules and as ""
    ''' in text rules, and non-numeric text makes a numeric comparison throw.
    ''' </summary>
    Public Function NVL(ByVal vVal As Object) As Object

        'upgraded NZ
        If NZ1(vVal, "") = "" Then Return Nothing Else Return vVal.ToString

    End Function
    Private ISL_GRP_NUM As Object
    ''' <summary>
    ''' The checks run in a fixed order and are independent, so each failing check appends its own
    ''' entry and one bad value can produce several. A clean record leaves Error_Index_JP at 0 and
    ''' Error_Message_JP empty. The first checks read the row directly, and the rest call rule
    ''' functions that read the fields loaded by InitGlobalVars.
    ''' </summary>
    Public Sub LogicChecks_Japan(ByVal dr_erroecheck As DataRow)
        ListOfErrors_JP = ""
        Error_Message_JP = ""
        Error_Index_JP = 0


        ' Must run before any rule function is called, since those functions see only the module
        ' fields.
        InitGlobalVars(dr_erroecheck)

        ' NVL turns a missing ID into Nothing, which equals "". An absent ID is therefore reported
        ' here under EDS_ID and again by eG_R1_MAND under OUTL_ID, giving two entries.
        If NVL(dr_erroecheck("OUTL_ID")) = "" Then
            Error_Message_JP = "Outlet number missing"
            Fill_In_List(Error_Message_JP, "EDS_ID")

        End If
        If NVL(dr_erroecheck("LOT_FRONT_RANGE_LK")) = "" Then
            Error_Message_JP = " Outlet does not have Lot Size - Front"
            Fill_In_List(Error_Message_JP, "LOT_FRONT_RANGE_LK")

        End If

        ' Both operands of And are always evaluated. The check fires when the inside-other flag is
        ' 1 and a secondary traffic value above 0 is present; a missing traffic value reads as 0
        ' and passes.
        If NVL(dr_erroecheck("LOCATION_INSIDE_OTHER")) = 1 And NVL(dr_erroecheck("SEC_TRAF_LK")) > 0 Then
            Error_Message_JP = " Outlet has 1 Directional Location with Secondary Traffic count"
            Fill_In_List(Error_Message_JP, "SEC_TRAF_LK")

        End If

        If Utilitarios.NZ(dr_erroecheck("TYPE_OF_OPERATION"), 0) = 0 Then
            Error_Message_JP = ",Outlet has no Type Operation"
            Fill_In_List(Error_Message_JP, "TYPE_OF_OPERATION")

        End If
        ' A missing depth becomes Nothing, which equals 0, so an absent value and an explicit 0
        ' both fire.
        If NVL(dr_erroecheck("LOT_DEPTH_RANGE_LK")) = 0 Then
            Error_Message_JP = ",Outlet does not have Lot Size - Depth"
            Fill_In_List(Error_Message_JP, "LOT_DEPTH_RANGE_LK")

        End If
        ' A missing or zero value in either coordinate produces one entry, and it is recorded
        ' against LONX_NUM even when only LATY_NUM is absent.
        If (NVL(LONX_NUM) = 0) Or (NVL(LATY_NUM) = 0) Then
            Error_Message_JP = ",Outlet has no Latitude or Longitude"
            Fill_In_List(Error_Message_JP, "LONX_NUM")

        End If
        ' NVL returns strings, so + here joins text instead of adding. Flags 1, 0, 0, 0, 0 give
        ' "10000", which compares as 10000 and passes. The check fires only when the joined text
        ' reads as zero, for example "00000", or when every flag is missing.
        If (NVL(LOCATION_CORNER) + NVL(LOCATION_INSIDE_OTHER) + NVL(LOCATION_RESIDENTIAL) + NVL(LOCATION_SHOPPING) + NVL(LOCATION_T_INT)) < 1 Then
            Error_Message_JP = ",Outlet has no Location identified"
            Fill_In_List(Error_Message_JP, "LOT_DEPTH_RANGE_LK")

        End If
        ' Rule functions return a boxed Boolean, and True compares as -1, so "<> 0" means the rule
        ' is broken. OPERATION_TYPE 6 is the value this check reports as closed or under
        ' construction.
        If wD_R61_MAND <> 0 Then
            Error_Message_JP = ",Outlet is Closed or Under Construction"
            Fill_In_List(Error_Message_JP, "TYPE_OF_OPERATION")
        End If
        ' Fires for a type other than 6 whose P1_VOL is below 1 while P1_OFFR_ANS is above 0. For
        ' example, type 1 with volume 0 and answer 1 adds an entry.
        If eD_R89_MAND <> 0 Then
            Error_Message_JP = "Outlet has zero CVS Volume, but Type Operation does not indicate Closed or Under Construction"
            Fill_In_List(Error_Message_JP, "P1_VOL")
        End If

        If eG_R1_MAND <> 0 Then
            Error_Message_JP = "Outlet has no Outlet ID"
            Fill_In_List(Error_Message_JP, "OUTL_ID")
        End If
        If wG_R4_MAND <> 0 Then
            Error_Message_JP = "Outlet has no Address"
            Fill_In_List(Error_Message_JP, "ADDRESS")
        End If
        ' Override checks: wD_R79 and wD_R82 fire above 200, and wD_R80 fires only when a brand
        ' override above 0 lies outside 0.7 to 2.0.
        If wD_R79() <> 0 Then
            Error_Message_JP = "Outlet has Area Score Override greater than 200"
            Fill_In_List(Error_Message_JP, "P1_A_OVRD")
        End If
        If wD_R80() <> 0 Then
            Error_Message_JP = "Outlet has Brand Concept Override less than .7 or greater than 2.0"
            Fill_In_List(Error_Message_JP, "P1_OVRD_B_SCR_B1_NUM")
        End If
        If wD_R82() <> 0 Then
            Error_Message_JP = "Outlet has Operations Score Override greater than 200"
            Fill_In_List(Error_Message_JP, "P1_O_OVRD")
        End If
        ' These range checks overlap wD_R81 at the end of the list. A SAT_HOURS of 25 is reported
        ' here by eD_R41 and again by wD_R81.
        If eD_R40() <> 0 Then
            Error_Message_JP = "Outlet has Monday - Friday Hours Open out of range (Valid range is 1 - 24)"
            Fill_In_List(Error_Message_JP, "MON_FRI_HOURS")
        End If
        If eD_R41() <> 0 Then
            Error_Message_JP = "Outlet has Saturday Hours Open out of range (Valid range is 0 - 24)"
            Fill_In_List(Error_Message_JP, "SAT_HOURS")
        End If
        If eD_R42() <> 0 Then
            Error_Message_JP = "Outlet has Sunday Hours Open out of range (Valid range is 0 - 24)"
            Fill_In_List(Error_Message_JP, "SUN_HOURS")
        End If
        If eD_R44() <> 0 Then
            Error_Message_JP = "Outlet has Number of Regular Registers out of range (Valid range is 0-99)"
            Fill_In_List(Error_Message_JP, "REGULAR_REGISTER_CNT")
        End If
        If eD_R45() <> 0 Then
            Error_Message_JP = "Outlet has Sales Area out of range (Valid range is 0 - 99999)"
            Fill_In_List(Error_Message_JP, "SALES_AREA_SIZE")
        End If
        If eD_R46() <> 0 Then
            Error_Message_JP = "Outlet has Number of Cooler Doors out of range (Valid range is 0 - 99)"
            Fill_In_List(Error_Message_JP, "REFRIGERATOR_DOOR_CNT")
        End If
        If eD_R47() <> 0 Then
            Error_Message_JP = "Outlet has Number of Express Registers out of range (Valid range is 0 - 99)"
            Fill_In_List(Error_Message_JP, "EXPRESS_REGISTER_CNT")
        End If
        If eD_R48() <> 0 Then
            Error_Message_JP = "Outlet has Number of Dedicated Parking Spaces out of range (Valid range is 0 - 999)"
            Fill_In_List(Error_Message_JP, "DEDICATED_PARKING_CNT")
        End If
        If eD_R49() <> 0 Then
            Error_Message_JP = "Outlet has Open Case Width out of range (Valid range is 0 - 99)"
            Fill_In_List(Error_Message_JP, "OPEN_CASE_WIDTH")
        End If
        If eD_R50() <> 0 Then
            Error_Message_JP = "Outlet has Number of Freezer Doors out of range (Valid range is 0 - 99)"
            Fill_In_List(Error_Message_JP, "FREEZER_DOOR_CNT")
        End If
        If eD_R51() <> 0 Then
            Error_Message_JP = "Outlet has Egg Price out of range (Valid range is 0 - 999)"
            Fill_In_List(Error_Message_JP, "PRICE_EGG")
        End If
        If eD_R52() <> 0 Then
            Error_Message_JP = "Outlet has Milk Price out of range (Valid range is 0 - 999)"
            Fill_In_List(Error_Message_JP, "PRICE_MILK")
        End If
        If eD_R53() <> 0 Then

            Error_Message_JP = "Outlet has Bread Price out of range (Valid range is 0 - 999)"
            Fill_In_List(Error_Message_JP, "PRICE_BREAD")
        End If
        ' A missing operation type reads as 0, which is below 6, so such a record is treated as
        ' open and needs some manned hours.
        If eD_R67() <> 0 Then
            Error_Message_JP = "Outlet is not Closed or Under Construction, but Manned Hours are zero (0)"

            Fill_In_List(Error_Message_JP, "MON_FRI_HOURS")
        End If
        If eD_R72() <> 0 Then
            Error_Message_JP = "Outlet has CVS Volume with no Type Business"
            Fill_In_List(Error_Message_JP, "TYPE_BUSINESS_LK")
        End If
        ' Reports a mismatch between the frozen-food offer and the freezer door count. For
        ' example, an offer with zero doors fires, as do doors with no offer.
        If wD_R12() <> 0 Then
            Error_Message_JP = "Outlet has one but not both of the following:  Frozen Food Product Offered, Freezer Doors"
            Fill_In_List(Error_Message_JP, "FROZEN_OFFR")
        End If
        If wD_R16() <> 0 Then
            Error_Message_JP = "Outlet has no Registers"
            Fill_In_List(Error_Message_JP, "REGULAR_REGISTER_CNT")
        End If
        If wD_R18() <> 0 Then
            Error_Message_JP = "Outlet has no Egg Price"
            Fill_In_List(Error_Message_JP, "PRICE_EGG")
        End If
        ' The offer values are joined as text, so this fires only when every offer reads as zero
        ' or is missing.
        If wD_R21() <> 0 Then
            Error_Message_JP = "Outlet has no Products Offered"
            Fill_In_List(Error_Message_JP, "SWEETS_OFFR")
        End If
        If wD_R23() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Accessibility"
            Fill_In_List(Error_Message_JP, "ACC_RATE")
        End If
        If wD_R24() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Building Appearance"
            Fill_In_List(Error_Message_JP, "BUILDING_APPEARANCE_RATE")
        End If
        If wD_R25() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Visibility"
            Fill_In_List(Error_Message_JP, "VIS_RATE")
        End If
        If wD_R26() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Cleanness"
            Fill_In_List(Error_Message_JP, "CLEANNESS_RATE")
        End If

        If wD_R27() <> 0 Then
            Error_Message_JP = "Outlet has no Selling Space"
            Fill_In_List(Error_Message_JP, "SALES_AREA_SIZE")
        End If
        If wD_R29() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Apparatus / Utensils"
            Fill_In_List(Error_Message_JP, "APPARATUS_UTENSIL_RATE")
        End If

        If wD_R30() <> 0 Then
            Error_Message_JP = "Outlet has no Dedicated Parking Spaces"
            Fill_In_List(Error_Message_JP, "DEDICATED_PARKING_CNT")
        End If
        If wD_R31() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Neatness of Item Display"
            Fill_In_List(Error_Message_JP, "NEATNESS_OF_ITEM_DISPLAY_RATE")
        End If
        If wD_R32() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Out of Stock"
            Fill_In_List(Error_Message_JP, "OUT_OF_STOCK_RATING")
        End If
        If wD_R33() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Inside Promotion / Merchandising"
            Fill_In_List(Error_Message_JP, "INSIDE_PROMO_MERCH_RATE")
        End If
        If wD_R34() <> 0 Then
            Error_Message_JP = "Outlet does not have a rating for Price Card Display"
            Fill_In_List(Error_Message_JP, "PRICE_CARD_DISPLAY_RATE")
        End If
        ' Which bread field is paired with PRICE_BREAD depends on MainModule.Version; see wD_R8.
        If wD_R8() <> 0 Then
            Error_Message_JP = "Outlet has one but not both of the following:  Bread Product Offered, Bread Price"
            Fill_In_List(Error_Message_JP, "BREAD_PRODUCTS_RATE")
        End If
        If wD_R81() <> 0 Then
            Error_Message_JP = "Outlet has Hours Open greater than 24"
            Fill_In_List(Error_Message_JP, "MON_FRI_HOURS")
        End If
    End Sub
    ''' <summary>
    ''' Monday to Friday hours must be 1 to 24, so a missing value, read as 0, fails here, while the
    ''' Saturday and Sunday rules accept 0.
    ''' </summary>
    Public Function eD_R40() '1Hours Open, Monday_Friday'
        eD_R40 = (NVL(MON_FRI_HOURS) > 24) Or (NVL(MON_FRI_HOURS) < 1)
    End Function
    Public Function eD_R41() '2Hours Open, Saturday'
        eD_R41 = (NVL(SAT_HOURS) > 24) Or (NVL(SAT_HOURS) < 0)
    End Function
    Public Function eD_R42() '3Hours Open, Sunday'
        eD_R42 = (NVL(SUN_HOURS) > 24) Or (NVL(SUN_HOURS) < 0)
    End Function
    ''' <summary>
    ''' eD_R44 through eD_R53 share one pattern: True when the value is below 0 or above its own
    ''' upper limit. A missing value reads as 0 and passes.
    ''' </summary>
    Public Function eD_R44() '5Number of Regular Registers'
        eD_R44 = (NVL(REGULAR_REGISTER_CNT) > 99) Or (NVL(REGULAR_REGISTER_CNT) < 0)
    End Function
    Public Function eD_R45() '6Sales Area'
        eD_R45 = (NVL(SALES_AREA_SIZE) > 99999) Or (NVL(SALES_AREA_SIZE) < 0)
    End Function
    Public Function eD_R46() '7Number of Cooler Doors'
        eD_R46 = (NVL(REFRIGERATOR_DOOR_CNT) > 99) Or (NVL(REFRIGERATOR_DOOR_CNT) < 0)
    End Function
    Public Function eD_R47() '7Number of Express Registers'
        eD_R47 = (NVL(EXPRESS_REGISTER_CNT) > 99) Or (NVL(EXPRESS_REGISTER_CNT) < 0)
    End Function
    Public Function eD_R48() '9Number of Dedicated Parking Spaces'
        eD_R48 = (NVL(DEDICATED_PARKING_CNT) > 999) Or (NVL(DEDICATED_PARKING_CNT) < 0)
    End Function
    Public Function eD_R49() '9Open Case Width'
        eD_R49 = (NVL(OPEN_CASE_WIDTH) > 99) Or (NVL(OPEN_CASE_WIDTH) < 0)
    End Function
    Public Function eD_R50() '9Number of Freezer Doors'
        eD_R50 = (NVL(FREEZER_DOOR_CNT) > 99) Or (NVL(FREEZER_DOOR_CNT) < 0)
    End Function
    Public Function eD_R51() '10Egg Price'
        eD_R51 = (NVL(PRICE_EGG) > 999) Or (NVL(PRICE_EGG) < 0)
    End Function
    Public Function eD_R52() '10Milk Price'
        eD_R52 = (NVL(PRICE_MILK) > 999) Or (NVL(PRICE_MILK) < 0)
    End Function
    Public Function eD_R53() '10Bread Price'
        eD_R53 = (NVL(PRICE_BREAD) > 999) Or (NVL(PRICE_BREAD) < 0)
    End Function

    ''' <summary>
    ''' Fires when P1_BR_NAME is missing or contains only spaces, since Trim of Nothing gives "".
    ''' </summary>
    Public Function eD_R64() '14Primary Traffic_Location'
        eD_R64 = Trim(NVL(P1_BR_NAME)) = ""
    End Function
    ''' <summary>
    ''' True for OPERATION_TYPE 6 when STRAT_LK is not 3. STRAT_LK is never loaded, so it reads as 0
    ''' and satisfies the second part whenever the type is 6.
    ''' </summary>
    Public Function eD_R65_MAND() '15Brand Code, Mandatory_Type Business'
        eD_R65_MAND = (NVL(OPERATION_TYPE) = 6) And (NVL(STRAT_LK) <> 3)
    End Function
    ''' <summary>
    ''' True when OPERATION_TYPE is below 6 and PRI_TRAF_LK is below 1. A missing type reads as 0
    ''' and counts as below 6.
    ''' </summary>
    Public Function eD_R66() '16Hours Open, Monday_Friday, Mandatory'
        eD_R66 = (NVL(OPERATION_TYPE) < 6) And (NVL(PRI_TRAF_LK) < 1)
    End Function
    ''' <summary>
    ''' Val converts each text to a number so that + adds; on NVL's strings alone, + would join
    ''' them. For example, type 2 with hours 0, 0 and 0 sums to 0 and fires, and missing hours also
    ''' count as 0.
    ''' </summary>
    Public Function eD_R67() '16Hours Open, Monday_Friday'
        eD_R67 = (NVL(OPERATION_TYPE) < 6) And (Val(NVL(MON_FRI_HOURS)) + Val(NVL(SAT_HOURS)) + Val(NVL(SUN_HOURS)) = 0)
    End Function

    ''' <summary>
    ''' Secondary traffic without primary traffic: SEC_TRAF_LK above 0 while PRI_TRAF_LK is 0 or
    ''' missing.
    ''' </summary>
    Public Function eD_R69() '18Primary_Secondary Traffic'
        eD_R69 = (NVL(SEC_TRAF_LK) > 0) And (NVL(PRI_TRAF_LK) = 0)
    End Function
    ''' <summary>
    ''' True when a type-6 outlet still reports a P1_VOL above 0.
    ''' </summary>
    Public Function eD_R71() '20Type Business'
        eD_R71 = (NVL(OPERATION_TYPE) = 6) And (NVL(P1_VOL) > 0)
    End Function
    Public Function eD_R72() '20Type Business'

        ' A missing TYPE_BUSINESS_LK reads as 0 and counts as below 1, so any positive volume
        ' without a business type fires.
        eD_R72 = (NVL(TYPE_BUSINESS_LK) < 1) And (NVL(P1_VOL) > 0)

    End Function
    Public Function eD_R89_MAND() '35CVS Volume, Mandatory'
        eD_R89_MAND = (NVL(OPERATION_TYPE) <> 6) And (NVL(P1_VOL) < 1) And (NVL(P1_OFFR_ANS) > 0)
    End Function

    ''' <summary>
    ''' True when a volume above 0 has a P1_OFFR_ANS other than 1, including a missing answer, which
    ''' reads as 0.
    ''' </summary>
    Public Function eD_R90_MAND() '36CVS Volume Answered, Mandatory'
        eD_R90_MAND = (NVL(P1_OFFR_ANS) <> 1) And (NVL(P1_VOL) > 0)
    End Function
    ''' <summary>
    ''' A missing ID becomes Nothing, which equals 0, so this fires for both an absent ID and a
    ''' literal 0.
    ''' </summary>
    Public Function eG_R1_MAND() '1ID, Mandatory'
        eG_R1_MAND = (NVL(OUTL_ID) = 0)
    End Function

    ''' <summary>
    ''' One-but-not-both test. For example, FROZEN_OFFR 1 and FREEZER_DOOR_CNT 0 join to "10", which
    ''' is above 0, and the pair is not both positive, so the rule fires; 1 and 4 do not fire.
    ''' </summary>
    Public Function wD_R12() '1OR, One Not All-Type Product Correct Answer if type of operation is not closed_Product_Reason: Conditional'
        wD_R12 = ((NVL(FROZEN_OFFR) + NVL(FREEZER_DOOR_CNT)) > 0) And
        (Not ((NVL(FROZEN_OFFR) > 0) And (NVL(FREEZER_DOOR_CNT) > 0)))
    End Function
    ''' <summary>
    ''' Fires only when both regular and express register counts are 0 or missing.
    ''' </summary>
    Public Function wD_R16() '2AND_None-Regular Register'
        wD_R16 = (NVL(REGULAR_REGISTER_CNT) = 0) And (NVL(EXPRESS_REGISTER_CNT) = 0)
    End Function
    Public Function wD_R18() '2None-Egg Price'
        wD_R18 = (NVL(PRICE_EGG) = 0)
    End Function
    Public Function wD_R21() '5None-Product Offered'
        ' SHIOBOSHI_OFFR is never loaded, so it stays Nothing and contributes no text to the join.
        wD_R21 = (NVL(SWEETS_OFFR) + NVL(BEVERAGES_OFFR) + NVL(SPICES_OFFR) + NVL(DAIRY_OFFR) + NVL(SEAWEEDS_OFFR) + NVL(BREAD_OFFR) + NVL(MEAT_OFFR) + NVL(FROZEN_OFFR) + NVL(PRODUCE_OFFR) + NVL(SHIOBOSHI_OFFR) + NVL(DELI_OFFR)) = 0
    End Function
    ''' <summary>
    ''' wD_R23 through wD_R34 each fire when their single rating or count is 0 or missing.
    ''' </summary>
    Public Function wD_R23() '6None-Accessibility'
        wD_R23 = (NVL(ACC_RATE) = 0)
    End Function
    Public Function wD_R24() '6None-Building Appearance'
        wD_R24 = (NVL(BUILDING_APPEARANCE_RATE) = 0)
    End Function
    Public Function wD_R25() '6None-Visability'
        wD_R25 = (NVL(VIS_RATE) = 0)
    End Function
    Public Function wD_R26() '6None-Cleanness'
        wD_R26 = (NVL(CLEANNESS_RATE) = 0)
    End Function
    ''' <summary>
    ''' Tests SALES_AREA_SIZE, which LogicChecks_Japan reports as selling space.
    ''' </summary>
    Public Function wD_R27() '6None-How Many Display Cases'
        wD_R27 = (NVL(SALES_AREA_SIZE) = 0)
    End Function
    Public Function wD_R29() '6Apparatus_Utensils'
        wD_R29 = (NVL(APPARATUS_UTENSIL_RATE) = 0)
    End Function
    Public Function wD_R30() '6None-Parking Spaces'
        wD_R30 = (NVL(DEDICATED_PARKING_CNT) = 0)
    End Function
    Public Function wD_R31() '6none-Neatness'
        wD_R31 = (NVL(NEATNESS_OF_ITEM_DISPLAY_RATE) = 0)
    End Function
    Public Function wD_R32() '6None-Stock'
        wD_R32 = (NVL(OUT_OF_STOCK_RATING) = 0)
    End Function
    Public Function wD_R33() '6None-Promotion'
        wD_R33 = (NVL(INSIDE_PROMO_MERCH_RATE) = 0)
    End Function
    Public Function wD_R34() '6None-Price'
        wD_R34 = (NVL(PRICE_CARD_DISPLAY_RATE) = 0)
    End Function

    Public Function wD_R61_MAND() '13Type of Operation Closed_Mandatory'
        wD_R61_MAND = (NVL(OPERATION_TYPE) = 6)
    End Function
    ''' <summary>
    ''' The comparison LOCATION_CORNER = 1 is evaluated first, and NVL receives its Boolean result.
    ''' The rule is True when that comparison is True and SEC_TRAF_LK is 0 or missing.
    ''' </summary>
    Public Function wD_R68_MAND() '16Corner_Secondary Traffic'
        wD_R68_MAND = (NVL(LOCATION_CORNER = 1)) And (NVL(SEC_TRAF_LK) = 0)
    End Function
    Public Function wD_R79() '27Area Score Override'
        wD_R79 = NVL(P1_A_OVRD) > 200
    End Function
    Public Function wD_R8() '3OAND_Products Offered Without Bread Price'
        ' From version 5, BREAD_PRODUCTS_RATE is paired with PRICE_BREAD; earlier versions use
        ' BREAD_OFFR. Either way the rule fires when exactly one of the pair is positive.
        If MainModule.Version >= 5 Then
            wD_R8 = (NVL(BREAD_PRODUCTS_RATE) + NVL(PRICE_BREAD) > 0) And (Not ((NVL(BREAD_PRODUCTS_RATE) > 0) And (NVL(PRICE_BREAD) > 0)))
        Else
            wD_R8 = (NVL(BREAD_OFFR) + NVL(PRICE_BREAD) > 0) And (Not ((NVL(BREAD_OFFR) > 0) And (NVL(PRICE_BREAD) > 0)))
        End If
    End Function
    Public Function wD_R80() '28Brand Concept Score Override'
        ' A value of 0 or a missing value means no override and passes. For example, 0.5 and 2.5
        ' fire, while 1.2 does not.
        wD_R80 = (NVL(P1_OVRD_B_SCR_B1_NUM) > 0) And ((NVL(P1_OVRD_B_SCR_B1_NUM) < 0.7) Or (NVL(P1_OVRD_B_SCR_B1_NUM) > 2))
    End Function
    Public Function wD_R81() '36Hours Open greater than 24'
        ' Repeats the upper-bound part of eD_R40, eD_R41 and eD_R42, so any day above 24 is
        ' reported twice.
        wD_R81 = (NVL(MON_FRI_HOURS) > 24) Or (NVL(SAT_HOURS) > 24) Or (NVL(SUN_HOURS) > 24)
    End Function
    Public Function wD_R82() '29Operation Score Override'
        wD_R82 = (NVL(P1_O_OVRD) > 200)
    End Function
    Public Function wG_R4_MAND() '2Address, Mandatory'
        ' An address of only spaces counts as missing, because it is trimmed before the comparison
        ' with "".
        wG_R4_MAND = Trim(NVL(ADDRESS)) = ""
    End Function

End Module
