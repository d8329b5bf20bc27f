' Rebuilds, for one tactic, a set of per-outlet columns named CI_<OUTL_ID> on VVSR_PROCESSING and
' fills them by spreading each driving row's Calc_Vol − Survey_Vol over nearby outlets. Each
' public routine follows the same order. First it drops every CI_ column and adds one per OUTL_TAC
' outlet of the tactic. Then, for each VVSR_PROCESSING row with TAC_TYPE > 0, it refills the
' shared scratch table COM_IMP with neighbours reached through CR, weights them by distance and
' writes negative amounts to the neighbours and a positive amount to the row itself. Last it sets
' CALC_AFT_CIERRE to Survey_Vol plus all CI_ cells and sets Diff. COM_IMP and the CI_ column set
' are shared by all routines, so only one may run at a time.
Imports System.IO
Imports System.Windows.Forms
Imports BCGbd

Module Cierre

    Private dr As System.Data.DataRow

    Private Current_Row As Integer
    ''' <summary>
    ''' Holds the last SQL text built by CI_V6_CST_8_2012, CI_V6_CST_4_2012_OLD and
    ''' Competitive_Impact_V5_CST; Competitive_Impact_V5_Fuels declares its own local of the same
    ''' name, which hides this one.
    ''' </summary>
    Dim Sql_Cierre As String


    ''' <summary>
    ''' Neighbours of both Ref_Prod 1 and Ref_Prod 2 are gathered in one UNION, whatever the driving
    ''' row's product. Product 2 gets an extra 0.08 factor on CI_X and a cap of 0.004 instead of 0.4
    ''' of volume. Each neighbour's share is added to its CI_ cell, so several driving rows with the
    ''' same OUTL_ID accumulate in one column.
    ''' </summary>
    Public Sub CI_V6_CST_8_2012(ByVal MyTacID As Integer)
        Dim Calc_Aft_Cierre As Double = 0
        Dim GtmfStep As Double = 0
        ' Declared outside the row loop, so each pass must set it (to 0 or to the summed excess)
        ' before it is used in the self-row update.
        Dim Not_Realized As Single
        Dim WaterTableDist As Double = 0
        '''' Must add all existing CI... Columns
        BD.QueryUpdate("Drop Table COM_IMP")
        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS COM_IMP (OUTL_ID Double, CALC_VOL Double,Survey_VOL Double, Distance Double, Ref_Prod Double, CI_X Double, CI_MAX Double, MAX_Contrib Double, Not_Realized Double ) COLLATE='utf8_general_ci'")
        Dim Out_TacRows As New DataTable
        Dim tmpTACTICS As New DataTable
        Dim Outling_Tactics_Rows As New DataTable

        ' Only the column list of this result is used: every column whose name starts with "CI_"
        ' is dropped, so that the column set afterwards is exactly the current tactic's outlets.
        tmpTACTICS = BD.queryDataTable("Select * FROM VVSR_PROCESSING")

        'CLEAN UP EXISTING CI_ COLUMNS ON VVSR_PROCESSING TABLE:
        For Each dcCol As DataColumn In tmpTACTICS.Columns
            If Mid(dcCol.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Drop COLUMN " & dcCol.ColumnName & ";")
            End If
        Next
        tmpTACTICS.Columns.Clear()
        tmpTACTICS.Dispose()
        ' Cierre is zeroed on all rows; nothing later in this routine writes it again.
        BD.QueryUpdate("Update VVSR_PROCESSING set Cierre=0")

        ' Read Outlet Definitions for Tactic 
        Out_TacRows = BD.queryDataTable("Select * FROM OUTL_TAC WHERE TACTIC_ID=" & MyTacID & "  Order by OUTL_ID;")

        ' One CI_ column per OUTL_TAC row of the tactic, defaulting to 0; an OUTL_ID listed twice
        ' would ask for the same column twice.
        For Each drx As DataRow In Out_TacRows.Rows
            BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Add COLUMN CI_" & drx("OUTL_ID") & " Double DEFAULT '0';")
        Next

        'Created initial Column Field
        Outling_Tactics_Rows.Rows.Clear()

        ' These rows drive the spread: each one is a source outlet/product whose own difference is
        ' pushed onto its neighbours' CI_<OUTL_ID> cells.
        Outling_Tactics_Rows = BD.queryDataTable("SELECT * From VVSR_PROCESSING Where TAC_TYPE>0 AND TACTIC_ID=" & MyTacID & ";")
        For Each dr As DataRow In Outling_Tactics_Rows.Rows
            'CLEAR COMPETITIVE IMPACT TBL
            BD.QueryUpdate("Delete from COM_IMP;")
            '  v6 tbl read 
            Dim c06DryingTime As Integer
            Dim c07CIDist As Double = 5
            '  v6 table
            'outlet: Out_TacRows 'tactic: MyTacId
            c06DryingTime = Class1.NZ(BD.QueryView("Select CI_CURVE From OUTL_TAC Where OUTL_ID=" & dr("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0)(0), 1)
            If c07CIDist < 0 Or IsDBNull(c07CIDist) Then c07CIDist = 0
            ' These locals have no initializer inside the loop, so under VB rules a CI_CURVE value
            ' not listed below keeps the previous pass's constants (or 0 on the first pass);
            ' WaterTableDist, declared outside, behaves the same.
            Dim c11c12, c14, c16, c17, c18, c19 As Single
            ' CI_CURVE picks the decay constants and WaterTableDist, the upper bound on CR
            ' distance used in both halves of the INSERT below.
            Select Case c06DryingTime
                Case 0, 1
                    c11c12 = 2.5 : c14 = 0.000010 : c16 = 1.2 : c17 = 0.45 : c18 = 2 : c19 = 2.5
                    WaterTableDist = 4.0
                Case 5
                    c11c12 = 0.30 : c14 = 0.000010 : c16 = 4.00 : c17 = 0.6 : c18 = 0.5 : c19 = 0.1
                    WaterTableDist = 0.5
                Case 6
                    c11c12 = 4.0 : c14 = 0.000010 : c16 = 2.00 : c17 = 1.00 : c18 = 0.4 : c19 = 0.5
                    WaterTableDist = 20.0
                Case 7
                    c11c12 = 0.7 : c14 = 0.000010 : c16 = 2.00 : c17 = 0.95 : c18 = 0.6 : c19 = 2
                    WaterTableDist = 1.1
            End Select
            ' my_Prods is spliced after "Ref_prod=" in the self-row update; for model JPCST it
            ' yields "(Ref_prod=1 or VVSR_PROCESSING.Ref_Prod=2)", and the surrounding parentheses
            ' keep the OR from escaping the other conditions.
            Dim my_Prods As String = ""
            If Utilitarios.Model = "JPCST" Then
                my_Prods = "1 or VVSR_PROCESSING.Ref_Prod=2"
            Else
                my_Prods = dr("Ref_Prod")
            End If
            ' Scales CI_X only in the Ref_Prod 2 half of the UNION.
            Dim MaxCiDist As Double = 8 / 100
            'Create Sql Query to process CI per Outlet per Ref_Prods
            Sql_Cierre = "INSERT INTO COM_IMP ( OUTL_ID, CALC_VOL, Survey_Vol, Distance, Ref_Prod, CI_X, MAX_Contrib)   SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, VVSR_PROCESSING.Survey_VOL, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod,   " & _
             "Round(0.1*VVSR_PROCESSING.CALC_VOL*" & Str(c16) & "/POW(" & Str(c14) & "*3.14159," & Str(c17) & ")*POW(2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & Str(c18) & "))/" & Str(c11c12) & "))/" & Str(c19) & "*0.003,4) AS CI_X, If(VVSR_PROCESSING.Survey_VOL=0,Round(VVSR_PROCESSING.Calc_VOL*0.4,4),Round(VVSR_PROCESSING.Survey_VOL*0.4,4)) as MAX_Contrib FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID   " & _
             "WHERE ((VVSR_PROCESSING.OUTL_ID<>" & dr("OUTL_ID") & ")  " & _
                                        " AND (VVSR_PROCESSING.Ref_Prod=1)   " & _
                                        " AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
                                            " AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
               " And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<" & Str(WaterTableDist) & " and CR.FR_OUTL_ID=" & dr("OUTL_ID") & " UNION " & _
             " SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, VVSR_PROCESSING.Survey_VOL, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod,  " & _
               " Round(0.1*" & Str(MaxCiDist) & "*VVSR_PROCESSING.CALC_VOL*" & Str(c16) & "/POW(" & Str(c14) & "*3.14159," & Str(c17) & ")*POW(2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & Str(c18) & "))/" & Str(c11c12) & "))/" & Str(c19) & "*0.003,4) AS CI_X, " & _
               "If(VVSR_PROCESSING.Survey_VOL=0,Round(VVSR_PROCESSING.Calc_VOL*0.004,4),Round(VVSR_PROCESSING.Survey_VOL*0.004,4)) as MAX_Contrib" & _
               " FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID  " & _
               " WHERE ((VVSR_PROCESSING.OUTL_ID<>" & dr("OUTL_ID") & ")  " & _
                                        " AND (VVSR_PROCESSING.Ref_Prod=2)  " & _
                                        " AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
                                            " AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
           " And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<" & Str(WaterTableDist) & " and CR.FR_OUTL_ID=" & dr("OUTL_ID")


            ' UNION drops exact duplicate rows, so two identical CR links to the same neighbour
            ' and product count once.
            BD.QueryInsert(Sql_Cierre)
            'END OF QUERY: 
            '***** step 3 Add up all Dose and convert into a microFrac string and create initial column data
            '***** step 4 Calculate cumulative up the rows

            '' Gtmfstep is how many Microfracs this outlet can adjust downstream

            GtmfStep = Class1.NZ(dr("Calc_Vol"), 0) - Class1.NZ(dr("Survey_Vol"), 0)
            ' The sum covers both products in COM_IMP. A zero sum (no neighbour within distance,
            ' or every CI_X rounded to 0) skips the spread, and the source row then takes its
            ' whole difference.
            Dim Sum_CI_X_M As Single = Class1.NZ(BD.QueryView("SELECT Sum(COM_IMP.CI_X) AS SUM_CI_X FROM COM_IMP").Rows(0)(0), 0)
            If Sum_CI_X_M = 0.0 Then
                Not_Realized = 0
            Else
                ' Example: CI_X 3 and 1 give a sum of 4; with GtmfStep 200, CI_MAX becomes −150
                ' and −50.
                BD.QueryUpdate("UPDATE COM_IMP Set CI_MAX=COM_IMP.CI_X*-" & Str(GtmfStep) & "/" & Str(Sum_CI_X_M) & ";")

                'CI_ Impact Calculation
                'for single target outlet per tactic
                Sql_Cierre = "UPDATE COM_IMP INNER JOIN VVSR_PROCESSING ON (COM_IMP.OUTL_ID = VVSR_PROCESSING.OUTL_ID) AND (COM_IMP.Ref_Prod = VVSR_PROCESSING.Ref_Prod)  " & _
                         "SET VVSR_PROCESSING.CI_" & dr("OUTL_ID") & " =VVSR_PROCESSING.CI_" & dr("OUTL_ID") & "+If((COM_IMP.CI_X*" & Str(GtmfStep) & "/" & Str(Sum_CI_X_M) & ")<Max_Contrib,Round(-COM_IMP.CI_X*" & Str(GtmfStep) & "/" & Str(Sum_CI_X_M) & ",4),-Max_Contrib)" & _
                         " , Not_Realized = If((COM_IMP.CI_X*" & Str(GtmfStep) & "/" & Str(Sum_CI_X_M) & ")<Max_Contrib,0,round((COM_IMP.CI_X*" & Str(GtmfStep) & "/" & Str(Sum_CI_X_M) & ")-COM_IMP.Max_Contrib,4));"
                ' Each neighbour's share is CI_X·GtmfStep/Sum. If that is below MAX_Contrib, the
                ' share is subtracted from the neighbour's CI_ cell; otherwise only MAX_Contrib is
                ' subtracted and the excess goes to COM_IMP.Not_Realized. Example: shares 150 and
                ' 50 with caps 100 and 80 give −100 (excess 50) and −50 (excess 0). A negative
                ' GtmfStep makes shares negative, so they always pass the cap test and neighbours
                ' gain.
                BD.QueryUpdate(Sql_Cierre)

                ' Total excess that no neighbour could absorb; 50 in the example above.
                Not_Realized = BD.QueryView(" Select Sum(Not_Realized) from COM_IMP;").Rows(0)(0)

            End If

            ' The source's own cell becomes its Calc_Vol − Survey_Vol minus the excess: 200 − 50 =
            ' 150, matching the 100 + 50 taken from neighbours, so the column nets to about zero.
            ' With JPCST each product row of the outlet uses its own difference but the same
            ' Not_Realized.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & dr("OUTL_ID") & " =Calc_Vol - Survey_Vol" & "-" & Str(Not_Realized) & " Where (Ref_prod=" & my_Prods & ") And (Tac_Type > 0) And (VVSR_PROCESSING.OUTL_ID=" & dr("OUTL_ID") & ");")
            ' A NULL left in a CI_ cell would make the later CALC_AFT_CIERRE sum NULL for that
            ' row, so such cells are set to 0.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & dr("OUTL_ID") & "=0 where isnull(CI_" & dr("OUTL_ID") & ");")

            tmpTACTICS.Columns.Clear()
            tmpTACTICS.Dispose()
            tmpTACTICS.Columns.Clear()
            tmpTACTICS.Dispose()
            Continue For

        Next

        '' CALC_AFT_CIERRE
        BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=Survey_Vol;")
        ' Reloaded to see the freshly added CI_ columns. Each one is added into CALC_AFT_CIERRE,
        ' with backticks quoting the name. Example: Survey_Vol 500 with CI_10 = −100 and CI_12 =
        ' 20 gives 420.
        tmpTACTICS = BD.QueryView("Select *  FROM VVSR_PROCESSING;")
        For Each dcCol As DataColumn In tmpTACTICS.Columns
            If Mid(dcCol.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=CALC_AFT_CIERRE+ `" & dcCol.ColumnName & "`;")
            End If
        Next
        ' Diff is therefore the net of the row's CI_ cells.
        BD.QueryUpdate("Update VVSR_PROCESSING set Diff=CALC_AFT_CIERRE-Survey_Vol ;")

        Debug.Print("Finished Cierre...")
        Out_TacRows.Dispose()
        tmpTACTICS.Dispose()
        Outling_Tactics_Rows.Dispose()
    End Sub


    ''' <summary>
    ''' Same skeleton with curves 0–4, a fixed distance limit of 12 and no cap. Each neighbour's
    ''' CI_&lt;source&gt; cell is overwritten with −CI_X·GtmfStep/Calc_Avg(), so only the last
    ''' driving row for an outlet remains. COM_IMP is created only if absent, and the source row
    ''' gets its full Calc_Vol − Survey_Vol.
    ''' </summary>
    Public Sub CI_V6_CST_4_2012_OLD(ByVal MyTacID As Integer)
        Dim Calc_Aft_Cierre As Double = 0
        Dim GtmfStep As Double = 0

        '''' Must add all existing CI... Columns
        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS COM_IMP (OUTL_ID Double, CALC_VOL Double, Distance Double, Ref_Prod Double, CI_X Double ) COLLATE='utf8_general_ci'")
        ' Declared outside the loop, so a CI_CURVE value outside 0–4 reuses the previous row's
        ' constants.
        Dim c11c12, c14, c16, c17, c18, c19 As Single

        Dim Out_TacRows As New DataTable
        Dim tmpTACTICS As New DataTable
        Dim Outling_Tactics_Rows As New DataTable

        ' Same CI_ column cleanup as in CI_V6_CST_8_2012.
        tmpTACTICS = BD.queryDataTable("Select *  FROM VVSR_PROCESSING;")
        'CLEAN UP EXISTING CI_ COLUMNS ON VVSR_PROCESSING TABLE:
        For Each dcCol As DataColumn In tmpTACTICS.Columns
            If Mid(dcCol.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Drop COLUMN " & dcCol.ColumnName & ";")
            End If
        Next
        tmpTACTICS.Columns.Clear()
        tmpTACTICS.Dispose()
        BD.QueryUpdate("Update VVSR_PROCESSING set Cierre=0")
        ' Read Outlet Definitions for Tactic 
        Out_TacRows = BD.queryDataTable("Select * FROM OUTL_TAC WHERE TACTIC_ID=" & MyTacID & "  Order by OUTL_ID;")

        For Each drx As DataRow In Out_TacRows.Rows
            BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Add COLUMN CI_" & drx("OUTL_ID") & " Double DEFAULT '0';")
        Next
        'Created initial Column Fields on VVSR_PROCESSING, CI_ Columns.

        Outling_Tactics_Rows.Rows.Clear()

        ' Driving rows: TAC_TYPE > 0 within the tactic.
        Outling_Tactics_Rows = BD.queryDataTable("SELECT * From VVSR_PROCESSING Where TAC_TYPE>0 AND TACTIC_ID=" & MyTacID & ";")
        For Each dr As DataRow In Outling_Tactics_Rows.Rows
            'CLEAR COMPETITIVE IMPACT TBL
            BD.QueryUpdate("Delete from COM_IMP;")

            '  v6 tbl read 
            Dim c06DryingTime As Integer
            Dim c07CIDist As Double = 5
            '  v6 table
            'outlet: Out_TacRows 'tactic: MyTacId
            c06DryingTime = Class1.NZ(BD.QueryView("Select CI_CURVE From OUTL_TAC Where OUTL_ID=" & dr("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0)(0), 1)
            If c07CIDist < 0 Or IsDBNull(c07CIDist) Then c07CIDist = 0

            ' Unlike the newer routine, only curves 0–4 are listed and there is no per-curve
            ' distance limit.
            Select Case c06DryingTime
                Case 0, 1
                    c11c12 = 2.5 : c14 = 0.000010 : c16 = 1.2 : c17 = 0.45 : c18 = 2 : c19 = 2.5
                Case 2
                    c11c12 = 7 : c14 = 0.000010 : c16 = 0.8 : c17 = 0.45 : c18 = 0.9 : c19 = 2.5
                Case 3
                    c11c12 = 3.25 : c14 = 0.000010 : c16 = 0.45 : c17 = 0.5 : c18 = 1.1 : c19 = 2
                Case 4
                    c11c12 = 1 : c14 = 0.000010 : c16 = 1.4 : c17 = 0.46 : c18 = 3.9 : c19 = 2.5
            End Select
            ' Here my_Prods filters the neighbours in the INSERT, so for JPCST neighbours of
            ' products 1 and 2 both enter COM_IMP.
            Dim my_Prods As String = ""
            If Utilitarios.Model = "JPCST" Then
                my_Prods = "1 or VVSR_PROCESSING.Ref_Prod=2"
            Else
                my_Prods = dr("Ref_Prod")
            End If
            'Create Sql Query to process CI per Outlet per Ref_Prods
            Sql_Cierre = "INSERT INTO COM_IMP ( OUTL_ID, CALC_VOL, Distance, Ref_Prod, CI_X)   SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod,   " & _
             "Round(0.1*VVSR_PROCESSING.CALC_VOL*POW(" & c16 & "/POW(" & c14 & "*3.14159," & c17 & ")*2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & c18 & ")/" & c11c12 & ")))/" & c19 & "*0.003,4) AS CI_X  FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID   " & _
             "WHERE ((VVSR_PROCESSING.OUTL_ID<>" & dr("OUTL_ID") & ")  " & _
              " 					AND (VVSR_PROCESSING.Ref_Prod=" & my_Prods & ")  " & _
                " 								AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
                  " 									AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
                    " 										And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<12 " & _
                      " 											and CR.FR_OUTL_ID=" & dr("OUTL_ID") & ";"
            Debug.Print(Sql_Cierre)
            ' The neighbour update that follows divides by Calc_Avg(), the sum of CI_X, so the
            ' shares add up to GtmfStep; when that sum is not positive Calc_Avg returns 0 and the
            ' divisor is 0.
            BD.QueryUpdate(Sql_Cierre)
            'END OF QUERY: 
            '***** step 3 Add up all Dose and convert into a microFrac string and create initial column data
            '***** step 4 Calculate cumulative up the rows

            '' Gtmfstep is how many Microfracs this outlet can adjust downstream

            GtmfStep = Class1.NZ(dr("Calc_Vol"), 0) - Class1.NZ(dr("Survey_Vol"), 0)
            'CI_ Impact Calculation
            'for single target outlet per tactic
            BD.QueryUpdate("UPDATE COM_IMP INNER JOIN VVSR_PROCESSING ON (COM_IMP.OUTL_ID = VVSR_PROCESSING.OUTL_ID) AND (COM_IMP.Ref_Prod = VVSR_PROCESSING.Ref_Prod)  " & _
                    "SET VVSR_PROCESSING.CI_" & dr("OUTL_ID") & " =-COM_IMP.CI_X*(" & GtmfStep.ToString & ")/" & Calc_Avg().ToString & ";")

            ' The source row gets its whole difference, since no cap exists here; it uses
            ' dr("Ref_Prod"), not my_Prods.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & dr("OUTL_ID") & " =Calc_Vol - Survey_Vol" & _
                       " Where (Ref_prod=" & dr("Ref_Prod") & ") And (Tac_Type > 0) And (VVSR_PROCESSING.OUTL_ID=" & dr("OUTL_ID") & ");")
            ' Cells that came out NULL, for instance when nothing matched or the divisor was 0,
            ' are reset to 0 before summing.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & dr("OUTL_ID") & "=0 where CI_" & dr("OUTL_ID") & " IS NULL;")

            tmpTACTICS.Columns.Clear()
            tmpTACTICS.Dispose()
            Continue For

        Next

        '' CALC_AFT_CIERRE
        BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=Survey_Vol;")
        ' Same final sum into CALC_AFT_CIERRE and Diff as in the newer routine.
        tmpTACTICS = BD.queryDataTable("Select * FROM VVSR_PROCESSING;")
        For Each dcCol As DataColumn In tmpTACTICS.Columns
            If Mid(dcCol.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=CALC_AFT_CIERRE+ `" & dcCol.ColumnName & "`;")
            End If
        Next
        BD.QueryUpdate("Update VVSR_PROCESSING set Diff=CALC_AFT_CIERRE-Survey_Vol ;")

        Debug.Print("Finished Cierre...")
        Out_TacRows.Dispose()
        tmpTACTICS.Dispose()
        Outling_Tactics_Rows.Dispose()
    End Sub


    ''' <summary>
    ''' Variant driven by the UI, with a progress bar and status label, wrapped in one Try. The
    ''' curve comes from P&lt;Ref_Prod&gt;_CI_CURVE when Version1 ≥ 5, and the distance limit
    ''' depends on the curve when Version1 ≥ 8. Neighbours are restricted to the driving row's
    ''' product, and the cap logic is as in CI_V6_CST_8_2012, but CI_ cells are overwritten rather
    ''' than added to. Afterwards totals are rounded, and negative product-4 totals are replaced.
    ''' </summary>
    Public Sub Competitive_Impact_V5_Fuels(ByVal MyTacID As Integer, MyProgessBar As ToolStripProgressBar, mystatusStrip As ToolStripLabel)
        Dim Calc_Aft_Cierre As Double = 0
        Dim GtmfStep As Double = 0
        Dim Not_Realized As Single
        ' Declared outside the loop: below Version1 8 it stays 12, but from 8 on a curve sets it
        ' and a later row with an unlisted curve keeps the last value.
        Dim MaxCiDist As Double = 12
        '''' Must add all existing CI... Columns
        mystatusStrip.Text = " Closed-System calculations..."

        MyProgessBar.Visible = True
        MyProgessBar.Enabled = True
        MyProgessBar.Value = 0
        ' DoEvents lets the label and bar repaint, since the whole loop runs on the calling
        ' thread.
        Application.DoEvents()

        ' Dropped and recreated for the same layout reason as in CI_V6_CST_8_2012.
        BD.QueryUpdate("Drop Table COM_IMP")
        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS COM_IMP (OUTL_ID Double, CALC_VOL Double,Survey_VOL Double, Distance Double, Ref_Prod Double, CI_X Double, CI_MAX Double, MAX_Contrib Double, Not_Realized Double ) COLLATE='utf8_general_ci'")
        Dim Sql_Cierre As String
        Dim c11c12, c14, c16, c17, c18, c19 As Single
        Dim c06DryingTime As Integer
        Dim Out_TacRows As New DataTable
        Dim tmpTACTICS As New DataTable
        Dim Outling_Tactics_Rows As New DataTable

        Try
            Dim sSQL As String = "Select VVSR_PROCESSING.* FROM VVSR_PROCESSING inner join PRODS on (VVSR_PROCESSING.Ref_Prod=PRODS.Ref_Prod) where Modeled=1 and Closed_Prod=1"

            ' Only this result's columns are used, to find and drop the existing CI_ columns.
            tmpTACTICS = BD.QueryView(sSQL)

            'CLEAN UP EXISTING CI_ COLUMNS ON VVSR_PROCESSING TABLE:
            For Each dcCol As DataColumn In tmpTACTICS.Columns
                If Mid(dcCol.ColumnName, 1, 3) = "CI_" Then
                    BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Drop COLUMN " & dcCol.ColumnName & ";")
                End If
            Next
            tmpTACTICS.Columns.Clear()
            tmpTACTICS.Dispose()
            BD.QueryUpdate("Update VVSR_PROCESSING set Cierre=0")

            Out_TacRows = BD.QueryView("Select *  FROM OUTL_TAC WHERE TACTIC_ID=" & MyTacID & "  Order by OUTL_ID;")

            For Each drx As DataRow In Out_TacRows.Rows
                ' Here the new columns are NOT NULL with default 0.
                BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING  Add COLUMN CI_" & drx("OUTL_ID") & " Double NOT NULL DEFAULT '0';")
            Next
            Out_TacRows.Rows.Clear()
            Out_TacRows.Dispose()

            'Created initial Column Field
            Outling_Tactics_Rows.Rows.Clear()


            Outling_Tactics_Rows = BD.QueryView("SELECT * From VVSR_PROCESSING Where TAC_TYPE>0 AND TACTIC_ID=" & MyTacID & ";")
            ' The maximum equals the row count and the value rises by one per row, so it reaches
            ' the maximum on the last row.
            MyProgessBar.Maximum = Outling_Tactics_Rows.Rows.Count
            MyProgessBar.Minimum = 0 : MyProgessBar.Value = 0
            For Each dr As DataRow In Outling_Tactics_Rows.Rows
                'update progressbar
                MyProgessBar.Value += 1 : Application.DoEvents()
                'CLEAR COMPETITIVE IMPACT TBL
                BD.QueryDelete("Delete from COM_IMP;")
                '  v6 vector ID tbl read 
                'outlet: Out_TacRows 'tactic: MyTacId
                If Utilitarios.Version1 >= 5 Then
                    ' Example: Ref_Prod 2 reads column P2_CI_CURVE. A missing OUTL_TAC row raises
                    ' an exception here, which the Catch below reports.
                    c06DryingTime = Class1.NZ(BD.QueryView("Select P" & dr("Ref_Prod") & "_CI_CURVE From OUTL_TAC Where OUTL_ID=" & dr("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0)(0), 0)
                Else
                    c06DryingTime = Class1.NZ(BD.QueryView("Select CI_CURVE From OUTL_TAC Where OUTL_ID=" & dr("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0)(0), 0)
                End If
                ' The same constants as the older routines for curves 0–4, plus a per-curve
                ' distance limit when Version1 is 8 or more.
                Select Case c06DryingTime
                    Case 0, 1
                        c11c12 = 2.5 : c14 = 0.000010 : c16 = 1.2 : c17 = 0.45 : c18 = 2 : c19 = 2.5
                        If Utilitarios.Version1 < 8 Then
                            'nothing
                        Else
                            MaxCiDist = 4.0
                        End If
                    Case 2
                        c11c12 = 8 : c14 = 0.000010 : c16 = 0.8 : c17 = 0.45 : c18 = 0.9 : c19 = 2.5
                        If Utilitarios.Version1 < 8 Then
                            'nothing
                        Else
                            MaxCiDist = 15.0
                        End If
                    Case 3
                        c11c12 = 2.5 : c14 = 0.000010 : c16 = 0.45 : c17 = 0.5 : c18 = 1.1 : c19 = 2
                        If Utilitarios.Version1 < 8 Then
                            'nothing
                        Else
                            MaxCiDist = 6.0
                        End If
                    Case 4
                        c11c12 = 1 : c14 = 0.000010 : c16 = 1.4 : c17 = 0.46 : c18 = 3.9 : c19 = 2.5
                        If Utilitarios.Version1 < 8 Then
                            'nothing
                        Else
                            MaxCiDist = 1.0
                        End If
                End Select

                'Create Sql Query to process CI per Outlet per Ref_Prods
                Sql_Cierre = "INSERT INTO COM_IMP ( OUTL_ID, CALC_VOL, Survey_Vol, Distance, Ref_Prod, CI_X, MAX_Contrib)   SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, VVSR_PROCESSING.Survey_VOL, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod,   " & _
                   "Round(0.1*VVSR_PROCESSING.CALC_VOL*" & Str(c16) & "/POW(" & Str(c14) & "*3.14159," & Str(c17) & ")*POW(2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & Str(c18) & "))/" & Str(c11c12) & "))/" & Str(c19) & "*0.003,4) AS CI_X, If(VVSR_PROCESSING.Survey_VOL=0,Round(VVSR_PROCESSING.Calc_VOL*0.4,4),Round(VVSR_PROCESSING.Survey_VOL*0.4,4)) as MAX_Contrib FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID   " & _
                   "WHERE ((VVSR_PROCESSING.OUTL_ID<>" & dr("OUTL_ID") & ")  " & _
                " 					AND (VVSR_PROCESSING.Ref_Prod=" & dr("Ref_Prod") & ")  " & _
                  " 								AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
                    " 									AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
                      " 										And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)< " & MaxCiDist & _
                        " 											and CR.FR_OUTL_ID=" & dr("OUTL_ID") & ";"

                BD.QueryInsert(Sql_Cierre)
                'END OF QUERY: 
                '***** step 3 Add up all Dose and convert into a microFrac string and create initial column data
                '***** step 4 Calculate cumulative up the rows

                '' Gtmfstep is how many Microfracs this outlet can adjust downstream
                GtmfStep = Class1.NZ(dr("Calc_Vol"), 0) - Class1.NZ(dr("Survey_Vol"), 0)

                ' A zero sum means no neighbour is in range for this product, so the source row
                ' keeps its full difference.
                Dim Sum_CI_X_M As Single = Class1.NZ(BD.QueryView("SELECT Sum(COM_IMP.CI_X) AS SUM_CI_X FROM COM_IMP Where Ref_prod=" & dr("Ref_Prod")).Rows(0)(0), 0)
                If Sum_CI_X_M = 0.0 Then
                    Not_Realized = 0
                Else
                    BD.QueryUpdate("UPDATE COM_IMP Set CI_MAX=COM_IMP.CI_X*-" & Str(GtmfStep) & "/" & Str(Sum_CI_X_M) & " Where Ref_prod=" & dr("Ref_Prod") & ";")

                    'CI_ Impact Calculation
                    'for single target outlet per tactic
                    Sql_Cierre = "UPDATE COM_IMP INNER JOIN VVSR_PROCESSING ON (COM_IMP.OUTL_ID = VVSR_PROCESSING.OUTL_ID) AND (COM_IMP.Ref_Prod = VVSR_PROCESSING.Ref_Prod)  " & _
                             "SET VVSR_PROCESSING.CI_" & dr("OUTL_ID") & " =If((COM_IMP.CI_X*" & Str(GtmfStep) & "/" & Str(Sum_CI_X_M) & ")<Max_Contrib,Round(-COM_IMP.CI_X*" & Str(GtmfStep) & "/" & Str(Sum_CI_X_M) & ",4),-Max_Contrib)" & _
                             " , Not_Realized = If((COM_IMP.CI_X*" & Str(GtmfStep) & "/" & Str(Sum_CI_X_M) & ")<Max_Contrib,0,round((COM_IMP.CI_X*" & Str(GtmfStep) & "/" & Str(Sum_CI_X_M) & ")-COM_IMP.Max_Contrib,4));"

                    ' Each neighbour's CI_<source> cell is set, not added to, to −share or
                    ' −MAX_Contrib, with the overflow stored per row in Not_Realized, as in the
                    ' worked example in CI_V6_CST_8_2012.
                    BD.QueryUpdate(Sql_Cierre)

                    Not_Realized = BD.QueryView(" Select Sum(Not_Realized) from COM_IMP;").Rows(0)(0)

                End If
                ' Source row gets Calc_Vol − Survey_Vol minus the unabsorbed excess, matched on
                ' its own product.
                BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & dr("OUTL_ID") & " =Calc_Vol - Survey_Vol" & "-" & Str(Not_Realized) & " Where (Ref_prod=" & dr("Ref_Prod") & ") And (Tac_Type > 0) And (VVSR_PROCESSING.OUTL_ID=" & dr("OUTL_ID") & ");")

                BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & dr("OUTL_ID") & "=0 where isnull(CI_" & dr("OUTL_ID") & ");")

                tmpTACTICS.Columns.Clear()
                tmpTACTICS.Dispose()
            Next

            '' CALC_AFT_CIERRE V5 FUELS Only
            BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=Survey_Vol;")
            ' Only the column names are used; every CI_ column is added into CALC_AFT_CIERRE
            ' across all rows.
            tmpTACTICS = BD.QueryView("Select VVSR_PROCESSING.*  FROM VVSR_PROCESSING inner Join PRODS on (VVSR_PROCESSING.Ref_Prod=PRODS.Ref_Prod) Where Modeled=1 and Closed_Prod=1;")
            For Each dcCol As DataColumn In tmpTACTICS.Columns
                If Mid(dcCol.ColumnName, 1, 3) = "CI_" Then
                    BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=CALC_AFT_CIERRE+ `" & dcCol.ColumnName & "`;")
                End If
            Next
            ' The unmodeled DOs do not receive CI from LNBs
            BD.QueryUpdate("Update VVSR_PROCESSING, PRODS set CALC_AFT_CIERRE=Round(CALC_Vol) Where VVSR_PROCESSING.Ref_Prod=PRODS.Ref_Prod and Modeled=1 and Closed_Prod=0;")
            ' Rows of modeled products with Closed_Prod=0 were just reset to the rounded CALC_Vol,
            ' discarding any CI_ sum; the closed ones keep their sum, rounded to a whole number.
            BD.QueryUpdate("Update VVSR_PROCESSING, PRODS set CALC_AFT_CIERRE=Round(CALC_AFT_CIERRE) Where VVSR_PROCESSING.Ref_Prod=PRODS.Ref_Prod and Modeled=1 and Closed_Prod=1;")

            tmpTACTICS = BD.QueryView("Select *  FROM VVSR_PROCESSING Where ref_Prod=4;")
            Dim Error_Has_Aluso As Boolean = False
            ' Any product-4 row whose total came out negative is forced to 10, and the flag
            ' records that this happened.
            For Each dr As DataRow In tmpTACTICS.Rows

                If (Class1.NZ(dr("CALC_AFT_CIERRE"), 0) < 0 AndAlso dr("Ref_Prod") = 4) Then
                    BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=10 Where OUTL_ID=" & dr("OUTL_ID") & " and ref_Prod=4;")
                    Error_Has_Aluso = True
                End If
            Next
            If Error_Has_Aluso Then
            End If

            ' Diff is rounded to whole units here, unlike the other routines.
            BD.QueryUpdate("Update VVSR_PROCESSING set Diff=Round(CALC_AFT_CIERRE-Survey_Vol,0) ;")
            Debug.Print("Finished Cierre...")

        Catch ex As Exception
            ' Any failure above shows the message and source, then falls through to hide the bar.
            ' Statements already run stay in the database, so the CI_ columns may be only partly
            ' filled.
            MsgBox(ex.Message + " / " + ex.Source)
        End Try
        MyProgessBar.Visible = False
        Out_TacRows.Dispose()
        tmpTACTICS.Dispose()
        Outling_Tactics_Rows.Dispose()

    End Sub


    ''' <summary>
    ''' Same as CI_V6_CST_4_2012_OLD, except that neighbours are always filtered by the driving
    ''' row's own Ref_Prod, with no model check.
    ''' </summary>
    Public Sub Competitive_Impact_V5_CST(ByVal MyTacID As Integer)
        Dim Calc_Aft_Cierre As Double = 0
        Dim GtmfStep As Double = 0

        '''' Must add all existing CI... Columns
        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS COM_IMP (OUTL_ID Double, CALC_VOL Double, Distance Double, Ref_Prod Double, CI_X Double ) COLLATE='utf8_general_ci'")
        Dim c11c12, c14, c16, c17, c18, c19 As Single

        Dim Out_TacRows As New DataTable
        Dim tmpTACTICS As New DataTable
        Dim Outling_Tactics_Rows As New DataTable

        ' Same CI_ column cleanup, then Cierre reset, then one column per tactic outlet.
        tmpTACTICS = BD.queryDataTable("Select *  FROM VVSR_PROCESSING;")
        'CLEAN UP EXISTING CI_ COLUMNS ON VVSR_PROCESSING TABLE:
        For Each dcCol As DataColumn In tmpTACTICS.Columns
            If Mid(dcCol.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Drop COLUMN " & dcCol.ColumnName & ";")
            End If
        Next
        tmpTACTICS.Columns.Clear()
        tmpTACTICS.Dispose()
        BD.QueryUpdate("Update VVSR_PROCESSING set Cierre=0")
        ' Read Outlet Definitions for Tactic 
        Out_TacRows = BD.queryDataTable("Select * FROM OUTL_TAC WHERE TACTIC_ID=" & MyTacID & "  Order by OUTL_ID;")
        For Each drx As DataRow In Out_TacRows.Rows
            BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Add COLUMN CI_" & drx("OUTL_ID") & " Double DEFAULT '0';")
        Next
        'Created initial Column Field
        Outling_Tactics_Rows.Rows.Clear()
        ' Driving rows for the tactic, as in the other routines.
        Outling_Tactics_Rows = BD.queryDataTable("SELECT * From VVSR_PROCESSING Where TAC_TYPE>0 AND TACTIC_ID=" & MyTacID & ";")
        For Each dr As DataRow In Outling_Tactics_Rows.Rows
            'CLEAR COMPETITIVE IMPACT TBL
            BD.QueryUpdate("Delete from COM_IMP;")

            '  v6 tbl read 
            Dim c06DryingTime As Integer
            Dim c07CIDist As Double = 5
            '  v6 table
            'outlet: Out_TacRows 'tactic: MyTacId
            c06DryingTime = Class1.NZ(BD.QueryView("Select CI_CURVE From OUTL_TAC Where OUTL_ID=" & dr("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0)(0), 1)
            If c07CIDist < 0 Or IsDBNull(c07CIDist) Then c07CIDist = 0

            ' Constants declared outside the loop, so an unlisted curve reuses the previous row's
            ' values.
            Select Case c06DryingTime
                Case 0, 1
                    c11c12 = 2.5 : c14 = 0.000010 : c16 = 1.2 : c17 = 0.45 : c18 = 2 : c19 = 2.5
                Case 2
                    c11c12 = 7 : c14 = 0.000010 : c16 = 0.8 : c17 = 0.45 : c18 = 0.9 : c19 = 2.5
                Case 3
                    c11c12 = 3.25 : c14 = 0.000010 : c16 = 0.45 : c17 = 0.5 : c18 = 1.1 : c19 = 2
                Case 4
                    c11c12 = 1 : c14 = 0.000010 : c16 = 1.4 : c17 = 0.46 : c18 = 3.9 : c19 = 2.5
            End Select
            'Create Sql Query to process CI per Outlet per Ref_Prods
            Sql_Cierre = "INSERT INTO COM_IMP ( OUTL_ID, CALC_VOL, Distance, Ref_Prod, CI_X)   SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod,   " & _
             "Round(0.1*VVSR_PROCESSING.CALC_VOL*POW(" & c16 & "/POW(" & c14 & "*3.14159," & c17 & ")*2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & c18 & ")/" & c11c12 & ")))/" & c19 & "*0.003,4) AS CI_X  FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID   " & _
             "WHERE ((VVSR_PROCESSING.OUTL_ID<>" & dr("OUTL_ID") & ")  " & _
                    " 					AND (VVSR_PROCESSING.Ref_Prod=" & dr("Ref_Prod") & ")  " & _
                        " 								AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
                            " 									AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
                                " 										And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<12 " & _
                                    " 											and CR.FR_OUTL_ID=" & dr("OUTL_ID") & ";"
            Debug.Print(Sql_Cierre)
            ' The next update divides each neighbour's CI_X·GtmfStep by Calc_Avg(), the COM_IMP
            ' sum, then the source row receives its full difference.
            BD.QueryUpdate(Sql_Cierre)
            'END OF QUERY: 
            '***** step 3 Add up all Dose and convert into a microFrac string and create initial column data
            '***** step 4 Calculate cumulative up the rows

            '' Gtmfstep is how many Microfracs this outlet can adjust downstream

            GtmfStep = Class1.NZ(dr("Calc_Vol"), 0) - Class1.NZ(dr("Survey_Vol"), 0)
            'CI_ Impact Calculation
            'for single target outlet per tactic
            BD.QueryUpdate("UPDATE COM_IMP INNER JOIN VVSR_PROCESSING ON (COM_IMP.OUTL_ID = VVSR_PROCESSING.OUTL_ID) AND (COM_IMP.Ref_Prod = VVSR_PROCESSING.Ref_Prod)  " & _
                    "SET VVSR_PROCESSING.CI_" & dr("OUTL_ID") & " =-COM_IMP.CI_X*(" & GtmfStep.ToString & ")/" & Calc_Avg().ToString & ";")

            ' Overwrites the source's own cell after the neighbours' cells are set.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & dr("OUTL_ID") & " =Calc_Vol - Survey_Vol" & _
                       " Where (Ref_prod=" & dr("Ref_Prod") & ") And (Tac_Type > 0) And (VVSR_PROCESSING.OUTL_ID=" & dr("OUTL_ID") & ");")
            ' NULL cells become 0 so they do not turn CALC_AFT_CIERRE NULL.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & dr("OUTL_ID") & "=0 where CI_" & dr("OUTL_ID") & " IS NULL;")

            tmpTACTICS.Columns.Clear()
            tmpTACTICS.Dispose()
            Continue For

        Next

        '' CALC_AFT_CIERRE
        BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=Survey_Vol;")
        ' Re-read to pick up the new CI_ columns for the final sum.
        tmpTACTICS = BD.queryDataTable("Select * FROM VVSR_PROCESSING;")
        For Each dcCol As DataColumn In tmpTACTICS.Columns
            If Mid(dcCol.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=CALC_AFT_CIERRE+ `" & dcCol.ColumnName & "`;")
            End If
        Next
        BD.QueryUpdate("Update VVSR_PROCESSING set Diff=CALC_AFT_CIERRE-Survey_Vol ;")

        Debug.Print("Finished Cierre...")
        Out_TacRows.Dispose()
        tmpTACTICS.Dispose()
        Outling_Tactics_Rows.Dispose()
    End Sub

    ''' <summary>
    ''' Returns SUM(CI_X) over all of COM_IMP when it is positive, and 0 otherwise (including an
    ''' empty table). The aggregate gives a single row, so the loop assigns once. Example: CI_X 3
    ''' and 1 return 4.
    ''' </summary>
    Private Function Calc_Avg() As Double
        Calc_Avg = 0.0
        Dim Cals As New DataTable
        Cals = BD.queryDataTable("SELECT Sum(COM_IMP.CI_X) AS SUM_CI_X FROM COM_IMP;")
        If (Class1.NZ(Cals.Rows(0)(0), 0) > 0) Then
            Dim drx As DataRow
            For irows As Integer = 0 To Cals.Rows.Count - 1
                drx = Cals.Rows(irows)
                Calc_Avg = drx("SUM_CI_X")
            Next
        End If
        Cals.Columns.Clear()
        Cals.Rows.Clear()
        Cals.Dispose()
    End Function

    ''' <summary>
    ''' Writes the current COM_IMP rows, ordered by OUTL_ID, to a CSV file named after eds_number,
    ''' each line prefixed with that number.
    ''' </summary>
    Private Sub Create_TXT_File(ByVal eds_number As Long)
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim SelectCmd As String = "SELECT *  from COM_IMP order by OUTL_ID;"
        dt = BD.queryDataTable(SelectCmd)

        Cursor.Current = Cursors.WaitCursor
        ' FileMode.Create replaces an existing file of the same name; the folder must already
        ' exist or the constructor throws.
        Dim fs As New FileStream("C:\DORVANEX\" & eds_number & ".csv", System.IO.FileMode.Create, System.IO.FileAccess.Write)
        Dim sw As New StreamWriter(fs, System.Text.Encoding.ASCII)
        ' With no rows the file is still created, but left empty, without even the header.
        If dt.Rows.Count > 0 Then
            sw.WriteLine("EDS_SO, EDS, Vol, Distancia, Ref_Prod, Cierre")
            For IX As Integer = 0 To dt.Rows.Count - 1
                dr = dt.Rows(IX)
                ' Fields are written unquoted in header order; the "Cierre" column holds CI_X.
                sw.WriteLine(eds_number & "," & dr("OUTL_ID") & "," & dr("CALC_VOL") & ",  " & dr("Distance") & ", " & dr("Ref_Prod") & ", " & dr("CI_X"))
            Next
        End If
        ' Closing the writer also closes the underlying FileStream.
        sw.Close()
        Cursor.Current = Cursors.Default
    End Sub

End Module
