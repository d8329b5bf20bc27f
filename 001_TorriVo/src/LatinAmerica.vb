Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Module LatinAmerica

    '' *************************************** Variables Currently Used In 2012 Algorithm ********************************************************************
    Private CST_MERCH_RATE
    ''' <summary>
    ''' Each field here is declared without an As clause, so it is typed Object and starts as
    ''' Nothing until assigned. With Option Strict Off, arithmetic and comparisons on these values
    ''' are resolved at run time, so a wrong or missing value shows up as a runtime cast error
    ''' rather than a compile error. Being module fields, they keep their values between calls to
    ''' Calc_LA_Scores_2012 unless something reassigns them.
    ''' </summary>
    Private PMT_EXACT_CHG_AFT_HRS
    Private PMT_CRED_CARD_ACCEPTOR
    Private CST_HOT_DRINKS
    Private CST_WINE_LIQUOR
    Private FORECOURT_LAYOUT
    Private GNV_FORECOURT_LAYOUT
    Private TAC_ID
    Private QSR_CHAIN1
    Private QSR_BREAKFAST_SERVED
    Private QSR_LUNCH_SERVED
    Private QSR_DINNER_SERVED
    Private SERV_TRUCK_OIL_CHG
    Private SERV_LUNCH_BAR
    Private CST_SEATS
    Private SERV_ATM
    Private SERV_CHECK_CASHING
    Private OUTL_NAME
    Private D_AUTO_CNT
    Private D_MED_HH_INC_AMT
    Private CST_PED_RATE
    Private CST_DED_PARK_SPACES
    Private QSR_INSIDE_SEATS
    Private GAS_ATTD_PUMPS
    Private GAS_SELF_PUMPS
    Private DSL_SELF_CANOPY_SFP
    Private DSL_SELF_GRD1_PRICE
    Private DSL_SELF_GRD1_PRICE_POST
    Private NORMAL_OIL_CHANGE_BAYS
    Private WSH_TRUCKS
    Private NO_OF_REGISTERS
    Private DSL_SELF_NO_CANOPY_SFP
    Private DSL_SELF_NOZ
    Private DSL_SELF_PUMPS
    Private GAS_OCT1_SFP
    Private P5_OFFR_ANS
    Private D_DMD_ID
    Private QSR_EMPANADAS
    Private QSR_SALES
    Private WSH_VOL
    Private OIL_CHANGE_VOL
    Private SERV_RESTAURANT
    Private SERV_KIOSK
    Private SERV_TIRE_REPAIR
    Private QSR_SANDWICH
    Private CST_COOLER_DOORS
    Private D_TAC_ID
    Private CNG_PUMPS
    Private DSL_SELF_GRD2_PRICE
    Private DSL_SELF_GRD2_PRICE_POST
    Private DSL_ATTD_GRD1_PRICE
    Private SUBURB
    Private P1_VOL
    Private LATY_NUM
    Private P1_OVRD_A_SCR
    Private P2_OVRD_A_SCR
    Private P3_OVRD_A_SCR
    Private P4_OVRD_A_SCR
    Private SERV_TBA
    Private SERV_OTHER
    Private CLNT_OUTL_ID
    Private CREDIT_CARD_BANK
    Private GAS_CREDIT_PCT
    Private GAS_CREDIT_DAYS
    Private PMT_POST_PAY
    Private PMT_PRE_PAY
    Private D_LATY_NUM
    Private D_LONX_NUM
    Private INTERSTATE_AWARENESS_RATING
    Private GAS_ATTD_NOZZLES
    Private GAS_SELF_NOZZLES
    Private GAS_ATTD_CANOPY_FP
    Private GAS_ATTD_NO_CANOPY_FP
    Private MKT_CNG_OBS_VOL_AVG
    Private BYPASS_LANES
    Private D_AGE5_CNT
    Private D_AGE6_CNT
    Private LOTFRONT
    Private EDS_ID
    Private D_HSEHLD_CNT
    Private GAS_ATTD_OCT3_POSTED
    Private GAS_SELF_OCT1_POST
    Private P5_VOL
    Private TYPE_LOCATION
    Private GAS_ATTD_GRD1_PRICE
    Private GAS_ATTD_GRD2_PRICE
    Private GAS_ATTD_GRD3_PRICE
    Private D_ETH_GRP_LK
    Private D_ETH1_CNT
    Private D_ETH2_CNT
    Private D_ETH3_CNT
    Private D_ETH4_CNT
    Private D_ETH5_CNT
    Private D_MULTI_DWELL_CNT
    Private D_PED_CNT
    Private D_TAXI_CNT
    Private MKT_DSL_PRICE_ATTD_GRD1_AVG
    Private WSH_FAC_TYPE
    Private MULTI_HOSE_MPD
    Private ELECTRONIC_PUMPS
    Private GAS_SELF_OCT3_POST
    Private HOURS_OPEN_MON_FRI
    Private HOURS_OPEN_SAT
    Private HOURS_OPEN_SUN
    Private HOURS_CST_NOT_OFRD
    Private CLNT_OUTL_ANS
    Private P1VS3_OVRD_VAR_SCR
    Private P2VS3_OVRD_VAR_SCR
    Private P3VS3_OVRD_VAR_SCR
    Private P4VS3_OVRD_VAR_SCR
    Private P5VS3_OVRD_VAR_SCR
    Private LOTDEPTH
    Private VISIBILITY_RATING
    Private GNV_APPEARANCE
    Private APPEARANCE_RATING
    Private P1_OFFR_ANS
    Private WSH_CLOTH
    Private MKT_CNTRY_CODE
    Private D_AGE4_CNT
    Private D_DMD_TXT
    Private D_DSL_AUTO_CNT
    Private D_EMP_CNT
    Private SITE_LOCATION_DIRECTION
    Private D_ENROLL1_CNT
    Private D_ENROLL2_CNT
    Private D_ENROLL3_CNT
    Private MKT_CST_PRICE_1_AVG
    Private CNG_CANOPY_SFP
    Private CNG_NO_CANOPY_SFP
    Private GAS_ATTD_OCT1_POSTED
    Private GAS_ATTD_OCT2_POSTED
    Private MKT_CST_PRICE_2_AVG
    Private MKT_CST_PRICE_3_AVG
    Private MKT_CST_SALES_AVG
    Private MKT_DSL_ATTD_GRD1_HI_PCT
    Private MKT_DSL_ATTD_GRD1_LO_PCT
    Private MKT_DSL_ATTD_GRD2_HI_PCT
    Private MKT_DSL_ATTD_GRD2_LO_PCT
    Private MKT_DSL_OBS_VOL_AVG
    Private GAS_ALC_POST_DATED_CHECKS_DAYS
    Private GAS_ALC_POST_DATED_CHECKS_PCT
    Private HYPERMARKET_TYPE
    Private DSL_ATTD_GRD1_PRICE_POST
    Private GAS_OCT2_SFP
    Private GAS_OCT3_SFP
    Private WSH_UNDERBODY
    Private SERV_AUTO_REPAIR_BAYS
    Private QUICK_OIL_CHANGE_BAYS
    Private WSH_WAX
    Private CST_FF_MODULE
    Private CST_INSIDE_APPEARANCE
    ''' <summary>
    ''' VB names are not case sensitive, so QSR_Drive_Up, like CST_PRICE_Rate below, can be
    ''' referenced in any casing, and no other member of this module may reuse the same spelling in
    ''' a different case.
    ''' </summary>
    Private QSR_Drive_Up
    Private WSH_BAYS
    Private WSH_BY_HAND
    Private WSH_BRUSH
    Private QSR_DONUTS
    Private QSR_OTHER
    Private DSL_ATTD_GRD2_PRICE_POST
    Private DSL_ATTD_NO_CANOPY_SFP
    Private DSL_ATTD_NOZ
    Private GAS_SELF_GRD2_PRICE
    Private GAS_SELF_GRD3_PRICE
    Private CST_STORE_TYPE
    Private DSL_ACCESS_RATE
    Private GNV_ACCESS_RATE
    Private CST_GONDOLAS_SIZE
    Private CST_GONDOLAS
    Private STRAT_LK
    Private P2_OFFR_ANS
    Private P3_OFFR_ANS
    Private P4_OFFR_ANS
    Private MECHANICAL_PUMPS
    Private P1_BR_NAME
    Private P2_BR_NAME
    Private P3_BR_NAME
    Private P4_BR_NAME
    Private WSH_BRUSHLESS
    Private WSH_DRYER
    Private D_AGE1_CNT
    Private D_AGE2_CNT
    Private D_AGE3_CNT
    Private ADDRESS
    Private ACCESSIBILITY_RATING
    Private CNG_PRICE_POST
    Private CNG_NOZ
    Private D_MALE_CNT
    Private D_AREA
    Private D_FEM_CNT
    Private CST_PRICE_Rate
    Private CST_PRICE_1
    Private CST_PRICE_2
    Private CST_PRICE_3
    Private DSL_ATTD_CANOPY_SFP
    Private GAS_SELF_OCT2_POST
    Private GAS_SELF_GRD1_PRICE
    Private CST_SELLING_AREA
    Private LONX_NUM
    Private DSL_ATTD_GRD2_PRICE
    Private DSL_GRD1_SFP
    Private DSL_GRD2_SFP
    Private P5_OVRD_A_SCR
    Private P1_OVRD_B_SCR_B1_NUM
    Private GAS_SELF_CANOPY_FP
    Private GAS_SELF_NO_CANOPY_FP
    Private P5_BR_NAME
    Private QSR_CHICKEN
    Private QSR_CHAIN2
    Private P2_OVRD_B_SCR_B1_NUM
    Private P3_OVRD_B_SCR_B1_NUM
    Private P4_OVRD_B_SCR_B1_NUM
    Private P5_OVRD_B_SCR_B1_NUM
    Private DSL_ATTD_PUMPS
    Private HOURS_ATTD_NOT_OFRD
    Private TYPE_OF_OPERATION
    Private QSR_PIZZA
    Private QSR_HAMBURGER
    Private PAYMENT_LOCATION
    Private P2_VOL
    Private P3_VOL
    Private P4_VOL
    Private MKT_DSL_PRICE_ATTD_GRD2_AVG
    Private MKT_DSL_PRICE_SELF_GRD1_AVG
    Private MKT_DSL_PRICE_SELF_GRD2_AVG
    Private MKT_DSL_SELF_GRD1_HI_PCT
    Private MKT_DSL_SELF_GRD1_LO_PCT
    Private MKT_DSL_SELF_GRD2_HI_PCT
    Private MKT_DSL_SELF_GRD2_LO_PCT
    Private MKT_GAS_ATTD_GRD1_HI_PCT
    Private MKT_GAS_ATTD_GRD1_LO_PCT
    Private MKT_GAS_ATTD_GRD2_HI_PCT
    Private MKT_GAS_ATTD_GRD2_LO_PCT
    Private MKT_GAS_ATTD_GRD3_HI_PCT
    Private MKT_GAS_ATTD_GRD3_LO_PCT
    Private MKT_GAS_OBS_VOL_AVG
    Private MKT_GAS_PRICE_ATTD_GRD1_AVG
    Private MKT_GAS_PRICE_ATTD_GRD2_AVG
    Private MKT_GAS_PRICE_ATTD_GRD3_AVG
    Private MKT_GAS_PRICE_SELF_GRD1_AVG
    Private MKT_GAS_PRICE_SELF_GRD2_AVG
    Private MKT_GAS_PRICE_SELF_GRD3_AVG
    Private MKT_GAS_SELF_GRD1_HI_PCT
    Private MKT_GAS_SELF_GRD1_LO_PCT
    Private MKT_GAS_SELF_GRD2_HI_PCT
    Private MKT_GAS_SELF_GRD2_LO_PCT
    Private MKT_GAS_SELF_GRD3_HI_PCT
    Private MKT_GAS_SELF_GRD3_LO_PCT
    Private MKT_HIGH_INCOME
    Private MKT_OIL_CHANGE_AVG
    Private MKT_PRODUCT_RATIO_DSL_GRD1
    Private MKT_PRODUCT_RATIO_DSL_GRD2
    Private MKT_PRODUCT_RATIO_GAS_GRD1
    Private MKT_PRODUCT_RATIO_GAS_GRD2
    Private MKT_PRODUCT_RATIO_GAS_GRD3
    Private MKT_QSR_SALES_AVG
    Private MKT_SERVICE_RATIO_ATTD_DSL
    Private MKT_SERVICE_RATIO_ATTD_GAS
    Private MKT_SERVICE_RATIO_SELF_DSL
    Private MKT_SERVICE_RATIO_SELF_GAS
    Private MKT_WASH_PRICE_AVG
    Private MKT_WSH_VOL_AVG
    ''' <summary>
    ''' None of the fields above has an initializer, so their declaration order carries no
    ''' dependency among them.
    ''' </summary>
    Private Type_Of_Pumps

    ''' <summary>
    ''' These objects are created once, when the module is first used, and are then shared by all
    ''' code in this module rather than made per call.
    ''' </summary>
    Private con As New OleDbConnection
    Private cmd As New OleDbCommand
    Private da As New OleDbDataAdapter
    Private dt As New DataTable
    ''' <summary>
    ''' Each MKT query replaces dtMKT with the table it returns, so the empty table created here is
    ''' only what the field holds before the first call.
    ''' </summary>
    Private dtMKT As New DataTable
    Private ds As New DataSet
    ''' <summary>
    ''' Dim at module level makes these rows Private to the module, like the fields above. drVarScr
    ''' holds the outlet row passed to the latest call, and drMKT holds the first MKT row found so
    ''' far.
    ''' </summary>
    Dim drVarScr As DataRow
    Dim drD As DataRow
    Dim drMKT As DataRow
    ''' <summary>
    ''' Reads every MKT row but uses only the first one as the market averages. Returns the variable
    ''' scores for P1..P4 against VS4..VS7, each passed through limit_Var_Range.
    ''' </summary>
    Function Calc_LA_Scores_2012(ByVal My_DR_OUTL_TAC As DataRow) As Integer(,)
        ' The query has no WHERE or ORDER BY, so the whole table is loaded. Which row counts as
        ' first then depends on the order the database returns, and SQL does not guarantee that
        ' order.
        Dim Query As String = "Select * From MKT;"
        ' BD.queryDataTable runs outside the Try below. An error here, or a Nothing result that
        ' makes the Rows check fail, reaches the caller with no message box.
        dtMKT = BD.queryDataTable(Query)
        ' If MKT has no rows, drMKT is not reassigned and keeps whatever the module field already
        ' held, which is Nothing on the first call.
        If dtMKT.Rows.Count > 0 Then drMKT = dtMKT.Rows(0)
        ' drVarScr and drMKT are module fields, so each call replaces the row seen by every later
        ' call in this module.
        drVarScr = My_DR_OUTL_TAC
        ' InitGlobalVars runs only after both rows are in place for this call, so anything it
        ' takes from drVarScr or drMKT reflects the current outlet rather than the previous one.
        InitGlobalVars()
        ' Declared bounds in VB are upper indexes, so this is a 5x5 array (0..4). Row 0 and column
        ' 0 are never written and stay 0; the scores live in 1..4.
        Dim varScores(4, 4) As Integer
        ' Only the score calls are guarded. A failure in the MKT query or InitGlobalVars above
        ' goes to the caller instead of the message box.
        Try

            ' Column j takes the VS(j+3) result, so columns 1..4 map to VS4..VS7. For example,
            ' varScores(2,3) comes from P2VS6. Cells fill row by row in this order, and that order
            ' decides which cells are already set if one call throws.
            varScores(1, 1) = limit_Var_Range(P1VS4_VAR_SCR_Result())
            ' The result functions take no arguments, so each one can get outlet and market data
            ' only from state outside the call, such as the rows and fields set above. If
            ' limit_Var_Range returns a non-integer, the assignment converts it implicitly under
            ' Option Strict Off with round-half-to-even: 2.5 becomes 2 and 3.5 becomes 4.
            varScores(1, 2) = limit_Var_Range(P1VS5_VAR_SCR_Result())
            varScores(1, 3) = limit_Var_Range(P1VS6_VAR_SCR_Result())
            varScores(1, 4) = limit_Var_Range(P1VS7_VAR_SCR_Result())
            ' Row 2 repeats the same VS4..VS7 pattern for P2. If any P1 call threw, none of these
            ' run.
            varScores(2, 1) = limit_Var_Range(P2VS4_VAR_SCR_Result())
            varScores(2, 2) = limit_Var_Range(P2VS5_VAR_SCR_Result())
            varScores(2, 3) = limit_Var_Range(P2VS6_VAR_SCR_Result())
            varScores(2, 4) = limit_Var_Range(P2VS7_VAR_SCR_Result())
            ' Row 3, for P3, is filled only after all eight cells of rows 1 and 2 have succeeded.
            varScores(3, 1) = limit_Var_Range(P3VS4_VAR_SCR_Result())
            varScores(3, 2) = limit_Var_Range(P3VS5_VAR_SCR_Result())
            varScores(3, 3) = limit_Var_Range(P3VS6_VAR_SCR_Result())
            varScores(3, 4) = limit_Var_Range(P3VS7_VAR_SCR_Result())
            ' Row 4 is the last row: varScores(4,1) comes from P4VS4 and varScores(4,4) from
            ' P4VS7.
            varScores(4, 1) = limit_Var_Range(P4VS4_VAR_SCR_Result())
            varScores(4, 2) = limit_Var_Range(P4VS5_VAR_SCR_Result())
            varScores(4, 3) = limit_Var_Range(P4VS6_VAR_SCR_Result())
            ' After this cell, 16 of the 25 cells hold clamped scores. The 9 cells in row 0 and
            ' column 0 remain 0, so callers must index from 1.
            varScores(4, 4) = limit_Var_Range(P4VS7_VAR_SCR_Result())

        Catch ex As Exception
            ' The partly filled array is not returned after an error. The message is shown and
            ' the exception then goes on to the caller.
            MessageBox.Show(ex.ToString, "Error Calculating Variable Scores :-(...")
            ' Throw without an argument rethrows the same exception with its original stack trace.
            ' MessageBox.Show is modal, so the rethrow happens only after the user closes the box.
            Throw
        End Try

        ' This line is reached only when all sixteen score calls succeed. Each call builds a new
        ' array, so callers do not share it with later calls.
        Return varScores
    End Function

End Module
