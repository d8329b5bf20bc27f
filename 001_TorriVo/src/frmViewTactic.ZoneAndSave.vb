' Lets the user tick stores in the grid, animates their markers in the embedded map page, and
' draws a price zone around the selected stores for the chosen tactic and product. Checking
' chbSelect adds the "Select" column and shows the draw button. Drawing shows the save button.
' Whenever the draw button is hidden, the save button is hidden too. All map work goes through
' InvokeScript calls into the page loaded in webBrowser.
Imports BCGbd
Partial Public Class frmViewTactic
    Inherits TorriVo.frmParent


    ''' <summary>
    ''' When checked, adds a checkbox column bound to "Visible" that stores 1 or 0. When unchecked,
    ''' it removes that column, stops every marker animation and hides the draw button.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSelect.CheckedChanged

        If chbSelect.Checked Then
            Dim col As New DataGridViewCheckBoxColumn

            col.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            col.ThreeState = False
            col.TrueValue = 1
            col.FalseValue = 0
            col.DataPropertyName = "Visible"
            col.HeaderText = "     "
            col.Name = "Select"
            col.ReadOnly = False
            Me.DataGridView1.Columns.Add(col)
            ' The column is added last, so DisplayIndex 0 is what shows it leftmost.
            Me.DataGridView1.Columns("Select").DisplayIndex = 0
            Me.DataGridView1.Columns("Select").Width = 20
            Me.butDrawSelectedZone.Visible = True
        Else
            ' The Shares and NEB reports clear the columns with Select left checked, so it may be gone.
            If Me.DataGridView1.Columns.Contains("Select") Then Me.DataGridView1.Columns.Remove("Select")
            webBrowser.Document.InvokeScript("disableMarkerAnimation")
            Me.butDrawSelectedZone.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' This event fires on the click itself, before the new value is committed. CommitEdit makes
    ''' the new value readable here, so the marker toggles at once instead of when the cell loses
    ''' focus. Any error is silently ignored.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Try
            If Me.DataGridView1.Columns(Me.DataGridView1.CurrentCellAddress.X).Name = "Select" Then
                Dim chkcell As DataGridViewCheckBoxCell = Me.DataGridView1.CurrentRow.Cells(Me.DataGridView1.CurrentCellAddress.X)
                If Me.DataGridView1.IsCurrentCellDirty Then
                    Me.DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    ' The cell may hold a Boolean or the bound 1/0, so both forms count as ticked.
                    If chkcell.Value Or chkcell.Value = 1 Then
                        webBrowser.Document.InvokeScript("SetMarkerAnimation", New Object() {Me.DataGridView1.Rows(Me.DataGridView1.CurrentCellAddress.Y).Cells("STORE").Value, True, Nothing})
                    Else
                        webBrowser.Document.InvokeScript("SetMarkerAnimation", New Object() {Me.DataGridView1.Rows(Me.DataGridView1.CurrentCellAddress.Y).Cells("STORE").Value, False, Nothing})
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub ShowLogo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowLogo.CheckedChanged
    End Sub


    ''' <summary>
    ''' Collects the ticked stores, fetches their coordinates for the current tactic and product,
    ''' and sends the map four points per store before showing the zone.
    ''' </summary>
    Private Sub butDrawSelectedZone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDrawSelectedZone.Click
        Try
            Me.butSave.Visible = True
            Dim StoSenCond As String = ""
            For x = 0 To DataGridView1.RowCount - 1
                ' Accepts both 1 and True, since a ticked cell may hold either form.
                If DataGridView1.Rows(x).Cells("Select").Value = 1 Or DataGridView1.Rows(x).Cells("Select").Value = True Then
                    StoSenCond = StoSenCond + " OUTL_ID= " & SqlNumber(DataGridView1.Rows(x).Cells("Store").Value) & " or "
                End If
            Next
            ' Stops here on an empty selection, because the Substring trim below would get a
            ' negative length.
            If StoSenCond.Length = 0 Then
                MsgBox("please select at least one")
                Exit Sub
            End If
            ' Drops the final "or ", for example " OUTL_ID= 12 or " becomes " OUTL_ID= 12 ".
            StoSenCond = StoSenCond.Substring(0, StoSenCond.Length - 3)
            ' Doubling apostrophes keeps a product code that contains one inside the SQL literal.
            ' GASOLINE & DIESEL (5) has no rows of its own: as in the grid, it takes products 1 and 2.
            Dim strSelect As String = "Select LATY_NUM, LONX_NUM   From VVSR_TAC  Where(TACTIC_ID = " & SqlNumber(cboTactic.SelectedValue) & ") and " & If(cboProduct.Text = "GASOLINE & DIESEL", "(ref_prod = 1 or ref_prod = 2)", "ref_prod = '" & Replace(CStr(cboProduct.SelectedValue), "'", "''") & "'") & " and ( " & StoSenCond & ")"
            Dim dtPP = BD.QueryView(strSelect)
            Dim offset As Object()
            If dtPP.Rows.Count > 0 Then
                ' Clears earlier zones and the perimeter circle so the new points are not mixed
                ' with old ones.
                webBrowser.Document.InvokeScript("PriceZonesClear")
                webBrowser.Document.InvokeScript("clearOverlayperimeterCircle")
                ' Each call passes latitude, longitude and a running number.
                offset = New Object(2) {}
                For x = 0 To dtPP.Rows.Count - 1
                    ' Offsetting by ±0.0005 degrees gives four corners around each store, so even
                    ' a single store yields a shape with area. For example, (10.0, -70.0) gives
                    ' (9.9995, -70.0005), (10.0005, -69.9995), (9.9995, -69.9995) and (10.0005,
                    ' -70.0005).
                    offset(0) = dtPP.Rows(x).Item("lATY_NUM") - 0.0005
                    offset(1) = dtPP.Rows(x).Item("LONX_NUM") - 0.0005
                    offset(2) = x + 0
                    webBrowser.Document.InvokeScript("PriceZonesChargePoints", offset)
                    offset(0) = dtPP.Rows(x).Item("lATY_NUM") + 0.0005
                    offset(1) = dtPP.Rows(x).Item("LONX_NUM") + 0.0005
                    offset(2) = x + 1
                    webBrowser.Document.InvokeScript("PriceZonesChargePoints", offset)

                    offset(0) = dtPP.Rows(x).Item("lATY_NUM") - 0.0005
                    offset(1) = dtPP.Rows(x).Item("LONX_NUM") + 0.0005
                    offset(2) = x + 2
                    webBrowser.Document.InvokeScript("PriceZonesChargePoints", offset)

                    offset(0) = dtPP.Rows(x).Item("lATY_NUM") + 0.0005
                    offset(1) = dtPP.Rows(x).Item("LONX_NUM") - 0.0005
                    offset(2) = x + 3
                    webBrowser.Document.InvokeScript("PriceZonesChargePoints", offset)
                Next
                ' Five slots; the fifth stays Nothing.
                offset = New Object(4) {}
                offset(0) = 3
                offset(1) = cboTactic.SelectedValue
                offset(2) = "TACTIC: " & cboTactic.Text
                offset(3) = My.Settings.TA_Color

                webBrowser.Document.InvokeScript("TA_CR_Show", offset)
                webBrowser.Document.InvokeScript("zoomToPolyPtsHull")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stops marker animation so it does not keep running after the form closes.
    ''' </summary>
    Private Sub Tactica_frm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        webBrowser.Document.InvokeScript("disableMarkerAnimation")
    End Sub

    ''' <summary>
    ''' Opens the save form without blocking and hides the save button until another zone is drawn.
    ''' </summary>
    Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click
        Try
            Dim f As New frmSavePolygonos
            f.Show()
            Me.butSave.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the save button from outliving the draw button, for example after chbSelect is
    ''' unchecked.
    ''' </summary>
    Private Sub butDrawSelectedZone_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDrawSelectedZone.VisibleChanged
        If Not Me.butDrawSelectedZone.Visible Then Me.butSave.Visible = False
    End Sub

    ''' <summary>
    ''' Invariant culture writes 3.5 as "3.5" rather than "3,5". Any value that is not numeric
    ''' throws instead of reaching the SQL text.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal value As Object) As String
        Return Convert.ToDecimal(value, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
