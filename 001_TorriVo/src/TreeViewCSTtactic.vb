Imports MySql.Data.MySqlClient

''' <summary>
''' Tactic Analysis of the tactic window: the market tree (as frmTreeView shows it for the market
''' or an area) for the results of one tactic. Level 0 is the tactic, level 1 MARKET and one node
''' per brand, level 2 the outlets ("OUTL_ID/name", OUTL_ID in Tag). A click on the tactic shows
''' each brand's outlets, volume, change against the base case and market share per product; on
''' MARKET or a brand its outlets with their volume and change; on an outlet its volumes per
''' product.
''' </summary>
Public Class TreeViewCSTtactic
    Inherits frmParent

    Private components As System.ComponentModel.IContainer
    Friend WithEvents TreeView1 As TreeView
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents VerticalSplitContainer As SplitContainer
    Friend WithEvents DorvanexStyle1 As DORVANEXStyle
    ''' <summary>
    ''' Set by Ini_. Load builds the tree from them and every Query binds tactic_id, so Ini_ must
    ''' run before the form is shown.
    ''' </summary>
    Dim tactic_id As Integer
    Dim tactic_name As String = ""

    Public Sub New()
        components = New System.ComponentModel.Container
        DorvanexStyle1 = New DORVANEXStyle(components)
        ' The tree gets the left 250 pixels and the grid the rest.
        VerticalSplitContainer = New SplitContainer With {.Dock = DockStyle.Fill, .SplitterDistance = 250}
        TreeView1 = New TreeView With {.Dock = DockStyle.Fill}
        ' The grid is only for reading, so there is no new-row line, and the columns share the
        ' width.
        DataGridView1 = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
        DorvanexStyle1.SetDescription(DataGridView1, "DataGridViewType1")
        VerticalSplitContainer.Panel1.Controls.Add(TreeView1)
        VerticalSplitContainer.Panel2.Controls.Add(DataGridView1)
        Controls.Add(VerticalSplitContainer)
        ClientSize = New Size(900, 500)
    End Sub

    ''' <summary>Call before showing: the tree is built for this tactic.</summary>
    Public Sub Ini_(ByVal id As Integer, ByVal name As String)
        tactic_id = id
        tactic_name = name
        Text = "Tactic Analysis - " & name
    End Sub

    Private Function Query(ByVal sql As String, Optional ByVal brand As Object = Nothing, Optional ByVal outlet As Object = Nothing) As DataTable
        Dim dt As New DataTable
        Using conn As New MySqlConnection(BD.getConnecionString)
            Dim cmd As New MySqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@tactic", tactic_id)
            cmd.Parameters.AddWithValue("@brand", brand)
            cmd.Parameters.AddWithValue("@outlet", outlet)
            Dim da As New MySqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Private Sub TreeViewCSTtactic_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Rows are sorted by brand and then outlet, so each brand's outlets arrive together; the
        ' loop below depends on this to make one node per brand.
        Dim outlets As DataTable = Query("SELECT DISTINCT OUTL_ID, OUTL_NAME, BR_NAME FROM VVSR_TAC WHERE TACTIC_ID=@tactic ORDER BY BR_NAME, OUTL_ID")
        TreeView1.ImageList = Utilities2.photoList
        TreeView1.Nodes.Clear()
        ' The root text is the tactic name given to Ini_.
        Dim root As TreeNode = TreeView1.Nodes.Add(tactic_name)
        root.ImageKey = "TAC_EDIT.BMP"
        root.SelectedImageKey = "TAC_EDIT.BMP"
        ' MARKET is added before any brand, so it is always the first level-1 node.
        Dim market As TreeNode = root.Nodes.Add("MARKET")
        market.ImageKey = "WORLD.BMP"
        market.SelectedImageKey = "WORLD.BMP"
        Dim brandNode As TreeNode = Nothing
        For Each dr As DataRow In outlets.Rows
            ' A new brand node starts whenever BR_NAME differs from the previous row's; thanks to
            ' the ORDER BY, each brand gets exactly one node.
            If brandNode Is Nothing OrElse brandNode.Text <> dr("BR_NAME").ToString Then
                brandNode = root.Nodes.Add(dr("BR_NAME").ToString)
                ' The image key is the brand name plus ".BMP" and is looked up in the shared
                ' photoList.
                brandNode.ImageKey = dr("BR_NAME").ToString & ".BMP"
                brandNode.SelectedImageKey = brandNode.ImageKey
            End If
            Dim outletNode As TreeNode = brandNode.Nodes.Add(dr("OUTL_ID") & "/" & dr("OUTL_NAME").ToString)
            ' Tag keeps the raw OUTL_ID, which a click on the outlet later passes as @outlet.
            outletNode.Tag = dr("OUTL_ID")
            outletNode.ImageKey = brandNode.ImageKey
            outletNode.SelectedImageKey = brandNode.ImageKey
        Next
        ' Only the root is expanded, so the brands show and their outlets stay collapsed.
        root.Expand()
        endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' Right and middle clicks leave the grid as it is.
        If e.Button <> MouseButtons.Left Then Exit Sub
        If e.Node.Level = 0 Then
            ' Mkt Shr is the brand's volume of a product divided by the whole tactic's volume of
            ' that product, times 100, to two decimals: 300 out of 1200 gives 25. Both sums count
            ' only rows with positive CALC_AFT_CIERRE, and N EDS counts the brand's rows for that
            ' product.
            DataGridView1.DataSource = Query("SELECT V.BR_NAME AS Brand, P.Abreviacion AS Prod, COUNT(*) AS `N EDS`, ROUND(SUM(V.CALC_AFT_CIERRE)) AS `Tot Vol`, " &
                " ROUND(SUM(V.Diff)) AS `Vol Diff`, ROUND(100*SUM(V.CALC_AFT_CIERRE)/(SELECT SUM(X.CALC_AFT_CIERRE) FROM VVSR_TAC AS X " &
                " WHERE X.TACTIC_ID=V.TACTIC_ID AND X.Ref_Prod=V.Ref_Prod AND X.CALC_AFT_CIERRE>0),2) AS `Mkt Shr` " &
                " FROM VVSR_TAC AS V INNER JOIN PRODS AS P ON P.Ref_Prod=V.Ref_Prod WHERE V.TACTIC_ID=@tactic AND V.CALC_AFT_CIERRE>0 " &
                " GROUP BY V.Ref_Prod, P.Abreviacion, V.BR_NAME ORDER BY V.Ref_Prod, `Tot Vol` DESC")
        ElseIf e.Node.Level = 1 Then
            ' MARKET lists every outlet of the tactic; a brand only its own.
            DataGridView1.DataSource = Query("SELECT V.OUTL_ID AS ID, V.OUTL_NAME AS Name, V.BR_NAME AS Brand, P.Abreviacion AS Prod, " &
                " ROUND(V.CALC_AFT_CIERRE) AS `Calc Vol`, ROUND(V.Diff) AS Diff FROM VVSR_TAC AS V INNER JOIN PRODS AS P ON P.Ref_Prod=V.Ref_Prod " &
                " WHERE V.TACTIC_ID=@tactic" & If(e.Node.Text = "MARKET", "", " AND V.BR_NAME=@brand") & " ORDER BY V.OUTL_ID, V.Ref_Prod", e.Node.Text)
        Else
            ' An outlet node passes Nothing as @brand and its Tag as @outlet. The grid lists each
            ' product's volume columns next to the calculated volume and its difference.
            DataGridView1.DataSource = Query("SELECT V.OUTL_ID AS ID, V.OUTL_NAME AS Name, V.BR_NAME AS Brand, P.Abreviacion AS Prod, " &
                " ROUND(V.LOC_VOL) AS `Loc Vol`, ROUND(V.FL_VOL) AS `Fac Vol`, ROUND(V.BRD_VOL) AS `Brand Vol`, ROUND(V.PRICE_VOL) AS `Price Vol`, " &
                " ROUND(V.OPER_VOL) AS `Oper Vol`, ROUND(V.CALC_AFT_CIERRE) AS `Calc Vol`, ROUND(V.Diff) AS Diff " &
                " FROM VVSR_TAC AS V INNER JOIN PRODS AS P ON P.Ref_Prod=V.Ref_Prod WHERE V.TACTIC_ID=@tactic AND V.OUTL_ID=@outlet ORDER BY V.Ref_Prod",
                Nothing, e.Node.Tag)
        End If
        ' Headers are translated after binding. col.Name holds the alias from the SELECT, so the
        ' aliases are the texts Translated_Str receives.
        For Each col As DataGridViewColumn In DataGridView1.Columns
            col.HeaderText = Translated_Str(col.Name)
        Next
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases the container made in New before the base form is disposed.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
