' Handlers on the main map form tie database queries to script functions in the embedded web page
' and to report forms. They read shared state such as ActiveProduct, AREAS_ID, Language and the
' model code in QuabeRo.Utilitarios.Model. Map drawing goes through
' Utilities2.webBrowser.Document.InvokeScript, usually as a begin call, one call per point, then
' an end call. Route distances are worked out one pair at a time: Button2 loads the pairs and asks
' for the first, and each SaveCalRout call records one result, advances the shared i_address
' counter and asks for the next, until the batch is uploaded and a simulation runs. The text of
' the Map_Fnt button tracks whether the floating map-functions window should be open.
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports BCGbd
Imports QuabeRo
Imports TorriVo.MISAVEL
Imports TorriVo.MISAVEL.WebControlInWinforms

Partial Public Class DORVANEXBrowser
    Inherits System.Windows.Forms.Form
    Implements WebControlInWinforms.IMapControlInteractable

    ''' <summary>
    ''' Opens a modal polygon-loading dialog, then uses the shared values read after it closes to
    ''' choose one path: show submarket summaries, show area reports, or load an area's vertices
    ''' into the map for editing.
    ''' </summary>
    Private Sub SingleAreaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleAreaToolStripMenuItem.Click
        Dim frmLoadPoly As frmLoadPolygonos
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The previous area selection is cleared before the dialog opens, so the branches
            ' below act only on what the dialog leaves behind.
            clearTA_Iscrome()

            frmLoadPoly = New frmLoadPolygonos
            frmLoadPoly.ShowDialog()
            ' A single-area load clears the multiple-area id list, so later code does not mix in
            ' ids from an earlier multiple-area load.
            AREAS_ID_MULTIPLES = ""

            ' A non-empty submarket filter takes priority over AREAS_ID; the area branches run
            ' only when no submarket filter is set.
            If whereSubmarket.Length > 0 Then
                LoadSubmarkets(whereSubmarket)

                Dim frmA As New frmSubmarketSummary1
                frmA.loadProduct(ActiveProduct)
                frmA.Show()

            ElseIf Edit_Poly = False And AREAS_ID <> 0 Then
                LoadZones(AREAS_ID)
                Dim frmA As New frmTASummary
                frmA.ini_(ActiveProduct, SelectecTacticID, fromWhereLabel)
                frmA.Show()

                ' The tree-view report and the quadrant report each open only when their user
                ' setting is non-zero, and they open independently of each other.
                If My.Settings.TA_report3 <> 0 Then
                    Dim frmA2 As New frmTreeView
                    frmA2.ini_(AREAS_ID)
                    frmA2.Show()

                End If
                If My.Settings.TA_report4 <> 0 Then
                    Dim frmA3 As New frmQuad1
                    frmA3.set_is_an_Area(AREAS_ID)
                    frmA3.Show()
                End If

            ElseIf Edit_Poly = True And AREAS_ID <> 0 Then
                ' Edit mode shows the save item and sends the stored polygon to the page:
                ' INI_ZONES, then one ZONES call per vertex in SeqNum order, then END_ZONES_EDIT.
                tsmSavePlotPoly.Visible = True
                Dim DT As New DataTable
                DT = BD.QueryView("select Lat, Lon from AREAS_COORDINATES where Area_ID=" & AREAS_ID & " order by SeqNum")
                Dim args(3) As Object
                Utilities2.webBrowser.Document.InvokeScript("INI_ZONES")
                For i As Integer = 0 To DT.Rows.Count - 1
                    ' ZONES takes the vertex index, then longitude, then latitude, so the argument
                    ' order differs from the Lat, Lon column order in the query.
                    args(0) = i
                    args(1) = DT.Rows(i).Item("Lon")
                    args(2) = DT.Rows(i).Item("Lat")
                    Utilities2.webBrowser.Document.InvokeScript("ZONES", args)
                Next
                Utilities2.webBrowser.Document.InvokeScript("END_ZONES_EDIT")
            End If

        Catch ex As Exception
            ' The exception is shown and not rethrown, so control still reaches the cursor reset
            ' below after a failure.
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the multiple-polygon window without a modal wait, so this handler returns at once and
    ''' the window does its own loading.
    ''' </summary>
    Private Sub MultipleAreasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultipleAreasToolStripMenuItem.Click
        Dim frmLoadPolys As frmLoadSeveralPolygones

        frmLoadPolys = New frmLoadSeveralPolygones
        frmLoadPolys.Show()

    End Sub

    Private Sub OnePagerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnePagerToolStripMenuItem.Click
        ' The outlet id is taken from OUTL_ID at the combo's selected index, so OUTL_ID must stay
        ' aligned item-for-item with the combo entries.
        Dim outletId As Integer = CInt(Me.OUTL_ID(Me.ComboIconOUTL.SelectedIndex))
        ' The model code picks the one-pager form. Any model code not listed here opens nothing.
        If QuabeRo.Utilitarios.Model = "HOCST" Then
            Dim frmOnePaG As New frmOnePagerHonduras
            frmOnePaG.iniID(outletId)
            frmOnePaG.Show()
        ElseIf QuabeRo.Utilitarios.Model = "JPCST" Then
            Dim frmOnePaG As New frmRO_JP
            frmOnePaG.iniID(outletId)
            frmOnePaG.Show()

        ElseIf QuabeRo.Utilitarios.Model = "LAGAS" Or QuabeRo.Utilitarios.Model = "NAGAS" Then
            Dim frmOnePaG As New frmOnePAGER
            frmOnePaG.iniID(outletId)
            frmOnePaG.Show()

        ElseIf QuabeRo.Utilitarios.Model = "CLSUPER" Then
            Dim frmOnePaG As New frmRO_Super_CL
            frmOnePaG.iniID(outletId)
            frmOnePaG.Show()
        End If
    End Sub


    Private Sub OnePagerPrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnePagerPrintToolStripMenuItem.Click
        Dim outletId As Integer = CInt(Me.OUTL_ID(Me.ComboIconOUTL.SelectedIndex))
        ' Only LAGAS and NAGAS open a printable form here; HOCST and JPCST match branches that do
        ' nothing, and other codes match none.
        If QuabeRo.Utilitarios.Model = "HOCST" Then
        ElseIf QuabeRo.Utilitarios.Model = "JPCST" Then
        ElseIf QuabeRo.Utilitarios.Model = "LAGAS" Or QuabeRo.Utilitarios.Model = "NAGAS" Then
            Dim frmOnePaG As New frmOnePAGERPanama
            frmOnePaG.iniID(outletId)
            frmOnePaG.Show()

        End If
    End Sub

    Private Sub ChangePasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangePasswordToolStripMenuItem.Click
        Dim pass As New frmChangePassword
        ' The current user id is passed in before the modal dialog opens, so the dialog knows
        ' which account to change.
        pass.setUserId(UserID)
        pass.ShowDialog()
    End Sub

    ''' <summary> Save Calculated Distance </summary>
    Public Sub SaveCalRout(ByVal from As Integer, ByVal OutletTo As Integer, ByVal Dist As Double, ByVal tacID As Integer, ByVal runMany As Boolean) Implements WebControlInWinforms.IMapControlInteractable.SaveCalRout
        ' Records one computed route distance from the page in the matching tbCalcRouteCR row. It
        ' then either asks the page for the next pair in tbCalcRoute or, after the last pair,
        ' uploads all results and runs the simulation.
        Dim nrows() As DataRow
        Me.Cursor = Cursors.WaitCursor
        Cursor.Current = Cursors.WaitCursor
        Ejecutar_Estrategia.Cursor = Cursors.WaitCursor

        ' A distance at or above this cutoff leaves the row unchanged. A value of -1 restores
        ' CONV_RATE from ORIG_CR. Any other value is stored after conversion.
        If Dist >= 8046720.00307346 Then
        ElseIf Dist = -1 Then
            ' Only the first row that matches the from/to outlet pair is updated; with no match,
            ' nothing is written but the loop still moves on.
            nrows = Funciones_Distancia.tbCalcRouteCR.Select("fr_outl_id=" & from & " and to_outl_id=" & OutletTo)
            If nrows.Length > 0 Then
                nrows(0)("CONV_RATE") = nrows(0)("ORIG_CR")
            End If
        Else
            nrows = Funciones_Distancia.tbCalcRouteCR.Select("fr_outl_id=" & from & " and to_outl_id=" & OutletTo)
            If nrows.Length > 0 Then
                ' The factor 0.000621371192 converts meters to miles. For example, 1609.344 m
                ' stores 1.0 in both GM and CONV_RATE.
                nrows(0)("GM") = Dist * 0.000621371192
                nrows(0)("CONV_RATE") = Dist * 0.000621371192
            End If
        End If

        QuabeRo.Utilitarios.mystatusStripTactic.Visible = True
        ' Progress is computed before i_address is incremented. With 5000 pairs and i_address at
        ' 250, the status reads 5 %.
        QuabeRo.Utilitarios.mystatusStripTactic.Text = Honduras_Var.IIf(Language = "Spanish", " Calculando CR: ", " Calculating CR: ") & Math.Round((i_address * 100) / Funciones_Distancia.tbCalcRoute.Rows.Count).ToString & " % "
        Application.DoEvents()

        Delay(1)

        ' i_address is shared with Button2_Click_1, which resets it to 0. Each call moves it
        ' forward by one, so each pair is requested once in row order.
        i_address += 1
        If (i_address < Funciones_Distancia.tbCalcRoute.Rows.Count) Then
            Dim args2(7) As Object
            args2(0) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("lat1")
            args2(1) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("lon1")
            args2(2) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("LATY_NUM")
            args2(3) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("LONX_NUM")
            args2(4) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("fromID")
            args2(5) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("ToID")
            args2(6) = tacID
            ' tacID and runMany are passed back to the page with each request, so the final call
            ' still has the values needed for Run_NB simulation and the upload.
            args2(7) = runMany
            Utilities2.webBrowser.Document.InvokeScript("obtenerRutaDistance", args2)
        Else
            QuabeRo.Utilitarios.mystatusStripTactic.Text = Honduras_Var.IIf(Language = "Spanish", " Subiendo Resultados del CR... ", " Uploading CR... ")
            Application.DoEvents()

            ' Results are uploaded only after the last pair has been handled, so a run stopped
            ' part-way leaves the database unchanged.
            Funciones_Distancia.BatchUpdate_CR(Funciones_Distancia.tbCalcRouteCR, 0)
            Modelo.Run_Simulation_2012(Ejecutar_Estrategia, tacID, QuabeRo.Utilitarios.MyProgessBarTactic, QuabeRo.Utilitarios.mystatusStripTactic, runMany, Language)

            ' The wait cursors set at the top are reset only on this final path; during the
            ' request loop they stay on between calls.
            Me.Cursor = Cursors.Default
            Cursor.Current = Cursors.Default
            Ejecutar_Estrategia.Cursor = Cursors.Default

        End If
    End Sub


    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Loads up to 5000 outlet pairs joined through CR, with the from point in lat1/lon1 and
        ' the to point in LATY_NUM/LONX_NUM, as the work list for the distance loop.
        Funciones_Distancia.tbCalcRoute = BD.QueryView("SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM  (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.FR_OUTL_ID FROM OUTL as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.TO_OUTL_ID  )   AS tab1 INNER JOIN OUTL AS EDS ON EDS.OUTL_ID=tab1.FR_OUTL_ID limit 5000")

        Dim args2(8) As Object
        ' Restarts the shared counter so that SaveCalRout steps through the table just loaded from
        ' its first row.
        i_address = 0
        args2(0) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("lat1")
        args2(1) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("lon1")
        args2(2) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("LATY_NUM")
        args2(3) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("LONX_NUM")
        args2(4) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("fromID")
        args2(5) = Funciones_Distancia.tbCalcRoute.Rows(i_address).Item("ToID")
        ' A tactic id of 0 and runMany False are sent with this manual start; SaveCalRout passes
        ' these values on to the simulation at the end.
        args2(6) = 0
        args2(7) = False

        Utilities2.webBrowser.Document.InvokeScript("obtenerRutaDistance", args2)
    End Sub

    ''' <summary>
    ''' Sets a color on each area row from two tests: a band of a demand column (five bands) and
    ''' household density (three levels). The color index is 3 × band + level.
    ''' </summary>
    Private Sub ColorDmdAREASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorDmdAREASToolStripMenuItem.Click

        Dim Table As DataTable
        Dim colName As String

        ' JPCST grades areas on EMP_CNT; every other model grades them on MED_HH_INC_AMT, with its
        ' own band limits below.
        If QuabeRo.Utilitarios.Model = "JPCST" Then colName = "EMP_CNT" Else colName = "MED_HH_INC_AMT"

        Dim minDmd, Med1AmdMAX, Med2AmdMAX, MedmxAmd As Integer
        If QuabeRo.Utilitarios.Model = "JPCST" Then
            minDmd = 640
            Med1AmdMAX = 2240
            Med2AmdMAX = 4620
            MedmxAmd = 10000
        Else
            minDmd = 4
            Med1AmdMAX = 7
            Med2AmdMAX = 9
            MedmxAmd = 11
        End If
        ' Density levels are below 1500, from 1500 up to but not including MedMax_Avg_5, and
        ' MedMax_Avg_5 or more.
        Dim MedMin_Avg_5 As Integer = 1500
        Dim MedMax_Avg_5 As Integer
        If QuabeRo.Utilitarios.Model = "JPCST" Then
            MedMax_Avg_5 = 3500
        Else
            MedMax_Avg_5 = 4700
        End If


        Dim colDmdColr(14) As String
        Dim ind_chdDmdColr As Integer
        Dim Avg As Double

        colDmdColr(0) = "48808080"
        colDmdColr(1) = "80808080"
        colDmdColr(2) = "CC808080"

        colDmdColr(3) = "480000ff"
        colDmdColr(4) = "800000ff"
        colDmdColr(5) = "CC0000ff"

        colDmdColr(6) = "48F7F79A"
        colDmdColr(7) = "80F7F79A"
        colDmdColr(8) = "CCF7F79A"

        colDmdColr(9) = "48F5BC51"
        colDmdColr(10) = "80F5BC51"
        colDmdColr(11) = "CCF5BC51"

        colDmdColr(12) = "48f0380b"
        colDmdColr(13) = "80f0380b"
        colDmdColr(14) = "b5f0380b"

        ' The inner join keeps only demand rows that have a matching area, so the update below
        ' always targets an existing AREA_ID.
        Table = BD.queryDataTable("select D.* from D Inner join AREAS on Dmd_ID=DMD_AREA_ID;")

        If Table.Rows.Count > 0 Then
            For k As Integer = 0 To Table.Rows.Count - 1

                ' Density is households divided by area. For example, 3000 households over 1.5
                ' gives 2000.
                Avg = Table.Rows(k).Item("HSEHLD_CNT") / Table.Rows(k).Item("AREA")
                If Table.Rows(k).Item(colName) <= minDmd Then
                    If Avg < MedMin_Avg_5 Then
                        ind_chdDmdColr = 0
                    ElseIf Avg >= MedMin_Avg_5 And Avg < MedMax_Avg_5 Then
                        ind_chdDmdColr = 1
                    ElseIf Avg >= MedMax_Avg_5 Then
                        ind_chdDmdColr = 2
                    End If
                ElseIf Table.Rows(k).Item(colName) > minDmd And Table.Rows(k).Item(colName) <= Med1AmdMAX Then
                    If Avg < MedMin_Avg_5 Then
                        ind_chdDmdColr = 3
                    ElseIf Avg >= MedMin_Avg_5 And Avg < MedMax_Avg_5 Then
                        ind_chdDmdColr = 4
                    ElseIf Avg >= MedMax_Avg_5 Then
                        ind_chdDmdColr = 5
                    End If
                ElseIf Table.Rows(k).Item(colName) > Med1AmdMAX And Table.Rows(k).Item(colName) <= Med2AmdMAX Then
                    If Avg < MedMin_Avg_5 Then
                        ind_chdDmdColr = 6
                    ElseIf Avg >= MedMin_Avg_5 And Avg < MedMax_Avg_5 Then
                        ind_chdDmdColr = 7
                    ElseIf Avg >= MedMax_Avg_5 Then
                        ind_chdDmdColr = 8
                    End If
                ElseIf Table.Rows(k).Item(colName) > Med2AmdMAX And Table.Rows(k).Item(colName) <= MedmxAmd Then
                    If Avg < MedMin_Avg_5 Then
                        ind_chdDmdColr = 9
                    ElseIf Avg >= MedMin_Avg_5 And Avg < MedMax_Avg_5 Then
                        ind_chdDmdColr = 10
                    ElseIf Avg >= MedMax_Avg_5 Then
                        ind_chdDmdColr = 11
                    End If
                ElseIf Table.Rows(k).Item(colName) > MedmxAmd Then
                    If Avg < MedMin_Avg_5 Then
                        ind_chdDmdColr = 12
                    ElseIf Avg >= MedMin_Avg_5 And Avg < MedMax_Avg_5 Then
                        ind_chdDmdColr = 13
                    ElseIf Avg >= MedMax_Avg_5 Then
                        ind_chdDmdColr = 14
                    End If
                End If

                ' DMD_ID is used as the AREA_ID, matching the join condition in the query.
                BD.QueryUpdate("Update AREAS Set Color='" & colDmdColr(ind_chdDmdColr) & "' Where AREA_ID=" & Table.Rows(k).Item("DMD_ID"))
            Next
        End If
        MsgBox("Completed...")
    End Sub

    ''' <summary>
    ''' The first toggle loads the boundary layer and sets the flag; later toggles only show or hide
    ''' it through Boundary_on_off.
    ''' </summary>
    Private Sub chbNewsites_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbNewsites.CheckedChanged

        If Util_Functions.loadBoundryFlag = False Then
            HTML_Functions.Load_Boundary()
            Util_Functions.loadBoundryFlag = True
        Else
            Dim args(1) As Object
            args(0) = Me.chbNewsites.Checked
            Utilities2.webBrowser.Document.InvokeScript("Boundary_on_off", args)
        End If

        'run new sites
        Dim argsB(0) As Object
        ' Checking this box clears chbRunNB, which raises that box's handler and sends Run_NB 0,
        ' so the two map modes are never both on.
        If Me.chbNewsites.Checked Then
            Me.chbRunNB.Checked = False
            argsB(0) = 1
        Else
            argsB(0) = 0
        End If
        Utilities2.webBrowser.Document.InvokeScript("Run_NB_sites", argsB)

    End Sub

    ''' <summary>New outlet mode: the page calls back setNewNB with the point clicked on the map.</summary>
    Private Sub chbRunNB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbRunNB.CheckedChanged
        ' Clears chbNewsites when this box is checked. That box's handler sends Run_NB_sites 0 and
        ' does not touch this box while unchecking, so the two handlers do not call each other in
        ' a loop.
        If Me.chbRunNB.Checked Then Me.chbNewsites.Checked = False
        Utilities2.webBrowser.Document.InvokeScript("Run_NB", New Object() {IIf(Me.chbRunNB.Checked, 1, 0)})
    End Sub

    Private Sub ClearToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem2.Click
        Utilities2.webBrowser.Document.InvokeScript("clear_POLY_NEW_FLUJOS")

    End Sub

    ''' <summary>
    ''' Draws one colored polyline per traffic id from FLUJOS_COORDINATES. The traffic count for the
    ''' active product sets the color.
    ''' </summary>
    Private Sub ShowToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowToolStripMenuItem1.Click

        Utilities2.webBrowser.Document.InvokeScript("clear_POLY_NEW_FLUJOS")
        Dim productCol As String = ""

        ' Products 1 and 3 both read gasoline traffic, 2 reads diesel and 4 reads GNV.
        If ActiveProduct = 1 Or ActiveProduct = 3 Then
            productCol = "GASOLINE_TRAFFIC"
        ElseIf ActiveProduct = 2 Then
            productCol = "DIESEL_TRAFFIC"
        ElseIf ActiveProduct = 4 Then
            productCol = "GNV_TRAFFIC"
        End If

        ' Sorting by traffic id and then seqNum keeps each line's points together and in order,
        ' which the grouping loop below depends on.
        Dim Traffic As DataTable = BD.QueryView("select lat, lon, f.traffic_id as ID, FLUJOS." & productCol & " as contTraffic from FLUJOS_COORDINATES as f inner join FLUJOS on f.Traffic_ID=FLUJOS.TrafficID order by f.traffic_id, seqNum ")
        ' With no rows it shows a message and stops before any drawing.
        If Traffic.Rows.Count = 0 Then
            MsgBox("there isn't traffic")
            Exit Sub
        End If

        ' The legend form opens before drawing begins, once the data is known to be non-empty.
        Dim frmPmedia As New frmThematicFlujos
        frmPmedia.ini_(ActiveProduct)
        frmPmedia.Show()

        Dim args(3), args2(1) As Object
        Dim chID As Integer = 0
        Dim cont As Integer = 0
        Dim chColor As String = ""

        For k As Integer = 0 To Traffic.Rows.Count - 1
            If chID <> Traffic.Rows(k).Item("ID") Then
                If k > 0 Then
                    Select Case Traffic.Rows(k - 1).Item("contTraffic")
                        ' Select Case takes the first case that matches, so a count of exactly
                        ' 2000 gets the 1000 To 2000 color, not the 2000 To 3000 one.
                        Case Is < 1000
                            chColor = "#013ADF"
                        Case 1000 To 2000
                            chColor = "#00FFFF"
                        Case 2000 To 3000
                            chColor = "#01DF01"
                        Case 3000 To 4000
                            chColor = "#FFFF00"
                        Case 4000 To 5000
                            chColor = "#FF8000"
                        Case Is >= 5000
                            chColor = "#FF0000"
                    End Select
                    args2(0) = chColor
                    Utilities2.webBrowser.Document.InvokeScript("END_POLY_NEW_FLUJOS", args2)
                End If

                cont = 0
                chID = Traffic.Rows(k).Item("ID")
                Utilities2.webBrowser.Document.InvokeScript("INI_NEW_FLUJOS")
                args(0) = cont
                args(1) = Traffic.Rows(k).Item("Lon")
                args(2) = Traffic.Rows(k).Item("Lat")
                Utilities2.webBrowser.Document.InvokeScript("POLY_NEW_FLUJOS", args)
                cont += 1
            Else
                args(0) = cont
                args(1) = Traffic.Rows(k).Item("Lon")
                args(2) = Traffic.Rows(k).Item("Lat")
                Utilities2.webBrowser.Document.InvokeScript("POLY_NEW_FLUJOS", args)
                cont += 1
            End If
        Next
        ' The loop closes a line only when the next id appears, so the last line is closed here
        ' with the color from the last row.
        Select Case Traffic.Rows(Traffic.Rows.Count - 1).Item("contTraffic")
            Case Is < 1000
                chColor = "#013ADF"
            Case 1000 To 2000
                chColor = "#00FFFF"
            Case 2000 To 3000
                chColor = "#01DF01"
            Case 3000 To 4000
                chColor = "#FFFF00"
            Case 4000 To 5000
                chColor = "#FF8000"
            Case Is >= 5000
                chColor = "#FF0000"
        End Select
        args2(0) = chColor
        Utilities2.webBrowser.Document.InvokeScript("END_POLY_NEW_FLUJOS", args2)
    End Sub

    ''' <summary>
    ''' When the form moves while the panel is marked open ("&lt;&lt;"), any open map-functions
    ''' window is closed and a new one is opened at the form's new position and size.
    ''' </summary>
    Private Sub DORVANEXBrowser_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        Dim f As Form
        For Each f In Application.OpenForms
            If f.Name = "Frm_Map_Functions" Then
                f.Close()
                Exit For
            End If
        Next

        ' The "<<" text on Map_Fnt is the only record that the panel should be shown;
        ' Map_Fnt_Click keeps it in step.
        If Me.Map_Fnt.Text = "<<" Then
            Dim vWin As New Frm_Map_Functions
            Dim mx As Boolean = False
            If Me.WindowState = FormWindowState.Maximized Then
                mx = True
            End If
            vWin.ini_(Me.Left, Me.Top, Me.Width, mx)
            vWin.Show()

        End If

    End Sub

    ''' <summary>
    ''' Opens a map-functions window placed from this form's left, top, width and maximized state,
    ''' without checking whether one is already open or changing Map_Fnt.
    ''' </summary>
    Private Sub MapFunctionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MapFunctionsToolStripMenuItem.Click
        Dim vWin As New Frm_Map_Functions
        Dim mx As Boolean = False
        If Me.WindowState = FormWindowState.Maximized Then
            mx = True
        End If
        vWin.ini_(Me.Left, Me.Top, Me.Width, mx)
        vWin.Show()
    End Sub

    ''' <summary>
    ''' Toggles the map-functions window: "&lt;&lt;" closes the first open instance and sets
    ''' "&gt;&gt;", and "&gt;&gt;" opens a new one and sets "&lt;&lt;".
    ''' </summary>
    Private Sub Map_Fnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Map_Fnt.Click

        If Me.Map_Fnt.Text = "<<" Then
            Me.Map_Fnt.Text = ">>"
            Dim f As Form
            For Each f In Application.OpenForms
                If f.Name = "Frm_Map_Functions" Then
                    f.Close()
                    Exit For
                End If
            Next
        ElseIf Me.Map_Fnt.Text = ">>" Then
            Me.Map_Fnt.Text = "<<"
            Dim vWin As New Frm_Map_Functions
            Dim mx As Boolean = False
            If Me.WindowState = FormWindowState.Maximized Then
                mx = True
            End If
            vWin.ini_(Me.Left, Me.Top, Me.Width, mx)
            vWin.Show()
        End If

    End Sub

    Private Sub CreateTypOpDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateTypOpDataToolStripMenuItem.Click
        Utilitarios.Create_ByTypeOP_Data()
    End Sub

End Class
