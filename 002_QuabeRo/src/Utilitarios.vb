' Builds per-brand summary tables that split outlet figures by type of operation, and holds small
' helpers for SQL date text, outlet id lookups and score clamping. Create_ByTypeOP_Data empties
' TYPE_OP_DATA and N_OUTLETS_TYPE_OP, then reads VVSR_TAC joined to OUTL for tactic 0 and writes
' one row per brand and measure, with operation types 1 to 4 in separate columns. queries
' assembles an INSERT ... SELECT that copies OUTL columns into EDS by position. The Public fields
' of the module are single shared copies, reachable from any code in the project.
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports BCGbd
Imports MySql.Data.MySqlClient

Public Module Utilitarios

    ''' <summary>
    ''' Being members of a Module, these fields have one copy for the whole program, so a value set
    ''' by one form is seen by every other caller.
    ''' </summary>
    Public Version1 As Integer
    Public Model As String
    Public DmdDsl100 As Boolean = False
    Public MyProgessBarTactic As ToolStripProgressBar
    Public mystatusStripTactic As ToolStripStatusLabel

    ''' <summary>
    ''' Rebuilds both summary tables from scratch: first an outlet count per brand and operation
    ''' type, then the Outlet Share fractions, then for each measure 3 to 11 per-type averages, plus
    ''' Market Share and Market Effectiveness rows on the pass for measure 3.
    ''' </summary>
    Public Sub Create_ByTypeOP_Data()
        Dim sqlstr, Brand, Data As String
        Dim Value(20) As String
        Dim DataTableDescription(20) As String
        Dim numdatatables, dtid, sumval, CntVal, brandcontribution As Integer
        Dim dtrow, dtRow1 As DataRow
        Dim tbl As String = "Type_Of_Operation"
        'adding item table to tacvolum in case it is not there already
        Call BD.QueryInsert("CREATE TABLE IF NOT EXISTS TYPE_OP_DATA (BRAND Char(40), DATA Char(40),  PRODUCT Integer,  COCO DOUBLE, CODO DOUBLE, DODO DOUBLE, OTHER DOUBLE, `BRAND TOTAL` DOUBLE)")
        ' IF NOT EXISTS makes the statement harmless on later runs, and the digit-only column
        ' names `1` to `4` must stay backticked because MySQL would otherwise read them as
        ' numbers; they hold the four operation types.
        Call BD.QueryInsert("CREATE TABLE IF NOT EXISTS N_OUTLETS_TYPE_OP (BRAND Char(40), DATA Char(40),  PRODUCT Integer,  `1` DOUBLE, `2` DOUBLE, `3` DOUBLE, `4` DOUBLE, `BRAND TOTAL` DOUBLE)")
        'These are the available data tables
        DataTableDescription(0) = "Outlet Share"
        DataTableDescription(1) = "Market Share"
        DataTableDescription(2) = "Market Effectiveness"
        DataTableDescription(3) = "Total Market Volume"
        DataTableDescription(4) = "V1_vol"
        DataTableDescription(5) = "V2_Vol"
        DataTableDescription(6) = "Location Effectiveness"
        DataTableDescription(7) = "Fac_SCR"
        DataTableDescription(8) = "Brand Contribution"
        DataTableDescription(9) = "merch_scr"
        DataTableDescription(10) = "price_scr"
        DataTableDescription(11) = "Operational Effectiveness"

        Cursor.Current = Cursors.WaitCursor
        ' Both tables are emptied before filling, so a second run replaces the previous results
        ' instead of adding duplicate brand rows.
        Call BD.QueryUpdate("DELETE FROM TYPE_OP_DATA;")
        Call BD.QueryUpdate("DELETE FROM N_OUTLETS_TYPE_OP;")
        ' With the count at 1, the outer loop runs once, for Ref_Prod 1 only; raising it repeats
        ' every query for the next product ids.
        numdatatables = 1  'num of data tables to create
        Value(3) = "VVSR_TAC.CALC_VOL"
        Value(4) = "VVSR_TAC.CALC_VOL"
        Value(5) = "VVSR_TAC.LOC_VOL"
        Value(6) = "VVSR_TAC.CALC_VOL/VVSR_TAC.LOC_VOL"
        Value(7) = "VVSR_TAC.Fac_SCR"
        ' Converting both operands to signed integers lets the difference go below zero when
        ' FL_VOL exceeds BRD_VOL.
        Value(8) = "(convert(VVSR_TAC.BRD_VOL , signed) - convert(VVSR_TAC.FL_VOL, signed))"
        Value(9) = "VVSR_TAC.Merch_scr"
        Value(10) = "VVSR_TAC.Price_scr"
        Value(11) = "VVSR_TAC.CALC_VOL/VVSR_TAC.BRD_VOL"
        For dtid = 1 To numdatatables    'cycle through products and create table for each one
            Value(0) = "100*Count(VVSR.CALC_VOL)/((select count(CALC_VOL) from VVSR where CALC_VOL>0 and Ref_Prod= " & dtid & "))"      'Outlet Share
            Value(1) = "100*Sum(VVSR.CALC_VOL)/((select sum(CALC_VOL) from VVSR where CALC_VOL>1 and Ref_Prod= " & dtid & "))"         'Market Share
            Value(2) = "Avg(VVSR.CALC_VOL)/((select Avg(CALC_VOL) from VVSR where CALC_VOL>1 and Ref_Prod= " & dtid & "))"                'Market Effectiveness
            'Initially Creating and Populating VOL Table
            Value(0) = "If(CALC_VOL>0,1,0)"
            Dim dt As New DataTable
            ' Because of the CALC_VOL > 0 filter, each aN column is 1 for an outlet of type N and
            ' NULL otherwise, so SUM(aN) counts a brand's selling outlets of that type, or yields
            ' NULL when it has none.
            sqlstr = "select  BR_NAME, Ref_Prod ,  Sum(a1) as '1', SUM(a2) as '2', SUM(a3) as '3', SUM(a4) as '4'" &
                     "from (" &
                     "SELECT VVSR_TAC.BR_NAME, VVSR_TAC.Ref_Prod, if(CALC_VOL>0,1,0) AS `The Value`," &
                     " IF(OUTL.Type_Of_Operation IN (1),if(CALC_VOL>0,1,0),Null) AS 'a1', " &
                     " IF(OUTL.TYPE_OF_OPERATION IN (2),if(CALC_VOL>0,1,0),Null) AS 'a2', " &
                     " IF(OUTL.Type_Of_Operation IN (3),if(CALC_VOL>0,1,0),Null) AS 'a3', " &
                     " IF(OUTL.TYPE_OF_OPERATION IN (4),if(CALC_VOL>0,1,0),Null) AS 'a4' " &
                     " FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " &
                     " Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & dtid & " And VVSR_TAC.TACTIC_ID = 0) ) as tab2 " &
                     " GROUP BY BR_NAME, Ref_Prod " &
                     " ORDER BY BR_NAME, Ref_Prod;"
            dt = BD.queryDataTable(sqlstr)
            If dt.Rows.Count > 0 Then
                For dtid1 = 0 To dt.Rows.Count - 1
                    dtrow = dt.Rows(dtid1)
                    ' Columns 2 to 5 of the row are the counts for types 1 to 4, and EscapeString
                    ' protects the quoted brand name from quotes inside it.
                    sqlstr = " INSERT INTO N_OUTLETS_TYPE_OP (Brand, Data, Product, `1`,`2`,`3`,`4`) VALUES ('" & MySqlHelper.EscapeString(dtrow(0).ToString()) & "', 'Number of Outlets', " & dtid & " , " & Class1.NZ(dtrow(2), 0) & ", " & Class1.NZ(dtrow(3), 0) & ", " & Class1.NZ(dtrow(4), 0) & ", " & Class1.NZ(dtrow(5), 0) & ") "
                    Call BD.QueryUpdate(sqlstr)
                    'Populating VOL Table for all percentages and totals
                    sumval = BD.QueryView("Select Count(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & dtid & " And TACTIC_ID=0").Rows(0).Item(0)
                    ' Dividing by zero is avoided here, although a result row implies at least one
                    ' matching VVSR_TAC row.
                    If sumval > 0 Then
                        ' The column list pairs type 1 with CODO, type 2 with COCO, type 3 with
                        ' DODO and type 4 with OTHER; the inserts at 109 and in the measure-3
                        ' branch keep that same order.
                        sqlstr = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " &
                                 " VALUES ('" & MySqlHelper.EscapeString(dtrow(0).ToString()) & "', 'Outlet Share', " & dtid & " , " & (Class1.NZ(dtrow(2), 0) / sumval) & ", " & (Class1.NZ(dtrow(3), 0) / sumval) & ", " & (Class1.NZ(dtrow(4), 0) / sumval) & ", " & (Class1.NZ(dtrow(5), 0) / sumval) & ", " & Class1.NZ(dtrow(1), 0) & ") ;"
                        Call BD.QueryUpdate(sqlstr)
                    End If
                Next
            End If
            ' Each pass builds one measure for every brand of the product, so a brand ends with
            ' one TYPE_OP_DATA row per measure from 3 to 11.
            For Dtid0 = 3 To 11
                dt.Rows.Clear()
                dt.Columns.Clear()
                ' AVG ignores the NULLs from the IFs, so each column averages only outlets of that
                ' type. A type with no outlets gives NULL. Round stores each average as a whole
                ' number, except the effectiveness ratios at 6 and 11, which keep their fraction.
                Dim rndFn As String = If(Dtid0 = 6 OrElse Dtid0 = 11, "", "Round")
                ' Result columns are brand, Ref_Prod, the four per-type averages at positions 2 to
                ' 5 and the four per-type sums at positions 6 to 9; only the measure-3 branch
                ' reads the sums.
                sqlstr = "Select  BR_NAME, Ref_Prod ,  " & rndFn & "(AVG(a1)) as '1', " & rndFn & "(AVG(a2)) as '2', " & rndFn & "(AVG(a3)) as '3', " & rndFn & "(AVG(a4)) as '4', SUM(a1), SUM(a2), SUM(a3), SUM(a4) " &
                " from (" &
                "  SELECT VVSR_TAC.BR_NAME, VVSR_TAC.Ref_Prod, " & Value(Dtid0) & " AS `The Value`,  " &
                "    IF(OUTL.Type_Of_Operation IN (1)," & Value(Dtid0) & ",Null) AS 'a1',  " &
                "    IF(OUTL.TYPE_OF_OPERATION IN (2)," & Value(Dtid0) & ",Null) AS 'a2',  " &
                "    IF(OUTL.Type_Of_Operation IN (3)," & Value(Dtid0) & ",Null) AS 'a3',  " &
                "    IF(OUTL.TYPE_OF_OPERATION IN (4)," & Value(Dtid0) & ",Null) AS 'a4'" &
                "     FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " &
                "                 Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & dtid & " And VVSR_TAC.TACTIC_ID = 0) ) as tab2 " &
                "  GROUP BY BR_NAME, Ref_Prod " &
                "  ORDER BY BR_NAME, Ref_Prod;"
                dt = BD.queryDataTable(sqlstr)
                If dt.Rows.Count > 0 Then
                    For dtid1 = 0 To dt.Rows.Count - 1
                        dtrow = dt.Rows(dtid1)
                        ' Str always writes a period as the decimal separator, whatever the
                        ' regional settings, so fractional averages stay valid SQL numbers.
                        sqlstr = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " &
                    " VALUES ('" & MySqlHelper.EscapeString(dtrow(0).ToString()) & "', '" & DataTableDescription(Dtid0) & "', " & dtid & " , " & Str(Class1.NZ(dtrow(2), 0)) & ", " & Str(Class1.NZ(dtrow(3), 0)) & ", " & Str(Class1.NZ(dtrow(4), 0)) & ", " & Str(Class1.NZ(dtrow(5), 0)) & ", " & Class1.NZ(dtrow(1), 0) & ") ;"
                        Call BD.QueryUpdate(sqlstr)
                        ' On the measure-3 pass the averages are rounded CALC_VOL values and the
                        ' sums are total CALC_VOL, which is what Market Share and Market
                        ' Effectiveness need.
                        If Dtid0 = 3 Then
                            ' Market Share
                            ' Market Effectiveness
                            ' Total Market Volume
                            sumval = BD.QueryView("Select Sum(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & dtid & " And TACTIC_ID=0").Rows(0).Item(0)
                            ' Market Share is the type's volume of the brand divided by the
                            ' product's total volume, a fraction like the Outlet Share. For
                            ' example, 1500 out of 6000 gives 0.25.
                            sqlstr = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " &
                    " VALUES ('" & MySqlHelper.EscapeString(dtrow(0).ToString()) & "', 'Market Share', " & dtid & " , " & (Class1.NZ(dtrow(6), 0) / sumval) & ", " & (Class1.NZ(dtrow(7), 0) / sumval) & ", " & (Class1.NZ(dtrow(8), 0) / sumval) & ", " & (Class1.NZ(dtrow(9), 0) / sumval) & ", " & Class1.NZ(dtrow(1), 0) & ") ;"
                            Call BD.QueryUpdate(sqlstr)
                            ' Assigning the average to an Integer rounds it, with halves going to
                            ' the even neighbour, so an average of 999.5 becomes 1000.
                            CntVal = BD.QueryView("Select Avg(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & dtid & " And TACTIC_ID=0").Rows(0).Item(0)
                            ' Effectiveness is the type's rounded average volume over the
                            ' product's overall average; a type averaging 1200 against an overall
                            ' 1000 stores 1.2, so values above 1 mean that type sells more per
                            ' outlet than the average outlet.
                            sqlstr = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " &
                    " VALUES ('" & MySqlHelper.EscapeString(dtrow(0).ToString()) & "', 'Market Effectiveness', " & dtid & " , " & (Class1.NZ(dtrow(2), 0) / CntVal) & ", " & (Class1.NZ(dtrow(3), 0) / CntVal) & ", " & (Class1.NZ(dtrow(4), 0) / CntVal) & ", " & (Class1.NZ(dtrow(5), 0) / CntVal) & ", " & Class1.NZ(dtrow(1), 0) & ") ;"
                            Call BD.QueryUpdate(sqlstr)
                        End If
                    Next
                End If
            Next
        Next
        ''Open each product Table And populate averages for items 3 To 11

        MsgBox("All Tables have been populated successfully. Thanks for your patience")
        ' The wait cursor set before the work is put back only after the user dismisses the
        ' message box.
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Builds an INSERT ... SELECT statement that copies each OUTL row into EDS.
    ''' </summary>
    Public Sub queries()
        Dim sqlstr As String

        ' Columns pair up by position, not by name: OUTL_ID lands in EDS_ID, ADDRESS_PRIMARY and
        ' ADDRESS_SECONDARY in CALLE_PRINCIPAL and CALLE_SECUNDARIA, and COMMENTS in Comentarios,
        ' so adding or moving a column means editing both lists at the same place.
        sqlstr = "insert into EDS(`EDS_ID`,`EDS_ID_OLD`,`ACCESS_2_PRIMARY_ST`,`ACCESS_TO_3RD_STREET`,`ACCESSIBILITY_RATING`," &
  "`CALLE_PRINCIPAL`,`CALLE_SECUNDARIA`,`ADDRESS1_BARRIER`,`ADDRESS1_NEAR_TRAFFIC_CONTROL`,`ADDRESS1_THRU_LANES`,`ADDRESS1_TRAFFIC`," &
  "`ADDRESS2_BARRIER`,`ADDRESS2_NEAR_TRAFFIC_CONTROL`,`ADDRESS2_THRU_LANES`, `ADDRESS2_TRAFFIC`,`APPEARANCE_RATING`,`BYPASS_LANES`," &
  "`CNG_ADDR1_TRAFF`,`CNG_ADDR2_TRAFF`,`CNG_CANOPY_SFP`,`CNG_NO_CANOPY_SFP`,`CNG_NOZ`,`CNG_PRICE`,`CNG_PRICE_POST`,`CNG_PUMPS`,`CNG_ACCESS_RATE`,`CNG_LAYOUT`,`CNG_BSNS_CREDIT_DAYS`,`CNG_CREDIT_PCT`,`CREDIT_CARD_BANK`," &
  "`CST_COOLER_DOORS`,`CST_DED_PARK_SPACES`,`CST_FF_MODULE`,`CST_GONDOLAS`,`CST_GONDOLAS_SIZE`,`CST_HOT_DRINKS`,`CST_INSIDE_APPEARANCE`,`CST_PED_RATE`,`CST_PRICE_1`,`CST_PRICE_2`,`CST_PRICE_3`," &
  " `CST_SEATS`,`CST_SELLING_AREA`,`CST_STORE_TYPE`,`CST_WINE_LIQUOR`,`DSL_ACCESS_RATE`,`DSL_ADR1_AADT_TRAFF`,`DSL_ADR2_AADT_TRAFF`,`DSL_ATTD_CANOPY_SFP`,`DSL_ATTD_GRD1_PRICE`," &
 "`DSL_ATTD_GRD1_PRICE_POST`,`DSL_ATTD_GRD2_PRICE`,`DSL_ATTD_GRD2_PRICE_POST`,`DSL_ATTD_NO_CANOPY_SFP`,`DSL_ATTD_NOZ`,`DSL_ATTD_PUMPS`,`DSL_BSNS_CREDIT_DAYS`, `DSL_BSNS_CREDIT_PCT`,`DSL_GRD1_SFP`,`DSL_GRD2_SFP`,`DSL_SELF_CANOPY_SFP`," &
  "`DSL_SELF_GRD1_PRICE`,`DSL_SELF_GRD1_PRICE_POST`,`DSL_SELF_GRD2_PRICE`,`DSL_SELF_GRD2_PRICE_POST`,`DSL_SELF_NO_CANOPY_SFP`,`DSL_SELF_NOZ`,`DSL_SELF_PUMPS`,`ELECTRONIC_PUMPS`," &
  "`FORECOURT_LAYOUT`,`GAS_ALC_POST_DATED_CHECKS_DAYS`,`GAS_ALC_POST_DATED_CHECKS_PCT`,`GAS_ATTD_CANOPY_FP`,`GAS_ATTD_GRD1_PRICE`,`GAS_ATTD_GRD2_PRICE`,`GAS_ATTD_GRD3_PRICE`,`GAS_ATTD_NO_CANOPY_FP`,`GAS_ATTD_NOZZLES`,`GAS_ATTD_OCT1_POSTED`,`GAS_ATTD_OCT2_POSTED`,`GAS_ATTD_OCT3_POSTED`," &
    "`GAS_ATTD_PUMPS`,`GAS_CREDIT_DAYS`,`GAS_CREDIT_PCT`,`GAS_OCT1_SFP`,`GAS_OCT2_SFP`,`GAS_OCT3_SFP`,`GAS_SELF_CANOPY_FP`," &
  "`GAS_SELF_GRD1_PRICE`,`GAS_SELF_GRD2_PRICE`,`GAS_SELF_GRD3_PRICE`,`GAS_SELF_NO_CANOPY_FP`,`GAS_SELF_NOZZLES`,`GAS_SELF_OCT1_POST`,`GAS_SELF_OCT2_POST`,`GAS_SELF_OCT3_POST`," &
  "`GAS_SELF_PUMPS`,`HOURS_ATTD_NOT_OFRD`,`HOURS_CST_NOT_OFRD`,`HOURS_OPEN_MON_FRI`,`HOURS_OPEN_SAT`,`HOURS_OPEN_SUN`,`HYPERMARKET_TYPE`,`INTERSTATE_AWARENESS_RATING`," &
 "`INTERSTATE_CONVENIENCE_RATING`,`ISL_GRP_NUM`,`LATY_NUM`,`LONX_NUM`,`LOTDEPTH`,`LOTFRONT`,`MECHANICAL_PUMPS`,`MULTI_HOSE_MPD`,`NEAR_FAR_CORNER`,`NO_OF_REGISTERS`," &
 "`NORMAL_OIL_CHANGE_BAYS`,`OIL_CHANGE_VOL`,`OUTL_NAME` ,`P1_BR_NAME`,`P1_OFFR_ANS`,`P1_OVRD_A_SCR`,`P1_VOL`,`P2_BR_NAME`,`P2_OFFR_ANS`,`P2_VOL`,`P3_BR_NAME`,`P3_OFFR_ANS`,`P3_OVRD_A_SCR`," &
 "`P3_VOL`,`P4_BR_NAME`,`P4_OFFR_ANS`,`P4_OVRD_A_SCR`,`P4_OVRD_B_SCR_B1_NUM`,`P4_VOL`,`P4VS3_OVRD_VAR_SCR`,`P5_BR_NAME`,`P5_OFFR_ANS`,`P5_OVRD_A_SCR`," &
  "`P5_OVRD_B_SCR_B1_NUM`,`P5_VOL`,`P5VS3_OVRD_VAR_SCR`,`PAYMENT_LOCATION`,`PMT_CRED_CARD_ACCEPTOR`,`PMT_EXACT_CHG_AFT_HRS`,`PMT_POST_PAY`," &
 "`PMT_PRE_PAY`,`QSR_BREAKFAST_SERVED`,`QSR_CHAIN1`,`QSR_CHAIN2`,`QSR_CHICKEN`,`QSR_DINNER_SERVED`,`QSR_DONUTS`,`QSR_Drive_Up`,`QSR_EMPANADAS`,`QSR_HAMBURGER`,`QSR_INSIDE_SEATS`," &
 "`QSR_LUNCH_SERVED`,`QSR_OTHER`,`QSR_PIZZA`,`QSR_SALES`,`QSR_SANDWICH`,`QUICK_OIL_CHANGE_BAYS`,`SERV_ATM`,`SERV_AUTO_REPAIR_BAYS`,`SERV_CHECK_CASHING`,`SERV_KIOSK`," &
 "`SERV_LUNCH_BAR`,`SERV_OTHER`,`SERV_RESTAURANT`,`SERV_TBA`,`SERV_TIRE_REPAIR`,`SERV_TRUCK_OIL_CHG`,`SITE_LOCATION`,`SITE_LOCATION_DIRECTION`," &
 "`SRVY_DATE`,`STRAT_LK`,`SUB_MKTS_NUM`,`SUBURB`,`TAC_TYPE`,`TYPE_LOCATION`,`TYPE_OF_OPERATION`,`VISIBILITY_RATING`,`WSH_BAYS`,`WSH_BRUSH`,`WSH_BRUSHLESS`,`WSH_BY_HAND`,`WSH_CLOTH`," &
 "`WSH_DRYER`,`WSH_FAC_TYPE`,`WSH_TRUCKS`,`WSH_UNDERBODY`,`WSH_VOL`,`WSH_WAX`,`N_TCounts`,`N_TCounts_Final`,`TERRITORY_ID`,`TC_TERR`,`Comentarios`,`REGION`,`CITY`,`GNV_Accesibilidad`,`GNV_CREDITO_DIAS`,`GNV_CREDITO_PERCENT`," &
 "`P1_O_OVRD`,`P2_O_OVRD`,`P3_O_OVRD`,`P4_O_OVRD`,`P1_A_OVRD`,`P2_A_OVRD`,`P3_A_OVRD`,`P4_A_OVRD`,`P1_GM_OVRD`,`P2_GM_OVRD`,`P3_GM_OVRD`,`P4_GM_OVRD`,`Disposicion_Islas_GNV`,`ADDRESS`,`Area_Venta`,`GAS_VOL_CONF`,`DSL_VOL_CONF`,`T_C_VOL_CONF`) " &
  "select `OUTL_ID`,`EDS_ID_OLD`,`ACCESS_2_PRIMARY_ST`,`ACCESS_TO_3RD_STREET`,`ACCESSIBILITY_RATING`,`ADDRESS_PRIMARY`,`ADDRESS_SECONDARY`,`ADDRESS1_BARRIER`,`ADDRESS1_NEAR_TRAFFIC_CONTROL`,`ADDRESS1_THRU_LANES`,`ADDRESS1_TRAFFIC`,`ADDRESS2_BARRIER`,`ADDRESS2_NEAR_TRAFFIC_CONTROL`,`ADDRESS2_THRU_LANES`,`ADDRESS2_TRAFFIC`,`APPEARANCE_RATING`,`BYPASS_LANES`,`CNG_ADDR1_TRAFF`,`CNG_ADDR2_TRAFF`,`CNG_CANOPY_SFP`,`CNG_NO_CANOPY_SFP`,`CNG_NOZ`,`CNG_PRICE`,`CNG_PRICE_POST`,`CNG_PUMPS`,`CNG_ACCESS_RATE`,`CNG_LAYOUT`,`CNG_BSNS_CREDIT_DAYS`,`CNG_CREDIT_PCT`,`CREDIT_CARD_BANK`,`CST_COOLER_DOORS`,`CST_DED_PARK_SPACES`,`CST_FF_MODULE`,`CST_GONDOLAS`,`CST_GONDOLAS_SIZE`,`CST_HOT_DRINKS`,`CST_INSIDE_APPEARANCE`,`CST_PED_RATE`,`CST_PRICE_1`,`CST_PRICE_2`,`CST_PRICE_3`,`CST_SEATS`,`CST_SELLING_AREA`,`CST_STORE_TYPE`,`CST_WINE_LIQUOR`,`DSL_ACCESS_RATE`,`DSL_ADR1_AADT_TRAFF`,`DSL_ADR2_AADT_TRAFF`,`DSL_ATTD_CANOPY_SFP`,`DSL_ATTD_GRD1_PRICE`,`DSL_ATTD_GRD1_PRICE_POST`,`DSL_ATTD_GRD2_PRICE`,`DSL_ATTD_GRD2_PRICE_POST`,`DSL_ATTD_NO_CANOPY_SFP`,`DSL_ATTD_NOZ`,`DSL_ATTD_PUMPS`,`DSL_BSNS_CREDIT_DAYS`,`DSL_BSNS_CREDIT_PCT`,`DSL_GRD1_SFP`,`DSL_GRD2_SFP`,`DSL_SELF_CANOPY_SFP`,`DSL_SELF_GRD1_PRICE`,`DSL_SELF_GRD1_PRICE_POST`,`DSL_SELF_GRD2_PRICE`,`DSL_SELF_GRD2_PRICE_POST`,`DSL_SELF_NO_CANOPY_SFP`,`DSL_SELF_NOZ`,`DSL_SELF_PUMPS`,`ELECTRONIC_PUMPS`,`FORECOURT_LAYOUT`,`GAS_ALC_POST_DATED_CHECKS_DAYS`,`GAS_ALC_POST_DATED_CHECKS_PCT`,`GAS_ATTD_CANOPY_FP`,`GAS_ATTD_GRD1_PRICE`,`GAS_ATTD_GRD2_PRICE`,`GAS_ATTD_GRD3_PRICE`,`GAS_ATTD_NO_CANOPY_FP`,`GAS_ATTD_NOZZLES`,`GAS_ATTD_OCT1_POSTED`,`GAS_ATTD_OCT2_POSTED`,`GAS_ATTD_OCT3_POSTED`,`GAS_ATTD_PUMPS`,`GAS_CREDIT_DAYS`,`GAS_CREDIT_PCT`,`GAS_OCT1_SFP`,`GAS_OCT2_SFP`,`GAS_OCT3_SFP`,`GAS_SELF_CANOPY_FP`,`GAS_SELF_GRD1_PRICE`,`GAS_SELF_GRD2_PRICE`,`GAS_SELF_GRD3_PRICE`,`GAS_SELF_NO_CANOPY_FP`,`GAS_SELF_NOZZLES`,`GAS_SELF_OCT1_POST`,`GAS_SELF_OCT2_POST`,`GAS_SELF_OCT3_POST`,`GAS_SELF_PUMPS`,`HOURS_ATTD_NOT_OFRD`,`HOURS_CST_NOT_OFRD`,`HOURS_OPEN_MON_FRI`,`HOURS_OPEN_SAT`,`HOURS_OPEN_SUN`,`HYPERMARKET_TYPE`,`INTERSTATE_AWARENESS_RATING`,`INTERSTATE_CONVENIENCE_RATING`,`ISL_GRP_NUM`,`LATY_NUM`,`LONX_NUM`,`LOTDEPTH`,`LOTFRONT`,`MECHANICAL_PUMPS`,`MULTI_HOSE_MPD`,`NEAR_FAR_CORNER`,`NO_OF_REGISTERS`,`NORMAL_OIL_CHANGE_BAYS`,`OIL_CHANGE_VOL`,`OUTL_NAME`,`P1_BR_NAME`,`P1_OFFR_ANS`,`P1_OVRD_A_SCR`,`P1_VOL`,`P2_BR_NAME`,`P2_OFFR_ANS`,`P2_VOL`,`P3_BR_NAME`,`P3_OFFR_ANS`,`P3_OVRD_A_SCR`,`P3_VOL`,`P4_BR_NAME`,`P4_OFFR_ANS`,`P4_OVRD_A_SCR`,`P4_OVRD_B_SCR_B1_NUM`,`P4_VOL`,`P4VS3_OVRD_VAR_SCR`,`P5_BR_NAME`,`P5_OFFR_ANS`,`P5_OVRD_A_SCR`,`P5_OVRD_B_SCR_B1_NUM`,`P5_VOL`,`P5VS3_OVRD_VAR_SCR`,`PAYMENT_LOCATION`,`PMT_CRED_CARD_ACCEPTOR`,`PMT_EXACT_CHG_AFT_HRS`,`PMT_POST_PAY`,`PMT_PRE_PAY`,`QSR_BREAKFAST_SERVED`,`QSR_CHAIN1`,`QSR_CHAIN2`,`QSR_CHICKEN`,`QSR_DINNER_SERVED`,`QSR_DONUTS`,`QSR_Drive_Up`,`QSR_EMPANADAS`,`QSR_HAMBURGER`,`QSR_INSIDE_SEATS`,`QSR_LUNCH_SERVED`,`QSR_OTHER`,`QSR_PIZZA`,`QSR_SALES`,`QSR_SANDWICH`,`QUICK_OIL_CHANGE_BAYS`,`SERV_ATM`,`SERV_AUTO_REPAIR_BAYS`,`SERV_CHECK_CASHING`,`SERV_KIOSK`,`SERV_LUNCH_BAR`,`SERV_OTHER`,`SERV_RESTAURANT`,`SERV_TBA`,`SERV_TIRE_REPAIR`,`SERV_TRUCK_OIL_CHG`,`SITE_LOCATION`,`SITE_LOCATION_DIRECTION`,`SRVY_DATE`,`STRAT_LK`,`SUB_MKTS_NUM`,`SUBURB`,`TAC_TYPE`,`TYPE_LOCATION`,`TYPE_OF_OPERATION`,`VISIBILITY_RATING`,`WSH_BAYS`,`WSH_BRUSH`,`WSH_BRUSHLESS`,`WSH_BY_HAND`,`WSH_CLOTH`,`WSH_DRYER`,`WSH_FAC_TYPE`,`WSH_TRUCKS`,`WSH_UNDERBODY`,`WSH_VOL`,`WSH_WAX`,`N_TCounts`,`N_TCounts_Final`,`TERRITORY_ID`,`TC_TERR`,`COMMENTS`,`REGION`,`CITY`,`GNV_Accesibilidad`,`GNV_CREDITO_DIAS`,`GNV_CREDITO_PERCENT`,`P1_O_OVRD`,`P2_O_OVRD`,`P3_O_OVRD`,`P4_O_OVRD`,`P1_A_OVRD`,`P2_A_OVRD`,`P3_A_OVRD`,`P4_A_OVRD`,`P1_GM_OVRD`,`P2_GM_OVRD`,`P3_GM_OVRD`,`P4_GM_OVRD`,`Disposicion_Islas_GNV`,`ADDRESS`,`Area_Venta`,`GAS_VOL_CONF`,`DSL_VOL_CONF`,`T_C_VOL_CONF` from OUTL"


    End Sub
    ''' <summary>
    ''' Gives year-month-day text with no zero padding, so month 3 and day 5 come out as "3" and
    ''' "5", and the result has the form year-3-5.
    ''' </summary>
    Public Function AssembleDate(ByVal fecha As Date) As String
        Dim aux As String

        aux = fecha.Year & "-" & fecha.Month & "-" & fecha.Day

        Return aux
    End Function
    ''' <summary>
    ''' Returns the highest OUTL_ID in OUTL, or 0 when the table holds no rows.
    ''' </summary>
    Public Function Get_TopOUTL() As Integer
        Dim dts As New DataTable
        Dim qstr As String

        qstr = "SELECT Max(OUTL.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL;"
        dts = BD.queryDataTable(qstr)
        ' MAX over an empty table yields one row holding NULL, so the IsDBNull test is what gives
        ' 0 instead of an invalid cast.
        If dts.Rows.Count > 0 AndAlso Not IsDBNull(dts.Rows(0)(0)) Then
            Return dts.Rows(0)(0)
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Reports whether OUTL holds the given OUTL_ID; the id is concatenated into the SQL as an
    ''' Integer, so it can only ever be a number.
    ''' </summary>
    Public Function Does_OUTL_ID_exist(ByVal EDSNum As Integer, ByVal cnnStr As String) As Boolean
        Dim count As Integer
        Dim dt As New DataTable
        Dim sql_string As String

        Does_OUTL_ID_exist = False
        Try
            sql_string = "Select  count(*) from OUTL Where OUTL_ID=" & EDSNum & ";"
            dt = BD.queryDataTable(sql_string)

            ' Only a count of exactly 1 gives True, so both 0 and a duplicated id with a count of
            ' 2 or more give False.
            If dt.Rows(0)(0) = 1 Then
                Does_OUTL_ID_exist = True
            Else
                Does_OUTL_ID_exist = False
            End If

        Catch ex As Exception
            ' After the message, the error goes on to the caller, so it never reads as "does not
            ' exist".
            MsgBox("Error in Does OUTL Exist routine: " & vbCrLf & ex.Message)
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Clamps score to the range 10 to 599, writing the clamped value back into the caller's
    ''' variable through ByRef and also returning it; 5 becomes 10, 700 becomes 599 and 300 is
    ''' unchanged.
    ''' </summary>
    Public Function limit_Var_Range(ByRef score As Double)
        If score < 10 Then
            score = 10
        ElseIf score > 599 Then
            score = 599
        End If
        Return score
    End Function
    ''' <summary>
    ''' Same clamp as limit_Var_Range but with a floor of 20, so 15 becomes 20, while the ceiling
    ''' stays at 599.
    ''' </summary>
    Public Function limit_Price_Var_Range(ByRef score As Double)
        If score < 20 Then
            score = 20
        ElseIf score > 599 Then
            score = 599
        End If
        Return score
    End Function
End Module
