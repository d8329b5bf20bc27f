' Turns one outlet survey row and one market row into four integer category scores: facility,
' merchandising, price and traffic. InitGlobalVarsJP copies the outlet row (drVarScr) and the
' market row (drMKT) into module-level variables. A tree of private point functions then reads
' only those variables, summing weighted sub-scores up to the four P1VSn_VAR_SCR_Result functions.
' Calc_JP_Scores_2012 returns the scores for one row in an array, CalcHokkaidoScores writes them
' for every qualifying row of a tactic into VVSR_PROCESSING, and InIAS only loads the state.
' InitGlobalVarsJP must run for the current rows before any score is read, and several branches
' depend on Version1.
Imports MySql.Data.MySqlClient
Module Japan
    Dim con As New MySqlConnection
    Dim cmd As New MySqlCommand
    Dim da As New MySqlDataAdapter
    ''' <summary>
    ''' Holds the OUTL_TAC rows of the tactic being processed by CalcHokkaidoScores; it is disposed
    ''' when that procedure ends.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Holds the result of the MKT query; only its first row is used, and that row is kept in
    ''' drMKT.
    ''' </summary>
    Dim dtMKT As New DataTable


    Dim ds As New DataSet
    ''' <summary>
    ''' The outlet row currently being scored. After reassigning it, InitGlobalVarsJP must be called
    ''' again, or the module variables still hold the previous row's values.
    ''' </summary>
    Dim drVarScr As DataRow
    Dim drD As DataRow
    ''' <summary>
    ''' Market row whose averages and deviations feed the relative scores. It keeps its last
    ''' assignment between calls when a later MKT query returns no rows.
    ''' </summary>
    Dim drMKT As DataRow
    ''' <summary>
    ''' Returns Nothing for a database null and the value itself otherwise; parameter and result are
    ''' late-bound Objects.
    ''' </summary>
    Private Function NVL(ByVal vVal)
        If IsDBNull(vVal) Then
            Return Nothing
        Else
            Return vVal
        End If
    End Function
    '*******************************************
    '* Vars Not Calculated by DORVANEX Model
    Private PEDESTRIAN_TRAFFIC, P2_OFFR_ANS, LOT_FRONT_RANGE_LK, LOT_DEPTH_RANGE_LK, STREET_TYPE_LK, _
            EX_TYPE_BUSINESS_ABBR_TEXT, ACC_RATE, VIS_RATE, BUILDING_APPEARANCE_RATE, _
            D_ETH1_CNT, D_DMD_ID, D_DMD_TXT, D_ETH2_CNT, D_ETH3_CNT, CLNT_OUTL_ID, _
            D_ETH4_CNT, D_ETH5_CNT, D_FEM_CNT, D_HSEHLD_CNT, D_LATY_NUM, D_LONX_NUM, _
            D_MALE_CNT, D_MED_HH_INC_AMT, D_MULTI_DWELL_CNT, D_TAC_ID, D_AGE1_CNT, _
            D_AGE2_CNT, LICENSE_RICE, FF_FRIED_CHICKEN, FF_NOODLES, FF_OTHER, FF_HOTCHEF, LUXURY_GOODS_OFFR, MISC_GOODS_OFFR, _
            EX_COMPANY_OUTLET, ADDRESS, P1_VOL, P2_VOL, P1_OFFR_ANS, P3_VOL, D_EMP_CNT, _
            D_ENROLL1_CNT, D_ENROLL2_CNT, D_ENROLL3_CNT, D_AUTO_CNT, D_PED_CNT, _
            D_DSL_AUTO_CNT, D_ETH_GRP_LK, D_AREA, D_AGE6_CNT, D_TAXI_CNT, OPERATION_TYPE, _
            D_AGE3_CNT, D_AGE4_CNT, D_AGE5_CNT, TAC_ID, STRAT_LK, CLEANNESS_RATE, _
            CLNT_OUTL_ANS, P4_VOL, P5_VOL, TYPE_BUSINESS_LK, CLERK_SERVICE_RATE, _
            SEAWEEDS_OFFR, BREAD_OFFR, BREAD_PRODUCTS_RATE, MEAT_OFFR, FROZEN_OFFR, _
            PRODUCE_OFFR, DELI_OFFR, P3_OFFR_ANS, P4_OFFR_ANS, P5_OFFR_ANS, _
            PRICE_CARD_DISPLAY_RATE, APPARATUS_UTENSIL_RATE, P1_BR_NAME, P2_BR_NAME, _
            P3_BR_NAME, P4_BR_NAME, P5_BR_NAME, MON_FRI_HOURS, SRVY_DATE, SAT_HOURS, _
            P1_O_OVRD, LATY_NUM, LONX_NUM, NEW_ALTER_CLOSE_LK, OUTL_ID, SUBURB, OUTL_NAME, _
            P1_A_OVRD, P2_OVRD_A_SCR, P3_OVRD_A_SCR, P4_OVRD_A_SCR, SHUKEI_CODE, _
            P5_OVRD_A_SCR, P1_OVRD_B_SCR_B1_NUM, P2_OVRD_B_SCR_B1_NUM, _
            P3_OVRD_B_SCR_B1_NUM, P4_OVRD_B_SCR_B1_NUM, P5_OVRD_B_SCR_B1_NUM, _
            NEATNESS_OF_ITEM_DISPLAY_RATE, REGION_CODE, EX_BRAND_CODE, SEC_TRAF_LK, _
            LOCATION_CORNER, LICENSE_TOBACCO, LICENSE_LIQUOR, GONDOLA_SIZE_BENTO, _
            GONDOLA_SIZE_FRESH_MEAT, GONDOLA_SIZE_ROOM_TEMP_LIQUORS, MULTIMEDIA_STATION_OFFR, _
            UTILITY_PMT_OFFR, ATM_OFFR, FF_ODEN, FF_HAMBURGER, PRICE_HAPPO_SHU, _
            PRICE_RICE, PRICE_EGG, PRICE_MILK, PRICE_BREAD, OUT_OF_STOCK_RATING, _
            INSIDE_PROMO_MERCH_RATE, GONDOLA_SIZE_PRODUCE, _
            GONDOLA_SIZE_FRESH_FISH, GONDOLA_SIZE_DAIRY, LOCATION_T_INT, _
            LOCATION_INSIDE_OTHER, LOCATION_SHOPPING, LOCATION_RESIDENTIAL, PRI_TRAF_LK, _
            SUN_HOURS, DAY_CLOSED_PER_WEEK, SALES_AREA_SIZE, REGULAR_REGISTER_CNT, _
            EXPRESS_REGISTER_CNT, FREEZER_DOOR_CNT, REFRIGERATOR_DOOR_CNT, _
            OPEN_CASE_WIDTH, GONDOLA_SIZE_DELI, GONDOLA_SIZE_COOKED_NOODLES, _
            PROX_SUBWAY_RAIL_RATE, PROXIMITY_SCHOOLS_RATE, PROXIMITY_MAJOR_PARKING_RATE, _
            PROXIMITY_OTHER_RATE, DEDICATED_PARKING_CNT, CURB_PARKING_RATE, _
            PARKING_ACCESS_FRONT_CODE, PARKING_ACCESS_SIDE_CODE, DATE_OPENED, DATE_REHAB, _
            DATE_CLOSED, SALES_LAST_YEAR, SALES_TWO_YEARS_AGO, COMMENT_TXT, SWEETS_OFFR, _
            BEVERAGES_OFFR, SPICES_OFFR, DAIRY_OFFR, _
            EX_TERRITORY, EX_CARDTYPE, EX_SUBURB_CODE, EX_TYPE_BUSINESS_NAME_TEXT, _
            EX_OLD_CHAINCODE, EX_ORIG_OUTLET, EX_SHUKEI_NAME_TXT, EX_REGION_NAME_TXT, _
            EX_KANJI_BRAND, FRONT_STREET_LANE_CNT, SIDE_STREET_LANE_CNT, _
            PARKING_ENTRANCES_CNT, PARKING_CONVENIENCE_RATE, MAILBOX_OFFR, _
            FF_MUSHI_MANJU, SHIOBOSHI_OFFR, BENTO_OFFR, RAW_NOODLES_OFFR, ICECREAM_OFFR, _
            MKT_AVG_DEDICATED_PARKING_CNT, MKT_AVG_FREEZER_DOOR_CNT, _
            MKT_AVG_OPEN_CASE_WIDTH, MKT_AVG_PRICE_BREAD, MKT_AVG_PRICE_EGG, _
            MKT_AVG_PRICE_HAPPOSHU, MKT_AVG_PRICE_MILK, MKT_AVG_PRICE_RICE, _
            MKT_AVG_REFRIGERATOR_DOOR_CNT, MKT_AVG_SALES_AREA_SIZE, _
            MKT_AVG_HOTCHEF_WIDTH, MKT_Cntry_Code, MKT_DISTRIB_MEAN, MKT_DISTRIB_STDEV, _
            MKT_STD_PRICE_BREAD, MKT_STD_PRICE_EGG, MKT_STD_PRICE_HAPPOSHU, _
            MKT_STD_PRICE_MILK, MKT_STD_PRICE_RICE, HOTCHEF_SALES, HOTCHEF_BUSSINESS_DAYS, _
            HOTCHEF_WIDTH, HOTCHEF_EAT_IN, HOTCHEF_FRESH_COFFEE, HOTCHEF_BAKERY, _
            HOTCHEF_TYPE


    ''' <summary>
    ''' Rounds half up by adding 0.5 and flooring with Int, scaling by 10^places first. Example:
    ''' 3.14159 at 2 places gives Int(314.159 + 0.5) = 314, then 314 / 100 = 3.14. At 0 places 2.5
    ''' becomes 3, and -2.5 becomes -2 because Int floors toward negative infinity.
    ''' </summary>
    Private Function DORVANEXRound(ByVal vVal, ByVal vDecPlaces)
        If vDecPlaces = 0 Then
            DORVANEXRound = Int(vVal + 0.5)
        Else
            Dim temp
            temp = 10 ^ vDecPlaces
            DORVANEXRound = Int(vVal * temp + 0.5) / temp
        End If
    End Function
    ''' <summary>
    ''' Fills every module variable the point functions read, from drVarScr (survey columns) and
    ''' drMKT (market columns), then returns True. Both rows must be assigned beforehand. A column
    ''' name missing from either row makes the DataRow indexer throw, which stops the load partway.
    ''' </summary>
    Private Function InitGlobalVarsJP()

        ' Each survey column is passed to NZ with 0 as its second argument. Text columns such as
        ' ADDRESS, OUTL_NAME and COMMENT_TXT are handled the same way.
        PEDESTRIAN_TRAFFIC = NZ(drVarScr("PEDESTRIAN_TRAFFIC"), 0)
        LICENSE_RICE = NZ(drVarScr("LICENSE_RICE"), 0)
        FF_FRIED_CHICKEN = NZ(drVarScr("FF_FRIED_CHICKEN"), 0)
        FF_NOODLES = NZ(drVarScr("FF_NOODLES"), 0)
        FF_OTHER = NZ(drVarScr("FF_OTHER"), 0)
        FF_HOTCHEF = NZ(drVarScr("FF_HOTCHEF"), 0)
        LUXURY_GOODS_OFFR = NZ(drVarScr("LUXURY_GOODS_OFFR"), 0)
        MISC_GOODS_OFFR = NZ(drVarScr("MISC_GOODS_OFFR"), 0)
        ADDRESS = NZ(drVarScr("ADDRESS"), 0)
        P1_VOL = NZ(drVarScr("P1_VOL"), 0)
        P2_VOL = NZ(drVarScr("P2_VOL"), 0)
        P1_OFFR_ANS = NZ(drVarScr("P1_OFFR_ANS"), 0)
        P3_VOL = NZ(drVarScr("P3_VOL"), 0)
        P2_OFFR_ANS = NZ(drVarScr("P2_OFFR_ANS"), 0)
        LOT_FRONT_RANGE_LK = NZ(drVarScr("LOT_FRONT_RANGE_LK"), 0)
        LOT_DEPTH_RANGE_LK = NZ(drVarScr("LOT_DEPTH_RANGE_LK"), 0)
        STREET_TYPE_LK = NZ(drVarScr("STREET_TYPE_LK"), 0)
        EX_TYPE_BUSINESS_ABBR_TEXT = NZ(drVarScr("EX_TYPE_BUSINESS_ABBR_TEXT"), 0)
        ACC_RATE = NZ(drVarScr("ACC_RATE"), 0)
        VIS_RATE = NZ(drVarScr("VIS_RATE"), 0)
        BUILDING_APPEARANCE_RATE = NZ(drVarScr("BUILDING_APPEARANCE_RATE"), 0)
        CLNT_OUTL_ID = NZ(drVarScr("CLNT_OUTL_ID"), 0)
        ' The columns TYPE_OF_OPERATION and TAC_TYPE are loaded into OPERATION_TYPE and TAC_ID, so
        ' here the variable names differ from the column names.
        OPERATION_TYPE = NZ(drVarScr("TYPE_OF_OPERATION"), 0)
        TAC_ID = NZ(drVarScr("TAC_TYPE"), 0)
        CLEANNESS_RATE = NZ(drVarScr("CLEANNESS_RATE"), 0)
        TYPE_BUSINESS_LK = NZ(drVarScr("TYPE_BUSINESS_LK"), 0)
        CLERK_SERVICE_RATE = NZ(drVarScr("CLERK_SERVICE_RATE"), 0)
        SEAWEEDS_OFFR = NZ(drVarScr("SEAWEEDS_OFFR"), 0)
        BREAD_OFFR = NZ(drVarScr("BREAD_OFFR"), 0)
        BREAD_PRODUCTS_RATE = NZ(drVarScr("BREAD_PRODUCTS_RATE"), 0)
        FROZEN_OFFR = NZ(drVarScr("FROZEN_OFFR"), 0)
        PRODUCE_OFFR = NZ(drVarScr("PRODUCE_OFFR"), 0)
        DELI_OFFR = NZ(drVarScr("DELI_OFFR"), 0)
        MEAT_OFFR = NZ(drVarScr("MEAT_OFFR"), 0)
        P3_OFFR_ANS = NZ(drVarScr("P3_OFFR_ANS"), 0)
        PRICE_CARD_DISPLAY_RATE = NZ(drVarScr("PRICE_CARD_DISPLAY_RATE"), 0)
        APPARATUS_UTENSIL_RATE = NZ(drVarScr("APPARATUS_UTENSIL_RATE"), 0)
        P1_BR_NAME = NZ(drVarScr("P1_BR_NAME"), 0)
        P2_BR_NAME = NZ(drVarScr("P2_BR_NAME"), 0)
        P3_BR_NAME = NZ(drVarScr("P3_BR_NAME"), 0)
        P4_BR_NAME = NZ(drVarScr("P4_BR_NAME"), 0)
        MON_FRI_HOURS = NZ(drVarScr("MON_FRI_HOURS"), 0)
        SRVY_DATE = NZ(drVarScr("SRVY_DATE"), 0)
        SAT_HOURS = NZ(drVarScr("SAT_HOURS"), 0)
        P1_O_OVRD = NZ(drVarScr("P1_O_OVRD"), 0)
        LATY_NUM = NZ(drVarScr("LATY_NUM"), 0)
        LONX_NUM = NZ(drVarScr("LONX_NUM"), 0)
        NEW_ALTER_CLOSE_LK = NZ(drVarScr("NEW_ALTER_CLOSE_LK"), 0)
        OUTL_ID = NZ(drVarScr("OUTL_ID"), 0)
        SUBURB = NZ(drVarScr("SUBURB"), 0)
        OUTL_NAME = NZ(drVarScr("OUTL_NAME"), 0)
        P1_A_OVRD = NZ(drVarScr("P1_A_OVRD"), 0)
        SHUKEI_CODE = NZ(drVarScr("SHUKEI_CODE"), 0)
        NEATNESS_OF_ITEM_DISPLAY_RATE = NZ(drVarScr("NEATNESS_OF_ITEM_DISPLAY_RATE"), 0)
        REGION_CODE = NZ(drVarScr("REGION_CODE"), 0)
        EX_BRAND_CODE = NZ(drVarScr("EX_BRAND_CODE"), 0)
        SEC_TRAF_LK = NZ(drVarScr("SEC_TRAF_LK"), 0)
        LOCATION_CORNER = NZ(drVarScr("LOCATION_CORNER"), 0)
        LICENSE_TOBACCO = NZ(drVarScr("LICENSE_TOBACCO"), 0)
        LICENSE_LIQUOR = NZ(drVarScr("LICENSE_LIQUOR"), 0)
        GONDOLA_SIZE_BENTO = NZ(drVarScr("GONDOLA_SIZE_BENTO"), 0)
        GONDOLA_SIZE_FRESH_MEAT = NZ(drVarScr("GONDOLA_SIZE_FRESH_MEAT"), 0)
        ' This is the only survey column given 1 instead of 0 as NZ's second argument.
        ' LiquorSize_Pts turns a value of 1 into 2 points (1.5 after scaling) when a liquor
        ' license is recorded.
        GONDOLA_SIZE_ROOM_TEMP_LIQUORS = NZ(drVarScr("GONDOLA_SIZE_ROOM_TEMP_LIQUORS"), 1)
        MULTIMEDIA_STATION_OFFR = NZ(drVarScr("MULTIMEDIA_STATION_OFFR"), 0)
        UTILITY_PMT_OFFR = NZ(drVarScr("UTILITY_PMT_OFFR"), 0)
        ATM_OFFR = NZ(drVarScr("ATM_OFFR"), 0)
        FF_ODEN = NZ(drVarScr("FF_ODEN"), 0)
        FF_HAMBURGER = NZ(drVarScr("FF_HAMBURGER"), 0)
        PRICE_HAPPO_SHU = NZ(drVarScr("PRICE_HAPPO_SHU"), 0)
        PRICE_RICE = NZ(drVarScr("PRICE_RICE"), 0)
        PRICE_EGG = NZ(drVarScr("PRICE_EGG"), 0)
        PRICE_MILK = NZ(drVarScr("PRICE_MILK"), 0)
        PRICE_BREAD = NZ(drVarScr("PRICE_BREAD"), 0)
        OUT_OF_STOCK_RATING = NZ(drVarScr("OUT_OF_STOCK_RATING"), 0)
        INSIDE_PROMO_MERCH_RATE = NZ(drVarScr("INSIDE_PROMO_MERCH_RATE"), 0)
        GONDOLA_SIZE_PRODUCE = NZ(drVarScr("GONDOLA_SIZE_PRODUCE"), 0)
        GONDOLA_SIZE_FRESH_FISH = NZ(drVarScr("GONDOLA_SIZE_FRESH_FISH"), 0)
        GONDOLA_SIZE_DAIRY = NZ(drVarScr("GONDOLA_SIZE_DAIRY"), 0)
        LOCATION_T_INT = NZ(drVarScr("LOCATION_T_INT"), 0)
        LOCATION_INSIDE_OTHER = NZ(drVarScr("LOCATION_INSIDE_OTHER"), 0)
        LOCATION_SHOPPING = NZ(drVarScr("LOCATION_SHOPPING"), 0)
        LOCATION_RESIDENTIAL = NZ(drVarScr("LOCATION_RESIDENTIAL"), 0)
        PRI_TRAF_LK = NZ(drVarScr("PRI_TRAF_LK"), 0)
        SUN_HOURS = NZ(drVarScr("SUN_HOURS"), 0)
        DAY_CLOSED_PER_WEEK = NZ(drVarScr("DAY_CLOSED_PER_WEEK"), 0)
        SALES_AREA_SIZE = NZ(drVarScr("SALES_AREA_SIZE"), 0)
        REGULAR_REGISTER_CNT = NZ(drVarScr("REGULAR_REGISTER_CNT"), 0)
        EXPRESS_REGISTER_CNT = NZ(drVarScr("EXPRESS_REGISTER_CNT"), 0)
        FREEZER_DOOR_CNT = NZ(drVarScr("FREEZER_DOOR_CNT"), 0)
        REFRIGERATOR_DOOR_CNT = NZ(drVarScr("REFRIGERATOR_DOOR_CNT"), 0)
        OPEN_CASE_WIDTH = NZ(drVarScr("OPEN_CASE_WIDTH"), 0)
        GONDOLA_SIZE_DELI = NZ(drVarScr("GONDOLA_SIZE_DELI"), 0)
        GONDOLA_SIZE_COOKED_NOODLES = NZ(drVarScr("GONDOLA_SIZE_COOKED_NOODLES"), 0)
        PROX_SUBWAY_RAIL_RATE = NZ(drVarScr("PROX_SUBWAY_RAIL_RATE"), 0)
        PROXIMITY_SCHOOLS_RATE = NZ(drVarScr("PROXIMITY_SCHOOLS_RATE"), 0)
        PROXIMITY_MAJOR_PARKING_RATE = NZ(drVarScr("PROXIMITY_MAJOR_PARKING_RATE"), 0)
        PROXIMITY_OTHER_RATE = NZ(drVarScr("PROXIMITY_OTHER_RATE"), 0)
        DEDICATED_PARKING_CNT = NZ(drVarScr("DEDICATED_PARKING_CNT"), 0)
        CURB_PARKING_RATE = NZ(drVarScr("CURB_PARKING_RATE"), 0)
        PARKING_ACCESS_FRONT_CODE = NZ(drVarScr("PARKING_ACCESS_FRONT_CODE"), 0)
        PARKING_ACCESS_SIDE_CODE = NZ(drVarScr("PARKING_ACCESS_SIDE_CODE"), 0)
        DATE_OPENED = NZ(drVarScr("DATE_OPENED"), 0)
        DATE_REHAB = NZ(drVarScr("DATE_REHAB"), 0)
        DATE_CLOSED = NZ(drVarScr("DATE_CLOSED"), 0)
        SALES_LAST_YEAR = NZ(drVarScr("SALES_LAST_YEAR"), 0)
        SALES_TWO_YEARS_AGO = NZ(drVarScr("SALES_TWO_YEARS_AGO"), 0)
        COMMENT_TXT = NZ(drVarScr("COMMENT_TXT"), 0)
        SWEETS_OFFR = NZ(drVarScr("SWEETS_OFFR"), 0)
        BEVERAGES_OFFR = NZ(drVarScr("BEVERAGES_OFFR"), 0)
        SPICES_OFFR = NZ(drVarScr("SPICES_OFFR"), 0)
        DAIRY_OFFR = NZ(drVarScr("DAIRY_OFFR"), 0)
        EX_TYPE_BUSINESS_NAME_TEXT = NZ(drVarScr("EX_TYPE_BUSINESS_NAME_TEXT"), 0)
        EX_SHUKEI_NAME_TXT = NZ(drVarScr("EX_SHUKEI_NAME_TXT"), 0)
        EX_REGION_NAME_TXT = NZ(drVarScr("EX_REGION_NAME_TXT"), 0)
        EX_KANJI_BRAND = NZ(drVarScr("EX_KANJI_BRAND"), 0)
        FRONT_STREET_LANE_CNT = NZ(drVarScr("FRONT_STREET_LANE_CNT"), 0)
        SIDE_STREET_LANE_CNT = NZ(drVarScr("SIDE_STREET_LANE_CNT"), 0)
        PARKING_ENTRANCES_CNT = NZ(drVarScr("PARKING_ENTRANCES_CNT"), 0)
        PARKING_CONVENIENCE_RATE = NZ(drVarScr("PARKING_CONVENIENCE_RATE"), 0)
        MAILBOX_OFFR = NZ(drVarScr("MAILBOX_OFFR"), 0)
        FF_MUSHI_MANJU = NZ(drVarScr("FF_MUSHI_MANJU"), 0)
        RAW_NOODLES_OFFR = NZ(drVarScr("RAW_NOODLES_OFFR"), 0)
        ICECREAM_OFFR = NZ(drVarScr("ICECREAM_OFFR"), 0)
        HOTCHEF_SALES = NZ(drVarScr("HOTCHEF_SALES"), 0)
        HOTCHEF_WIDTH = NZ(drVarScr("HOTCHEF_WIDTH"), 0)
        HOTCHEF_EAT_IN = NZ(drVarScr("HOTCHEF_EAT_IN"), 0)
        HOTCHEF_FRESH_COFFEE = NZ(drVarScr("HOTCHEF_FRESH_COFFEE"), 0)
        HOTCHEF_BAKERY = NZ(drVarScr("HOTCHEF_BAKERY"), 0)
        HOTCHEF_TYPE = NZ(drVarScr("HOTCHEF_TYPE"), 0)


        ' Market columns come from drMKT. SalesAreaSize_Pts, Ded_Parking_Pts, SpecialFixture and
        ' HotChef_Width_Pts divide by these averages, and the price functions compare the outlet's
        ' prices against them.
        MKT_AVG_DEDICATED_PARKING_CNT = NZ(drMKT("AVG_DEDICATED_PARKING_CNT"), 0)
        MKT_AVG_FREEZER_DOOR_CNT = NZ(drMKT("AVG_FREEZER_DOOR_CNT"), 0)
        MKT_AVG_OPEN_CASE_WIDTH = NZ(drMKT("AVG_OPEN_CASE_WIDTH"), 0)
        MKT_AVG_PRICE_BREAD = NZ(drMKT("AVG_PRICE_BREAD"), 0)
        MKT_AVG_PRICE_EGG = NZ(drMKT("AVG_PRICE_EGG"), 0)
        MKT_AVG_PRICE_HAPPOSHU = NZ(drMKT("AVG_PRICE_HAPPO_SHU"), 0)
        MKT_AVG_PRICE_MILK = NZ(drMKT("AVG_PRICE_MILK"), 0)
        MKT_AVG_PRICE_RICE = NZ(drMKT("AVG_PRICE_RICE"), 0)
        MKT_AVG_REFRIGERATOR_DOOR_CNT = NZ(drMKT("AVG_REFRIGERATOR_DOOR_CNT"), 0)
        MKT_AVG_SALES_AREA_SIZE = NZ(drMKT("AVG_SALES_AREA_SIZE"), 0)
        MKT_Cntry_Code = NZ(drMKT("Cntry_Code"), 0)
        MKT_DISTRIB_MEAN = NZ(drMKT("DISTRIB_MEAN"), 0)
        MKT_DISTRIB_STDEV = NZ(drMKT("DISTRIB_STDEV"), 0)
        MKT_STD_PRICE_BREAD = NZ(drMKT("STD_PRICE_BREAD"), 0)
        MKT_STD_PRICE_EGG = NZ(drMKT("STD_PRICE_EGG"), 0)
        MKT_STD_PRICE_HAPPOSHU = NZ(drMKT("STD_PRICE_HAPPO_SHU"), 0)
        MKT_STD_PRICE_MILK = NZ(drMKT("STD_PRICE_MILK"), 0)
        MKT_STD_PRICE_RICE = NZ(drMKT("STD_PRICE_RICE"), 0)
        MKT_AVG_HOTCHEF_WIDTH = NZ(drMKT("AVG_HOTCHEF_WIDTH"), 0)


        Return True
    End Function
    ''' <summary>
    ''' Loads the MKT table, uses its first row as market data, loads the given outlet row and fills
    ''' a 5x5 Integer array. Only indices 1 to 4 of rows 1 and 2 are written. Row 0, column 0 and
    ''' rows 3 and 4 stay 0.
    ''' </summary>
    Public Function Calc_JP_Scores_2012(ByVal My_DR_OUTL_TAC As DataRow) As Integer(,)

        ' This function returns a de-normalized (e.g., 0-20) 2 dimensional JP
        ' scores array with the first index representing the product market quadrant
        ' and the second index representing the variable category.

        Dim SQL As String = "Select * From MKT;"
        ' The MKT query runs again on every call, so each outlet is scored against the table's
        ' current first row.
        dtMKT = BD.queryDataTable(SQL)
        ' With an empty MKT result, drMKT keeps the row from an earlier call, or stays Nothing if
        ' no earlier call assigned one.
        If dtMKT.Rows.Count > 0 Then drMKT = dtMKT.Rows(0)
        drVarScr = My_DR_OUTL_TAC
        ' Must come after both row assignments, because every score function below reads only the
        ' variables this call fills. It sits outside the Try, so a load failure goes to the caller
        ' instead of the message box.
        InitGlobalVarsJP() ' Initialize the Global Varisables
        ' Both dimensions run from 0 to 4, so index 0 is available but unused.
        Dim outScr(4, 4) As Integer

        ' Only the score computations are guarded. On an exception the message box shows the full
        ' exception text, and the array is still returned with any cells filled before the
        ' failure, the rest left at 0.
        Try

            'Facility Variable Scr
            outScr(1, 1) = Utilitarios.limit_Var_Range(P1VS4_VAR_SCR_Result)
            ' The second index follows the result functions: 1 is P1VS4 (facility), 2 is P1VS5
            ' (merchandising), 3 is P1VS6 (price) and 4 is P1VS7 (traffic). Each result is passed
            ' through Utilitarios.limit_Var_Range before it is stored.
            outScr(1, 2) = Utilitarios.limit_Var_Range(P1VS5_VAR_SCR_Result)
            outScr(1, 3) = Utilitarios.limit_Var_Range(P1VS6_VAR_SCR_Result)
            outScr(1, 4) = Utilitarios.limit_Var_Range(P1VS7_VAR_SCR_Result)
            ' Row 2 gets the same four results as row 1. Each result function is called again,
            ' which recomputes its whole point tree from the same module variables.
            outScr(2, 1) = Utilitarios.limit_Var_Range(P1VS4_VAR_SCR_Result)
            outScr(2, 2) = Utilitarios.limit_Var_Range(P1VS5_VAR_SCR_Result)
            outScr(2, 3) = Utilitarios.limit_Var_Range(P1VS6_VAR_SCR_Result)
            outScr(2, 4) = Utilitarios.limit_Var_Range(P1VS7_VAR_SCR_Result)


        Catch ex As Exception
            ' Shown once per failing call; the caller still receives the partly filled array.
            MessageBox.Show(ex.ToString, "Error Calculating Variable Scores :-(...")
        End Try
        Return outScr
    End Function
    ''' <summary>
    ''' Scores every OUTL_TAC row of the given tactic whose Tac_Type is positive and not 3. For each
    ''' row it updates the product-1 VVSR_PROCESSING record with the four scores, the P1 survey
    ''' volume and the P1 brand name. Returns nothing; an outlet without a matching VVSR_PROCESSING
    ''' record is left unchanged by the UPDATE.
    ''' </summary>
    Public Sub CalcHokkaidoScores(ByVal mytacticid As Integer)
        Dim cmdupdatescores As New MySqlCommand
        Dim sql As String
        Dim SQLMKT As String = "Select * From MKT;"
        dtMKT = BD.queryDataTable(SQLMKT)
        If dtMKT.Rows.Count > 0 Then drMKT = dtMKT.Rows(0)

        ' mytacticid is an Integer, so concatenating it into the query text adds only digits.
        dt = BD.queryDataTable("Select * from OUTL_TAC  Where (Tac_Type>0) and (Tac_Type<>3) and  tactic_ID=" & mytacticid)
        ' When no row qualifies, nothing is scored or updated, but both tables are still disposed
        ' below.
        If dt.Rows.Count > 0 Then
            drVarScr = dt.Rows(0)
            InitGlobalVarsJP()

            Dim i As Integer
            Dim prodnum As Integer
            Dim P1Scr4 As Double
            Dim P1Scr5 As Double
            Dim P1Scr6 As Double
            Dim P1Scr7 As Double

            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    ' Each iteration rebinds drVarScr and reloads the module variables before
                    ' scoring, so the four scores are computed from this row's values.
                    drVarScr = dt.Rows(i)
                    Call InitGlobalVarsJP()

                    Try

                        ' prodnum is fixed at 1, so only the Ref_Prod = 1 record of each outlet is
                        ' updated.
                        prodnum = 1
                        ' The P1VSn functions return Integer, which widens into these Double
                        ' variables, so the text in the UPDATE has no fractional part.
                        P1Scr4 = P1VS4_VAR_SCR_Result()
                        P1Scr5 = P1VS5_VAR_SCR_Result()
                        P1Scr6 = P1VS6_VAR_SCR_Result()
                        P1Scr7 = P1VS7_VAR_SCR_Result()
                        ' Br_Name is escaped with MySqlHelper.EscapeString and wrapped in double
                        ' quotes (Chr(34)). OUTL_ID is concatenated from the row value as it
                        ' stands, and Survey_Vol comes from NZ of P1_VOL with 0. The WHERE clause
                        ' matches outlet, product and tactic together.
                        sql = "Update VVSR_PROCESSING Set Fac_Scr =" & P1Scr4 & ", Merch_SCR=" & P1Scr5 & ", Price_SCR=" & P1Scr6 & ", Traffic_SCR=" & P1Scr7 & ", Survey_Vol=" & NZ(drVarScr("P1_VOL"), 0) & ", Br_Name=" & Chr(34) & MySqlHelper.EscapeString(drVarScr("P1_BR_NAME").ToString()) & Chr(34) & " where ((OUTL_ID=" & drVarScr("OUTL_ID") & ") And (Ref_Prod=" & prodnum & ") And (TACTIC_ID=" & mytacticid & "));"
                        BD.QueryUpdate(sql)

                    Catch ex As Exception
                        ' A failure for one row shows a message box and the loop moves on to the
                        ' next row, so earlier and later rows are still updated.
                        MessageBox.Show(ex.ToString, "Error in variable calculation.  Please check your data...")

                    End Try
                Next
            End If
        End If

        ' Both tables are disposed even when nothing matched. drMKT still refers to a row of dtMKT
        ' after this point.
        dt.Dispose()
        dtMKT.Dispose()
    End Sub
    ''' <summary>
    ''' Loads an outlet row and a market row into the module state without computing anything, so
    ''' returnVariablesTraffic or other functions that read the module variables can run next.
    ''' </summary>
    Public Sub InIAS(ByVal aa As DataRow, ByVal m As DataRow)
        drVarScr = aa
        drMKT = m
        InitGlobalVarsJP()
    End Sub
    ''' <summary>
    ''' Writes one tab-separated debug line: outlet id, both traffic codes, both lane multipliers,
    ''' the vehicle, proximity and pedestrian components, and the traffic score rounded the same way
    ''' as P1VS7_VAR_SCR_Result. It needs InIAS or another loader to have run first.
    ''' </summary>
    Public Sub returnVariablesTraffic()
        Debug.Print(OUTL_ID & vbTab & PRI_TRAF_LK & vbTab & SEC_TRAF_LK & vbTab _
                    & Lanes_Primary_Mult() & vbTab & Lanes_Secondary_Mult() & vbTab _
                    & VehicleTraffic() & vbTab _
                    & Proximity() & vbTab _
                    & PedestrianTraffic() & vbTab _
                    & Int(TrafficScore() + 10.5))

    End Sub
    ''' <summary>
    ''' Weights the components as vehicle × 14, proximity × 4.76 (2.8 × 1.7) and pedestrian × 5.
    ''' Example: vehicle 3.0, proximity 26.15 and pedestrian 15 give 42 + 124.47 + 75 = 241.47.
    ''' </summary>
    Private Function TrafficScore() As Double
        Dim tempValue As Double = 0
        tempValue = VehicleTraffic() * 14 + Proximity() * 2.8 * 1.7 + PedestrianTraffic() * 5
        Return tempValue
    End Function
    ''' <summary>
    ''' Variant of VehicleTraffic. With Version1 at 3 or above it applies the 0.7 power once to the
    ''' sum of the weighted primary and secondary values, instead of to each street separately.
    ''' </summary>
    Private Function VehicleTrafficOLD() As Double
        Dim tempValue As Double = 0
        Dim PrimaryTraff As Double = 0
        Dim SecondaryTraff As Double = 0

        'Primary Traffic
        If PRI_TRAF_LK = 0 Then PrimaryTraff = 0
        ' Codes 1 to 10 map to representative counts from 1250 to 50000. A code outside 0 to 10
        ' matches nothing and leaves 0.
        If PRI_TRAF_LK = 1 Then PrimaryTraff = 1250
        If PRI_TRAF_LK = 2 Then PrimaryTraff = 3750
        If PRI_TRAF_LK = 3 Then PrimaryTraff = 6000
        If PRI_TRAF_LK = 4 Then PrimaryTraff = 8500
        If PRI_TRAF_LK = 5 Then PrimaryTraff = 12500
        If PRI_TRAF_LK = 6 Then PrimaryTraff = 17500
        If PRI_TRAF_LK = 7 Then PrimaryTraff = 22500
        If PRI_TRAF_LK = 8 Then PrimaryTraff = 30000
        If PRI_TRAF_LK = 9 Then PrimaryTraff = 40000
        If PRI_TRAF_LK = 10 Then PrimaryTraff = 50000

        'Secondary traffic
        If SEC_TRAF_LK = 0 Then SecondaryTraff = 0
        If SEC_TRAF_LK = 1 Then SecondaryTraff = 1250
        If SEC_TRAF_LK = 2 Then SecondaryTraff = 3750
        If SEC_TRAF_LK = 3 Then SecondaryTraff = 6000
        If SEC_TRAF_LK = 4 Then SecondaryTraff = 8500
        If SEC_TRAF_LK = 5 Then SecondaryTraff = 12500
        If SEC_TRAF_LK = 6 Then SecondaryTraff = 17500
        If SEC_TRAF_LK = 7 Then SecondaryTraff = 22500
        If SEC_TRAF_LK = 8 Then SecondaryTraff = 30000
        If SEC_TRAF_LK = 9 Then SecondaryTraff = 40000
        If SEC_TRAF_LK = 10 Then SecondaryTraff = 50000

        ' If new outlet  and it is on a corner then secondary traffic = 2000
        If (LOCATION_CORNER = 1) And (SecondaryTraff = 0) Then SecondaryTraff = 2000


        ' Example: PRI_TRAF_LK 5 (12500) with one front lane (multiplier 1), no secondary traffic
        ' and no corner gives (1.6 × 12.5 × 1 + 0)^0.7 = 20^0.7 ≈ 8.14.
        If Version1 >= 3 Then
            tempValue = (1.6 * (PrimaryTraff / 1000) * Lanes_Primary_Mult + (SecondaryTraff / 1000) * Lanes_Secondary_Mult) ^ 0.7
        Else
            tempValue = 1.6 * ((PrimaryTraff / 1000) * Lanes_Primary_Mult) ^ 0.7
        End If
        Return tempValue
    End Function
    ''' <summary>
    ''' Converts both traffic codes to counts, divides by 1000 and scales by the lane multipliers.
    ''' For Version1 at 3 or above, it applies a 0.7 power to each street separately and adds the
    ''' results. The primary value is multiplied by 1.6 before the power, and the powered result by
    ''' 1.6 again.
    ''' </summary>
    Private Function VehicleTraffic() As Double
        Dim tempValue As Double = 0
        Dim PrimaryTraff As Double = 0
        Dim SecondaryTraff As Double = 0
        Dim PrimaryTraff2 As Double
        Dim SecondaryTraff2 As Double

        'Primary Traffic
        If PRI_TRAF_LK = 0 Then PrimaryTraff = 0
        ' Same code-to-count table as the secondary street below. A corner location with no
        ' secondary traffic later gets 2000 as its secondary count.
        If PRI_TRAF_LK = 1 Then PrimaryTraff = 1250
        If PRI_TRAF_LK = 2 Then PrimaryTraff = 3750
        If PRI_TRAF_LK = 3 Then PrimaryTraff = 6000
        If PRI_TRAF_LK = 4 Then PrimaryTraff = 8500
        If PRI_TRAF_LK = 5 Then PrimaryTraff = 12500
        If PRI_TRAF_LK = 6 Then PrimaryTraff = 17500
        If PRI_TRAF_LK = 7 Then PrimaryTraff = 22500
        If PRI_TRAF_LK = 8 Then PrimaryTraff = 30000
        If PRI_TRAF_LK = 9 Then PrimaryTraff = 40000
        If PRI_TRAF_LK = 10 Then PrimaryTraff = 50000

        'Secondary traffic
        If SEC_TRAF_LK = 0 Then SecondaryTraff = 0
        If SEC_TRAF_LK = 1 Then SecondaryTraff = 1250
        If SEC_TRAF_LK = 2 Then SecondaryTraff = 3750
        If SEC_TRAF_LK = 3 Then SecondaryTraff = 6000
        If SEC_TRAF_LK = 4 Then SecondaryTraff = 8500
        If SEC_TRAF_LK = 5 Then SecondaryTraff = 12500
        If SEC_TRAF_LK = 6 Then SecondaryTraff = 17500
        If SEC_TRAF_LK = 7 Then SecondaryTraff = 22500
        If SEC_TRAF_LK = 8 Then SecondaryTraff = 30000
        If SEC_TRAF_LK = 9 Then SecondaryTraff = 40000
        If SEC_TRAF_LK = 10 Then SecondaryTraff = 50000

        ' If new outlet  and it is on a corner then secondary traffic = 2000
        If (LOCATION_CORNER = 1) And (SecondaryTraff = 0) Then SecondaryTraff = 2000


        ' Primary and secondary traffic together decide this branch. With neither street
        ' carrying traffic, the result is 0.
        If (PrimaryTraff + SecondaryTraff) > 0 Then

            ' Example: primary code 5 with one lane gives PrimaryTraff2 = 1.6 × 12.5 = 20, and 1.6
            ' × 20^0.7 ≈ 13.03. A corner with no side traffic and zero side lanes adds 2^0.7 ≈
            ' 1.62, for about 14.65 in total.
            If Version1 >= 3 Then
                PrimaryTraff2 = 1.6 * ((PrimaryTraff / 1000) * Lanes_Primary_Mult)
                SecondaryTraff2 = ((SecondaryTraff / 1000) * Lanes_Secondary_Mult)
                tempValue = 1.6 * PrimaryTraff2 ^ 0.7 + SecondaryTraff2 ^ 0.7
            Else
                ' Below version 3 only the primary street counts. Example: 12500 with one lane
                ' gives 1.6 × 12.5^0.7 ≈ 1.6 × 5.86 ≈ 9.38.
                tempValue = 1.6 * ((PrimaryTraff / 1000) * Lanes_Primary_Mult) ^ 0.7
            End If

        Else
            tempValue = 0

        End If

        Return tempValue
    End Function

    ''' <summary>
    ''' Scores dedicated parking against the market average using a square root, scales it by how
    ''' the lot is reached from the front and side streets, then caps it by business type.
    ''' </summary>
    Private Function Ded_Parking_Pts() As Double
        Dim tempValue As Double
        Dim HomeRBAccess As Double
        'add a dedicated parking score
        If DEDICATED_PARKING_CNT > 0 Then
            ' Example: 8 spaces against a market average of 2 gives (4^0.5) × 30 − 5 = 55 before
            ' the access factor. 1 space against an average of 4 gives 0.5 × 30 − 5 = 10.
            tempValue = ((DEDICATED_PARKING_CNT / MKT_AVG_DEDICATED_PARKING_CNT) ^ 0.5) * 30 - 5
        Else : tempValue = 0
        End If

        ' Access factor: both codes 2 give 1, front 2 with side 1 gives 0.9, and front 1 with side
        ' 2 gives 0.7. Any other pair, including both 1, multiplies the score by 0. So 55 with
        ' front 2 and side 1 becomes 49.5.
        If (PARKING_ACCESS_FRONT_CODE = 2) And (PARKING_ACCESS_SIDE_CODE = 2) Then
            HomeRBAccess = 1

        ElseIf (PARKING_ACCESS_FRONT_CODE = 2) And (PARKING_ACCESS_SIDE_CODE = 1) Then
            HomeRBAccess = 0.9

        ElseIf (PARKING_ACCESS_FRONT_CODE = 1) And (PARKING_ACCESS_SIDE_CODE = 2) Then
            HomeRBAccess = 0.7

        Else
            HomeRBAccess = 0
        End If
        tempValue = tempValue * (HomeRBAccess)

        ' Caps: type 1 at 30, types 3 and 10 at 150, and other types above 1 at 50. A type of 0 or
        ' below is not capped. Example: 49.5 for type 1 becomes 30.
        If TYPE_BUSINESS_LK = 1 Then
            If tempValue > 30 Then tempValue = 30
        End If

        If ((TYPE_BUSINESS_LK > 1) And (TYPE_BUSINESS_LK <> 3) And (TYPE_BUSINESS_LK <> 10)) Then
            If tempValue > 50 Then tempValue = 50
        End If

        If (TYPE_BUSINESS_LK = 3) Or (TYPE_BUSINESS_LK = 10) Then
            If tempValue > 150 Then tempValue = 150
        End If

        Return tempValue

    End Function

    ''' <summary>
    ''' Example: 150 against a market average of 100 gives 1.5 × 19 = 28.5, then × 1.25 = 35.625.
    ''' The cap of 100 is reached once the area exceeds about 4.21 times the average.
    ''' </summary>
    Private Function SalesAreaSize_Pts() As Double
        Dim tempValue As Double
        If SALES_AREA_SIZE > 0 Then
            tempValue = (SALES_AREA_SIZE / MKT_AVG_SALES_AREA_SIZE) * 19
        Else : tempValue = 0
        End If
        tempValue = tempValue * 1.25
        If tempValue > 100 Then tempValue = 100

        Return tempValue
    End Function
    ''' <summary>
    ''' Relative discount against the market average, positive when the outlet is cheaper. A
    ''' recorded price of 0 is replaced by the average and so scores 0, and a market average of 0 or
    ''' below also gives 0. Example: 180 against 200 gives 0.1.
    ''' </summary>
    Private Function Egg_Pts() As Double
        Dim tempValue As Double = 0
        Dim PriceChoice As Double
        PriceChoice = PRICE_EGG
        If MKT_AVG_PRICE_EGG > 0 Then
            If PriceChoice = 0 Then PriceChoice = MKT_AVG_PRICE_EGG

            tempValue = (MKT_AVG_PRICE_EGG - PriceChoice) / MKT_AVG_PRICE_EGG
        End If
        Return tempValue
    End Function

    ''' <summary>
    ''' Uses the same relative-price rule as Egg_Pts for bread; Price_Pts weights it by 19.1.
    ''' </summary>
    Private Function Bread_Pts() As Double
        Dim tempValue As Double = 0
        Dim PriceChoice As Double

        PriceChoice = PRICE_BREAD
        ' Make the P1 pricing
        If MKT_AVG_PRICE_BREAD > 0 Then
            If PriceChoice = 0 Then PriceChoice = MKT_AVG_PRICE_BREAD
            tempValue = (MKT_AVG_PRICE_BREAD - PriceChoice) / MKT_AVG_PRICE_BREAD
        End If
        Return tempValue
    End Function
    ''' <summary>
    ''' Uses the same relative-price rule for milk; it carries the largest weight in Price_Pts
    ''' (29.6).
    ''' </summary>
    Private Function Milk_Pts() As Double
        Dim tempValue As Double = 0
        Dim PriceChoice As Double

        PriceChoice = PRICE_MILK
        ' Make the P1 pricing
        If MKT_AVG_PRICE_MILK > 0 Then
            If PriceChoice = 0 Then PriceChoice = MKT_AVG_PRICE_MILK
            tempValue = (MKT_AVG_PRICE_MILK - PriceChoice) / MKT_AVG_PRICE_MILK
        End If
        Return tempValue
    End Function

    ''' <summary>
    ''' Piecewise hours scale: 3 points per hour up to 12, then 36 plus 4.5 per hour from 13 to 18,
    ''' then 63 plus 10 per hour beyond 18. Examples: 16 hours gives 54 and 24 hours gives 123.
    ''' tempValue is an Integer, so fractional results are rounded on assignment, and a value
    ''' strictly between 12 and 13 matches no band and stays 0.
    ''' </summary>
    Private Function MonFri_Pts() As Double
        Dim tempValue As Integer = 0
        Dim Hours As Double = MON_FRI_HOURS
        ' Monday - Friday Hours Open
        If Hours > 0 Then
            If Hours <= 12 Then tempValue = Hours * 3
            If Hours >= 13 And Hours <= 18 Then tempValue = 4.5 * (Hours - 12) + (12 * 3)
            If Hours > 18 Then tempValue = 10 * (Hours - 18) + 63
        Else
            tempValue = 0
        End If
        ' Take away points for each weekday store is closed 
        If DAY_CLOSED_PER_WEEK > 0 And DAY_CLOSED_PER_WEEK <= 5 Then tempValue = tempValue * 4 / 5
        ' For a closed-day code from 1 to 5, the four-fifths reduction has been stored back into
        ' the Integer, so 54 becomes 43.2 and is returned as 43.
        Return tempValue
    End Function

    ''' <summary>
    ''' Uses the same hour bands as MonFri_Pts. Closed-day code 6 sets the result to 0 whatever the
    ''' hours.
    ''' </summary>
    Private Function Sat_Pts() As Double
        Dim tempValue As Integer = 0
        Dim Hours As Double = SAT_HOURS
        'Calculate the conversion for the SatHours Based on the current Logic
        If Hours > 0 Then
            If Hours <= 12 Then tempValue = Hours * 3
            If Hours >= 13 And Hours <= 18 Then tempValue = 4.5 * (Hours - 12) + (12 * 3)
            If Hours > 18 Then tempValue = 10 * (Hours - 18) + 63
        Else
            tempValue = 0
        End If
        'Take points away if store closed on Saturdays
        If DAY_CLOSED_PER_WEEK = 6 Then tempValue = 0
        Return tempValue
    End Function

    ''' <summary>
    ''' Uses the same hour bands as MonFri_Pts. Closed-day code 7 sets the result to 0 whatever the
    ''' hours.
    ''' </summary>
    Private Function Sun_Pts() As Double
        Dim tempValue As Integer = 0
        Dim Hours As Double = SUN_HOURS
        'Calculate the conversion for the SunHours Based on the current Logic
        If Hours > 0 Then
            If Hours <= 12 Then tempValue = Hours * 3
            If Hours >= 13 And Hours <= 18 Then tempValue = 4.5 * (Hours - 12) + (12 * 3)
            If Hours > 18 Then tempValue = 10 * (Hours - 18) + 63
        Else
            tempValue = 0
        End If
        'Take points away if store closed on Sundays
        If DAY_CLOSED_PER_WEEK = 7 Then tempValue = 0
        Return tempValue
    End Function

    ''' <summary>
    ''' Curb parking ratings 1 to 3 give 3, 2 and 1 points for business type 1, and 8, 6 and 4 for
    ''' types above 1. Rating 0, any other rating, and business types of 0 or below give 0.
    ''' </summary>
    Private Function OnStreet_Parking_Pts() As Double
        Dim tempValue As Double = 0
        If TYPE_BUSINESS_LK = 1 Then
            If CURB_PARKING_RATE > 0 Then
                If CURB_PARKING_RATE = 0 Then tempValue = -2
                If CURB_PARKING_RATE = 1 Then tempValue = 3
                If CURB_PARKING_RATE = 2 Then tempValue = 2
                If CURB_PARKING_RATE = 3 Then tempValue = 1
            End If
        ElseIf TYPE_BUSINESS_LK > 1 Then
            If CURB_PARKING_RATE > 0 Then
                If CURB_PARKING_RATE = 0 Then tempValue = -2
                If CURB_PARKING_RATE = 1 Then tempValue = 8
                If CURB_PARKING_RATE = 2 Then tempValue = 6
                If CURB_PARKING_RATE = 3 Then tempValue = 4
            End If
        End If
        Return tempValue
    End Function

    ''' <summary>
    ''' Every listed count, and any count not listed, leaves 0, so REGISTERS depends only on
    ''' RegularReg_Pts.
    ''' </summary>
    Private Function ExpressReg_Pts() As Double
        Dim tempValue As Integer = 0
        Select Case EXPRESS_REGISTER_CNT
            Case Is = 0
                tempValue = 0
            Case Is = 1
                tempValue = 0
            Case Is = 2
                tempValue = 0
        End Select
        Return tempValue

    End Function

    ''' <summary>
    ''' Assigning REGULAR_REGISTER_CNT to an Integer rounds it first. Two or more registers give the
    ''' maximum of 2, and a negative count gives 0.
    ''' </summary>
    Private Function RegularReg_Pts() As Double
        Dim tempValue As Integer = 0
        Dim RegularReg As Integer = 0
        RegularReg = REGULAR_REGISTER_CNT
        If RegularReg = 0 Then tempValue = 0
        If RegularReg = 1 Then tempValue = 1
        If RegularReg >= 2 Then tempValue = 2
        Return tempValue

    End Function

    Private Function REGISTERS() As Double
        Dim tempValue As Double = RegularReg_Pts() + ExpressReg_Pts()
        Return tempValue
    End Function

    ''' <summary>
    ''' Ratings 1, 2 and 3 give −1, 2 and 4 points; any other value gives 0.
    ''' </summary>
    Private Function Clerk_Service_Pts() As Double
        Dim tempValue As Integer = 0
        Select Case CLERK_SERVICE_RATE
            Case Is = 1
                tempValue = -1
            Case Is = 2
                tempValue = 2
            Case Is = 3
                tempValue = 4
        End Select
        Return tempValue

    End Function
    ''' <summary>
    ''' A station that is absent (0) costs 0.5 and one that is present (1) adds 1.5; other codes
    ''' give 0.
    ''' </summary>
    Private Function Multimedia_Pts() As Double
        Dim tempValue As Double = 0
        Dim MultimediaDispCheck As Double
        MultimediaDispCheck = MULTIMEDIA_STATION_OFFR
        If MultimediaDispCheck = 0 Then tempValue = -0.5
        If MultimediaDispCheck = 1 Then tempValue = 1.5
        Return tempValue
    End Function
    ''' <summary>
    ''' Absent costs 0.5 and present adds 3, the largest of the three SpecialServices terms.
    ''' </summary>
    Private Function UtilityPmt_Pts() As Double
        Dim tempValue As Double = 0
        Dim UtilityPmtDisp As Double
        UtilityPmtDisp = UTILITY_PMT_OFFR
        If UtilityPmtDisp = 0 Then tempValue = -0.5
        If UtilityPmtDisp = 1 Then tempValue = 3
        Return tempValue

    End Function


    ''' <summary>
    ''' Offering the item (1) adds 11 points, more than any other single fast-food item; this counts
    ''' only for business type 1, through FastFoodOffered.
    ''' </summary>
    Private Function Hamburger_Pts() As Double
        Dim tempValue As Integer = 0
        Dim Hamburger As Double
        Hamburger = FF_HAMBURGER
        If Hamburger = 0 Then tempValue = 0
        If Hamburger = 1 Then tempValue = 11
        Return tempValue
    End Function

    ''' <summary>
    ''' For Version1 5 and above, presence is inferred from a positive fresh-meat gondola size and
    ''' gives 1. Earlier versions return MEAT_OFFR, passed through NZ, directly as points.
    ''' </summary>
    Private Function MeatOff_Pts() As Double
        If Version1 >= 5 Then
            If GONDOLA_SIZE_FRESH_MEAT > 0 Then
                Return 1
            Else
                Return 0
            End If

        Else
            Return NZ(MEAT_OFFR, 0)
        End If
    End Function
    Private Function ProduceOff_Pts() As Double
        If Version1 >= 5 Then
            If GONDOLA_SIZE_PRODUCE > 0 Then
                Return 1
            Else
                Return 0
            End If
        Else
            Return NZ(PRODUCE_OFFR, 0)
        End If
    End Function
    ''' <summary>
    ''' Deli presence is worth 2.5. For Version1 5 and above it is inferred from a positive deli
    ''' gondola size, and earlier it is read from DELI_OFFR, where any value other than 0 or 1 gives
    ''' 0.
    ''' </summary>
    Private Function DeliOff_Pts() As Double
        Dim tempValue As Double
        If Version1 >= 5 Then
            If GONDOLA_SIZE_DELI > 0 Then
                tempValue = 2.5
            Else
                tempValue = 0
            End If
        Else
            If NZ(DELI_OFFR, 0) = 0 Then
                tempValue = 0
            ElseIf NZ(DELI_OFFR, 0) = 1 Then
                tempValue = 2.5
            End If
        End If
        Return tempValue
    End Function
    Private Function DairyOff_Pts() As Double
        If Version1 >= 5 Then
            If GONDOLA_SIZE_DAIRY > 0 Then
                Return 1
            Else
                Return 0
            End If
        Else
            Return NZ(DAIRY_OFFR, 0)
        End If
    End Function
    ''' <summary>
    ''' Bread presence is worth 3.5, the largest perishable term. For Version1 5 and above it is
    ''' inferred from BREAD_PRODUCTS_RATE being positive, and earlier from BREAD_OFFR equal to 1.
    ''' </summary>
    Private Function BreadOff_Pts() As Double
        Dim tempValue As Double
        If Version1 >= 5 Then
            If BREAD_PRODUCTS_RATE > 0 Then
                tempValue = 3.5
            Else
                tempValue = 0.0
            End If
        Else
            Dim BreadValue As Double
            BreadValue = BREAD_OFFR
            tempValue = 0
            If BreadValue = 0 Then tempValue = 0
            If BreadValue = 1 Then tempValue = 3.5
        End If
        Return tempValue
    End Function
    ''' <summary>
    ''' An offered item adds 0.5; any value other than 1 gives 0. The same holds for spices and
    ''' seaweed below.
    ''' </summary>
    Private Function FrozenOff_Pts() As Double
        Dim tempValue As Double = 0
        Dim frozenValue As Double
        frozenValue = FROZEN_OFFR
        tempValue = 0
        If frozenValue = 0 Then tempValue = 0
        If frozenValue = 1 Then tempValue = 0.5
        Return tempValue

    End Function
    Private Function SpicesOff_Pts() As Double
        Dim tempValue As Double = 0
        Dim SpicesValue As Double
        SpicesValue = SPICES_OFFR
        If SpicesValue = 0 Then tempValue = 0
        If SpicesValue = 1 Then tempValue = 0.5
        Return tempValue
    End Function
    Private Function DrySeaOff_Pts() As Double
        Dim tempValue As Double
        Dim DrySeaValue As Double
        DrySeaValue = SEAWEEDS_OFFR
        tempValue = 0
        If DrySeaValue = 0 Then tempValue = 0
        If DrySeaValue = 1 Then tempValue = 0.5
        Return tempValue
    End Function
    ''' <summary>
    ''' Offering the item adds 1 point, counted under Novelties_Offered.
    ''' </summary>
    Private Function SweetsOff_Pts() As Double
        Dim tempValue As Integer = 0
        Dim SweetsValue As Double
        SweetsValue = SWEETS_OFFR
        If SweetsValue = 0 Then tempValue = 0
        If SweetsValue = 1 Then tempValue = 1
        Return tempValue

    End Function
    ''' <summary>
    ''' Offering the item adds 2 points, so Novelties_Offered ranges from 0 to 3.
    ''' </summary>
    Private Function BeverageOff_Pts() As Double
        Dim tempValue As Integer = 0
        Dim BeverageOffr As Double
        BeverageOffr = BEVERAGES_OFFR
        If BeverageOffr = 0 Then tempValue = 0
        If BeverageOffr = 1 Then tempValue = 2
        Return tempValue
    End Function
    ''' <summary>
    ''' Example for Version1 5 and above, with meat, produce, deli, dairy and bread all present and
    ''' frozen offered: 1 + 1 + 2.5 + 1 + 3.5 + 0.5 = 9.5.
    ''' </summary>
    Private Function Perishables_Offered() As Double
        Dim tempValue As Double = 0
        tempValue = MeatOff_Pts() + ProduceOff_Pts() + DeliOff_Pts() + DairyOff_Pts() + BreadOff_Pts() + FrozenOff_Pts()
        Return tempValue
    End Function
    Private Function NonPerishables_Offered() As Double
        Dim tempValue As Double = 0
        tempValue = SpicesOff_Pts() + DrySeaOff_Pts()
        Return tempValue
    End Function

    Private Function Novelties_Offered() As Double
        Dim tempValue As Double = 0
        tempValue = SweetsOff_Pts() + BeverageOff_Pts()

        Return tempValue
    End Function
    ''' <summary>
    ''' Ranges from −1.5 when none of the three services is offered to 5.5 when all are.
    ''' </summary>
    Private Function SpecialServices() As Double
        Dim tempValue As Double = 0
        tempValue = Multimedia_Pts() + UtilityPmt_Pts() + ATM_Pts()
        Return tempValue
    End Function
    ''' <summary>
    ''' Rating 1 gives 35, 2 gives 13 and 3 gives 2; any other value gives 0. The Object holding the
    ''' value is converted to Double on return.
    ''' </summary>
    Private Function ProxToSub_Pts() As Double
        Dim tempValue As Object = 0

        'Proximity To Subway
        If PROX_SUBWAY_RAIL_RATE = 0 Then tempValue = 0
        If PROX_SUBWAY_RAIL_RATE = 1 Then tempValue = 35
        If PROX_SUBWAY_RAIL_RATE = 2 Then tempValue = 13
        If PROX_SUBWAY_RAIL_RATE = 3 Then tempValue = 2

        Return tempValue
    End Function
    Private Function ProxToMajorPark_Pts() As Double
        Dim tempValue As Double = 0
        'Proximity to Major Parking Lot
        If PROXIMITY_MAJOR_PARKING_RATE = 0 Then tempValue = 0
        If PROXIMITY_MAJOR_PARKING_RATE = 1 Then tempValue = 35
        If PROXIMITY_MAJOR_PARKING_RATE = 2 Then tempValue = 13
        If PROXIMITY_MAJOR_PARKING_RATE = 3 Then tempValue = 2

        Return tempValue
    End Function
    Private Function ProxToSchools_Pts() As Double
        Dim tempValue As Double = 0
        'Proximity to Schools
        If PROXIMITY_SCHOOLS_RATE = 0 Then tempValue = 0
        If PROXIMITY_SCHOOLS_RATE = 1 Then tempValue = 35
        If PROXIMITY_SCHOOLS_RATE = 2 Then tempValue = 13
        If PROXIMITY_SCHOOLS_RATE = 3 Then tempValue = 2

        Return tempValue
    End Function
    Private Function ProxToOther_Pts() As Double
        Dim tempValue As Double = 0
        'Proximity to other significant location
        If PROXIMITY_OTHER_RATE = 0 Then tempValue = 0
        If PROXIMITY_OTHER_RATE = 1 Then tempValue = 35
        If PROXIMITY_OTHER_RATE = 2 Then tempValue = 13
        If PROXIMITY_OTHER_RATE = 3 Then tempValue = 2

        Return tempValue
    End Function
    ''' <summary>
    ''' The weights 0.71, 0.1 and 0.19 sum to 1; ProxToSchools_Pts is not part of this sum. Example:
    ''' subway rating 1 and major parking rating 2 give 35 × 0.71 + 13 × 0.1 = 26.15.
    ''' </summary>
    Private Function Proximity() As Double
        Dim tempValue As Double = 0
        tempValue = ProxToSub_Pts() * 0.71 + ProxToMajorPark_Pts() * 0.1 + ProxToOther_Pts() * 0.19
        Return tempValue
    End Function
    Private Function PedestrianTraffic() As Double
        '*************************************************************************
        ' This routine knows that the PEDESTRIAN_TRAFFIC field has been expanded
        ' from (0,1,2,3) to range (0-9)
        '
        ' Based on the Global Survey Assumptions for Japan,
        ' the adjustment for Pedestrian Traffic is:
        '   0-Residential :0
        '   1-2 or 3 Stores :15
        '   2-4 of 5 Stores :30 Lowered from 35 12/16/09
        '   3-Major Shopping Mall :15
        '   4-Train Station :15
        '   5-Supermarket Customer :15
        '   6-Dept Store Customer :15
        '   7-Secures low income women, above plus other option:22
        '   8-Great Pop Draw : 15
        '   9-Secures low income women, above plus other option: 15
        '--------------------------------------------------------------------------------------------------
        Dim tempValue As Double = 0
        ' Below Version1 6 this component is 0. Codes outside 0 to 9 also give 0, because no Case
        ' matches.
        If Version1 >= 6 Then
            Select Case PEDESTRIAN_TRAFFIC
                Case 0
                    tempValue = 0
                Case 1
                    tempValue = 15
                Case 2
                    tempValue = 30
                Case 3
                    tempValue = 15
                Case 4
                    tempValue = 15
                Case 5
                    tempValue = 15
                Case 6
                    tempValue = 15
                Case 7
                    tempValue = 22
                Case 8
                    tempValue = 15
                Case 9
                    tempValue = 15
            End Select
        End If
        Return tempValue
    End Function
    ''' <summary>
    ''' Ratings 1, 2 and 3 map to 1, 12 and 19, then × 0.25, giving 0.25, 3 or 4.75. Other ratings
    ''' give 0.
    ''' </summary>
    Private Function Vis_Pts() As Double
        Dim tempValue As Integer = 0
        If VIS_RATE > 0 Then
            Select Case VIS_RATE
                Case 1
                    tempValue = 1
                Case 2
                    tempValue = 12
                Case 3
                    tempValue = 19
            End Select
        Else
            tempValue = 0
        End If
        Return tempValue * 0.25
    End Function
    ''' <summary>
    ''' Ratings 1, 2 and 3 map to 1, 17 and 23, then × 0.15, giving 0.15, 2.55 or 3.45.
    ''' </summary>
    Private Function BldgApp_Pts() As Double
        Dim tempValue As Integer = 0
        'the building appearance value has been consolidated to a one field
        If BUILDING_APPEARANCE_RATE > 0 Then
            Select Case BUILDING_APPEARANCE_RATE
                Case 1
                    tempValue = 1
                Case 2
                    tempValue = 17
                Case 3
                    tempValue = 23
            End Select
        Else
            tempValue = 0
        End If

        Return tempValue * 0.15
    End Function
    ''' <summary>
    ''' Ratings 1, 2 and 3 map to 1, 18 and 24, then × 0.2, giving 0.2, 3.6 or 4.8.
    ''' </summary>
    Private Function Clean_Pts() As Double
        Dim tempValue As Integer = 0
        'The Cleanness score actually refers to the outside property cleanness

        If CLEANNESS_RATE > 0 Then
            Select Case CLEANNESS_RATE
                Case 1
                    tempValue = 1
                Case 2
                    tempValue = 18
                Case 3
                    tempValue = 24
            End Select
        Else
            tempValue = 0
        End If

        Return tempValue * 0.2
    End Function
    ''' <summary>
    ''' The flag equal to 1 gives 1 point; anything else gives 0. FriedChicken is late-bound, so the
    ''' comparison follows the type of the loaded value.
    ''' </summary>
    Private Function FriedChicken_Pts() As Double
        Dim tempValue As Integer = 0
        Dim FriedChicken
        FriedChicken = FF_FRIED_CHICKEN
        If FriedChicken = 0 Then tempValue = 0
        If FriedChicken = 1 Then tempValue = 1

        Return tempValue
    End Function

    Private Function Noodles_Pts() As Double
        Dim tempValue As Integer = 0
        Dim Noodles

        Noodles = FF_NOODLES
        If Noodles = 0 Then tempValue = 0
        If Noodles = 1 Then tempValue = 1

        Return tempValue
    End Function

    ''' <summary>
    ''' Later assignments override earlier ones. Business type 1 always gets 0.75 and type 7 always
    ''' gets 0, whether or not there is a license. Other types get 1.5 only when LICENSE_RICE is
    ''' positive.
    ''' </summary>
    Private Function RiceSold_Pts() As Double
        Dim tempValue As Double = 0

        If LICENSE_RICE > 0 Then tempValue = 1.5
        If TYPE_BUSINESS_LK = 1 Then tempValue = 0.75
        If TYPE_BUSINESS_LK = 7 Then tempValue = 0
        Return tempValue
    End Function

    ''' <summary>
    ''' Example: gondola size 5 gives 5, which becomes 25 for business type 3 or 20 for types 4 and
    ''' 10. Sizes above 11, or not listed, give 0.
    ''' </summary>
    Private Function ProduceSize_Pts() As Double
        Dim tempValue As Double = 0
        Dim ProduceGondola As Double = GONDOLA_SIZE_PRODUCE
        If ProduceGondola = 0 Then tempValue = 0   'Was 0.5 before 12/7/09
        If ProduceGondola = 1 Then tempValue = 0  'Was 0.5 before 12/7/09
        If ProduceGondola = 2 Then tempValue = 1
        If ProduceGondola = 3 Then tempValue = 2
        If ProduceGondola = 4 Then tempValue = 3.5
        If ProduceGondola = 5 Then tempValue = 5
        If ProduceGondola = 6 Then tempValue = 6.5
        If ProduceGondola = 7 Then tempValue = 8
        If ProduceGondola = 8 Then tempValue = 9
        If ProduceGondola = 9 Then tempValue = 10
        If ProduceGondola = 10 Then tempValue = 10.5
        If ProduceGondola = 11 Then tempValue = 11
        If TYPE_BUSINESS_LK = 4 Then tempValue = tempValue * 4
        If TYPE_BUSINESS_LK = 3 Then tempValue = tempValue * 5
        If TYPE_BUSINESS_LK = 10 Then tempValue = tempValue * 4


        Return tempValue
    End Function

    ''' <summary>
    ''' Adding 25.5 before flooring offsets by 25 and rounds to the nearest whole number. Example:
    ''' Facility_Pts 40.3 gives Int(65.8) = 65.
    ''' </summary>
    Private Function P1VS4_VAR_SCR_Result() As Integer
        Return Int(Facility_Pts() + 25.5)
    End Function

    ''' <summary>
    ''' Offsets merchandising points by 5 and rounds half up. Example: 62.4 gives Int(67.9) = 67.
    ''' </summary>
    Private Function P1VS5_VAR_SCR_Result() As Integer
        Return Int(Merchandising_Pts() + 5.5)
    End Function

    ''' <summary>
    ''' Shifts the price points by 38.97654, scales by 3.6184 and rounds. Example: Price_Pts 0, with
    ''' every price at the market average, gives 38.97654 × 3.6184 ≈ 141.03, then + 0.5 floors to
    ''' 141.
    ''' </summary>
    Private Function P1VS6_VAR_SCR_Result() As Integer
        Dim tPrice As Double
        tPrice = (Price_Pts() + 38.97654) * 3.6184 + 0.5
        Return Int(tPrice)
    End Function

    ''' <summary>
    ''' Offsets the traffic score by 10 and rounds. Example: 241.47 gives Int(251.97) = 251.
    ''' </summary>
    Private Function P1VS7_VAR_SCR_Result() As Integer
        Return Int(TrafficScore() + 10.5)
    End Function

    ''' <summary>
    ''' Each lane beyond one takes away 0.1, so 5 lanes give 0.6. A count outside 0 to 5 gives 0,
    ''' which removes the primary street from VehicleTraffic entirely.
    ''' </summary>
    Private Function Lanes_Primary_Mult() As Double
        Dim tempValue As Double = 0
        If FRONT_STREET_LANE_CNT = 0 Then tempValue = 1
        If FRONT_STREET_LANE_CNT = 1 Then tempValue = 1
        If FRONT_STREET_LANE_CNT = 2 Then tempValue = 0.9
        If FRONT_STREET_LANE_CNT = 3 Then tempValue = 0.8
        If FRONT_STREET_LANE_CNT = 4 Then tempValue = 0.7
        If FRONT_STREET_LANE_CNT = 5 Then tempValue = 0.6
        Return tempValue
    End Function

    Private Function Lanes_Secondary_Mult() As Double
        Dim tempValue As Double = 0
        If SIDE_STREET_LANE_CNT = 0 Then tempValue = 1
        If SIDE_STREET_LANE_CNT = 1 Then tempValue = 1
        If SIDE_STREET_LANE_CNT = 2 Then tempValue = 0.9
        If SIDE_STREET_LANE_CNT = 3 Then tempValue = 0.8
        If SIDE_STREET_LANE_CNT = 4 Then tempValue = 0.7
        If SIDE_STREET_LANE_CNT = 5 Then tempValue = 0.6
        Return tempValue
    End Function

    ''' <summary>
    ''' Multiplies Accessibility_Pts. A rating of 0 or an unknown rating gives 0 and cancels
    ''' accessibility, including its −5 penalty.
    ''' </summary>
    Private Function ParkingConvenience_Mult() As Double
        Dim tempValue As Double = 0

        If PARKING_CONVENIENCE_RATE = 0 Then tempValue = 0
        If PARKING_CONVENIENCE_RATE = 1 Then tempValue = 0.5
        If PARKING_CONVENIENCE_RATE = 2 Then tempValue = 0.75
        If PARKING_CONVENIENCE_RATE = 3 Then tempValue = 1
        Return tempValue
    End Function

    ''' <summary>
    ''' Uses the same relative-price rule as Egg_Pts for rice; Price_Pts weights it by 16.7.
    ''' </summary>
    Private Function Rice_Pts() As Double
        Dim tempValue As Double = 0
        Dim PriceChoice
        ' Reset so 0 price is changed to average price
        PriceChoice = PRICE_RICE
        If MKT_AVG_PRICE_RICE > 0 Then
            If PriceChoice = 0 Then PriceChoice = MKT_AVG_PRICE_RICE
            tempValue = (MKT_AVG_PRICE_RICE - PriceChoice) / MKT_AVG_PRICE_RICE
        End If
        Return tempValue
    End Function
    ''' <summary>
    ''' For Version1 5 and above this returns 0, which removes its 25.7 weight from Price_Pts and
    ''' its term from IntSum_Pts.
    ''' </summary>
    Private Function HappoShu_Pts() As Double
        Dim tempValue As Double = 0
        Dim PriceChoice
        'only if Version is less than 5
        If Version1 < 5 Then
            ' Reset so 0 price is changed to average price
            PriceChoice = PRICE_HAPPO_SHU
            If MKT_AVG_PRICE_HAPPOSHU > 0 Then
                If PriceChoice = 0 Then PriceChoice = MKT_AVG_PRICE_HAPPOSHU
                tempValue = (MKT_AVG_PRICE_HAPPOSHU - PriceChoice) / MKT_AVG_PRICE_HAPPOSHU
            End If
        End If
        Return tempValue
    End Function
    ''' <summary>
    ''' An ATM that is absent costs 0.5 and one that is present adds 1; other codes give 0.
    ''' </summary>
    Private Function ATM_Pts() As Double
        Dim tempValue As Double = 0
        Dim AtmDisp As Double = ATM_OFFR
        If AtmDisp = 0 Then tempValue = -0.5
        If AtmDisp = 1 Then tempValue = 1
        Return tempValue
    End Function
    Private Function Oden_Pts() As Double
        Dim tempValue As Integer = 0
        Dim Oden As Double
        Oden = FF_ODEN
        If Oden = 0 Then tempValue = 0
        If Oden = 1 Then tempValue = 1
        Return tempValue
    End Function
    Private Function Manju_Pts() As Double
        'New calculations for mushimanju , if M=1 else 0
        Dim tempValue As Integer = 0
        Dim Manju As Double
        Manju = FF_MUSHI_MANJU
        If Manju = 0 Then tempValue = 0
        If Manju = 1 Then tempValue = 1
        Return tempValue
    End Function
    ''' <summary>
    ''' Sizes 1 to 8 map to 0 to 5 and are then doubled, so the range is 0 to 10. Example: size 4
    ''' gives 3 × 2 = 6. Sizes above 8 give 0.
    ''' </summary>
    Private Function BentoSize_Pts() As Double
        Dim tempValue As Double = 0
        Dim BentoSizeX As Double = GONDOLA_SIZE_BENTO
        If BentoSizeX > 0 Then
            If BentoSizeX = 1 Then tempValue = 0
            If BentoSizeX = 2 Then tempValue = 1
            If BentoSizeX = 3 Then tempValue = 2
            If BentoSizeX = 4 Then tempValue = 3
            If BentoSizeX = 5 Then tempValue = 4
            If BentoSizeX = 6 Then tempValue = 4
            If BentoSizeX = 7 Then tempValue = 5
            If BentoSizeX = 8 Then tempValue = 5
        Else : tempValue = 0
        End If
        tempValue = tempValue * 2
        Return tempValue
    End Function
    ''' <summary>
    ''' With a liquor license, size 1 gives 2, sizes 2 and 3 give 3, size 4 gives 4, size 5 gives 5
    ''' and sizes above 5 give 7, all then × 0.75. Example: size 6 gives 5.25. A licensed outlet
    ''' with size 0 or below gets 0.
    ''' </summary>
    Private Function LiquorSize_Pts() As Double
        Dim tempValue As Double = 0

        Dim LiquorSizeRB = GONDOLA_SIZE_ROOM_TEMP_LIQUORS
        If LICENSE_LIQUOR > 0 Then
            If LiquorSizeRB = 1 Then tempValue = 2
            If LiquorSizeRB = 2 Then tempValue = 3
            If LiquorSizeRB = 3 Then tempValue = 3
            If LiquorSizeRB = 4 Then tempValue = 4
            If LiquorSizeRB = 5 Then tempValue = 5
            If LiquorSizeRB > 5 Then tempValue = 7
        Else : tempValue = 0
        End If

        tempValue = tempValue * 0.75
        Return tempValue
    End Function

    ''' <summary>
    ''' Business types 3 and 4 get 13 and 12 whatever the license. Other types get 10 only with a
    ''' tobacco license. Merchandising_Pts separately adds 40 for the same license.
    ''' </summary>
    Private Function TobaccoSold_Pts() As Double
        Dim tempValue As Double = 0
        If LICENSE_TOBACCO > 0 Then
            tempValue = 10
        End If
        If TYPE_BUSINESS_LK = 3 Then tempValue = 13
        If TYPE_BUSINESS_LK = 4 Then tempValue = 12
        Return tempValue
    End Function


    ''' <summary>
    ''' Sizes 2 to 9 rise from 0.5 to 15, and sizes 0, 1 and any value not listed give 0. The
    ''' business-type lines multiply by 1 and leave the value unchanged.
    ''' </summary>
    Private Function FishSize_Pts() As Double
        Dim tempValue As Double = 0
        If GONDOLA_SIZE_FRESH_FISH = 0 Then tempValue = 0
        If GONDOLA_SIZE_FRESH_FISH = 1 Then tempValue = 0
        If GONDOLA_SIZE_FRESH_FISH = 2 Then tempValue = 0.5
        If GONDOLA_SIZE_FRESH_FISH = 3 Then tempValue = 1
        If GONDOLA_SIZE_FRESH_FISH = 4 Then tempValue = 1.5
        If GONDOLA_SIZE_FRESH_FISH = 5 Then tempValue = 2.5
        If GONDOLA_SIZE_FRESH_FISH = 6 Then tempValue = 5
        If GONDOLA_SIZE_FRESH_FISH = 7 Then tempValue = 7.5
        If GONDOLA_SIZE_FRESH_FISH = 8 Then tempValue = 11
        If GONDOLA_SIZE_FRESH_FISH = 9 Then tempValue = 15

        ' Store type = traditional
        If TYPE_BUSINESS_LK = 4 Then tempValue = tempValue * 1
        If TYPE_BUSINESS_LK = 3 Then tempValue = tempValue * 1
        If TYPE_BUSINESS_LK = 10 Then tempValue = tempValue * 1
        Return tempValue
    End Function

    ''' <summary>
    ''' Uses the same size table as FishSize_Pts; the business-type multipliers are again 1.
    ''' </summary>
    Private Function MeatSize_Pts() As Double
        Dim tempValue As Double = 0

        If GONDOLA_SIZE_FRESH_MEAT = 0 Then tempValue = 0
        If GONDOLA_SIZE_FRESH_MEAT = 1 Then tempValue = 0
        If GONDOLA_SIZE_FRESH_MEAT = 2 Then tempValue = 0.5
        If GONDOLA_SIZE_FRESH_MEAT = 3 Then tempValue = 1
        If GONDOLA_SIZE_FRESH_MEAT = 4 Then tempValue = 1.5
        If GONDOLA_SIZE_FRESH_MEAT = 5 Then tempValue = 2.5
        If GONDOLA_SIZE_FRESH_MEAT = 6 Then tempValue = 5
        If GONDOLA_SIZE_FRESH_MEAT = 7 Then tempValue = 7.5
        If GONDOLA_SIZE_FRESH_MEAT = 8 Then tempValue = 11
        If GONDOLA_SIZE_FRESH_MEAT = 9 Then tempValue = 15
        ' Store type = traditional
        If TYPE_BUSINESS_LK = 4 Then tempValue = tempValue * 1
        If TYPE_BUSINESS_LK = 3 Then tempValue = tempValue * 1
        If TYPE_BUSINESS_LK = 10 Then tempValue = tempValue * 1
        Return tempValue

    End Function


    '======================================================
    Private Function DairySize_Pts() As Double
        ' Dairy uses an eleven-step table, with size 9 giving 13 and size 10 giving 15. Larger
        ' sizes give 0.
        Dim tempValue As Double = 0
        If GONDOLA_SIZE_DAIRY = 0 Then tempValue = 0
        If GONDOLA_SIZE_DAIRY = 1 Then tempValue = 0
        If GONDOLA_SIZE_DAIRY = 2 Then tempValue = 0.5
        If GONDOLA_SIZE_DAIRY = 3 Then tempValue = 1
        If GONDOLA_SIZE_DAIRY = 4 Then tempValue = 1.5
        If GONDOLA_SIZE_DAIRY = 5 Then tempValue = 2.5
        If GONDOLA_SIZE_DAIRY = 6 Then tempValue = 5
        If GONDOLA_SIZE_DAIRY = 7 Then tempValue = 7.5
        If GONDOLA_SIZE_DAIRY = 8 Then tempValue = 11
        If GONDOLA_SIZE_DAIRY = 9 Then tempValue = 13
        If GONDOLA_SIZE_DAIRY = 10 Then tempValue = 15
        ' Store type = traditional
        If TYPE_BUSINESS_LK = 4 Then tempValue = tempValue * 1
        If TYPE_BUSINESS_LK = 3 Then tempValue = tempValue * 1
        If TYPE_BUSINESS_LK = 10 Then tempValue = tempValue * 1
        Return tempValue
    End Function


    ''' <summary>
    ''' Deli space rises from 1 at size 2 to 30 at size 10, the highest maximum among the size
    ''' tables that are not multiplied by business type.
    ''' </summary>
    Private Function DeliSize_Pts() As Double
        Dim tempValue As Double = 0

        If GONDOLA_SIZE_DELI = 0 Then tempValue = 0
        If GONDOLA_SIZE_DELI = 1 Then tempValue = 0
        If GONDOLA_SIZE_DELI = 2 Then tempValue = 1
        If GONDOLA_SIZE_DELI = 3 Then tempValue = 2
        If GONDOLA_SIZE_DELI = 4 Then tempValue = 3
        If GONDOLA_SIZE_DELI = 5 Then tempValue = 5
        If GONDOLA_SIZE_DELI = 6 Then tempValue = 10
        If GONDOLA_SIZE_DELI = 7 Then tempValue = 15
        If GONDOLA_SIZE_DELI = 8 Then tempValue = 22
        If GONDOLA_SIZE_DELI = 9 Then tempValue = 26
        If GONDOLA_SIZE_DELI = 10 Then tempValue = 30
        ' Store type = traditional
        If TYPE_BUSINESS_LK = 4 Then tempValue = tempValue * 1
        If TYPE_BUSINESS_LK = 3 Then tempValue = tempValue * 1
        If TYPE_BUSINESS_LK = 10 Then tempValue = tempValue * 1
        Return tempValue
    End Function
    ''' <summary>
    ''' Sizes 2 to 8 rise from 0.5 to 8, and larger sizes give 0. ItemRatings later multiplies the
    ''' sum of these size scores by 1.4.
    ''' </summary>
    Private Function CookedNoodlesSize_Pts() As Double
        Dim tempValue As Double = 0
        'Sized from Gondola_Size_Cooked_Noodles
        If GONDOLA_SIZE_COOKED_NOODLES = 0 Then tempValue = 0
        If GONDOLA_SIZE_COOKED_NOODLES = 1 Then tempValue = 0
        If GONDOLA_SIZE_COOKED_NOODLES = 2 Then tempValue = 0.5
        If GONDOLA_SIZE_COOKED_NOODLES = 3 Then tempValue = 1
        If GONDOLA_SIZE_COOKED_NOODLES = 4 Then tempValue = 2
        If GONDOLA_SIZE_COOKED_NOODLES = 5 Then tempValue = 4
        If GONDOLA_SIZE_COOKED_NOODLES = 6 Then tempValue = 6
        If GONDOLA_SIZE_COOKED_NOODLES = 7 Then tempValue = 7
        If GONDOLA_SIZE_COOKED_NOODLES = 8 Then tempValue = 8
        ' Store type = traditional
        If TYPE_BUSINESS_LK = 4 Then tempValue = tempValue * 1
        If TYPE_BUSINESS_LK = 3 Then tempValue = tempValue * 1
        If TYPE_BUSINESS_LK = 10 Then tempValue = tempValue * 1
        Return tempValue
    End Function
    'Version 6 implementation
    Function HotChef_Pts()
        ' For Version1 6 and above, when P1_BR_NAME equals the fixed brand literal and both
        ' hot-chef type and sales are positive, the score is 1 plus a type bonus of 1, 2 or 7.
        ' Eat-in adds 1, bakery adds 10 and fresh coffee adds 2, up to 21 in total. Earlier
        ' versions give a flat 4 when FF_HOTCHEF is 1.
        Dim total = 0
        If Version1 >= 6 Then
            If P1_BR_NAME = "SEICOMART" Then
                If (HOTCHEF_TYPE > 0) And (HOTCHEF_SALES > 0) Then
                    total = 1
                    Select Case HOTCHEF_TYPE
                        Case 1
                            total = total + 1
                        Case 2
                            total = total + 2
                        Case 3
                            total = total + 7
                    End Select

                    If (HOTCHEF_EAT_IN > 0) Then total = total + 1

                    If (HOTCHEF_BAKERY > 0) Then total = total + 10
                    If (HOTCHEF_FRESH_COFFEE > 0) Then total = total + 2

                End If

            End If
        Else
            Dim temp = FF_HOTCHEF
            If (P1_BR_NAME = "SEICOMART") And (temp = 1) Then
                total = 4
            Else
                total = 0
            End If
        End If

        Return total

    End Function

    'Version 6 implementation
    Function HotChef_Width_Pts()

        ' total has no starting value, so for Version1 below 6 or a hot-chef type of 0 or below
        ' the function returns Nothing.
        Dim total
        If Version1 >= 6 Then
            If HOTCHEF_TYPE > 0 Then
                If (HOTCHEF_WIDTH > 0) Then
                    total = (HOTCHEF_WIDTH / MKT_AVG_HOTCHEF_WIDTH) * 3
                Else
                    total = 0
                End If
                ' Example: width 90 against a market average of 60 gives 1.5 × 3 = 4.5, and + 2
                ' gives 6.5. A width of 0 gives 2, and a width of 150 gives 9.5, which the cap
                ' lowers to 8.
                total = DORVANEXRound(total + 2, 2)
                If total > 8 Then total = 8
            End If
        End If


        Return total

    End Function


    ''' <summary>
    ''' Unweighted sum of the five relative price differences, unlike the weighted total in
    ''' Price_Pts.
    ''' </summary>
    Private Function IntSum_Pts() As Double
        Dim tempValue = Egg_Pts() + Milk_Pts() + Bread_Pts() + HappoShu_Pts() + Rice_Pts()
        Return tempValue
    End Function

    ''' <summary>
    ''' Ratings 0 to 3 map to −2, −1, 1 and 3, then × 1.5, giving −3 to 4.5. Unlike the other store
    ''' ratings, rating 0 is penalized here.
    ''' </summary>
    Private Function PriceCard_Pts() As Double
        Dim tempValue As Double = 0
        If PRICE_CARD_DISPLAY_RATE = 0 Then tempValue = -2
        If PRICE_CARD_DISPLAY_RATE = 1 Then tempValue = -1
        If PRICE_CARD_DISPLAY_RATE = 2 Then tempValue = 1
        If PRICE_CARD_DISPLAY_RATE = 3 Then tempValue = 3
        Return tempValue * 1.5
    End Function
    ''' <summary>
    ''' Ratings 1, 2 and 3 map to 1, 16 and 23, then × 0.1, giving 0.1, 1.6 or 2.3.
    ''' </summary>
    Private Function Apparatus_Pts() As Double
        Dim tempValue As Integer = 0
        If APPARATUS_UTENSIL_RATE > 0 Then
            If APPARATUS_UTENSIL_RATE = 1 Then tempValue = 1
            If APPARATUS_UTENSIL_RATE = 2 Then tempValue = 16
            If APPARATUS_UTENSIL_RATE = 3 Then tempValue = 23
        Else : tempValue = 0
        End If
        Return tempValue * 0.1
    End Function


    ''' <summary>
    ''' Ratings 1, 2 and 3 give −1.5, 1.5 and 4.5 after the × 1.5 scaling; rating 0 gives 0.
    ''' </summary>
    Private Function Neatness_Pts() As Double
        Dim tempValue As Double = 0
        If NEATNESS_OF_ITEM_DISPLAY_RATE > 0 Then
            If NEATNESS_OF_ITEM_DISPLAY_RATE = 1 Then tempValue = -1
            If NEATNESS_OF_ITEM_DISPLAY_RATE = 2 Then tempValue = 1
            If NEATNESS_OF_ITEM_DISPLAY_RATE = 3 Then tempValue = 3
        Else : tempValue = 0
        End If
        Return tempValue * 1.5
    End Function
    ''' <summary>
    ''' Ratings 1, 2 and 3 give −4.5, 3 and 6 after the × 1.5 scaling.
    ''' </summary>
    Private Function OutOfStock_Pts() As Double
        Dim tempValue As Double = 0
        If OUT_OF_STOCK_RATING > 0 Then
            If OUT_OF_STOCK_RATING = 1 Then tempValue = -3
            If OUT_OF_STOCK_RATING = 2 Then tempValue = 2
            If OUT_OF_STOCK_RATING = 3 Then tempValue = 4
        Else : tempValue = 0
        End If

        Return tempValue * 1.5
    End Function

    ''' <summary>
    ''' Sums ten component groups, then adds fixed bonuses of 26 for a liquor license and 40 for a
    ''' tobacco license. The two Debug.Print calls evaluate every component again, but each function
    ''' only reads module variables and locals, so the printed parts match the sum.
    ''' </summary>
    Private Function Merchandising_Pts() As Double
        Dim tempValue As Double
        Debug.Print(OUTL_ID & vbTab & " " & "HOURS: " & HoursOpen() & vbTab & " " & " Clerk: " & Clerk_Service_Pts() & vbTab & " " _
                    & "Register: " & REGISTERS() & vbTab & " " & "Special Serv: " & SpecialServices() & vbTab & " " _
                    & "Store Rat: " & StoreRatings() & vbTab & " " & "FasFood: " & FastFoodOffered() & vbTab & " " _
                    & "Item Rat: " & ItemRatings() & vbTab & " " & "Perishables: " & Perishables_Offered() _
                    & vbTab & " Non Perishables: " & NonPerishables_Offered() & vbTab & " " & "Novelties: " & Novelties_Offered())
        tempValue = HoursOpen() + Clerk_Service_Pts() + REGISTERS() + SpecialServices() + StoreRatings() + FastFoodOffered() + ItemRatings() + Perishables_Offered() + NonPerishables_Offered() + Novelties_Offered()
        Perishables_Offered()
        Debug.Print(OUTL_ID & "/ " & "HOURS: " & HoursOpen() & "/ " & " Clerk: " & Clerk_Service_Pts() & "/ " _
                    & "Register: " & REGISTERS() & "/ " & "Special Serv: " & SpecialServices() & "/ " _
                    & "Store Rat: " & StoreRatings() & "/ " & "FasFood: " & FastFoodOffered() & "/ " _
                    & "Item Rat: " & ItemRatings() & "/ " & "Perishables: " & Perishables_Offered() _
                    & "Non Perishables: " & NonPerishables_Offered() & "/ " & "Novelties: " & Novelties_Offered())
        If LICENSE_LIQUOR > 0 Then tempValue = tempValue + 26
        If LICENSE_TOBACCO > 0 Then tempValue = tempValue + 40
        Return tempValue
    End Function

    ''' <summary>
    ''' Ratings 1, 2 and 3 give −4.5, 3 and 6 after the × 1.5 scaling, the same scale as
    ''' OutOfStock_Pts.
    ''' </summary>
    Private Function InsidePromo_Pts() As Double
        Dim tempValue As Double = 0
        If INSIDE_PROMO_MERCH_RATE > 0 Then
            If INSIDE_PROMO_MERCH_RATE = 1 Then tempValue = -3
            If INSIDE_PROMO_MERCH_RATE = 2 Then tempValue = 2
            If INSIDE_PROMO_MERCH_RATE = 3 Then tempValue = 4
        Else : tempValue = 0
        End If


        Return tempValue * 1.5
    End Function
    ''' <summary>
    ''' Example: rating 3 (17) with parking convenience 2 (0.75) gives 12.75, then × 0.2 = 2.55.
    ''' Rating 1 with convenience 3 gives −5 × 0.2 = −1.
    ''' </summary>
    Private Function Accessibility_Pts() As Double
        Dim tempValue As Double = 0
        If ACC_RATE > 0 Then
            If ACC_RATE = 1 Then tempValue = -5
            If ACC_RATE = 2 Then tempValue = 10
            If ACC_RATE = 3 Then tempValue = 17
        Else : tempValue = 0
        End If
        tempValue = tempValue * ParkingConvenience_Mult()
        Return tempValue * 0.2
    End Function



    ''' <summary>
    ''' The sum of the six gondola-size scores is scaled by 1.4. Example: produce 5, deli 5 and
    ''' dairy 2.5 give 12.5 × 1.4 = 17.5 for a business type with no produce multiplier.
    ''' </summary>
    Private Function ItemRatings() As Double
        Dim tempValue As Double = 0
        tempValue = ProduceSize_Pts() + FishSize_Pts() + MeatSize_Pts() + DairySize_Pts() + DeliSize_Pts() + CookedNoodlesSize_Pts()

        Return tempValue * 1.4
    End Function
    ''' <summary>
    ''' Adds rice and tobacco license points to the liquor and bento gondola scores; these count
    ''' toward facility, not merchandising.
    ''' </summary>
    Private Function PrimaryProductsGondolas() As Double
        Dim tempValue As Double = 0
        tempValue = RiceSold_Pts() + TobaccoSold_Pts() + LiquorSize_Pts() * 1 + BentoSize_Pts()
        Return tempValue
    End Function

    ''' <summary>
    ''' Weights the frontage code by 0.75 and the depth code by 0.25, then multiplies by 5 and by
    ''' 0.5. Example: codes 4 and 2 give (3 + 0.5) × 5 × 0.5 = 8.75.
    ''' </summary>
    Private Function LotSize() As Double
        Dim tempValue As Double = 0
        tempValue = (((LOT_FRONT_RANGE_LK * 0.75) + (LOT_DEPTH_RANGE_LK * 0.25)) * 5)
        Return tempValue * 0.5
    End Function

    ''' <summary>
    ''' Freezer doors, refrigerator doors and open-case width are each taken as a ratio to the
    ''' market average and weighted 0.0656, 0.3613 and 0.5731. These weights sum to 1, so × 10 gives
    ''' about 10 for an outlet exactly at all three averages.
    ''' </summary>
    Private Function SpecialFixture() As Double
        Dim tempValue As Double = 0
        tempValue = (FREEZER_DOOR_CNT / MKT_AVG_FREEZER_DOOR_CNT) * 0.065645169 + (REFRIGERATOR_DOOR_CNT / MKT_AVG_REFRIGERATOR_DOOR_CNT) * 0.361292745 + (OPEN_CASE_WIDTH / MKT_AVG_OPEN_CASE_WIDTH) * 0.573062086
        tempValue = tempValue * 10
        Return tempValue
    End Function
    ''' <summary>
    ''' Adds the five appearance and access ratings. With every rating at 3 and parking convenience
    ''' 3, this is 3.4 + 4.75 + 3.45 + 4.8 + 2.3 = 18.7.
    ''' </summary>
    Private Function Ratings() As Double
        Dim tempValue As Double = 0
        tempValue = Accessibility_Pts() + Vis_Pts() + BldgApp_Pts() + Clean_Pts() + Apparatus_Pts()
        Return tempValue
    End Function

    ''' <summary>
    ''' Adds the eight facility components, which P1VS4_VAR_SCR_Result then offsets and rounds.
    ''' </summary>
    Private Function Facility_Pts() As Double
        Dim tempValue As Double = 0
        tempValue = (LotSize() + SalesAreaSize_Pts() + SpecialFixture() + HotChef_Width_Pts() + Ratings() + OnStreet_Parking_Pts() + Ded_Parking_Pts() + PrimaryProductsGondolas())
        Return tempValue
    End Function
    ''' <summary>
    ''' The day weights 0.659, 0.185 and 0.156 sum to 1, and the result is divided by 2.6. Example:
    ''' 24 hours every day gives 123 in each band, so 123 / 2.6 ≈ 47.3.
    ''' </summary>
    Private Function HoursOpen() As Double
        Dim tempValue As Double = 0
        tempValue = MonFri_Pts() * 0.659 + Sat_Pts() * 0.185 + Sun_Pts() * 0.156
        Return tempValue / 2.6
    End Function
    ''' <summary>
    ''' Ranges from −13.5 (lowest on every rating) to 21 (highest on every rating).
    ''' </summary>
    Private Function StoreRatings() As Double
        Dim tempValue As Double = 0
        tempValue = PriceCard_Pts() + Neatness_Pts() + OutOfStock_Pts() + InsidePromo_Pts()
        Return tempValue
    End Function
    ''' <summary>
    ''' Only business type 1 earns fast-food points; every other type gets 0 here.
    ''' </summary>
    Private Function FastFoodOffered() As Double
        Dim tempValue As Double = 0
        If TYPE_BUSINESS_LK = 1 Then tempValue = Manju_Pts() + Oden_Pts() + Noodles_Pts() + FriedChicken_Pts() + HotChef_Pts() + Hamburger_Pts()
        Return tempValue
    End Function
    ''' <summary>
    ''' Weights the relative price differences by 8.7, 29.6, 19.1, 25.7 and 16.7 (sum 99.8).
    ''' Example: eggs 10% below average with all other prices at average give 0.1 × 8.7 = 0.87.
    ''' </summary>
    Private Function Price_Pts() As Double
        Dim tempValue As Double = 0
        tempValue = (Egg_Pts() * 8.7 + Milk_Pts() * 29.6 + Bread_Pts() * 19.1 + HappoShu_Pts() * 25.7 + Rice_Pts() * 16.7)
        Return tempValue
    End Function


End Module
