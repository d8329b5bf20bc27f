Imports BCGbd
''' <summary>
''' Price Zones > Create: builds table PZ (clsPriceAreas) from the tactic results, then lists each
''' own station with its zone; a double click opens the station's zone for adjusting
''' (frmAdjustPriceZones).
''' </summary>
Public Class frmCreatePricing

    Private Sub frmCreatePricing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStations()
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub LoadStations()
        ' One row per station in PZ. CIA_ID is joined to OUTL for the name, and N counts the
        ' station's PZ rows. The left join keeps stations that have no OUTL row, with a null name.
        DataGridView1.DataSource = BD.QueryView("select PZ.CIA_ID as ID, OUTL.OUTL_NAME as Name, PZ.ZONE_ID as Zone, count(*) as N from PZ left join OUTL on OUTL.OUTL_ID=PZ.CIA_ID group by PZ.CIA_ID order by PZ.ZONE_ID, PZ.CIA_ID")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        Dim PriceAreas As New clsPriceAreas
        ' Both spinner values go to Run_PriceAreas. The list reloads whether or not the run
        ' succeeds, so it always shows what PZ holds now.
        Dim ok As Boolean = PriceAreas.Run_PriceAreas(nudKC.Value, nudVol.Value)
        LoadStations()
        Me.Cursor = Cursors.Default
        If Not ok Then MsgBox(Translated_Str("The price zones could not be created."))
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A double click on the header row has row index -1 and opens nothing.
        If e.RowIndex < 0 Then Exit Sub
        Dim f As New frmAdjustPriceZones
        ' A null name becomes empty text before it reaches the adjusting form.
        f.Ini_(DataGridView1.Rows(e.RowIndex).Cells("ID").Value, NZ(DataGridView1.Rows(e.RowIndex).Cells("Name").Value, ""))
        f.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
