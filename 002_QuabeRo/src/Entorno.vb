' Computes an area score for a site from how nearby outlets perform against their expected volume.
' Each outlet within 3 distance units whose Tac_Type is not 2 contributes its ratio Survey_Vol /
' (yhat_a * BC_SCR), weighted by exp(-distance*alpha), to a weighted mean that is seeded with a
' ratio of 1 at weight 1. Outside LAGAS and NAGAS the mean is square-rooted; the result is then
' clamped to 0.5–2.5, multiplied by 100 and rounded. Entorno_SCR_2012 returns the score using
' VVSR_PROCESSING rows of one product, while Entorno_SCR reads every Logs row and stores the score
' in Logs.area_scr.
Imports System.Math

Imports BCGbd
Module Entorno
    ''' <summary>
    ''' Neighbours come only from VVSR_PROCESSING rows with the given Ref_Prod.
    ''' </summary>
    Function Entorno_SCR_2012(ByVal OutletNum As Int64, ByVal prod As Integer, ByVal latitud As Double, ByVal longitud As Double)
        Dim ws, wssk As Double
        Dim wVskws_2 As Double
        Dim Relation As Double = 0
        Dim sk As Double = 0, Servicio As Double = 0
        Dim i As Integer
        Dim Entorno_dts As New DataSet

        ' Starting both sums at 1 acts as a neighbour with ratio 1 and full weight. As a result, a
        ' site with no neighbours scores 1 (100 after scaling), and a few neighbours pull the
        ' score only part of the way.
        ws = 1 : wssk = 1 : wVskws_2 = 0
        Dim alpha As Single = 0
        ' alpha sets the distance decay: at distance 2, the weight is exp(-6), about 0.0025, with
        ' alpha 3, but exp(-1), about 0.37, with alpha 0.5.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            alpha = 3
        Else
            alpha = 0.5
        End If
        Entorno_dts = BCGbd.BD.queryDataSet("Select * From VVSR_PROCESSING Where Ref_Prod=" & prod & ";")
        Dim max As Integer = Entorno_dts.Tables(0).Rows.Count - 1
        For i = 0 To max
            Servicio = 0
            sk = Funciones_Distancia.Distance(longitud, latitud, Entorno_dts.Tables(0).Rows(i).Item("LONX_NUM"), Entorno_dts.Tables(0).Rows(i).Item("LATY_NUM"))
            If sk <= 3 AndAlso Entorno_dts.Tables(0).Rows(i).Item("Tac_Type") <> 2 Then
                With Entorno_dts.Tables(0).Rows(i)
                    Dim exponent As Double = Math.Exp(sk * alpha)
                    Relation = 1 / exponent
                    wVskws_2 = .Item("Survey_Vol") / (.Item("yhat_a") * .Item("BC_SCR"))
                    ws += Relation * wVskws_2
                    wssk += Relation
                End With
            End If
        Next i
        If wssk <> 0 Then
            If Model = "LAGAS" Or Model = "NAGAS" Then
                Servicio = ws / wssk
            Else
                ' Example: one neighbour at distance 0 with ratio 2 gives (1+2)/(1+1)=1.5; its
                ' square root is about 1.22, so the score is about 122.5 before rounding.
                Servicio = (ws / wssk) ^ 0.5
            End If
        End If
        ' The clamp bounds the final score to 50–250.
        If Servicio < 0.5 Then
            Servicio = 0.5
        ElseIf Servicio > 2.5 Then
            Servicio = 2.5
        End If
        Return LA_DEMAND.DORVANEXRound(Servicio * 100, 5)
    End Function
    ''' <summary>
    ''' Performs the same calculation over every Logs row, regardless of prod, and writes area_scr
    ''' to the Logs row whose Site_id equals OutletNum.
    ''' </summary>
    Sub Entorno_SCR(ByVal OutletNum As Int64, ByVal prod As Integer, ByVal latitud As Double, ByVal longitud As Double)
        Dim ws, wssk As Double
        Dim wVskws_2 As Double
        Dim Relation As Double = 0
        Dim sk As Double = 0, Servicio As Double = 0
        Dim i As Integer
        Dim Entorno_dts As New DataSet

        ws = 1 : wssk = 1 : wVskws_2 = 0
        Dim alpha As Single = 0
        If Model = "LAGAS" Or Model = "NAGAS" Then
            alpha = 3
        Else
            alpha = 0.5
        End If
        Entorno_dts = BCGbd.BD.queryDataSet("Select * from Logs;")
        Dim max As Integer = Entorno_dts.Tables(0).Rows.Count - 1
        For i = 0 To max
            Servicio = 0
            sk = Funciones_Distancia.Distance(longitud, latitud, Entorno_dts.Tables(0).Rows(i).Item("LONX_NUM"), Entorno_dts.Tables(0).Rows(i).Item("LATY_NUM"))
            If sk <= 3 AndAlso Entorno_dts.Tables(0).Rows(i).Item("Tac_Type") <> 2 Then
                With Entorno_dts.Tables(0).Rows(i)
                    Dim exponent As Double = Math.Exp(sk * alpha)
                    Relation = 1 / exponent
                    wVskws_2 = .Item("Survey_Vol") / (.Item("yhat_a") * .Item("BC_SCR"))
                    ' Traces each contributing neighbour's inputs and weight to the debug output.
                    Debug.Print(.Item("SITE_ID") & vbTab & .Item("Survey_Vol") & vbTab & .Item("yhat_a") & vbTab & .Item("BC_SCR") & vbTab & Relation & vbTab & exponent)
                    ws += Relation * wVskws_2
                    Debug.Print(ws)
                    wssk += Relation
                End With
            End If
        Next i
        ' Unlike Entorno_SCR_2012, a zero ws leaves Servicio at 0, which the clamp then raises to
        ' 0.5.
        If wssk <> 0 And ws <> 0 Then
            If Model = "LAGAS" Or Model = "NAGAS" Then
                Servicio = ws / wssk
            Else
                Servicio = (ws / wssk) ^ 0.5
            End If
        End If
        If Servicio < 0.5 Then
            Servicio = 0.5
        ElseIf Servicio > 2.5 Then
            Servicio = 2.5
        End If
        BCGbd.BD.QueryUpdate("UPDATE Logs SET area_scr = " & LA_DEMAND.DORVANEXRound(Servicio * 100, 5) & " where Logs.Site_id=" & OutletNum & ";")
    End Sub
End Module
