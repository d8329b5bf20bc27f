Imports BCGbd
Imports MySql.Data.MySqlClient
''' <summary>
''' Price Zones > Show: the zones of table PZ; SHOW draws the selected ones (all when none is
''' selected) around their stations and competitors. A click on a zone in the map comes back
''' through PriceShowSelected.
''' </summary>
Public Class frmShowZones

    Private Sub frmShowZones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A new selection on the map starts an empty outlet list.
        WherePriceZones = ""
        DataGridView1.DataSource = BD.QueryView("select ZONE_ID as Zone, count(distinct CIA_ID) as Stations, count(distinct Competitor_ID) as Outlets from PZ where ACTIVE=1 group by ZONE_ID order by ZONE_ID")
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rows As New List(Of DataGridViewRow)
        For Each r As DataGridViewRow In DataGridView1.Rows
            If r.Selected Or DataGridView1.SelectedRows.Count = 0 Then rows.Add(r)
        Next
        Utilities2.webBrowser.Document.InvokeScript("PriceZonesClear")
        For Each r As DataGridViewRow In rows
            Dim zone As Integer = r.Cells("Zone").Value
            Dim outl As New DataTable
            Using da As New MySqlDataAdapter("select distinct OUTL.LATY_NUM, OUTL.LONX_NUM from PZ inner join OUTL on OUTL.OUTL_ID=PZ.Competitor_ID where PZ.ZONE_ID=@zone and PZ.ACTIVE=1", BD.getConnecionString())
                da.SelectCommand.Parameters.AddWithValue("@zone", zone)
                da.Fill(outl)
            End Using
            ' Each zone is the hull of its outlets' points, drawn as the tactic areas are.
            For i As Integer = 0 To outl.Rows.Count - 1
                Utilities2.webBrowser.Document.InvokeScript("PriceZonesChargePoints", New Object() {outl.Rows(i)("LATY_NUM"), outl.Rows(i)("LONX_NUM"), i})
            Next
            Utilities2.webBrowser.Document.InvokeScript("TA_CR_Show", New Object() {1, zone, "ZONE: " & zone, My.Settings.TA_Color, Nothing})
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
