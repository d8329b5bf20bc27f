' Holds shared state for the module: DataRow slots, a long run of Object fields in column-like
' groups (site, pump and pricing, D_-prefixed, MKT_-prefixed), a DataTable pair and a DataSet,
' plus two small helpers. Module-level Dim makes every declared field Private to the module, with
' one copy for the whole process, so a value set by one caller stays visible to the next until it
' is overwritten. NVL and IIf_Renamed both forward to LA_DEMAND.IIf. NVL pairs a DBNull test with
' Nothing, so a database value can be normalised before it is stored in an Object field. Nothing
' here enforces an order of calls, and no field is reset between uses.
Imports System.Data.SqlClient
Partial Public Module NA_VAR_SCRS

    ''' <summary>
    ''' Module-private DataRow references that start as Nothing. A DataRow is a reference type, so
    ''' these only point at rows owned by some DataTable, and any edit made through them changes
    ''' that table's row.
    ''' </summary>
    Dim drVarScr As DataRow, drD As DataRow, drMKT As DataRow

    ''' <summary>
    ''' From here through the MKT_ group every field is declared As Object. That lets one field hold
    ''' a number, a string, Nothing or DBNull.Value with no conversion. Each starts as Nothing, and
    ''' none has an initializer, so reading a field before it is assigned yields Nothing rather than
    ''' zero or an empty string.
    ''' </summary>
    Dim D_AUTO_CNT As Object
    Dim D_PED_CNT As Object
    Dim D_DSL_AUTO_CNT As Object
    Dim ADDRESS As Object
    Dim P1_VOL As Object
    Dim P2_VOL As Object
    Dim P3_VOL As Object
    Dim OUTLLOC_CORNER_LK As Object
    Dim GAS_SF_OCT1_PRC_POST_ANS As Object
    Dim GAS_SF_OCT2_PRC_POST_ANS As Object
    Dim WSH_BRUSH_ANS As Object
    Dim GAS_AM_OCT1_PRC_POST_ANS As Object
    Dim D_EMP_CNT As Object
    Dim D_ENROLL1_CNT As Object
    Dim D_ENROLL2_CNT As Object
    Dim D_ENROLL3_CNT As Object
    Dim D_ETH_GRP_LK As Object
    Dim D_AREA As Object
    Dim D_AGE6_CNT As Object
    Dim GAS_AM_OCT3_PRC_POST_ANS As Object
    Dim GAS_SF_OCT3_PRC_AMT As Object
    Dim GAS_SF_OCT2_PRC_AMT As Object
    Dim D_TAXI_CNT As Object
    Dim GAS_AM_OCT1_PRC_AMT As Object
    Dim OPERATION_TYPE As Object
    Dim COMP_CARD_ACCPT_ANS As Object
    Dim BANK_CARD_ACCPT_ANS As Object
    Dim D_AGE3_CNT As Object
    Dim D_AGE4_CNT As Object
    Dim D_AGE5_CNT As Object
    Dim DSL_OBS_VOL As Object
    Dim TAC_ID As Object
    Dim STRAT_LK As Object
    Dim CLNT_OUTL_ANS As Object
    Dim P4_VOL As Object
    Dim P5_VOL As Object
    Dim BYPASS_LANE_CNT As Object
    Dim GAS_AT_OCT1_PRC_AMT As Object
    Dim GAS_SF_OCT3_PRC_POST_ANS As Object
    Dim GAS_AT_OCT2_PRC_AMT As Object
    Dim GAS_AT_OCT3_PRC_AMT As Object
    Dim GAS_AT_OCT3_PRC_POST_ANS As Object
    Dim GAS_OCT4_TYPE_LK As Object
    Dim GAS_OCT5_TYPE_LK As Object
    Dim OTH_OIL_CARD_ACCPT_ANS As Object
    Dim PRE_PAY_ANS As Object
    Dim POST_PAY_ANS As Object
    Dim EXACT_CHG_AFT_HRS_ANS As Object
    Dim GAS_AT_OCT2_PRC_POST_ANS As Object
    Dim GAS_AT_OCT1_PRC_POST_ANS As Object
    Dim OUTLLOC_LK As Object
    Dim MULTI_HOSE_MPD_PUMP_ANS As Object
    Dim MON_FRI_HRS As Object
    Dim SUN_HRS As Object
    Dim WSH_TOUCHLESS_ANS As Object
    Dim WSH_DRYER_ANS As Object
    Dim WSH_WAX_ANS As Object
    Dim WSH_WF_PRC_AMT As Object
    Dim WSH_WOF_PRC_AMT As Object
    Dim LOT_FRONT_RANGE_LK As Object
    Dim LOT_DEPTH_RANGE_LK As Object
    Dim INTERSTATE_AWARE_RATE As Object
    Dim ELECTRONIC_PUMP_ANS As Object
    Dim SNGL_HOSE_MPD_PUMP_ANS As Object
    Dim D_ETH1_CNT As Object
    Dim D_DMD_ID As Object
    Dim D_DMD_TXT As Object
    Dim D_ETH2_CNT As Object
    Dim D_ETH3_CNT As Object
    Dim CLNT_OUTL_ID As Object
    Dim D_ETH4_CNT As Object
    Dim D_ETH5_CNT As Object
    Dim D_FEM_CNT As Object
    Dim D_HSEHLD_CNT As Object
    Dim D_LATY_NUM As Object
    Dim D_LONX_NUM As Object
    Dim D_MALE_CNT As Object
    Dim D_MED_HH_INC_AMT As Object
    Dim D_MULTI_DWELL_CNT As Object
    Dim D_TAC_ID As Object
    Dim GAS_AM_OCT2_PRC_POST_ANS As Object
    Dim MECHANICAL_PUMP_ANS As Object
    Dim D_AGE1_CNT As Object
    Dim D_AGE2_CNT As Object
    Dim GAS_AM_PUMP_CNT As Object
    Dim GAS_AT_PUMP_CNT As Object
    Dim GAS_SF_PUMP_CNT As Object
    Dim WSH_WAREHOUSE_ANS As Object
    Dim WSH_SHORT_CONVEYOR_ANS As Object
    Dim WSH_LONG_CONVEYOR_ANS As Object
    Dim WSH_SHORT_DRV_THRU_ANS As Object
    Dim WSH_LONG_DRV_THRU_ANS As Object
    Dim CST_NEWS_IN_STORE_ANS As Object
    Dim CST_BAKERY_ANS As Object
    Dim CST_COFFEE_DISP_LK As Object
    Dim CST_CAPPUCCINO_ANS As Object
    Dim CST_HOT_COCOA_ANS As Object
    Dim CST_COLD_BEER_ANS As Object
    Dim CST_CIG_SELF_SERV_ANS As Object
    Dim CST_CIG_PRICE_MP_RATE As Object
    Dim CST_INSIDE_PROMO_RATE As Object
    Dim QSR_INSIDE_SEAT_CNT As Object
    Dim WSH_BLDG_TYPE_LK As Object
    Dim WSH_IN_BAY_ANS As Object
    Dim WSH_BAY_CNT As Object
    Dim WSH_CLOTH_ANS As Object
    Dim BILL_ACPTR_ANS As Object
    Dim DEBT_CARD_ACPTR_ANS As Object
    Dim SAT_HRS As Object
    Dim CST_STORE_TYPE_LK As Object
    Dim CST_BREAD_RACK_LK As Object
    Dim CST_CAKE_RACK_LK As Object
    Dim GAS_AM_OCT4_PRC_POST_ANS As Object
    Dim GAS_AM_OCT5_PRC_AMT As Object
    Dim GAS_AM_OCT5_PRC_POST_ANS As Object
    Dim DSL_PRC_AMT As Object
    Dim DSL_PRC_POST_ANS As Object
    Dim AT_NOT_OFFR_HRS As Object
    Dim CST_CHIP_RACK_LK As Object
    Dim AM_AFT_HRS_ANS As Object
    Dim LOTTO_TICKET_ANS As Object
    Dim POSTAL_SERV_ANS As Object
    Dim ATM_ANS As Object
    Dim CHECK_CASH_ANS As Object
    Dim MONEY_ORDER_ANS As Object
    Dim PAYLOC_LK As Object
    Dim PAY_AT_PUMP_ANS As Object
    Dim WSH_FULL_SERV_ANS As Object
    Dim WSH_HAND_HELD_ANS As Object
    Dim P3_OFFR_ANS As Object
    Dim P4_OFFR_ANS As Object
    Dim P5_OFFR_ANS As Object
    Dim P1_BR_NAME As Object
    Dim P2_BR_NAME As Object
    Dim P3_BR_NAME As Object
    Dim P4_BR_NAME As Object
    Dim P5_BR_NAME As Object
    Dim INTERSTATE_CONV_RATE As Object
    Dim ADDR1_THRU_LANE_CNT As Object
    Dim ADDR1_BARR_LK As Object
    Dim ADDR1_TRAF_CNT As Object
    Dim ADDR1_POSTED_SPEED_NUM As Object
    Dim ADDR1_NR_TRAF_CTRL_ANS As Object
    Dim ADDR2_BARR_LK As Object
    Dim ADDR2_DED_TURN_LANE_ANS As Object
    Dim ADDR2_TRAF_CNT As Object
    Dim ADDR2_THRU_LANE_CNT As Object
    Dim ADDR2_POSTED_SPEED_NUM As Object
    Dim ADDR2_NR_TRAF_CTRL_ANS As Object
    Dim ADDR1_DED_TURN_LANE_ANS As Object
    Dim CST_DED_PARK_CNT As Object
    Dim LOCTYP_LK As Object
    Dim GAS_AM_OCT2_PRC_AMT As Object
    ''' <summary>
    ''' The five numbered P-groups repeat the same suffixes (VOL, BR_NAME, OFFR_ANS, override
    ''' scores) for P1 to P5, so a change to one slot's handling usually has to be mirrored across
    ''' all five.
    ''' </summary>
    Dim P1VS3_OVRD_VAR_SCR As Object
    Dim P2VS3_OVRD_VAR_SCR As Object
    Dim P3VS3_OVRD_VAR_SCR As Object
    Dim P4VS3_OVRD_VAR_SCR As Object
    Dim P5VS3_OVRD_VAR_SCR As Object
    Dim LATY_NUM As Object
    Dim LONX_NUM As Object
    Dim SUBURB As Object
    Dim OUTL_NAME As Object
    Dim P1_OVRD_A_SCR As Object
    Dim P2_OVRD_A_SCR As Object
    Dim GAS_SF_OCT1_PRC_AMT As Object
    Dim WSH_PAY_AT_PUMP_ANS As Object
    Dim AUTO_PAY_TECH_ANS As Object
    Dim SITE_DIRECTION As Object
    Dim GAS_AT_NOZ_CNT As Object
    Dim QOC_BAY_CNT As Object
    Dim GAS_SF_NOZ_CNT As Object
    Dim GAS_AM_NOZ_CNT As Object
    Dim DSL_NC_FPOS_CNT As Object
    Dim DSL_NOZ_CNT As Object
    Dim ADDR2_ACC_3RD_ST_ANS As Object
    Dim AUTO_REPAIR_BAY_CNT As Object
    Dim DSL_PUMP_CNT As Object
    Dim DSL_C_FPOS_CNT As Object
    Dim P3_OVRD_A_SCR As Object
    Dim P4_OVRD_A_SCR As Object
    Dim P5_OVRD_A_SCR As Object
    Dim P1_OVRD_B_SCR_B1_NUM As Object
    Dim P2_OVRD_B_SCR_B1_NUM As Object
    Dim P3_OVRD_B_SCR_B1_NUM As Object
    Dim P4_OVRD_B_SCR_B1_NUM As Object
    Dim P5_OVRD_B_SCR_B1_NUM As Object
    Dim HYPTYP_CODE As Object
    Dim QSR_PIZZA_ANS As Object
    Dim QSR_HAMBURGER_ANS As Object
    Dim QSR_CHICKEN_ANS As Object
    Dim QSR_SANDWICH_ANS As Object
    Dim QSR_MEXICAN_ANS As Object
    Dim QSR_FISH_ANS As Object
    Dim QSR_DONUTS_ANS As Object
    Dim QSR_OTH_ANS As Object
    Dim QSR_LUNCH_ANS As Object
    Dim QSR_BREAKFAST_ANS As Object
    Dim QSR_DINNER_ANS As Object
    Dim QSR_CHAIN2_BR_NAME As Object
    Dim QSR_CHAIN3_BR_NAME As Object
    Dim PHONE_Num As Object
    Dim GAS_AT_OCT1_Num As Object
    Dim GAS_AT_OCT2_Num As Object
    Dim GAS_AT_OCT3_Num As Object
    Dim GAS_AT_OCT4_Num As Object
    Dim GAS_AT_OCT5_Num As Object
    Dim GAS_AT_OCT4_PRC_AMT As Object
    Dim GAS_AT_OCT4_PRC_POST_ANS As Object
    Dim GAS_AT_OCT5_PRC_AMT As Object
    Dim GAS_AT_OCT5_PRC_POST_ANS As Object
    Dim GAS_SF_OCT4_PRC_AMT As Object
    Dim GAS_SF_OCT4_PRC_POST_ANS As Object
    Dim GAS_SF_OCT5_PRC_AMT As Object
    Dim GAS_SF_OCT5_PRC_POST_ANS As Object
    Dim GAS_AM_OCT4_PRC_AMT As Object
    Dim QSR_DRV_UP_ANS As Object
    Dim FORECOURT_LAYOUT_LK As Object
    Dim E_SERVICES_ANS As Object
    Dim WSH_OBS_VOL As Object
    ''' <summary>
    ''' The MKT_-prefixed group is kept apart from the per-site fields above. Being module-level,
    ''' these values persist across every use of the module until reassigned, so stale market values
    ''' can carry over if they are not reloaded.
    ''' </summary>
    Dim MKT_Cntry_Code As Object
    Dim MKT_Gallon_Gas_Base_Prc_Slope_AT_Hi_Num As Object
    Dim MKT_Gallon_Gas_Base_Prc_Slope_AT_Low_Num As Object
    Dim MKT_Gallon_Gas_Base_Prc_Slope_AT_Mid_Num As Object
    Dim MKT_Gallon_Gas_Base_Prc_Slope_SF_Hi_Num As Object
    Dim MKT_Gallon_Gas_Base_Prc_Slope_SF_Low_Num As Object
    Dim MKT_Gallon_Gas_Base_Prc_Slope_SF_Mid_Num As Object
    Dim MKT_Gas_AM_Pct As Object
    Dim MKT_Gas_AT_Pct As Object
    Dim MKT_Gas_Attd_Oct1_Int_Num As Object
    Dim MKT_Gas_Attd_Oct2_Int_Num As Object
    Dim MKT_Gas_Attd_Oct3_Int_Num As Object
    Dim MKT_Gas_Auto_Oct1_Int_Num As Object
    Dim MKT_Gas_Auto_Oct2_Int_Num As Object
    Dim MKT_Gas_Auto_Oct3_Int_Num As Object
    Dim MKT_Gas_Base_AM_Oct1_Prc_AMT As Object
    Dim MKT_Gas_Base_AM_Oct2_Prc_AMT As Object
    Dim MKT_Gas_Base_AT_Oct1_Prc_AMT As Object
    Dim MKT_Gas_Base_AT_Oct2_Prc_AMT As Object
    Dim MKT_Gas_Base_AT_Oct3_Prc_AMT As Object
    Dim MKT_Gas_Base_SF_Oct1_Prc_AMT As Object
    Dim MKT_Gas_Base_SF_Oct2_Prc_AMT As Object
    Dim MKT_Gas_Base_SF_Oct3_Prc_AMT As Object
    Dim MKT_Gas_OCT1_Pct As Object
    Dim MKT_Gas_OCT2_Pct As Object
    Dim MKT_Gas_Self_Oct1_Int_Num As Object
    Dim MKT_Gas_Self_Oct2_Int_Num As Object
    Dim MKT_Gas_Self_Oct3_Int_Num As Object
    Dim MKT_Gas_SF_Pct As Object
    Dim MKT_Liter_Gas_Base_Prc_Slope_AT_Hi_Num As Object
    Dim MKT_Liter_Gas_Base_Prc_Slope_AT_Low_Num As Object
    Dim MKT_Liter_Gas_Base_Prc_Slope_AT_Mid_Num As Object
    Dim MKT_Liter_Gas_Base_Prc_Slope_SF_Hi_Num As Object
    Dim MKT_Liter_Gas_Base_Prc_Slope_SF_Low_Num As Object
    Dim MKT_Liter_Gas_Base_Prc_Slope_SF_Mid_Num As Object
    ''' <summary>
    ''' The wash base-price pair closes the market group and, like every other field here, holds
    ''' whatever type was last assigned, with no numeric conversion applied.
    ''' </summary>
    Dim MKT_Wash_Base_Price_With_Fill As Object
    Dim MKT_Wash_Base_Price_Without_Fill As Object

    ''' <summary>
    ''' The initializers run once, when the module is first accessed, so the same dt and dtMKT
    ''' instances are reused for the life of the process. Rows and columns added to them accumulate
    ''' unless they are explicitly cleared.
    ''' </summary>
    Dim dt As New DataTable, dtMKT As New DataTable
    ''' <summary>
    ''' A DataTable can belong to only one DataSet at a time. If dt or dtMKT is added to ds, it must
    ''' be removed before it can join another DataSet.
    ''' </summary>
    Dim ds As New DataSet

    ''' <summary>
    ''' The untyped ByRef parameter is an Object, and the function only reads it. IsDBNull returns
    ''' True only for DBNull.Value, so a Nothing argument is not treated as null here and goes
    ''' through as the value branch.
    ''' </summary>
    Function NVL(ByRef vVal) As Object
        ' The test IsDBNull(vVal) is paired with Nothing as the true branch and vVal as the false
        ' branch. For a column holding DBNull.Value, the Nothing branch pairs with the True test.
        ' For a value of 42 the test is False, and 42 is the paired branch.
        NVL = LA_DEMAND.IIf(IsDBNull(vVal), Nothing, vVal)
    End Function

    ''' <summary>
    ''' The return type is Boolean, so whatever LA_DEMAND.IIf returns is converted to Boolean on the
    ''' way out. A returned 0 or Nothing becomes False, any nonzero number becomes True, and the
    ''' strings "True" or "False" parse. Any other string, or DBNull, raises InvalidCastException.
    ''' </summary>
    Function IIf_Renamed(ByRef vBool As Boolean, ByRef vTrue As Object, ByRef vFalse As Object) As Boolean
        ' The three arguments are forwarded in order as test, true branch and false branch. The
        ' Object parameters vTrue and vFalse reach LA_DEMAND.IIf unconverted, and only the result
        ' is coerced, by the Boolean return type.
        IIf_Renamed = LA_DEMAND.IIf(vBool, vTrue, vFalse)
    End Function

End Module
