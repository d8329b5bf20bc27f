' Recomputes four scores (Fac, Merch, Price and Traffic) for products 1 to 4 of each outlet row
' under one tactic and writes them to VVSR_PROCESSING. It loads the first MKT row into drMKT, then
' reads the matching OUTL_TAC rows into dt. For each row it sets drVarScr, calls InitGlobalVars,
' and only then reads the P1 to P4 result values. Module-level fields (dtMKT, drMKT, dt, drVarScr)
' carry this shared state between calls. DORVANEXRound is a separate half-up rounding helper.
Imports BCGbd
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports System.Globalization

Partial Public Module LatinAmerica

    ' DORVANEX Merchants function variables

    Public Sub Calc_LA_Scores_Original(ByVal MyTacticID As Integer)
        Dim vFac_Scr As Double
        Dim vMerch_SCR As Double
        Dim vPrice_SCR As Double
        Dim vTraffic_SCR As Double

        Dim lSql As String

        ' Get the MKT region (only one MKT is used for all tactics they could be working with) 
        lSql = "Select * From MKT;"
        dtMKT = BD.queryDataTable(lSql)

        ' When MKT has no rows, drMKT is not reassigned and keeps whatever value it held before.
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        End If

        ' Only rows with Tac_Type above 0, excluding 3, are taken, so types 0 and 3 and negative
        ' types get no score update.
        lSql = "Select * from OUTL_TAC Where (Tac_Type>0) and (Tac_Type<>3) And TACTIC_ID=" & MyTacticID & ";"
        dt = BD.queryDataTable(lSql)

        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                drVarScr = dt.Rows(i)
                ' drVarScr is assigned before this call and the result values are read after it,
                ' so this order of steps must be kept.
                InitGlobalVars()
                'Prod 1
                Try
                    ' Each raw result passes through limit_Var_Range before it is stored. The four
                    ' scores for each product come from the result names whose suffixes run VS4 to
                    ' VS7.
                    vFac_Scr = limit_Var_Range(P1VS4_VAR_SCR_Result)
                    vMerch_SCR = limit_Var_Range(P1VS5_VAR_SCR_Result)
                    vPrice_SCR = limit_Var_Range(P1VS6_VAR_SCR_Result)
                    vTraffic_SCR = limit_Var_Range(P1VS7_VAR_SCR_Result)

                    ' InvariantCulture keeps a period as the decimal separator, so 2.5 is written
                    ' as 2.5 and not 2,5 under a Spanish culture. Br_Name is escaped and wrapped
                    ' in double quotes. Ref_Prod=1 ties this update to product 1 of the outlet.
                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & vFac_Scr.ToString(CultureInfo.InvariantCulture) & ", Merch_SCR=" & vMerch_SCR.ToString(CultureInfo.InvariantCulture) & ", Price_SCR=" & vPrice_SCR.ToString(CultureInfo.InvariantCulture) & ", Traffic_SCR=" & vTraffic_SCR.ToString(CultureInfo.InvariantCulture) & ", Survey_Vol=" & drVarScr.Item("P1_VOL") & ", Br_Name=""" & MySqlHelper.EscapeString(drVarScr.Item("P1_BR_NAME").ToString()) & """" & " where ((OUTL_ID=" & drVarScr.Item("OUTL_ID") & ") And (Ref_Prod=1) AND (TACTIC_ID=" & MyTacticID & "));")

                    ' Prod 2
                    vFac_Scr = limit_Var_Range(P2VS4_VAR_SCR_Result)
                    vMerch_SCR = limit_Var_Range(P2VS5_VAR_SCR_Result)
                    vPrice_SCR = limit_Var_Range(P2VS6_VAR_SCR_Result)
                    vTraffic_SCR = limit_Var_Range(P2VS7_VAR_SCR_Result)

                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & vFac_Scr.ToString(CultureInfo.InvariantCulture) & ", Merch_SCR=" & vMerch_SCR.ToString(CultureInfo.InvariantCulture) & ", Price_SCR=" & vPrice_SCR.ToString(CultureInfo.InvariantCulture) & ", Traffic_SCR=" & vTraffic_SCR.ToString(CultureInfo.InvariantCulture) & ", Survey_Vol=" & drVarScr.Item("P2_VOL") & ", Br_Name=""" & MySqlHelper.EscapeString(drVarScr.Item("P2_BR_NAME").ToString()) & """" & " where ((OUTL_ID=" & drVarScr.Item("OUTL_ID") & ") And (Ref_Prod=2) AND (TACTIC_ID=" & MyTacticID & "));")

                    ' Prod 3
                    vFac_Scr = limit_Var_Range(P3VS4_VAR_SCR_Result)
                    vMerch_SCR = limit_Var_Range(P3VS5_VAR_SCR_Result)
                    vPrice_SCR = limit_Var_Range(P3VS6_VAR_SCR_Result)
                    vTraffic_SCR = limit_Var_Range(P3VS7_VAR_SCR_Result)

                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & vFac_Scr.ToString(CultureInfo.InvariantCulture) & ", Merch_SCR=" & vMerch_SCR.ToString(CultureInfo.InvariantCulture) & ", Price_SCR=" & vPrice_SCR.ToString(CultureInfo.InvariantCulture) & ", Traffic_SCR=" & vTraffic_SCR.ToString(CultureInfo.InvariantCulture) & ", Survey_Vol=" & drVarScr.Item("P3_VOL") & ", Br_Name=""" & MySqlHelper.EscapeString(drVarScr.Item("P3_BR_NAME").ToString()) & """" & " where ((OUTL_ID=" & drVarScr.Item("OUTL_ID") & ") And (Ref_Prod=3) AND (TACTIC_ID=" & MyTacticID & "));")

                    ' Prod 4
                    vFac_Scr = limit_Var_Range(P4VS4_VAR_SCR_Result)
                    vMerch_SCR = limit_Var_Range(P4VS5_VAR_SCR_Result)
                    vPrice_SCR = limit_Var_Range(P4VS6_VAR_SCR_Result)
                    vTraffic_SCR = limit_Var_Range(P4VS7_VAR_SCR_Result)

                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & vFac_Scr.ToString(CultureInfo.InvariantCulture) & ", Merch_SCR=" & vMerch_SCR.ToString(CultureInfo.InvariantCulture) & ", Price_SCR=" & vPrice_SCR.ToString(CultureInfo.InvariantCulture) & ", Traffic_SCR=" & vTraffic_SCR.ToString(CultureInfo.InvariantCulture) & ", Survey_Vol=" & drVarScr.Item("P4_VOL") & ", Br_Name=""" & MySqlHelper.EscapeString(drVarScr.Item("P4_BR_NAME").ToString()) & """" & " where ((OUTL_ID=" & drVarScr.Item("OUTL_ID") & ") And (Ref_Prod=4) AND (TACTIC_ID=" & MyTacticID & "));")
                Catch ex As Exception
                    ' An exception stops the remaining product updates for this outlet only.
                    ' Updates already run stay in the table, and the loop moves on to the next
                    ' row.
                    MessageBox.Show(ex.ToString, "Calculando variables...")
                End Try
            Next
        End If
        ' dt and dtMKT were both assigned earlier in this method, so they are disposed even when
        ' no rows were found.
        dt.Dispose()
        dtMKT.Dispose()
    End Sub


    ''' <summary>
    ''' Int floors its argument, so adding 0.5 rounds halves upward. For example, 2.345 with 2
    ''' places gives Int(234.5 + 0.5) / 100, which is 2.35. For -2.5 with 0 places, Int(-2) gives
    ''' -2.
    ''' </summary>
    Private Function DORVANEXRound(ByVal vVal, ByVal vDecPlaces)
        If vDecPlaces = 0 Then
            DORVANEXRound = Int(vVal + 0.5)
        Else
            Dim FActor
            FActor = 10 ^ vDecPlaces
            DORVANEXRound = Int((vVal * FActor) + 0.5) / FActor
        End If
    End Function
End Module
