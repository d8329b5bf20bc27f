' Builds demand figures for the active Model and turns them into per-outlet demand scores. It
' first runs the model's own demand routine, then rescales the demand columns of table D so they
' sum to the outlet volumes in OUTL. It then scores every VVSR row by summing nearby demand
' points, discounted exponentially by distance, and writes the scores back in one batch.
' Calcular_Demand_Tactica applies the same distance-decayed sum to a single coordinate without
' writing anything. Both rely on the shared Model value to choose the decay rate and which D
' column feeds each product number.
Imports System.Math
Imports BCGbd
Public Module Demand
    ''' <summary>
    ''' The order of steps matters: the model routine fills D, the scaling step rescales it, and the
    ''' scoring step then reloads D so the scores use the scaled values.
    ''' </summary>
    Public Sub Calculate_Demand_Scores(toolStrip As ToolStripProgressBar, ToolStripLabel1 As ToolStripLabel)
        Cursor.Current = Cursors.WaitCursor
        Dim dif_Date As Integer
        Dim i As Integer = 1
        Dim j As Integer
        Dim flagdmd As Boolean = False
        If Model = "JPCST" Then
            Call Demand_Hokkaido.CalcHokkaidoDemand()
        ElseIf Model = "HOCST" Or Model = "LAGAS" Then
            LA_DEMAND.Calc_LA_DMD(toolStrip)
        ElseIf Model = "NAGAS" Then
            NA_DMD.Calc_NA_DMD()
        End If
        Dim DMDdts As New DataTable
        Dim DMDinDMD As New DataSet
        Dim OUTL As New DataSet
        OUTL = BCGbd.BD.queryDataSet("Select * From OUTL;")
        DMDinDMD = BCGbd.BD.queryDataSet("Select DMD_ID,POPULATION_CNT,EMP_CNT,CST_Demand,LATY_NUM,LONX_NUM,GAS_Demand,SUPER_DEMAND from D;")
        Dim OutlVol, DmdVol As Double
        Dim Indx As String
        Dim ProdD As String()
        ' ProdD maps a Ref_Prod number (1 to 4) to the D column that holds that product's demand;
        ' index 0 is unused, and an empty entry means the model has no column for that product.
        ProdD = {"", "", "", "", ""}
        If Model = "JPCST" OrElse Model = "HOCST" Then
            ProdD = {"", "CST_DEMAND", "CST_DEMAND", "", ""}
        ElseIf Model = "NAGAS" Then
            ProdD = {"", "GAS_DEMAND", "CST_DEMAND", "", ""}
        ElseIf Model = "CLSUPER" Then
            ProdD = {"", "SUPER_DEMAND", "", "", ""}
        Else
            ProdD = {"", "GAS_DEMAND", "DSL_DEMAND", "CST_DEMAND", "GNC_DEMAND"}
        End If
        Try
            If Model = "JPCST" OrElse Model = "HOCST" Then
                OutlVol = OUTL.Tables(0).Compute("Sum(P1_VOL)", "P1_VOL>0")
                DmdVol = DMDinDMD.Tables(0).Compute("Sum(CST_DEMAND)", "")
                ' Example of the scaling factor: an outlet volume of 5000 and a demand total of
                ' 20000 give 0.25, which quarters every CST_DEMAND. InvariantCulture keeps a dot
                ' as the decimal separator in the SQL text.
                Indx = "Update D Set CST_DEMAND=CST_DEMAND*" & (OutlVol / DmdVol).ToString(System.Globalization.CultureInfo.InvariantCulture) & ";"
                BD.QueryUpdate(Indx)
            ElseIf Model = "LAGAS" Then
                For i = 1 To 2
                    ' Only products marked Modeled=1 in PRODS are rescaled, and each is scaled
                    ' against its own P<i>_VOL column in OUTL.
                    If BCGbd.BD.QueryView("Select Modeled from PRODS Where Ref_Prod=" & i & ";").Rows(0).Item(0) = 1 Then
                        OutlVol = OUTL.Tables(0).Compute("Sum(P" & i & "_VOL)", "P" & i & "_VOL>0")
                        Indx = "Sum(" & ProdD(i) & ")"
                        DmdVol = BCGbd.BD.QueryView("Select Sum(" & ProdD(i) & ") From D;").Rows(0).Item(0)
                        Indx = "Update D Set " & ProdD(i) & "=" & ProdD(i) & "*" & (OutlVol / DmdVol).ToString(System.Globalization.CultureInfo.InvariantCulture) & ";"
                        BD.QueryUpdate(Indx)
                    End If
                Next
            End If
        Catch ex As Exception
            ' A failure here is reported, but scoring still goes on with whatever D holds.
            MsgBox("error" + ControlChars.NewLine + (ex.Message), MsgBoxStyle.Exclamation)
        End Try
        DMDinDMD.Dispose()
        With toolStrip
            .Visible = True
            .Enabled = True
        End With
        Dim DMD_VVSR As New DataSet
        Dim DmdAttract As Double = 0
        ' DmdAttract is the rate in exp(distance*rate); the higher value of 2.8 makes demand fade
        ' faster with distance.
        If Model = "LAGAS" Then
            DmdAttract = 1
        Else
            DmdAttract = 2.8
        End If
        ' D is reloaded after scaling so the scores see the updated values; for other models, the
        ' dataset read before scaling is used.
        If Model = "JPCST" OrElse Model = "HOCST" Then
            DMDinDMD = BCGbd.BD.queryDataSet("Select DMD_ID,POPULATION_CNT,EMP_CNT,CST_Demand,LATY_NUM,LONX_NUM from D;")
        ElseIf Model = "LAGAS" Then
            DMDinDMD = BCGbd.BD.queryDataSet("Select DMD_ID,POPULATION_CNT,EMP_CNT,CST_Demand,LATY_NUM,LONX_NUM,GAS_Demand,DSL_Demand from D;")
        End If
        DMD_VVSR = BCGbd.BD.queryDataSet("Select * from VVSR;")
        Dim max As Integer = DMD_VVSR.Tables(0).Rows.Count
        toolStrip.Maximum = max
        ' Holds the Modeled flag for each Ref_Prod; index 0 stays unused.
        Dim prodVVSR(4) As Integer
        For i = 1 To 4
            prodVVSR(i) = BCGbd.BD.QueryView("Select Modeled from PRODS Where Ref_Prod=" & i & ";").Rows(0).Item(0)
        Next
        For k = 0 To max - 1
            toolStrip.Value = k : ToolStripLabel1.Text = ProdD(DMD_VVSR.Tables(0).Rows(k).Item("Ref_Prod")) & "/" & k
            ' Rows whose product is not modeled keep their existing DMD_SCR.
            If prodVVSR(DMD_VVSR.Tables(0).Rows(k).Item("Ref_Prod")) = 0 Then
                GoTo 100
            End If
            ' Product 4, and product 2 when DmdDsl100 is set, get a flat score of 100 instead of
            ' the distance sum.
            If DMD_VVSR.Tables(0).Rows(k).Item("Ref_Prod") = 4 Then
                DMD_VVSR.Tables(0).Rows(k).Item("DMD_SCR") = 100
            ElseIf DMD_VVSR.Tables(0).Rows(k).Item("Ref_Prod") = 2 And DmdDsl100 = True Then
                DMD_VVSR.Tables(0).Rows(k).Item("DMD_SCR") = 100
            Else
                If DMD_VVSR.Tables(0).Rows(k)("outl_id") = 81325 Then
                    j = 0
                End If
                Dim total As Double = 0, DMDjk As Double = 0, Dsk As Double = 0
                For j = 0 To DMDinDMD.Tables(0).Rows.Count - 1
                    DMDjk = 0
                    Dsk = Funciones_Distancia.Distance(DMDinDMD.Tables(0).Rows(j).Item("LONX_NUM"), DMDinDMD.Tables(0).Rows(j).Item("LATY_NUM"), DMD_VVSR.Tables(0).Rows(k).Item("LONX_NUM"), DMD_VVSR.Tables(0).Rows(k).Item("LATY_NUM"))
                    ' Only demand points within 10 distance units count. For example, with rate
                    ' 2.8, a point 0.5 away that holds 1000 adds 1000/exp(1.4), about 246.6.
                    If Dsk <= 10 Then
                        Dim exp_dist As Double = Math.Exp(Dsk * DmdAttract)
                        ' NZ turns a null demand cell into 0, so an empty cell adds nothing to the
                        ' total.
                        DMDjk = Class1.NZ(DMDinDMD.Tables(0).Rows(j).Item(ProdD(DMD_VVSR.Tables(0).Rows(k).Item("Ref_Prod"))), 0) / exp_dist
                        total += DMDjk
                    End If
                    Dsk = 0
                Next
                ' The score stays 0 when no demand point lies within range.
                DMD_VVSR.Tables(0).Rows(k).Item("DMD_SCR") = total

            End If
