' Computes a grid of clamped variable scores for one outlet in the Latin America model.
' Calc_LA_Scores_2012 first loads the first MKT row and stores the outlet row in module fields,
' then calls InitGlobalVars. After that it reads sixteen score properties, four measures for each
' of four products. Each value passes through a range limiter before it is stored. The module
' fields keep their values between calls, so each call relies on these first steps running before
' any score is read.
Imports BCGbd

Partial Public Module LatinAmerica

    ''' <summary>
    ''' drVarScr holds the outlet row passed in and drMKT holds the first MKT row; both persist
    ''' after the function returns.
    ''' </summary>
    Private drVarScr As DataRow
    Private drD As DataRow
    Private drMKT As DataRow

    Private con As OleDb.OleDbConnection
    Private cmd As OleDb.OleDbCommand
    Private da As OleDb.OleDbDataAdapter
    Private dt As New DataTable
    Private dtMKT As New DataTable
    Private ds As New DataSet

    ''' <summary>
    ''' These fields have no As clause, so each one holds an Object and accepts any value assigned
    ''' to it.
    ''' </summary>
    Private FORECOURT_LAYOUT
    Private GNV_FORECOURT_LAYOUT
    Private CST_SEATS
    Private OUTL_NAME
    Private CST_DED_PARK_SPACES
    Private QSR_INSIDE_SEATS
    Private GAS_OCT1_SFP
    Private GAS_CREDIT_PCT
    Private GAS_CREDIT_DAYS
    Private GAS_SELF_NOZZLES
    Private GAS_ATTD_CANOPY_FP
    Private GAS_ATTD_NO_CANOPY_FP
    Private GAS_ATTD_OCT3_POSTED
    Private GAS_SELF_OCT1_POST
    Private TYPE_LOCATION
    Private GAS_ATTD_GRD1_PRICE
    Private GAS_ATTD_GRD2_PRICE
    Private GAS_ATTD_GRD3_PRICE
    Private WSH_FAC_TYPE
    Private GAS_SELF_OCT3_POST
    Private GNV_APPEARANCE
    Private CNG_CANOPY_SFP
    Private CNG_NO_CANOPY_SFP
    Private GAS_ATTD_OCT1_POSTED
    Private GAS_ATTD_OCT2_POSTED
    Private GAS_OCT2_SFP
    Private GAS_OCT3_SFP
    Private SERV_AUTO_REPAIR_BAYS
    Private GAS_SELF_GRD2_PRICE
    Private GAS_SELF_GRD3_PRICE
    Private GNV_ACCESS_RATE
    Private CST_GONDOLAS
    Private ACCESSIBILITY_RATING
    Private CNG_NOZ
    Private GAS_SELF_OCT2_POST
    Private GAS_SELF_GRD1_PRICE
    Private GAS_SELF_CANOPY_FP
    Private GAS_SELF_NO_CANOPY_FP
    Private MKT_GAS_ATTD_GRD1_HI_PCT
    Private MKT_GAS_ATTD_GRD1_LO_PCT
    Private MKT_GAS_ATTD_GRD2_HI_PCT
    Private MKT_GAS_ATTD_GRD2_LO_PCT
    Private MKT_GAS_ATTD_GRD3_HI_PCT
    Private MKT_GAS_ATTD_GRD3_LO_PCT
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
    
    ''' <summary>
    ''' The result is indexed (product, measure). The products are 1 Gasoline, 2 Diesel, 3 C-store
    ''' and 4 GNV. The measures are 1 price, 2 sales, 3 GP$ and 4 GP%. Bounds run 0 to 4, so row 0
    ''' and column 0 stay 0.
    ''' </summary>
    Public Function Calc_LA_Scores_2012(ByVal My_DR_OUTL_TAC As DataRow) As Integer(,)
        'int[varSeq, productType]
        Dim q As String  'query
        q = "Select * From MKT;"
        dtMKT = BD.queryDataTable(q)
        ' If MKT has no rows, drMKT is not cleared: it keeps the row from an earlier call, or
        ' Nothing on the first call.
        If dtMKT.Rows.Count > 0 Then drMKT = dtMKT.Rows(0)
        Dim ProductTypeStr As String = "Gasoline"
        ' Both rows are stored in module fields before InitGlobalVars runs and before any score
        ' property is read.
        drVarScr = My_DR_OUTL_TAC
        Call InitGlobalVars()
        ' On an exception no array is returned.
        Dim CEval(4, 4) As Integer
        Dim dblTemp As Double
        ' Every score property is read inside this Try, so a failure in any product stops the
        ' rest, and the error is passed on to the caller.
        Try
            ' ProductTypeStr is set before each product block so the error message names the
            ' product that failed; for example, an exception in P2VS6_VAR_SCR_Result is reported
            ' as "Diesel".
            ProductTypeStr = "Gasoline"
            CEval(1, 1) = limit_Var_Range(P1VS4_VAR_SCR_Result) '  price
            CEval(1, 2) = limit_Var_Range(P1VS5_VAR_SCR_Result) '  sales
            ' When Version1 is 9 or more, GP$ for gasoline and diesel goes through
            ' limit_Price_Var_Range; C-store and GNV always use limit_Var_Range.
            If Version1 >= 9 Then
                CEval(1, 3) = limit_Price_Var_Range(P1VS6_VAR_SCR_Result)
            Else
                CEval(1, 3) = limit_Var_Range(P1VS6_VAR_SCR_Result) ' GP$
            End If
            CEval(1, 4) = limit_Var_Range(P1VS7_VAR_SCR_Result) ' GP%
            ProductTypeStr = "Diesel"
            CEval(2, 1) = limit_Var_Range(P2VS4_VAR_SCR_Result) ' price
            CEval(2, 2) = limit_Var_Range(P2VS5_VAR_SCR_Result) ' sales
            If Version1 >= 9 Then
                CEval(2, 3) = limit_Price_Var_Range(P2VS6_VAR_SCR_Result)
            Else
                CEval(2, 3) = limit_Var_Range(P2VS6_VAR_SCR_Result) ' GP$
            End If
            CEval(2, 4) = limit_Var_Range(P2VS7_VAR_SCR_Result) ' GP%

            ProductTypeStr = "C-store"  ' C-STORE---------------------------------------------------
            CEval(3, 1) = limit_Var_Range(P3VS4_VAR_SCR_Result) ' price
            CEval(3, 2) = limit_Var_Range(P3VS5_VAR_SCR_Result) ' sales
            CEval(3, 3) = limit_Var_Range(P3VS6_VAR_SCR_Result) ' GP$
            CEval(3, 4) = limit_Var_Range(P3VS7_VAR_SCR_Result) ' GP%

            ProductTypeStr = "GNV"
            dblTemp = P4VS4_VAR_SCR_Result
            CEval(4, 1) = limit_Var_Range(P4VS4_VAR_SCR_Result)  'GNV PRICE
            CEval(4, 2) = limit_Var_Range(P4VS5_VAR_SCR_Result) ' sales
            CEval(4, 3) = limit_Var_Range(P4VS6_VAR_SCR_Result) ' GP$
            CEval(4, 4) = limit_Var_Range(P4VS7_VAR_SCR_Result) ' GP%

        Catch ex As Exception
            ' The error is shown and rethrown, so the caller can tell a failed run from
            ' real zero scores. Reading "outl_id" here needs that column in the passed row.
            MessageBox.Show(ex.ToString, "Error Calculating Variable Scores :-(...   outl id:" & My_DR_OUTL_TAC("outl_id") & " Product:" & ProductTypeStr)
            Throw
        End Try


        ' This line is reached only when all sixteen scores were computed without an exception.
        Return CEval
    End Function


End Module
