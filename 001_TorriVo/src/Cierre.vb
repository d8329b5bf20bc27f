' Spreads the gap between calculated and surveyed volume of each tactic outlet with TAC_TYPE>0 (a
' closing outlet) over nearby outlets, keeping each outlet's share in its own CI_<OUTL_ID> column
' of VVSR_PROCESSING. Each Competitive_Impact / CI_ routine runs the same pipeline. It drops every
' old CI_ column, resets Cierre and adds one CI_ column per OUTL_TAC row of the tactic. Then, for
' each closing outlet, it refills the scratch table COM_IMP with distance-weighted neighbour rows
' and writes the shares back. Last, it sets CALC_AFT_CIERRE to Survey_Vol plus all CI_ columns and
' Diff to the difference. COM_IMP and the CI_ columns are shared database state, so the steps must
' run in this order and one routine at a time.
Imports System
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports MySql.Data.Common
Imports System.Data
Imports System.Data.Common
Imports System.IO

Module Cierre
    Dim con As New MySqlConnection()
    Dim cmd As New MySqlCommand()
    Dim da As New MySqlDataAdapter()
    Dim da1 As New MySqlDataAdapter()
    Dim dr As DataRow
    Dim Current_Row As Integer
    ''' <summary>
    ''' Holds the SQL text built by the routines that use the module-level field;
    ''' Competitive_Impact_V5_Fuels declares its own local Sql_Cierre instead.
    ''' </summary>
    Dim Sql_Cierre As String
    ''' <summary>
    ''' Fills a DataSet from queryString on a fresh connection and then calls Update through a
    ''' MySqlCommandBuilder. It returns the DataSet, which stays usable after the connection is
    ''' closed by the Using block.
    ''' </summary>
    Public Function CreateCommandAndUpdate( _
        ByVal connectionString As String, _
        ByVal queryString As String) As DataSet

        Dim strConnString As String = connectionString
        Dim query As String = queryString
        Dim ds As New DataSet()

        ' This local con and the da below shadow the module fields of the same names, so those
        ' fields are not touched here.
        Using con As New MySqlConnection(strConnString)
            con.Open()
            Dim da As MySqlDataAdapter = New MySqlDataAdapter()
            da.SelectCommand = New MySqlCommand(query, con)
            ' The builder attaches to da and generates the insert, update and delete commands from
            ' the select text that Update needs.
            Dim cb As MySqlCommandBuilder = New MySqlCommandBuilder(da)

            da.Fill(ds)

            ' Any exception from Update is caught and dropped, so the caller gets the filled
            ' DataSet either way.
            Try
                da.Update(ds)
            Catch e As Exception
            End Try

        End Using
        Return ds
    End Function
    ''' <summary>
    ''' Closure pass for a tactic in which each closing outlet spreads Diff = Calc_Vol - Survey_Vol
    ''' over Ref_Prod 1 and 2 neighbours within a per-curve distance. Each neighbour's share is
    ''' capped at its MAX_Contrib. Whatever the cap holds back (Not_Realized) stays with the closing
    ''' outlet.
    ''' </summary>
    Public Sub CI_V6_CST_8_2012(ByVal MyTacID As Integer)
        Dim Not_Realized As Single
        Dim Afr As Single
        Dim Pbr As Single
        Dim Gamma As Single
        Dim Eta As Single
        Dim Alpha1 As Single
        Dim Alpha2 As Single
        Dim Max_Contrib As Double
        Dim Imp_sum As Single
        Dim TDS_dr As DataRow
        Dim TDS_dt As DataTable
        Dim TAC_dr As DataRow
        Dim TAC_dt As DataTable
        Dim importance_curve As Integer
        Dim Diff As Double
        Dim MyClosureDistance As Double

        Dim Cierre_type As Integer

        Diff = 0.0
        Max_Contrib = 0.0
        MyClosureDistance = 0.0

        ' The table is dropped before the CREATE because CREATE TABLE IF NOT EXISTS would keep the
        ' five-column COM_IMP made by the other routines, which lacks Survey_VOL, CI_MAX,
        ' MAX_Contrib and Not_Realized.
        BD.QueryUpdate("Drop Table COM_IMP")
        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS COM_IMP (OUTL_ID Double, CALC_VOL Double,Survey_VOL Double, Distance Double, Ref_Prod Double, CI_X Double, CI_MAX Double, MAX_Contrib Double, Not_Realized Double ) COLLATE='utf8_unicode_ci'")

        TDS_dt = New DataTable
        Dim VVSR_dt As New DataTable
        TAC_dt = New DataTable

        'Remueve las columnas CI_ de los productos modelados previamente
        VVSR_dt = BD.queryDataTable("Select * FROM VVSR_PROCESSING")

        ' Every column whose name starts with CI_ is dropped, so shares left by an earlier tactic
        ' cannot be summed into CALC_AFT_CIERRE at the end.
        For Each C As DataColumn In VVSR_dt.Columns
            If Mid(C.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Drop COLUMN " & C.ColumnName & ";")
            End If
        Next
        VVSR_dt.Columns.Clear()
        VVSR_dt.Dispose()

        BD.QueryUpdate("Update VVSR_PROCESSING set Cierre=0")
        'Add Column for outlet impact
        TDS_dt = BD.queryDataTable("Select * FROM OUTL_TAC WHERE TACTIC_ID=" & MyTacID & "  Order by OUTL_ID;")

        ' Adds one column per OUTL_TAC row, named from its OUTL_ID (OUTL_ID 57 gives CI_57),
        ' defaulting to 0; later updates address these columns by name, so they must exist first.
        For Each TDS_dr In TDS_dt.Rows
            BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Add COLUMN CI_" & TDS_dr.Item("OUTL_ID") & " Double DEFAULT '0';")
        Next

        TAC_dt.Rows.Clear()
        ' Only rows with TAC_TYPE>0 for this tactic are closing outlets; each one drives one pass
        ' of the loop below.
        TAC_dt = BD.queryDataTable("SELECT * From VVSR_PROCESSING Where TAC_TYPE>0 AND TACTIC_ID=" & MyTacID & ";")

        'Calculate volume to be captured by closed system 
        For Each TAC_dr In TAC_dt.Rows
            ' COM_IMP is emptied for each closing outlet, so the sums below cover only that
            ' outlet's neighbours.
            BD.QueryUpdate("Delete from COM_IMP;")

            Max_Contrib = 5
            ' Takes the first row of the OUTL_TAC lookup, so a missing OUTL_TAC row for this
            ' outlet and tactic throws here.
            Cierre_type = NZ(BD.QueryView("Select CI_CURVE From OUTL_TAC Where OUTL_ID=" & TAC_dr("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0).Item(0), 1)
            If Max_Contrib < 0 Or IsDBNull(Max_Contrib) Then Max_Contrib = 0

            ' Curves 0 to 7 each set the decay parameters and the cutoff distance. Any other value
            ' matches no Case and leaves the previous outlet's values in place. On the first
            ' outlet MyClosureDistance is still 0, so the Distance<0 filter admits no neighbour
            ' with a nonnegative distance.
            Select Case Cierre_type

                Case 0.0, 1.0
                    Afr = 2.5
                    Pbr = 0.00001
                    Gamma = 1.2
                    Eta = 0.45
                    Alpha1 = 2.0
                    Alpha2 = 2.5
                    MyClosureDistance = 4
                Case 2.0
                    Afr = 7.0
                    Pbr = 0.00001
                    Gamma = 0.8
                    Eta = 0.45
                    Alpha1 = 0.9
                    Alpha2 = 2.5
                    MyClosureDistance = 12
                Case 3.0
                    Afr = 3.25
                    Pbr = 0.00001
                    Gamma = 0.45
                    Eta = 0.5
                    Alpha1 = 1.1
                    Alpha2 = 2.0
                    MyClosureDistance = 7
                Case 4.0
                    Afr = 1.0
                    Pbr = 0.00001
                    Gamma = 1.4
                    Eta = 0.46
                    Alpha1 = 3.9
                    Alpha2 = 2.5
                    MyClosureDistance = 2.0
                Case 5.0
                    Afr = 0.3
                    Pbr = 0.00001
                    Gamma = 4.0
                    Eta = 0.6
                    Alpha1 = 0.5
                    Alpha2 = 0.1
                    MyClosureDistance = 0.5
                Case 6.0
                    Afr = 4.0
                    Pbr = 0.00001
                    Gamma = 2.0
                    Eta = 1.0
                    Alpha1 = 0.4
                    Alpha2 = 0.5
                    MyClosureDistance = 20
                Case 7.0
                    Afr = 0.7
                    Pbr = 0.00001
                    Gamma = 2.0
                    Eta = 0.95
                    Alpha1 = 0.6
                    Alpha2 = 2.0
                    MyClosureDistance = 1.1
            End Select

            Dim Prod As String = ""
            ' When Model is JPCST the text is spliced into "(Ref_prod=" & Prod & ")" at the update
            ' below, giving (Ref_prod=1 or VVSR_PROCESSING.Ref_Prod=2); the parentheses keep the
            ' OR from escaping the other conditions.
            If Model = "JPCST" Then
                Prod = "1 or VVSR_PROCESSING.Ref_Prod=2"
            Else
                Prod = CStr(TAC_dr("Ref_Prod"))
            End If

            ' Scales CI_X down for the Ref_Prod 2 half of the UNION only.
            Dim Factor As Double = 0.08

            ' Neighbours are rows joined to CR where FR_OUTL_ID is the closing outlet and
            ' TO_OUTL_ID the neighbour. They must be below the cutoff, not the outlet itself, not
            ' Tac_Type 3, and in tactic 0 or this tactic. Distance d is OVR_CR when not null, else
            ' CONV_RATE. CI_X = 0.1*CALC_VOL*Gamma/(Pbr*pi)^Eta*e^(-d^Alpha1/Afr)/Alpha2*0.003,
            ' rounded to 4 places. For curve 1, d=2 and CALC_VOL=1000 that is about 3.087. Str()
            ' always writes a period as decimal separator, whatever the culture.
            Sql_Cierre = "INSERT INTO COM_IMP ( OUTL_ID, CALC_VOL, Survey_Vol, Distance, Ref_Prod, CI_X, MAX_Contrib)   " & _
                                    "SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, VVSR_PROCESSING.Survey_VOL, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod,  " & _
                                    " Round(0.1*VVSR_PROCESSING.CALC_VOL*" & Str(Gamma) & "/POW(" & Str(Pbr) & "*3.14159," & Str(Eta) & ")*POW(2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & Str(Alpha1) & "))/" & Str(Afr) & "))/" & Str(Alpha2) & "*0.003,4) AS CI_X, " & _
                                    "If(VVSR_PROCESSING.Survey_VOL=0,Round(VVSR_PROCESSING.Calc_VOL*0.4,4),Round(VVSR_PROCESSING.Survey_VOL*0.4,4)) as MAX_Contrib" & _
                                    " FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID  " & _
                                    " WHERE ((VVSR_PROCESSING.OUTL_ID<>" & TAC_dr("OUTL_ID") & ")  " & _
                                    " AND (VVSR_PROCESSING.Ref_Prod=1)   " & _
                                    " AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
                                    " AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
                                    " And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<" & Str(MyClosureDistance) & _
                                    " and CR.FR_OUTL_ID=" & TAC_dr("OUTL_ID") & " UNION " & _
                                    " SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, VVSR_PROCESSING.Survey_VOL, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod,  " & _
                                     " Round(0.1*" & Str(Factor) & "*VVSR_PROCESSING.CALC_VOL*" & Str(Gamma) & "/POW(" & Str(Pbr) & "*3.14159," & Str(Eta) & ")*POW(2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & Str(Alpha1) & "))/" & Str(Afr) & "))/" & Str(Alpha2) & "*0.003,4) AS CI_X, " & _
                                     "If(VVSR_PROCESSING.Survey_VOL=0,Round(VVSR_PROCESSING.Calc_VOL*0.004,4),Round(VVSR_PROCESSING.Survey_VOL*0.004,4)) as MAX_Contrib" & _
                                     " FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID  " & _
                                     " WHERE ((VVSR_PROCESSING.OUTL_ID<>" & TAC_dr("OUTL_ID") & ")  " & _
                                     " AND (VVSR_PROCESSING.Ref_Prod=2)  " & _
                                     " AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
                                     " AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
                                     " And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<" & Str(MyClosureDistance) & _
                                     " and CR.FR_OUTL_ID=" & TAC_dr("OUTL_ID")
            ' UNION, not UNION ALL, removes identical rows from the two halves before they are
            ' inserted.
            BD.QueryInsert(Sql_Cierre)

            ' Positive when the closing outlet's calculated volume exceeds its surveyed volume.
            Diff = NZ(TAC_dr("Calc_Vol"), 0) - NZ(TAC_dr("Survey_Vol"), 0)

            ' The sum runs over both products' rows, so every neighbour's share is a fraction of
            ' the whole Diff.
            Imp_sum = NZ(BD.QueryView("SELECT Sum(COM_IMP.CI_X) AS SUM_CI_X FROM COM_IMP").Rows(0).Item(0), 0)

            ' With no neighbours or zero weight, nothing is distributed. The closed outlet keeps
            ' the full Diff.
            If Imp_sum = 0 Then
                Not_Realized = 0

            Else
                'Calculates the absolute value of the Diff (calc_Vol-Survey_Vol) prorated by the Outlet impact 
                BD.QueryUpdate("UPDATE COM_IMP Set CI_MAX=COM_IMP.CI_X*-" & Str(Diff) & "/" & Str(Imp_sum) & ";")

                ' Max_Contrib in this SQL is the COM_IMP column, not the VB variable. For example,
                ' with Diff=1000, Imp_sum=50, CI_X=10 and MAX_Contrib=150: the share is 200, so
                ' -150 is added to CI_ and Not_Realized is set to 50.
                Sql_Cierre = "UPDATE COM_IMP INNER JOIN VVSR_PROCESSING ON (COM_IMP.OUTL_ID = VVSR_PROCESSING.OUTL_ID) AND (COM_IMP.Ref_Prod = VVSR_PROCESSING.Ref_Prod)  SET VVSR_PROCESSING.CI_" & TAC_dr.Item("OUTL_ID") & " =VVSR_PROCESSING.CI_" & TAC_dr.Item("OUTL_ID") & "+" _
                    & "If((COM_IMP.CI_X*" & Str(Diff) & "/" & Str(Imp_sum) & ")<Max_Contrib,Round(-COM_IMP.CI_X*" & Str(Diff) & "/" & Str(Imp_sum) & ",4),-Max_Contrib)" _
                    & " , Not_Realized = If((COM_IMP.CI_X*" & Str(Diff) & "/" & Str(Imp_sum) & ")<Max_Contrib,0,round((COM_IMP.CI_X*" & Str(Diff) & "/" & Str(Imp_sum) & ")-COM_IMP.Max_Contrib,4));"
                ' Shares are matched on both OUTL_ID and Ref_Prod and added to the neighbour's
                ' existing CI_ value. A share at or above the row's MAX_Contrib column is cut to
                ' -MAX_Contrib, and the excess goes to that row's Not_Realized.
                BD.QueryUpdate(Sql_Cierre)

                'Calculates total unrealized from the outlets' impact 
                Not_Realized = CSng(BD.QueryView(" Select Sum(Not_Realized) from COM_IMP;").Rows(0).Item(0))
            End If

            ' The closing outlet's own column gets Diff minus the total held back by the caps.
            ' Before rounding, the neighbours' entries add up to the negative of this, so the
            ' outlet's row and its neighbours together net to zero. With no neighbours
            ' Not_Realized is 0 and the full Diff stays here.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & TAC_dr.Item("OUTL_ID") & " =Calc_Vol - Survey_Vol" & "-" & Str(Not_Realized) & " Where (Ref_prod=" & Prod & ") And (Tac_Type > 0) And (VVSR_PROCESSING.OUTL_ID=" & TAC_dr.Item("OUTL_ID") & ");")
            ' Any NULL becomes 0 here, because one NULL CI_ column would make the row's
            ' CALC_AFT_CIERRE sum NULL in the final pass.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & TAC_dr.Item("OUTL_ID") & "=0 where isnull(CI_" & TAC_dr.Item("OUTL_ID") & ");")

            VVSR_dt.Columns.Clear()
            VVSR_dt.Dispose()

            VVSR_dt.Columns.Clear()
            VVSR_dt.Dispose()
        Next
        ' The running total starts from Survey_Vol. After all CI_ columns are added, a closing
        ' outlet ends at Calc_Vol - Not_Realized and a neighbour at Survey_Vol minus its shares.
        BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=Survey_Vol;")
        ' The columns are read again because the CI_ columns were added after the first read; the
        ' backticks quote each column name in the SQL.
        VVSR_dt = BD.QueryView("Select *  FROM VVSR_PROCESSING;")
        For Each VV_dc As DataColumn In VVSR_dt.Columns
            If Mid(VV_dc.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=CALC_AFT_CIERRE+ `" & VV_dc.ColumnName & "`;")
            End If
        Next
        ' Diff now equals the row's total over all CI_ columns.
        BD.QueryUpdate("Update VVSR_PROCESSING set Diff=CALC_AFT_CIERRE-Survey_Vol ;")

        Debug.Print("Finished Cierre...")

        TDS_dt.Dispose()
        VVSR_dt.Dispose()
        TAC_dt.Dispose()
        da.Dispose()
        da1.Dispose()

    End Sub

    ''' <summary>
    ''' Same pipeline as CI_V6_CST_8_2012, with these differences. Curves 0 to 4 only. A fixed
    ''' cutoff of 12. A different weight formula. Neighbours filtered by Prod. No cap, no
    ''' Not_Realized. Each neighbour's column is overwritten with -CI_X*Diff divided by the value
    ''' from Calc_Avg.
    ''' </summary>
    Public Sub CI_V6_CST_4_2012_OLD(ByVal MyTacID As Integer)
        Dim Afr As Single
        Dim Pbr As Single
        Dim Gamma As Single
        Dim Eta As Single
        Dim Alpha1 As Single
        Dim Alpha2 As Single
        Dim Max_Contrib As Double
        Dim TDS_dr As DataRow
        Dim TDS_dt As DataTable
        Dim TAC_dr As DataRow
        Dim TAC_dt As DataTable
        Dim importance_curve As Integer
        Dim Diff As Double
        Dim Import_avg As Double

        Dim Cierre_type As Integer

        Diff = 0.0
        Max_Contrib = 0.0

        ' Only creates COM_IMP when missing; if the nine-column table from another routine exists,
        ' the five named columns of the INSERT below still fit it.
        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS COM_IMP (OUTL_ID Double, CALC_VOL Double, Distance Double, Ref_Prod Double, CI_X Double ) COLLATE='utf8_unicode_ci'")

        TDS_dt = New DataTable
        Dim VVSR_dt As New DataTable
        TAC_dt = New DataTable

        'Remueve las columnas CI_ de los productos modelados previamente
        VVSR_dt = BD.queryDataTable("Select *  FROM VVSR_PROCESSING;")

        For Each C As DataColumn In VVSR_dt.Columns
            If Mid(C.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Drop COLUMN " & C.ColumnName & ";")
            End If
        Next
        VVSR_dt.Columns.Clear()
        VVSR_dt.Dispose()

        BD.QueryUpdate("Update VVSR_PROCESSING set Cierre=0")
        'Add Column for outlet impact
        TDS_dt = BD.queryDataTable("Select * FROM OUTL_TAC WHERE TACTIC_ID=" & MyTacID & "  Order by OUTL_ID;")

        For Each TDS_dr In TDS_dt.Rows
            BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Add COLUMN CI_" & TDS_dr.Item("OUTL_ID") & " Double DEFAULT '0';")
        Next

        TAC_dt.Rows.Clear()
        TAC_dt = BD.queryDataTable("SELECT * From VVSR_PROCESSING Where TAC_TYPE>0 AND TACTIC_ID=" & MyTacID & ";")

        'Calculate volume to be captured by closed system 
        For Each TAC_dr In TAC_dt.Rows
            BD.QueryUpdate("Delete from COM_IMP;")

            Max_Contrib = 5
            ' Same lookup as in CI_V6_CST_8_2012; this Select Case sets no cutoff distance.
            Cierre_type = NZ(BD.QueryView("Select CI_CURVE From OUTL_TAC Where OUTL_ID=" & TAC_dr("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0).Item(0), 1)
            If Max_Contrib < 0 Or IsDBNull(Max_Contrib) Then Max_Contrib = 0

            Select Case Cierre_type
                Case 0.0, 1.0
                    Afr = 2.5
                    Pbr = 0.00001
                    Gamma = 1.2
                    Eta = 0.45
                    Alpha1 = 2.0
                    Alpha2 = 2.5
                Case 2.0
                    Afr = 7.0
                    Pbr = 0.00001
                    Gamma = 0.8
                    Eta = 0.45
                    Alpha1 = 0.9
                    Alpha2 = 2.5
                Case 3.0
                    Afr = 3.25
                    Pbr = 0.00001
                    Gamma = 0.45
                    Eta = 0.5
                    Alpha1 = 1.1
                    Alpha2 = 2.0
                Case 4.0
                    Afr = 1.0
                    Pbr = 0.00001
                    Gamma = 1.4
                    Eta = 0.46
                    Alpha1 = 3.9
                    Alpha2 = 2.5
            End Select

            Dim Prod As String = ""
            If Model = "JPCST" Then
                Prod = "1 or VVSR_PROCESSING.Ref_Prod=2"
            Else
                Prod = CStr(TAC_dr("Ref_Prod"))
            End If

            ' Here POW raises the whole of Gamma/(Pbr*pi)^Eta*e to -(d^Alpha1/Afr), unlike the
            ' other formula. The Single parameters are concatenated with the current culture's
            ' number format rather than through Str().
            Sql_Cierre = "INSERT INTO COM_IMP ( OUTL_ID, CALC_VOL, Distance, Ref_Prod, CI_X)   " & _
                "SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod,  " & _
                " Round(0.1*VVSR_PROCESSING.CALC_VOL*POW(" & Gamma & "/POW(" & Pbr & "*3.14159," & Eta & ")*2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & Alpha1 & ")/" & Afr & ")))/" & Alpha2 & "*0.003,4) AS CI_X " & _
                " FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID  " & _
                " WHERE ((VVSR_PROCESSING.OUTL_ID<>" & TAC_dr("OUTL_ID") & ")  " & _
                " 					AND (VVSR_PROCESSING.Ref_Prod=" & Prod & ")  " & _
                " 								AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
                " 									AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
                " 										And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<12 " & _
                " 											and CR.FR_OUTL_ID=" & TAC_dr("OUTL_ID") & ";"
            ' Debug.Print writes the SQL text to the debug output only in builds where DEBUG is
            ' defined.
            Debug.Print(Sql_Cierre)
            BD.QueryUpdate(Sql_Cierre)

            Diff = NZ(TAC_dr("Calc_Vol"), 0) - NZ(TAC_dr("Survey_Vol"), 0)
            ' The statement is left open after the division sign; the divisor is appended once
            ' Calc_Avg has run on the rows just inserted.
            Dim Sql_Impact As String = "UPDATE COM_IMP INNER JOIN VVSR_PROCESSING ON (COM_IMP.OUTL_ID = VVSR_PROCESSING.OUTL_ID) AND (COM_IMP.Ref_Prod = VVSR_PROCESSING.Ref_Prod)  SET VVSR_PROCESSING.CI_" & TAC_dr.Item("OUTL_ID") & " =-COM_IMP.CI_X*(" & Diff.ToString & ")/"
            Import_avg = Calc_Avg()
            'Calculates the impact sum for all outlets by impact madel 
            BD.QueryUpdate(Sql_Impact & Import_avg.ToString & ";")

            ' The closing outlet keeps the full Calc_Vol - Survey_Vol. This filter uses the row's
            ' own Ref_Prod, not the Prod text built above.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & TAC_dr.Item("OUTL_ID") & " =Calc_Vol - Survey_Vol" & " Where (Ref_prod=" & TAC_dr("Ref_Prod") & ") And (Tac_Type > 0) And (VVSR_PROCESSING.OUTL_ID=" & TAC_dr.Item("OUTL_ID") & ");")
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & TAC_dr.Item("OUTL_ID") & "=0 where CI_" & TAC_dr.Item("OUTL_ID") & " IS NULL;")

            VVSR_dt.Columns.Clear()
            VVSR_dt.Dispose()
        Next
        BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=Survey_Vol;")
        VVSR_dt = BD.queryDataTable("Select * FROM VVSR_PROCESSING;")
        For Each VV_dc As DataColumn In VVSR_dt.Columns
            If Mid(VV_dc.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=CALC_AFT_CIERRE+ `" & VV_dc.ColumnName & "`;")
            End If
        Next
        BD.QueryUpdate("Update VVSR_PROCESSING set Diff=CALC_AFT_CIERRE-Survey_Vol ;")

        Debug.Print("Finished Cierre...")

        TDS_dt.Dispose()
        VVSR_dt.Dispose()
        TAC_dt.Dispose()
        da.Dispose()
        da1.Dispose()

    End Sub

    ''' <summary>
    ''' Fuels version with a progress bar and status label. Each closing row spreads Diff only over
    ''' neighbours of its own Ref_Prod within distance 12, capped as in CI_V6_CST_8_2012. The
    ''' results are then rounded, and negative Ref_Prod 4 totals are replaced. Any exception stops
    ''' the run with a message box, and the bar is still hidden afterwards.
    ''' </summary>
    Public Sub Competitive_Impact_V5_Fuels(ByVal MyTacID As Integer, ByVal MyProgessBar As ToolStripProgressBar, ByVal mystatusStrip As ToolStripStatusLabel)
        Dim Not_Realized As Single
        Dim Afr As Single
        Dim Pbr As Single
        Dim Gamma As Single
        Dim Eta As Single
        Dim Alpha1 As Single
        Dim Alpha2 As Single
        Dim Max_Contrib As Double
        Dim Imp_sum As Single
        Dim TDS_dr As DataRow
        Dim TDS_dt As DataTable
        Dim TAC_dr As DataRow
        Dim TAC_dt As DataTable
        Dim importance_curve As Integer
        Dim Diff As Double

        Diff = 0.0
        Max_Contrib = 0.0

        mystatusStrip.Text = " Closed-System calculations..."
        MyProgessBar.Visible = True
        MyProgessBar.Enabled = True
        MyProgessBar.Value = 0
        ' DoEvents lets the status text and progress bar repaint before the long run of SQL
        ' statements starts.
        Application.DoEvents()

        BD.QueryUpdate("Drop Table COM_IMP")
        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS COM_IMP (OUTL_ID Double, CALC_VOL Double,Survey_VOL Double, Distance Double, Ref_Prod Double, CI_X Double, CI_MAX Double, MAX_Contrib Double, Not_Realized Double ) COLLATE='utf8_unicode_ci'")


        TDS_dt = New DataTable
        Dim VVSR_dt As New DataTable
        TAC_dt = New DataTable

        Try

            'Remueve las columnas CI_ de los productos modelados previamente

            Dim strx As String = "Select VVSR_PROCESSING.* FROM VVSR_PROCESSING inner join PRODS on (VVSR_PROCESSING.Ref_Prod=PRODS.Ref_Prod) where Modeled=1 and Closed_Prod=1"
            ' VVSR_PROCESSING.* returns all of that table's columns whatever the join and WHERE
            ' filter, so the loop still finds every CI_ column.
            VVSR_dt = BD.QueryView(strx)

            For Each C As DataColumn In VVSR_dt.Columns
                If Mid(C.ColumnName, 1, 3) = "CI_" Then
                    BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Drop COLUMN " & C.ColumnName & ";")
                End If
            Next
            VVSR_dt.Columns.Clear()
            VVSR_dt.Dispose()

            BD.QueryUpdate("Update VVSR_PROCESSING set Cierre=0")
            'Add Column for outlet impact
            TDS_dt = BD.QueryView("Select *  FROM OUTL_TAC WHERE TACTIC_ID=" & MyTacID & "  Order by OUTL_ID;")

            For Each TDS_dr In TDS_dt.Rows
                ' NOT NULL DEFAULT 0 means the new columns start at 0 for every row.
                BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING  Add COLUMN CI_" & TDS_dr.Item("OUTL_ID") & " Double NOT NULL DEFAULT '0';")
            Next
            TDS_dt.Rows.Clear()
            TDS_dt.Dispose()

            TAC_dt.Rows.Clear()
            TAC_dt = BD.QueryView("SELECT * From VVSR_PROCESSING Where TAC_TYPE>0 AND TACTIC_ID=" & MyTacID & ";")
            ' One step per closing row; the loop adds 1 before each pass, so Value reaches Maximum
            ' on the last row.
            MyProgessBar.Maximum = TAC_dt.Rows.Count
            MyProgessBar.Minimum = 0
            MyProgessBar.Value = 0

            'Calculate volume to be captured by closed system 
            For Each TAC_dr In TAC_dt.Rows
                MyProgessBar.Value += 1
                Application.DoEvents()

                BD.QueryDelete("Delete from COM_IMP;")


                Dim Cierre_type As Integer
                ' From Version 5 the curve comes from a per-product column named after the row's
                ' Ref_Prod, e.g. Ref_Prod 2 reads P2_CI_CURVE.
                If MainModule.Version >= 5 Then
                    Cierre_type = NZ(BD.QueryView("Select P" & TAC_dr("Ref_Prod") & "_CI_CURVE From OUTL_TAC Where OUTL_ID=" & TAC_dr("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0).Item(0), 0)
                Else
                    Cierre_type = NZ(BD.QueryView("Select CI_CURVE From OUTL_TAC Where OUTL_ID=" & TAC_dr("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0).Item(0), 0)
                End If
                ' Curves outside 0 to 4 match no Case and keep the previous row's parameters.
                Select Case Cierre_type

                    Case 0.0, 1.0
                        Afr = 2.5
                        Pbr = 0.00001
                        Gamma = 1.2
                        Eta = 0.45
                        Alpha1 = 2.0
                        Alpha2 = 2.5
                    Case 2.0
                        Afr = 7.0
                        Pbr = 0.00001
                        Gamma = 0.8
                        Eta = 0.45
                        Alpha1 = 0.9
                        Alpha2 = 2.5
                    Case 3.0
                        Afr = 3.25
                        Pbr = 0.00001
                        Gamma = 0.45
                        Eta = 0.5
                        Alpha1 = 1.1
                        Alpha2 = 2.0
                    Case 4.0
                        Afr = 1.0
                        Pbr = 0.00001
                        Gamma = 1.4
                        Eta = 0.46
                        Alpha1 = 3.9
                        Alpha2 = 2.5
                End Select

                ' This local Sql_Cierre shadows the module field. Only the closing row's own
                ' Ref_Prod is inserted, using the same weight and the 40% MAX_Contrib as the
                ' Ref_Prod 1 half in CI_V6_CST_8_2012.
                Dim Sql_Cierre As String = "INSERT INTO COM_IMP ( OUTL_ID, CALC_VOL, Survey_Vol, Distance, Ref_Prod, CI_X, MAX_Contrib)   " & _
                "SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, VVSR_PROCESSING.Survey_VOL, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod,  " & _
                " Round(0.1*VVSR_PROCESSING.CALC_VOL*" & Str(Gamma) & "/POW(" & Str(Pbr) & "*3.14159," & Str(Eta) & ")*POW(2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & Str(Alpha1) & "))/" & Str(Afr) & "))/" & Str(Alpha2) & "*0.003,4) AS CI_X, " & _
                "If(VVSR_PROCESSING.Survey_VOL=0,Round(VVSR_PROCESSING.Calc_VOL*0.4,4),Round(VVSR_PROCESSING.Survey_VOL*0.4,4)) as MAX_Contrib" & _
                " FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID  " & _
                " WHERE ((VVSR_PROCESSING.OUTL_ID<>" & TAC_dr("OUTL_ID") & ")  " & _
                " 					AND (VVSR_PROCESSING.Ref_Prod=" & TAC_dr("Ref_Prod") & ")  " & _
                " 								AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
                " 									AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
                " 										And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<12 " & _
                " 											and CR.FR_OUTL_ID=" & TAC_dr("OUTL_ID") & ";"
                BD.QueryInsert(Sql_Cierre)
                Diff = NZ(TAC_dr("Calc_Vol"), 0) - NZ(TAC_dr("Survey_Vol"), 0)

                ' The Ref_prod filter keeps the sum on the same product as the rows just inserted.
                Imp_sum = NZ(BD.QueryView("SELECT Sum(COM_IMP.CI_X) AS SUM_CI_X FROM COM_IMP Where Ref_prod=" & TAC_dr("Ref_Prod")).Rows(0).Item(0), 0)

                If Imp_sum = 0 Then
                    Not_Realized = 0
                Else
                    'Calculates the absolute value of the Diff (calc_Vol-Survey_Vol) prorated by the Outlet impact 
                    BD.QueryUpdate("UPDATE COM_IMP Set CI_MAX=COM_IMP.CI_X*-" & Str(Diff) & "/" & Str(Imp_sum) & " Where Ref_prod=" & TAC_dr("Ref_Prod") & ";")
                    ' Assigns rather than adds; the join on Ref_Prod limits the write to the
                    ' current product's rows, so a second pass for the same outlet with another
                    ' product leaves these rows alone.
                    Sql_Cierre = "UPDATE COM_IMP INNER JOIN VVSR_PROCESSING ON (COM_IMP.OUTL_ID = VVSR_PROCESSING.OUTL_ID) AND (COM_IMP.Ref_Prod = VVSR_PROCESSING.Ref_Prod)  SET VVSR_PROCESSING.CI_" & TAC_dr.Item("OUTL_ID") & " =" _
                        & "If((COM_IMP.CI_X*" & Str(Diff) & "/" & Str(Imp_sum) & ")<Max_Contrib,Round(-COM_IMP.CI_X*" & Str(Diff) & "/" & Str(Imp_sum) & ",4),-Max_Contrib)" _
                        & " , Not_Realized = If((COM_IMP.CI_X*" & Str(Diff) & "/" & Str(Imp_sum) & ")<Max_Contrib,0,round((COM_IMP.CI_X*" & Str(Diff) & "/" & Str(Imp_sum) & ")-COM_IMP.Max_Contrib,4));"
                    BD.QueryUpdate(Sql_Cierre)
                    'Calculates total unrealized from the outlets' impact 
                    Not_Realized = CSng(BD.QueryView(" Select Sum(Not_Realized) from COM_IMP;").Rows(0).Item(0))
                End If
                ' As in CI_V6_CST_8_2012, the closing outlet's own row receives Diff less the
                ' amount held back by the caps.
                BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & TAC_dr.Item("OUTL_ID") & " =Calc_Vol - Survey_Vol" & "-" & Str(Not_Realized) & " Where (Ref_prod=" & TAC_dr("Ref_Prod") & ") And (Tac_Type > 0) And (VVSR_PROCESSING.OUTL_ID=" & TAC_dr.Item("OUTL_ID") & ");")
                BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & TAC_dr.Item("OUTL_ID") & "=0 where isnull(CI_" & TAC_dr.Item("OUTL_ID") & ");")

                VVSR_dt.Columns.Clear()
                VVSR_dt.Dispose()
            Next
            BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=Survey_Vol;")
            VVSR_dt = BD.QueryView("Select VVSR_PROCESSING.*  FROM VVSR_PROCESSING inner Join PRODS on (VVSR_PROCESSING.Ref_Prod=PRODS.Ref_Prod) Where Modeled=1 and Closed_Prod=1;")
            For Each VV_dc As DataColumn In VVSR_dt.Columns
                If Mid(VV_dc.ColumnName, 1, 3) = "CI_" Then
                    BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=CALC_AFT_CIERRE+ `" & VV_dc.ColumnName & "`;")
                End If
            Next
            da.Dispose()
            ' Modeled products that are not closed take their rounded CALC_Vol, replacing the CI_
            ' sum; modeled closed products are rounded to whole units on the next line. Rows of
            ' unmodeled products keep the unrounded sum.
            BD.QueryUpdate("Update VVSR_PROCESSING, PRODS set CALC_AFT_CIERRE=Round(CALC_Vol) Where VVSR_PROCESSING.Ref_Prod=PRODS.Ref_Prod and Modeled=1 and Closed_Prod=0;")
            BD.QueryUpdate("Update VVSR_PROCESSING, PRODS set CALC_AFT_CIERRE=Round(CALC_AFT_CIERRE) Where VVSR_PROCESSING.Ref_Prod=PRODS.Ref_Prod and Modeled=1 and Closed_Prod=1;")
            ' Any Ref_Prod 4 row whose total came out negative is set to 10; Update_form_3 records
            ' whether that happened at least once.
            VVSR_dt = BD.QueryView("Select *  FROM VVSR_PROCESSING Where ref_Prod=4;")
            Dim Update_form_3 As Boolean = False
            For Each VV_dr As DataRow In VVSR_dt.Rows
                If NZ(VV_dr("CALC_AFT_CIERRE"), 0) < 0 AndAlso VV_dr("Ref_Prod") = 4 Then
                    BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=10 Where OUTL_ID=" & VV_dr("OUTL_ID") & " and ref_Prod=4;")
                    Update_form_3 = True
                End If
            Next

            ' Diff is rounded to 0 decimals, matching the rounded totals above.
            BD.QueryUpdate("Update VVSR_PROCESSING set Diff=Round(CALC_AFT_CIERRE-Survey_Vol,0) ;")

            Debug.Print("Finished Cierre...")

        Catch ex As Exception
            ' Shows the exception's message and source. The remaining steps of the run are
            ' skipped, but execution continues to hide the bar and dispose the tables.
            MsgBox(ex.Message & " / " & ex.Source)
        End Try
        MyProgessBar.Visible = False
        TDS_dt.Dispose()
        VVSR_dt.Dispose()
        TAC_dt.Dispose()

    End Sub

    ''' <summary>
    ''' Same steps, formula and uncapped overwrite as CI_V6_CST_4_2012_OLD, except that neighbours
    ''' are always limited to the closing row's own Ref_Prod, with no JPCST case.
    ''' </summary>
    Public Sub Competitive_Impact_V5_CST(ByVal MyTacID As Integer)
        Dim Afr As Single
        Dim Pbr As Single
        Dim Gamma As Single
        Dim Eta As Single
        Dim Alpha1 As Single
        Dim Alpha2 As Single
        Dim Max_Contrib As Double
        Dim TDS_dr As DataRow
        Dim TDS_dt As DataTable
        Dim TAC_dr As DataRow
        Dim TAC_dt As DataTable
        Dim importance_curve As Integer
        Dim Diff As Double
        Dim Import_avg As Double

        Diff = 0.0
        Max_Contrib = 0.0

        BD.QueryUpdate("CREATE TABLE IF NOT EXISTS COM_IMP (OUTL_ID Double, CALC_VOL Double, Distance Double, Ref_Prod Double, CI_X Double ) COLLATE='utf8_unicode_ci'")

        TDS_dt = New DataTable
        Dim VVSR_dt As New DataTable
        TAC_dt = New DataTable

        'Remueve las columnas CI_ de los productos modelados previamente
        VVSR_dt = BD.queryDataTable("Select *  FROM VVSR_PROCESSING;")

        For Each C As DataColumn In VVSR_dt.Columns
            If Mid(C.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Drop COLUMN " & C.ColumnName & ";")
            End If
        Next
        VVSR_dt.Columns.Clear()
        VVSR_dt.Dispose()

        BD.QueryUpdate("Update VVSR_PROCESSING set Cierre=0")
        'Add Column for outlet impact
        TDS_dt = BD.queryDataTable("Select * FROM OUTL_TAC WHERE TACTIC_ID=" & MyTacID & "  Order by OUTL_ID;")

        For Each TDS_dr In TDS_dt.Rows
            BD.QueryUpdate("ALTER TABLE VVSR_PROCESSING Add COLUMN CI_" & TDS_dr.Item("OUTL_ID") & " Double DEFAULT '0';")
        Next

        TAC_dt.Rows.Clear()
        TAC_dt = BD.queryDataTable("SELECT * From VVSR_PROCESSING Where TAC_TYPE>0 AND TACTIC_ID=" & MyTacID & ";")

        'Calculate volume to be captured by closed system 
        For Each TAC_dr In TAC_dt.Rows
            BD.QueryUpdate("Delete from COM_IMP;")

            Max_Contrib = 5

            Dim Cierre_type As Integer

            Cierre_type = NZ(BD.QueryView("Select CI_CURVE From OUTL_TAC Where OUTL_ID=" & TAC_dr("OUTL_ID").ToString & " And TACTIC_ID=" & MyTacID.ToString & ";").Rows(0).Item(0), 1)
            If Max_Contrib < 0 Or IsDBNull(Max_Contrib) Then Max_Contrib = 0

            Select Case Cierre_type

                Case 0.0, 1.0
                    Afr = 2.5
                    Pbr = 0.00001
                    Gamma = 1.2
                    Eta = 0.45
                    Alpha1 = 2.0
                    Alpha2 = 2.5
                Case 2.0
                    Afr = 7.0
                    Pbr = 0.00001
                    Gamma = 0.8
                    Eta = 0.45
                    Alpha1 = 0.9
                    Alpha2 = 2.5
                Case 3.0
                    Afr = 3.25
                    Pbr = 0.00001
                    Gamma = 0.45
                    Eta = 0.5
                    Alpha1 = 1.1
                    Alpha2 = 2.0
                Case 4.0
                    Afr = 1.0
                    Pbr = 0.00001
                    Gamma = 1.4
                    Eta = 0.46
                    Alpha1 = 3.9
                    Alpha2 = 2.5
            End Select

            ' Weight as in CI_V6_CST_4_2012_OLD: the exponent applies to the whole
            ' Gamma/(Pbr*pi)^Eta*e product, and the cutoff is fixed at 12.
            Sql_Cierre = "INSERT INTO COM_IMP ( OUTL_ID, CALC_VOL, Distance, Ref_Prod, CI_X)   " & _
                "SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.CALC_VOL, if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR) AS Distance, VVSR_PROCESSING.Ref_Prod,  " & _
                " Round(0.1*VVSR_PROCESSING.CALC_VOL*POW(" & Gamma & "/POW(" & Pbr & "*3.14159," & Eta & ")*2.71828,(-(POW(if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)," & Alpha1 & ")/" & Afr & ")))/" & Alpha2 & "*0.003,4) AS CI_X " & _
                " FROM VVSR_PROCESSING INNER JOIN CR ON VVSR_PROCESSING.OUTL_ID = CR.TO_OUTL_ID  " & _
                " WHERE ((VVSR_PROCESSING.OUTL_ID<>" & TAC_dr("OUTL_ID") & ")  " & _
                " 					AND (VVSR_PROCESSING.Ref_Prod=" & TAC_dr("Ref_Prod") & ")  " & _
                " 								AND (VVSR_PROCESSING.Tac_Type<>3))  " & _
                " 									AND (CR.TACTIC_ID=0 OR CR.TACTIC_ID= " & MyTacID & " ) " & _
                " 										And if(CR.OVR_CR is null,CR.CONV_RATE,CR.OVR_CR)<12 " & _
                " 											and CR.FR_OUTL_ID=" & TAC_dr("OUTL_ID") & ";"
            Debug.Print(Sql_Cierre)
            BD.QueryUpdate(Sql_Cierre)

            Diff = NZ(TAC_dr("Calc_Vol"), 0) - NZ(TAC_dr("Survey_Vol"), 0)
            Dim Sql_Impact As String = "UPDATE COM_IMP INNER JOIN VVSR_PROCESSING ON (COM_IMP.OUTL_ID = VVSR_PROCESSING.OUTL_ID) AND (COM_IMP.Ref_Prod = VVSR_PROCESSING.Ref_Prod)  SET VVSR_PROCESSING.CI_" & TAC_dr.Item("OUTL_ID") & " =-COM_IMP.CI_X*(" & Diff.ToString & ")/"
            ' Must run after the INSERT above, because it sums the CI_X of the rows now in
            ' COM_IMP.
            Import_avg = Calc_Avg()
            'Calculates the impact sum for all outlets by impact madel 
            BD.QueryUpdate(Sql_Impact & Import_avg.ToString & ";")

            ' The closing outlet's own row gets the full Calc_Vol - Survey_Vol for its Ref_Prod.
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & TAC_dr.Item("OUTL_ID") & " =Calc_Vol - Survey_Vol" & " Where (Ref_prod=" & TAC_dr("Ref_Prod") & ") And (Tac_Type > 0) And (VVSR_PROCESSING.OUTL_ID=" & TAC_dr.Item("OUTL_ID") & ");")
            BD.QueryUpdate("Update VVSR_PROCESSING set CI_" & TAC_dr.Item("OUTL_ID") & "=0 where CI_" & TAC_dr.Item("OUTL_ID") & " IS NULL;")

            VVSR_dt.Columns.Clear()
            VVSR_dt.Dispose()
        Next
        BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=Survey_Vol;")
        VVSR_dt = BD.queryDataTable("Select * FROM VVSR_PROCESSING;")
        For Each VV_dc As DataColumn In VVSR_dt.Columns
            If Mid(VV_dc.ColumnName, 1, 3) = "CI_" Then
                BD.QueryUpdate("Update VVSR_PROCESSING set CALC_AFT_CIERRE=CALC_AFT_CIERRE+ `" & VV_dc.ColumnName & "`;")
            End If
        Next
        BD.QueryUpdate("Update VVSR_PROCESSING set Diff=CALC_AFT_CIERRE-Survey_Vol ;")

        Debug.Print("Finished Cierre...")

        TDS_dt.Dispose()
        VVSR_dt.Dispose()
        TAC_dt.Dispose()
        da.Dispose()
        da1.Dispose()

    End Sub
    ''' <summary>
    ''' Returns the sum of CI_X over all COM_IMP rows when that sum is positive, and 0 otherwise. No
    ''' average is taken. The aggregate query yields one row, so the loop assigns the result once.
    ''' </summary>
    Private Function Calc_Avg() As Double
        Dim con As New MySqlConnection()
        Calc_Avg = 0
        Dim dt As New DataTable

        Dim dr As DataRow

        dt = BD.queryDataTable("SELECT Sum(COM_IMP.CI_X) AS SUM_CI_X FROM COM_IMP;")
        If NZ(dt.Rows(0).Item(0), 0) > 0 Then
            For C_row As Integer = 0 To dt.Rows.Count - 1
                dr = dt.Rows(C_row)
                Calc_Avg = dr.Item("SUM_CI_X")
            Next
        End If
        dt.Columns.Clear()
        dt.Rows.Clear()
        dt.Dispose()
        con.Close()
        con = Nothing
    End Function
    ''' <summary>
    ''' Writes the current COM_IMP rows, ordered by OUTL_ID, as an ASCII CSV named after eds_number
    ''' in a fixed folder on drive C. Each line holds eds_number, the neighbour's OUTL_ID, CALC_VOL,
    ''' Distance, Ref_Prod and CI_X, joined by commas with no quoting.
    ''' </summary>
    Private Sub Create_TXT_File(ByVal eds_number As Long)
        Dim ch As DataRow
        Dim ch_dt As DataTable
        ch_dt = New DataTable
        Dim Qry As String
        Qry = "SELECT *  from COM_IMP order by OUTL_ID;"
        ch_dt = BD.queryDataTable(Qry)

        ' Shows the wait cursor while the file is written; it is set back to the default once the
        ' writer is closed.
        Cursor.Current = Cursors.WaitCursor

        ' FileMode.Create truncates an existing file of the same name; with no COM_IMP rows the
        ' result is an empty file without a header.
        Dim fs As New FileStream("C:\DORVANEX\" & eds_number & ".csv", FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs, System.Text.Encoding.ASCII)
        If ch_dt.Rows.Count > 0 Then
            sw.WriteLine("EDS_SO, EDS, Vol, Distancia, Ref_Prod, Cierre")
            For Each ch In ch_dt.Rows
                sw.WriteLine(eds_number & "," & ch.Item("OUTL_ID") & "," & ch.Item("CALC_VOL") & ",  " & ch.Item("Distance") & ", " & ch.Item("Ref_Prod") & ", " & ch.Item("CI_X"))
            Next
        End If
        sw.Close()

        Cursor.Current = Cursors.Default

    End Sub
End Module