100:
        Next
        Try
            ' On a False result, the method returns before the table is cleared and the cursor is
            ' reset.
            If BCGbd.BD.BatchUpdate_VVSR(DMD_VVSR.Tables(0)) = False Then
                MsgBox("error updating VVSR")
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show("ErroR: " & ex.Message)

        End Try
        DMD_VVSR.Tables(0).Rows.Clear()
        DMDinDMD.Dispose()
        DMDdts.Dispose()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns the same distance-decayed demand sum for one coordinate and product number, reading
    ''' all of D on each call. Unlike the batch scoring, NAGAS here uses rate 1, and the column
    ''' names differ by model.
    ''' </summary>
    Public Function Calcular_Demand_Tactica(OutletNum As Double, Latitud As Double, Longitud As Double, dmdProd As Integer) As Double
        Dim total As Double = 0, DMDjk As Double = 0, Dsk As Double = 0, DmdAttract As Double = 0
        If Model = "LAGAS" Or Model = "NAGAS" Then
            DmdAttract = 1
        Else
            DmdAttract = 2.8
        End If
        Dim ProdD As String()
        If Model = "LAGAS" Or Model = "NAGAS" Then
            ProdD = {"", "GAS_Demand", "DSL_Demand", "CST_Demand", "GNV_Demand"}
        ElseIf Model = "CLSUPER" Then
            ' Under CLSUPER, only dmdProd 1 maps to a column.
            ProdD = {"", "SUPER_Demand"}
        Else
            ProdD = {"", "CST_Demand", "CST_Demand", "CST_Demand", "GNV_Demand"}
        End If
        Dim DMDinDMD As DataSet = BCGbd.BD.queryDataSet("Select * From D;")
        For j = 0 To DMDinDMD.Tables(0).Rows.Count - 1
            DMDjk = 0
            Dsk = Funciones_Distancia.Distance(DMDinDMD.Tables(0).Rows(j).Item("LONX_NUM"), DMDinDMD.Tables(0).Rows(j).Item("LATY_NUM"), Longitud, Latitud)
            If Dsk <= 10 Then
                DMDjk = Class1.NZ(DMDinDMD.Tables(0).Rows(j).Item(ProdD(dmdProd)), 0) / Math.Exp(Dsk * DmdAttract)
                total += DMDjk
            End If
        Next
        Return total
    End Function
End Module
