Imports MySql.Data.MySqlClient

''' <summary>
''' Variable detail by brand (Analyze menu, LAGAS and NAGAS): for the chosen product, one row per
''' brand with its outlet count, average actual volume, average facility or merchandising score
''' and the averages of the survey variables behind that score, the same variables the trade-area
''' grid (Entor_Gen) shows per outlet. The last row holds the market averages.
''' </summary>
Public Class Frm_FAC_MERCH

    ''' <summary>
    ''' Select lists by view, in the order of the Variables combo: 0 Facility, 1 Merchandising.
    ''' Yes/no services show the percentage of outlets that offer them (value 1).
    ''' </summary>
    Private ReadOnly Columns() As String = {
        " ROUND(AVG(VVSR.Fac_SCR),1) AS `Var Fac`, ROUND(AVG(OUTL.GAS_ATTD_CANOPY_FP + OUTL.GAS_SELF_CANOPY_FP),1) AS `PSA CT`," &
        " ROUND(AVG(OUTL.GAS_ATTD_NO_CANOPY_FP + OUTL.GAS_SELF_NO_CANOPY_FP),1) AS `PSA ST`, ROUND(AVG(OUTL.GAS_OCT1_SFP),1) AS `PSA C`," &
        " ROUND(AVG(OUTL.GAS_OCT2_SFP),1) AS `PSA E`, ROUND(AVG(OUTL.Accessibility_Rating),1) AS Acc, ROUND(AVG(OUTL.Appearance_Rating),1) AS Apa," &
        " ROUND(AVG(OUTL.Visibility_Rating),1) AS Vis, ROUND(AVG(OUTL.LotFront),1) AS Frente, ROUND(AVG(OUTL.LotDepth),1) AS Fondo",
        " ROUND(AVG(VVSR.Merch_SCR),1) AS `Var P Comer`, ROUND(AVG((OUTL.HOURS_OPEN_MON_FRI*5 + OUTL.HOURS_OPEN_SAT + OUTL.HOURS_OPEN_SUN)/7),0) AS `Horas prom`," &
        " ROUND(AVG(OUTL.GAS_CREDIT_PCT),1) AS `Crédito %`, ROUND(AVG(OUTL.GAS_CREDIT_DAYS),1) AS `Crédito dias`, ROUND(AVG(OUTL.WSH_VOL),0) AS `# Lav`," &
        " ROUND(AVG(OUTL.OIL_CHANGE_VOL),0) AS `# Cambios`, ROUND(AVG(OUTL.P3_VOL),0) AS `Ventas T-C`, ROUND(100*AVG(OUTL.Credit_Card_Bank=1),0) AS `T Cred %`," &
        " ROUND(100*AVG(OUTL.SERV_ATM=1),0) AS `Cajero %`, ROUND(100*AVG(OUTL.SERV_KIOSK=1),0) AS `Kiosco %`, ROUND(100*AVG(OUTL.SERV_RESTAURANT=1),0) AS `Restaurante %`"}

    Private Sub Frm_FAC_MERCH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = "Variable Detail By Brand - " & Market_Name
            FillComboBox(Producto, BD.QueryView("SELECT REF_PROD, PROD_NAME FROM PRODS Where Modeled=1 order by REF_PROD;"), False, "")
            If Language.ToUpper = "SPANISH" Then
                Variables.Items.AddRange(New Object() {"Inversión", "P. Comerciales"})
            Else
                Variables.Items.AddRange(New Object() {"Facility", "Merch."})
            End If
            ' Setting the index raises SelectedIndexChanged, which fills the grid.
            Variables.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Selection_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles Producto.SelectedIndexChanged, Variables.SelectedIndexChanged
        If Producto.SelectedIndex <> -1 AndAlso Variables.SelectedIndex <> -1 Then Populate_Grid(Variables.SelectedIndex, CInt(Producto.SelectedValue))
    End Sub

    ''' <summary>Fills the grid with the brands of product prod for view (0 Facility, 1 Merchandising).</summary>
    Public Sub Populate_Grid(ByVal view As Integer, ByVal prod As Integer)
        Dim fromWhere As String = " FROM VVSR INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID WHERE VVSR.Ref_Prod=@prod"
        Dim brands As String = "SELECT VVSR.BR_NAME AS Brand, COUNT(*) AS `# EDS`, ROUND(AVG(VVSR.CALC_VOL),0) AS `Vol Actual`," & Columns(view) &
                               fromWhere & " GROUP BY VVSR.BR_NAME ORDER BY 4 DESC"
        Dim market As String = "SELECT 'MARKET' AS Brand, COUNT(*) AS `# EDS`, ROUND(AVG(VVSR.CALC_VOL),0) AS `Vol Actual`," & Columns(view) & fromWhere
        Dim dt As New DataTable
        Try
            Using conn As New MySqlConnection(BD.getConnecionString)
                ' The market row has the same columns, so the second Fill appends it below the brands.
                For Each sql As String In {brands, market}
                    Dim cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@prod", prod)
                    Dim da As New MySqlDataAdapter(cmd)
                    da.Fill(dt)
                Next
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        DataGridView1.DataSource = dt
        For Each c As DataGridViewColumn In DataGridView1.Columns
            c.HeaderText = Translated_Str(c.Name)
            If c.Index > 0 Then c.DefaultCellStyle.Format = "#,##0.#"
        Next
    End Sub
End Class
