Imports BCGbd
''' <summary>
''' Summary of the outlets of a trade area: one row per outlet with its surveyed volume of the
''' product and its base-case calculated volume, then the totals and shares by brand.
''' </summary>
Public Class frmTASummary

    ''' <summary>
    ''' whereOrQuery is the FROM part the caller builds: OUTL joined to VVSR_TAC, its where and
    ''' its order by. The volume shown is OUTL.P&lt;product&gt;_VOL.
    ''' </summary>
    Public Sub ini_(ByVal product As Integer, ByVal tacticId As Integer, ByVal whereOrQuery As String)
        Dim sel As String = "select OUTL.OUTL_ID as ID, OUTL.OUTL_NAME as Name, OUTL.P1_BR_NAME as Brand, OUTL.P" & product & "_VOL as Vol, VVSR_TAC.CALC_VOL as `Calc Vol` " & whereOrQuery

        DataGridView1.DataSource = BD.QueryView(sel)

        Dim brands As DataTable = BD.QueryView("select Brand, count(*) as N, sum(Vol) as Vol, sum(`Calc Vol`) as `Calc Vol` from (" & sel & ") as TA group by Brand order by sum(Vol) desc")
        brands.Columns.Add("Share %", GetType(Double))
        Dim total As Double = 0
        For Each r As DataRow In brands.Rows
            total += NZ(r("Vol"), 0)
        Next
        For Each r As DataRow In brands.Rows
            If total > 0 Then r("Share %") = Math.Round(NZ(r("Vol"), 0) * 100 / total, 1)
        Next
        DataGridView2.DataSource = brands

        Label1.Text = Translated_Str("Outlets") & ": " & CType(DataGridView1.DataSource, DataTable).Rows.Count
        Label2.Text = Translated_Str("Brands") & " - " & Translated_Str("Total") & ": " & Format(total, "###,###,##0")
        Text = "TA Summary" & IIf(tacticId <> 0, " - Tactic " & tacticId, "")
    End Sub

    Private Sub frmTASummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub
End Class
