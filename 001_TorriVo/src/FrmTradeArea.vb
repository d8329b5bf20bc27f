''' <summary>
''' On load, reads the subject outlet's latitude and longitude, then shows in the grid each row of D
''' whose GetDistance from that point is within TA_Distancia, nearest first.
''' </summary>
Public Class FrmTradeArea

    Private Sub FrmTradeArea_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sSql As String
        Dim Lat As Double
        Dim Lon As Double
        Dim MyTable As DataTable

        Text = "Trade Area - " & My.Settings.TA_Distancia & "Kms."

        ' nSubjectNum must match an OUTL row; with none, Rows(0) throws.
        Lat = BD.QueryView("Select LATY_NUM From OUTL Where OUTL_ID=" & nSubjectNum).Rows(0).Item(0)
        Lon = BD.QueryView("Select LONX_NUM From OUTL Where OUTL_ID=" & nSubjectNum).Rows(0).Item(0)

        ' "R" with the invariant culture keeps full precision and a dot separator in any locale,
        ' so 19.4326 never becomes "19,4326" inside the SQL.
        sSql = "Select DMD_ID As ID, HSEHLD_CNT As 'Unid Res.', AUTO_CNT As Autos, MED_HH_INC_AMT As Ingresos, " & _
                "GetDistance(" & Lat.ToString("R", System.Globalization.CultureInfo.InvariantCulture) & "," & Lon.ToString("R", System.Globalization.CultureInfo.InvariantCulture) & ",LATY_NUM,LONX_NUM) As Dist " & _
               "From D Where GetDistance(" & Lat.ToString("R", System.Globalization.CultureInfo.InvariantCulture) & "," & Lon.ToString("R", System.Globalization.CultureInfo.InvariantCulture) & ",LATY_NUM,LONX_NUM)<=" & Convert.ToString(My.Settings.TA_Distancia, System.Globalization.CultureInfo.InvariantCulture) & _
               " Order By GetDistance(" & Lat.ToString("R", System.Globalization.CultureInfo.InvariantCulture) & "," & Lon.ToString("R", System.Globalization.CultureInfo.InvariantCulture) & ",LATY_NUM,LONX_NUM);"
        MyTable = BD.queryDataTable(sSql)

        With DataGridView1
            ' Clearing the columns lets the grid rebuild them from the query's aliases.
            .Columns.Clear()
            .DataSource = MyTable
        End With
    End Sub

End Class
