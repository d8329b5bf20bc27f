Imports TorriVo.Funciones_UNCLOUD
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Office.Interop
Imports MySql.Data.MySqlClient

Partial Public Module Modelo
    Public Global_Debug As Boolean = True
    Dim drOUTL As DataRow
    Dim Sql_Strg As String
    Public frmEjecutarTactic As Form


    Function Run_INI_Convenience_ratings(mainForm As Form, pBar As ToolStripProgressBar, stBar As ToolStripLabel, MY_TACTIC_ID As Integer, runMany As Boolean, atcf As Integer, Language As String) As Boolean

        Try

            ' Nothing on an Integer is 0, so only a zero ID is rejected.
            If MY_TACTIC_ID = Nothing Then
                MsgBox("Tactic ID cannot be zero")
                Return False
            End If

            ' Rows with OVR_CR set are manual overrides and survive the rebuild.
            BD.QueryUpdate("DELETE FROM CR Where TACTIC_ID=" & MY_TACTIC_ID & " and OVR_CR is null;")

            ' The CR pairs are found among the VVSR_PROCESSING outlets, so the work table holds
            ' this tactic's market before they are built.
            Fill_VVSR_PROCESSING(MY_TACTIC_ID)

            Funciones_Distancia.Create_CR_withoutProduct(mainForm, pBar, stBar, MY_TACTIC_ID, runMany, atcf, Language)

            Return True
        Catch ex As Exception
            ' Clears the running flag on every SETTINGS row.
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Simulates one tactic over the work table VVSR_PROCESSING and stores the result in VVSR_TAC
    ''' under its TACTIC_ID. The market's demand scores are brought up to date first (and, for
    ''' NAGAS, its variable scores), then the work table is filled with the base case (VVSR) and
    ''' the tactic's outlets (OUTL_TAC), the tactic's outlets are scored by the market's model, their
    ''' volumes are worked out, and the competitive impact (Cierre) spreads every change over the
    ''' neighbours. Unless runMany is set (the caller then frees it after the batch), the running
    ''' flag SETTINGS.RUNNNG_TACTIC is cleared at the end.
    ''' Tac_Type 1 is a changed outlet, 2 a new one and 3 a closed one; 0 is the base case.
    ''' </summary>
    Public Sub Run_Simulation_2012(mainForm As Form, MY_TACTIC_ID As Integer, pBar As ToolStripProgressBar, stBar As ToolStripLabel, runMany As Boolean, Optional Language As String = "English")
        mainForm.Cursor = Cursors.WaitCursor
        pBar.Visible = True
        pBar.Enabled = True

        '******* Demand scores of the market (rescales D, writes VVSR.DMD_SCR)
        stBar.Text = Honduras_Var.IIf(Language = "Spanish", " Calculando demanda... ", " Calculating demand... ")
        Application.DoEvents()
        Demand.Calculate_Demand_Scores(pBar, stBar)
        ' NAGAS has no tactic scoring routine: its variable scores are taken from the base case.
        If Model = "NAGAS" Then
            NA_VAR_SCRS.Calc_NA_Scores()
        End If

        '******* Work table: the base case plus the tactic's outlets
        Fill_VVSR_PROCESSING(MY_TACTIC_ID)

        '******* Variable scores of the tactic's outlets
        stBar.Text = Honduras_Var.IIf(Language = "Spanish", " Calculando variables... ", " Calculating variables... ")
        Application.DoEvents()
        If Model = "LAGAS" Then
            LatinAmerica.Calc_LA_Scores(MY_TACTIC_ID)
        ElseIf Model = "JPCST" Then
            Japan.CalcHokkaidoScores(MY_TACTIC_ID)
        ElseIf Model = "HOCST" Then
            Honduras_Var.Honduras_VAR_Scores(MY_TACTIC_ID)
        ElseIf Model = "CLSUPER" Then
            For Each dr As DataRow In Query_Tactic("Select * from OUTL_TAC Where (Tac_Type>0) and (Tac_Type<>3) And TACTIC_ID=@TACTIC_ID;", MY_TACTIC_ID).Rows
                Dim MyScores(,) As Integer = ChileSuper.Calc_SUPERMARKET_Scores_2012(dr)
                Execute_Tactic("Update VVSR_PROCESSING set Fac_Scr=@FAC, Merch_SCR=@MERCH, Price_SCR=@PRICE, Traffic_SCR=@TRAFFIC where OUTL_ID=@OUTL_ID and Ref_Prod=1;", MY_TACTIC_ID,
                               "@FAC", MyScores(1, 1), "@MERCH", MyScores(1, 2), "@PRICE", MyScores(1, 3), "@TRAFFIC", MyScores(1, 4), "@OUTL_ID", dr("OUTL_ID"))
            Next
        End If

        '******* Demand and environment of the new outlets, at their own location
        stBar.Text = Honduras_Var.IIf(Language = "Spanish", " Calculando volumenes... ", " Calculating volumes... ")
        Dim tacRows As DataTable = Query_Tactic("Select OUTL_ID, Ref_Prod, LATY_NUM, LONX_NUM From VVSR_PROCESSING Where Tac_Type=2 And TACTIC_ID=@TACTIC_ID;", MY_TACTIC_ID)
        pBar.Minimum = 0 : pBar.Maximum = tacRows.Rows.Count + 1 : pBar.Value = 0
        For Each dr As DataRow In tacRows.Rows
            Dim MyDemand As Double
            ' As in Calculate_Demand_Scores: product 4, and product 2 under DmdDsl100, score 100.
            If dr("Ref_Prod") = 4 Or (dr("Ref_Prod") = 2 And DmdDsl100) Then
                MyDemand = 100
            Else
                MyDemand = Demand.Calcular_Demand_Tactica(dr("OUTL_ID"), dr("LATY_NUM"), dr("LONX_NUM"), dr("Ref_Prod"))
            End If
            Execute_Tactic("Update VVSR_PROCESSING set DMD_SCR=@DMD, Area_SCR=@AREA where OUTL_ID=@OUTL_ID and Ref_Prod=@REF_PROD;", MY_TACTIC_ID,
                           "@DMD", MyDemand, "@AREA", Entorno.Entorno_SCR_2012(dr("OUTL_ID"), dr("Ref_Prod"), dr("LATY_NUM"), dr("LONX_NUM")),
                           "@OUTL_ID", dr("OUTL_ID"), "@REF_PROD", dr("Ref_Prod"))
            pBar.Value += 1 : Application.DoEvents()
        Next

        '******* Volumes of the changed and new outlets
        ' A brand known to the market brings its attraction (BA_SCR) and contribution (BC_SCR).
        Execute_Tactic("Update VVSR_PROCESSING v inner join Brand b on (b.BR_NAME=v.BR_NAME and b.Ref_Prod=v.Ref_Prod) " &
                       "set v.BA_SCR=b.BA_SCR, v.BC_SCR=b.BC_SCR where v.Tac_Type in (1,2) and v.TACTIC_ID=@TACTIC_ID;", MY_TACTIC_ID)
        ' Each step scales the one before by its score (100 = the market's average): the location
        ' (demand, traffic, environment), the facility, the brand, the price and the merchandising.
        ' MariaDB assigns from left to right, so each column reads the one just set.
        Execute_Tactic("Update VVSR_PROCESSING set LOC_VOL=DMD_SCR*Traffic_SCR/100*Area_SCR/100, FL_VOL=LOC_VOL*Fac_SCR/100, " &
                       "BRD_VOL=FL_VOL*BA_SCR/100*BC_SCR, PRICE_VOL=BRD_VOL*Price_SCR/100, OPER_VOL=PRICE_VOL*Merch_SCR/100, CALC_VOL=OPER_VOL " &
                       "where Tac_Type in (1,2) and TACTIC_ID=@TACTIC_ID;", MY_TACTIC_ID)
        ' A changed outlet keeps its location and the base case's scale: its volume moves from its
        ' surveyed volume, and each step from the base case's same step, by the change of the step
        ' against the one the base case's scores give, so a step whose scores (and those before it)
        ' are unchanged keeps the base case's value. Each column reads only its own step as just
        ' worked out (CALC_VOL, set first, reads OPER_VOL), whichever order the join assigns in.
        Execute_Tactic("Update VVSR_PROCESSING v inner join VVSR b on (b.OUTL_ID=v.OUTL_ID and b.Ref_Prod=v.Ref_Prod) " &
                       "set v.CALC_VOL=v.Survey_Vol*v.OPER_VOL/(b.DMD_SCR*b.Traffic_SCR/100*b.Area_SCR/100*b.Fac_SCR/100*b.BA_SCR/100*b.BC_SCR*b.Price_SCR/100*b.Merch_SCR/100), " &
                       "v.LOC_VOL=b.LOC_VOL*v.LOC_VOL/(b.DMD_SCR*b.Traffic_SCR/100*b.Area_SCR/100), v.FL_VOL=b.FL_VOL*v.FL_VOL/(b.DMD_SCR*b.Traffic_SCR/100*b.Area_SCR/100*b.Fac_SCR/100), " &
                       "v.BRD_VOL=b.BRD_VOL*v.BRD_VOL/(b.DMD_SCR*b.Traffic_SCR/100*b.Area_SCR/100*b.Fac_SCR/100*b.BA_SCR/100*b.BC_SCR), " &
                       "v.PRICE_VOL=b.PRICE_VOL*v.PRICE_VOL/(b.DMD_SCR*b.Traffic_SCR/100*b.Area_SCR/100*b.Fac_SCR/100*b.BA_SCR/100*b.BC_SCR*b.Price_SCR/100), " &
                       "v.OPER_VOL=b.OPER_VOL*v.OPER_VOL/(b.DMD_SCR*b.Traffic_SCR/100*b.Area_SCR/100*b.Fac_SCR/100*b.BA_SCR/100*b.BC_SCR*b.Price_SCR/100*b.Merch_SCR/100) " &
                       "where v.Tac_Type=1 and v.TACTIC_ID=@TACTIC_ID and b.DMD_SCR*b.Traffic_SCR*b.Area_SCR*b.Fac_SCR*b.BA_SCR*b.BC_SCR*b.Price_SCR*b.Merch_SCR>0;", MY_TACTIC_ID)
        Execute_Tactic("Update VVSR_PROCESSING set yhat_a=if(BC_SCR>0,CALC_VOL/BC_SCR,CALC_VOL) where Tac_Type in (1,2) and TACTIC_ID=@TACTIC_ID;", MY_TACTIC_ID)
        ' A closed outlet sells nothing.
        Execute_Tactic("Update VVSR_PROCESSING set CALC_VOL=0 where Tac_Type=3 and TACTIC_ID=@TACTIC_ID;", MY_TACTIC_ID)
        pBar.Value = pBar.Maximum

        '******* Competitive impact
        stBar.Text = Honduras_Var.IIf(Language = "Spanish", " Calculando cierre... ", " Calculating closed system... ")
        Application.DoEvents()
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Cierre.Competitive_Impact_V5_Fuels(MY_TACTIC_ID, pBar, stBar)
        Else
            Cierre.CI_V6_CST_8_2012(MY_TACTIC_ID)
        End If

        '******* Results of the tactic
        Execute_Tactic("Delete from VVSR_TAC where TACTIC_ID=@TACTIC_ID;", MY_TACTIC_ID)
        Execute_Tactic("Insert into VVSR_TAC (" & VVSR_Columns & ") Select " & VVSR_Columns & " From VVSR_PROCESSING where TACTIC_ID=@TACTIC_ID;", MY_TACTIC_ID)
        Execute_Tactic("Update TACTIC set RAN=1 where TACTIC_ID=@TACTIC_ID;", MY_TACTIC_ID)

        If Not runMany Then
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
        End If
        pBar.Visible = False
        stBar.Text = Honduras_Var.IIf(Language = "Spanish", " Tactica terminada ", " Tactic finished ")
        mainForm.Cursor = Cursors.Default
    End Sub

    Private Const VVSR_Columns As String = "OUTL_ID, Ref_Prod, TACTIC_ID, Tac_Type, OUTL_NAME, BR_NAME, TYPE_OF_OPERATION, CLIENT_ID, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, " &
        "LOC_VOL, FL_VOL, BRD_VOL, PRICE_VOL, OPER_VOL, DMD_SCR, Traffic_SCR, Fac_SCR, BA_SCR, BC_SCR, Price_SCR, Merch_SCR, Area_SCR, Oper_SCR, CALC_AFT_CIERRE, Diff"

    ''' <summary>
    ''' Fills the work table with the base case (every VVSR row, Tac_Type 0) under the tactic's id,
    ''' adds a row per offered modeled product for each new outlet, and gives the tactic's outlets
    ''' their type, place, brand and surveyed volume from OUTL_TAC. yhat_a is the volume the model
    ''' gives an outlet before its brand contribution, so Survey_Vol/(yhat_a*BC_SCR) is its actual
    ''' against its calculated volume (read by Entorno).
    ''' </summary>
    Private Sub Fill_VVSR_PROCESSING(MY_TACTIC_ID As Integer)
        BD.QueryDelete("Delete from VVSR_PROCESSING;")
        Execute_Tactic("Insert into VVSR_PROCESSING (" & VVSR_Columns & ", yhat_a) Select " & VVSR_Columns.Replace("TACTIC_ID, Tac_Type,", "@TACTIC_ID, 0,") &
                       ", if(BC_SCR>0,CALC_VOL/BC_SCR,CALC_VOL) From VVSR;", MY_TACTIC_ID)
        Execute_Tactic("Insert ignore into VVSR_PROCESSING (OUTL_ID, Ref_Prod, TACTIC_ID, Tac_Type, BA_SCR, BC_SCR) " &
                       "Select o.OUTL_ID, p.Ref_Prod, o.TACTIC_ID, o.Tac_Type, 100, 1 From OUTL_TAC o inner join PRODS p on p.Modeled=1 " &
                       "where o.TACTIC_ID=@TACTIC_ID and o.Tac_Type=2 and " &
                       "(case p.Ref_Prod when 1 then o.P1_OFFR_ANS when 2 then o.P2_OFFR_ANS when 3 then o.P3_OFFR_ANS when 4 then o.P4_OFFR_ANS end)=1;", MY_TACTIC_ID)
        Execute_Tactic("Update VVSR_PROCESSING v inner join OUTL_TAC o on (o.OUTL_ID=v.OUTL_ID and o.TACTIC_ID=@TACTIC_ID) " &
                       "set v.Tac_Type=o.Tac_Type, v.OUTL_NAME=o.OUTL_NAME, v.TYPE_OF_OPERATION=o.TYPE_OF_OPERATION, v.CLIENT_ID=o.CLIENT_ID, " &
                       "v.LATY_NUM=o.LATY_NUM, v.LONX_NUM=o.LONX_NUM, v.P1_BR_NAME=o.P1_BR_NAME, v.P1_VOL=o.P1_VOL, v.P2_VOL=o.P2_VOL, v.P3_VOL=o.P3_VOL, v.P4_VOL=o.P4_VOL, " &
                       "v.BR_NAME=(case v.Ref_Prod when 1 then o.P1_BR_NAME when 2 then o.P2_BR_NAME when 3 then o.P3_BR_NAME else o.P4_BR_NAME end), " &
                       "v.Survey_Vol=ifnull(case v.Ref_Prod when 1 then o.P1_VOL when 2 then o.P2_VOL when 3 then o.P3_VOL else o.P4_VOL end,0);", MY_TACTIC_ID)
    End Sub

    ''' <summary>Runs one statement of the tactic run; @TACTIC_ID and the named values are parameters.</summary>
    Private Function Execute_Tactic(sql As String, MY_TACTIC_ID As Integer, ParamArray values() As Object) As Integer
        Using cn As New MySqlConnection(BD.getConnecionString), cmd As New MySqlCommand(sql, cn)
            cmd.Parameters.AddWithValue("@TACTIC_ID", MY_TACTIC_ID)
            For i As Integer = 0 To values.Length - 2 Step 2
                cmd.Parameters.AddWithValue(values(i), values(i + 1))
            Next
            cn.Open()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Function Query_Tactic(sql As String, MY_TACTIC_ID As Integer) As DataTable
        Dim dt As New DataTable
        Using cn As New MySqlConnection(BD.getConnecionString), da As New MySqlDataAdapter(sql, cn)
            da.SelectCommand.Parameters.AddWithValue("@TACTIC_ID", MY_TACTIC_ID)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Public Function BatchUpdate_VVSR_PROCESSING(dt As DataTable, batch As Integer) As Boolean
        Return BCGbd.BD.UpdateDataTable(dt, "VVSR_PROCESSING", batch)
    End Function

End Module
