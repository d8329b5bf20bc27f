' Computes an area score as a distance-weighted average of Survey_Vol / (yhat_a * BC_SCR) over
' nearby sites, clamped to 0.5–2.5 and scaled by 100. Entorno_SCR_2012 reads product-filtered rows
' from VVSR_PROCESSING and returns the score. Entorno_SCR reads Logs and writes the score into the
' outlet's area_scr.
Imports System.Math

Module Entorno

    Public Function Entorno_SCR_2012(ByVal OutletNum As Long, ByVal prod As Integer, ByVal latitud As Double, ByVal longitud As Double)

        Dim scr As Double = 0
        Dim weight As Double = 0
        Dim distance As Double = 0
        Dim yhat As Double = 0
        Dim dsTacticos As DataSet = New DataSet
        ' Both sums start at 1, acting as one extra neighbour with ratio 1 and weight 1, so with
        ' no sites in range the score is 1 (100) and sparse areas are pulled toward 1.
        Dim sum_num As Double = 1
        Dim sum_den As Double = 1
        Dim site_id As Double = 0
        Dim grav As Single = 0
        Dim row As DataRow

        ' Gas models decay faster: weight exp(-3·d) against exp(-0.5·d), so a site at distance 1
        ' counts about 0.05 rather than 0.61.
        If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
            grav = 3
        Else
            grav = 0.5
        End If

        dsTacticos = BD.queryDataSet("Select * From VVSR_PROCESSING Where Ref_Prod=" & prod & ";")

        For i = 0 To dsTacticos.Tables(0).Rows.Count - 1

            yhat = 0

            distance = Funciones_Distancia.Distance(longitud, latitud, dsTacticos.Tables(0).Rows(i).Item("LONX_NUM"), dsTacticos.Tables(0).Rows(i).Item("LATY_NUM"))

            If distance <= 3 AndAlso dsTacticos.Tables(0).Rows(i).Item("Tac_Type") <> 2 Then

                row = dsTacticos.Tables(0).Rows(i)
                weight = Exp(distance * grav)
                yhat = 1 / weight
                ' Site ratio of Survey_Vol over yhat_a times BC_SCR, the value being averaged.
                site_id = row.Item("Survey_Vol") / (row.Item("yhat_a") * row.Item("BC_SCR"))
                sum_num += yhat * site_id
                sum_den += yhat

                row = Nothing

            End If

        Next

        If sum_den <> 0 Then
            If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                scr = (sum_num / sum_den)
            Else
                ' Non-gas models take the square root, damping extremes: one neighbour at distance
                ' 0 with ratio 3 gives sums 4 and 2, so 2 for gas models but about 1.414 here.
                scr = ((sum_num / sum_den) ^ 0.5)
            End If
        End If

        If scr < 0.5 Then
            scr = 0.5
        ElseIf scr > 2.5 Then
            scr = 2.5
        End If

        ' Clamped score times 100, rounded to 5 places, e.g. 1.41421356 becomes 141.42136.
        Return Math.Round(scr * 100, 5)

    End Function

    Public Sub Entorno_SCR(ByVal OutletNum As Long, ByVal prod As Integer, ByVal latitud As Double, ByVal longitud As Double)

        Dim scr As Double = 0
        Dim weight As Double = 0
        Dim distance As Double = 0
        Dim yhat As Double = 0
        Dim dsTacticos As DataSet = New DataSet
        Dim sum_num As Double = 1
        Dim sum_den As Double = 1
        Dim site_id As Double = 0
        Dim grav As Single = 0
        Dim row As DataRow

        If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
            grav = 3
        Else
            grav = 0.5
        End If

        ' Same weighting as Entorno_SCR_2012, but over every Logs row with no product filter,
        ' printing each contribution.
        dsTacticos = BD.queryDataSet("Select * from Logs;")

        For i = 0 To dsTacticos.Tables(0).Rows.Count - 1

            yhat = 0

            distance = Funciones_Distancia.Distance(longitud, latitud, dsTacticos.Tables(0).Rows(i).Item("LONX_NUM"), dsTacticos.Tables(0).Rows(i).Item("LATY_NUM"))

            If distance <= 3 AndAlso dsTacticos.Tables(0).Rows(i).Item("Tac_Type") <> 2 Then

                row = dsTacticos.Tables(0).Rows(i)
                weight = Exp(distance * grav)
                yhat = 1 / weight
                site_id = row.Item("Survey_Vol") / (row.Item("yhat_a") * row.Item("BC_SCR"))
                Debug.Print((row.Item("SITE_ID") & ControlChars.Tab & row.Item("Survey_Vol") & ControlChars.Tab & row.Item("yhat_a") & ControlChars.Tab & row.Item("BC_SCR") & ControlChars.Tab & yhat & ControlChars.Tab & weight))
                sum_num += yhat * site_id
                Debug.Print(sum_num)
                sum_den += yhat
                row = Nothing

            End If

        Next

        If sum_den <> 0 And sum_num <> 0 Then
            If MainModule.Model = "LAGAS" Or MainModule.Model = "NAGAS" Then
                scr = (sum_num / sum_den)
            Else
                scr = ((sum_num / sum_den) ^ 0.5)
            End If
        End If

        If scr < 0.5 Then
            scr = 0.5
        ElseIf scr > 2.5 Then
            scr = 2.5
        End If

        ' The score and OutletNum are converted to text and joined into the statement.
        Dim scr_st() As String = {"UPDATE Logs SET area_scr = ", Math.Round(scr * 100, 5), " where Logs.Site_id=", OutletNum, ";"}

        BD.QueryUpdate(String.Concat(scr_st))

    End Sub


End Module
