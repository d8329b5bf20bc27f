''' <summary>
''' Tactic Summary of the tactic window: one row per tactic and product with its new builds
''' (Tac_Type 2): how many, the volume they take, the change in volume of the other outlets of the
''' tactic (their Diff against the base case) and the net change of the market, that is the new
''' builds' volume plus the others' change. A where clause over TACTIC_ID limits it to the checked
''' tactics; an empty one shows every tactic.
''' </summary>
Public Class FRM_NB_SUMMARY
    Inherits frmParent

    Private components As System.ComponentModel.IContainer
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents DorvanexStyle1 As DORVANEXStyle
    Dim whereTactic As String = ""

    Public Sub New()
        components = New System.ComponentModel.Container
        DorvanexStyle1 = New DORVANEXStyle(components)
        DataGridView1 = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        DorvanexStyle1.SetDescription(DataGridView1, "DataGridViewType1")
        Controls.Add(DataGridView1)
        ClientSize = New Size(900, 320)
        Text = "Tactic Summary"
    End Sub

    ''' <summary>
    ''' where is a clause such as " ( TACTIC_ID = 5 Or TACTIC_ID = 7 )", or "" for all tactics.
    ''' </summary>
    Public Sub ini_(ByVal where As String)
        whereTactic = where
    End Sub

    Private Sub FRM_NB_SUMMARY_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        DataGridView1.DataSource = BD.QueryView(
            "SELECT V.TACTIC_ID AS `Tactic ID`, T.TACTIC_DESC AS Tactic, P.Abreviacion AS Prod, " &
            " SUM(V.Tac_Type=2) AS `N NB`, " &
            " ROUND(SUM(IF(V.Tac_Type=2, V.CALC_AFT_CIERRE, 0))) AS `NB Vol`, " &
            " ROUND(SUM(IF(V.Tac_Type=2, 0, V.Diff))) AS `Others Diff`, " &
            " ROUND(SUM(IF(V.Tac_Type=2, V.CALC_AFT_CIERRE, V.Diff))) AS `Net Vol` " &
            " FROM (SELECT * FROM VVSR_TAC WHERE TACTIC_ID>0" & If(whereTactic = "", "", " AND " & whereTactic) & ") AS V " &
            " INNER JOIN TACTIC AS T ON T.TACTIC_ID=V.TACTIC_ID INNER JOIN PRODS AS P ON P.Ref_Prod=V.Ref_Prod " &
            " GROUP BY V.TACTIC_ID, T.TACTIC_DESC, V.Ref_Prod, P.Abreviacion ORDER BY V.TACTIC_ID, V.Ref_Prod")
        For Each col As DataGridViewColumn In DataGridView1.Columns
            If col.Index > 2 Then col.DefaultCellStyle.Format = "#,##0"
            col.HeaderText = Translated_Str(col.Name)
        Next
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
