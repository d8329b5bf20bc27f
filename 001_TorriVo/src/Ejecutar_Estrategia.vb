' Drives a form that shows saved tactics in a five-level tree (market root, Level1 folder, Level2
' subfolder, tactic, outlet) and acts on them through context menus, toolbar buttons and a map
' page in an embedded browser. Clicking a node stores the current tactic and outlet in
' MY_TACTIC_ID, Tactic_Name_Exe and the shared Estacion, and many menu handlers read those values,
' so the node must be clicked before its menu action runs. Checkboxes give multi-selection:
' recursive walkers either collect checked tactic or outlet nodes into the shared
' gTacticCheckNodeWhere clause, or act on each checked tactic in turn for batch runs and area
' saving. Database edits (copy, rename, delete, paste outlet) rebuild the tree through Load_Tree,
' which reopens previously expanded folders and tactics. Map drawing calls named scripts in the
' page's document, mostly through setareas.
Imports System.Drawing.Image
Imports System.Drawing
Imports System.IO
Imports Microsoft.Office.Interop
Imports BCGbd
Imports BCGbd.BD
Imports System.Net.Mail
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Text.RegularExpressions
Imports QuabeRo.Utilitarios
Imports QuabeRo.Modelo

Public Class Ejecutar_Estrategia
    Inherits TorriVo.frmParent


    ''' <summary>
    ''' Tactic id of the last tactic or outlet node clicked; menu handlers act on it, and the batch
    ''' area walkers swap it temporarily so setareas labels the tactic being drawn.
    ''' </summary>
    Dim MY_TACTIC_ID As Integer
    Dim Current_Row As Integer
    Dim Treesortorder As Integer = -1
    ''' <summary>
    ''' Tactic node captured on a right-click of a tactic; EliminarToolStripMenuItem1_Click removes
    ''' this node from the tree after deleting its rows.
    ''' </summary>
    Public Nodetodelete As TreeNode
    ''' <summary>
    ''' Shared query text; only the rename handler uses this field, while other methods declare a
    ''' local of the same name that hides it.
    ''' </summary>
    Dim Sql_Strg As String
    ''' <summary>
    ''' Set after an outlet is copied and cleared after a paste; it decides whether the paste item
    ''' (index 8) shows on a tactic's context menu.
    ''' </summary>
    Dim StoreCopiedtoClipboard As Boolean = False
    ''' <summary>
    ''' Outlet id and tactic id of the copied outlet, read by the paste handler; a successful paste
    ''' resets OUTL_source to 0.
    ''' </summary>
    Public OUTL_source As Double
    Public TAC_ID_SOURCE As Integer
    ''' <summary>
    ''' Delegate of the kind Image.GetThumbnailImage requires; MycallBack returns False, meaning the
    ''' thumbnail is never aborted.
    ''' </summary>
    Dim CallBack As New Drawing.Image.GetThumbnailImageAbort(AddressOf MycallBack)
    ''' <summary>
    ''' Display name of the current tactic, used in confirmations and map labels and passed to other
    ''' forms.
    ''' </summary>
    Dim Tactic_Name_Exe As String = ""

    ''' <summary>
    ''' Expansion snapshot taken before Load_Tree rebuilds the tree: level-1 folder texts, level-2
    ''' (parent text, text) pairs and level-3 tactic ids, each with a fill count. They exist only
    ''' during Load_Tree and are set to Nothing afterwards.
    ''' </summary>
    Dim nodeNivel1() As String
    Dim nodeNivel2(,) As String
    Dim nodeNivel3() As Integer
    Dim nodeNivel1count As Integer
    Dim nodeNivel2count As Integer
    Dim nodeNivel3count As Integer

    Dim messageError As String = ""
    ''' <summary>
    ''' Re-entrancy guard for the check cascade: while it is True, AfterCheck events raised by
    ''' NodosCheckRecursive do not start another cascade.
    ''' </summary>
    Dim flagCheckNode As Boolean = False
    ''' <summary>
    ''' GetSelectedNodesTactic adds one per checked tactic and GetSelectedNodesRun subtracts one per
    ''' run. Only RunSelectedToolStripMenuItem1_Click resets it to 0 before counting; the other
    ''' handlers that gather tactics leave it increased.
    ''' </summary>
    Public countSelectedTactics As Integer = 0

    'escapes a text value so it can be placed inside a quoted SQL literal
    Private Function EscapeSqlText(ByVal value As String) As String
        ' Nothing passes through unchanged; concatenating Nothing into the query text in VB yields
        ' an empty literal.
        If value Is Nothing Then
            Return value
        End If
        ' Backslashes are doubled first; doing it after the quote replacements would double the
        ' escapes just added. Example: a\b'c becomes a\\b\'c, and a double quote becomes \".
        Return value.Replace("\", "\\").Replace("'", "\'").Replace("""", "\""")
    End Function

    'Recursivo
    'n recursivo
    'true checked, false no check
    Private Sub NodosCheckRecursive(ByVal n As TreeNode, ByVal check As Boolean)

        ' Setting Checked raises AfterCheck for this node; the flagCheckNode guard in that handler
        ' keeps it from cascading again. Every descendant receives the same state down to the
        ' leaves.
        n.Checked = check

        For Each hijo As TreeNode In n.Nodes
            NodosCheckRecursive(hijo, check)
        Next
    End Sub

    'catch para que se detecte el check de cada nodo
    'y en cada nodo creado en el arbol crear un tag con el id del nodo de la bd
    'root , padre, hijo(s)
    'outl_id, tactic_id, analogs(s)
    Private Sub TreeView1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        ' Only the event raised by the user starts a cascade; the nested events raised while it
        ' runs find the flag set and skip it.
        If (flagCheckNode = False) Then
            flagCheckNode = True
            ' Outlet nodes (level 4) are leaves in the tree Load_Tree builds, so they need no
            ' cascade.
            If Not e.Node.Level = 4 Then
                NodosCheckRecursive(e.Node, e.Node.Checked)
            End If
            flagCheckNode = False
        End If
        ' The shared clause builder is used here only as a probe: if any outlet (level-4) node is
        ' checked, text is appended and the run-selected item is shown, then the clause is
        ' discarded. Checking a tactic cascades to its outlets, so a tactic with at least one
        ' outlet makes the item appear, while a tactic with no outlets does not.
        gTacticCheckNodeWhere = " ("
        ' Starting from each root's children visits every node below the root; the root itself is
        ' never tested.
        For Each aNode As TreeNode In TreeView1.Nodes
            GetSelectedNodesOUTL(aNode.Nodes)
        Next
        If gTacticCheckNodeWhere = " (" Then
            RunSelectedToolStripMenuItem1.Visible = False
        Else
            RunSelectedToolStripMenuItem1.Visible = True
        End If
        gTacticCheckNodeWhere = ""
    End Sub

    Private Sub SelectedShowAndSaveTop60ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedShowAndSaveTop60ToolStripMenuItem.Click
        ' For each checked tactic, saves the area from ViewAreaTop80 as a new AREAS row; the
        ' message appears only after the whole tree is walked.
        For Each aNode As TreeNode In TreeView1.Nodes
            GetSelectedNodesShowAndSaveTop80(aNode.Nodes)
        Next
        MsgBox("finished")
    End Sub
    ''' <summary>
    ''' Depth-first, pre-order: each child's Tag is added before its own descendants, so for a
    ''' tactic node the first entry is its first outlet's id.
    ''' </summary>
    Public Sub GetAllChildren(ByVal parentNode As TreeNode, ByVal nodes As List(Of String))
        For Each node As TreeNode In parentNode.Nodes
            nodes.Add(node.Tag)
            Call GetAllChildren(node, nodes)
        Next
    End Sub
    ''' <summary>
    ''' Walks the tree and, for each checked tactic, draws its top-80% area and stores it in AREAS
    ''' keyed to the tactic's first outlet. An exception ends the loop at the level where it
    ''' occurred and is shown in a message box, while the outer levels continue.
    ''' </summary>
    Private Sub GetSelectedNodesShowAndSaveTop80(ByVal nodes As TreeNodeCollection)
        Try
            For Each aNode As TreeNode In nodes
                ' Level 3 is the tactic level in the tree Load_Tree builds; its Tag holds
                ' TACTIC_ID.
                If aNode.Checked And aNode.Level = 3 Then
                    ' Clears the overlays first because setareas clears only when its query
                    ' returns rows, so a tactic that yields none would otherwise leave the
                    ' previous tactic's shapes on the map.
                    webBrowser.Document.InvokeScript("PriceZonesClear")
                    webBrowser.Document.InvokeScript("clearOverlayperimeterCircle")
                    ' setareas labels the drawing with MY_TACTIC_ID and Tactic_Name_Exe, so both
                    ' point at this tactic for the call and are restored afterwards, leaving the
                    ' user's current selection unchanged.
                    Dim prevTacticId As Integer = MY_TACTIC_ID
                    Dim prevTacticName As String = Tactic_Name_Exe
                    MY_TACTIC_ID = aNode.Tag
                    Tactic_Name_Exe = aNode.Text
                    ViewAreaTop80(aNode.Tag)
                    MY_TACTIC_ID = prevTacticId
                    Tactic_Name_Exe = prevTacticName
                    ' Unchecking raises AfterCheck, which also unchecks the outlets, so the node
                    ' is not processed again by a later run.
                    aNode.Checked = False
                    Dim arreglooutlid As New List(Of String)
                    GetAllChildren(aNode, arreglooutlid)
                    Dim dtmaxarea As DataTable
                    ' The next AREA_ID is the current maximum plus one; an empty AREAS table
                    ' returns NULL, which NZ turns into 0, so the first id is 1.
                    dtmaxarea = BD.QueryView("select max(AREA_ID) from AREAS")
                    Dim AreaId As Integer = NZ(dtmaxarea.Rows(0)(0), 0)
                    AreaId = AreaId + 1
                    ' An area is saved once per first outlet: if AREAS already has a row with that
                    ' OUTL_ID, nothing is inserted or saved. A tactic with no outlets leaves the
                    ' list empty, so indexing element 0 throws and the Catch reports it.
                    If BD.QueryView("select count(*) from AREAS where OUTL_ID=" + arreglooutlid(0)).Rows(0)(0) > 0 Then

                    Else
                        ' Area_Name is the outlet id as text; once the row exists, the page's
                        ' SavePoly script is called with the new id.
                        BD.QueryInsert("insert into AREAS(AREA_ID, OUTL_ID,Deletable,Color,Area_Name) values (" + AreaId.ToString + "," + arreglooutlid(0) + ",1,'#7FA8FF','" + arreglooutlid(0) + "')")
                        webBrowser.Document.InvokeScript("SavePoly", {AreaId, Nothing})
                    End If
                End If
                ' Recursion enters every child, including outlet nodes, which never match level 3.
                GetSelectedNodesShowAndSaveTop80(aNode.Nodes)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub SelectedAllAndSaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedAllAndSaveToolStripMenuItem.Click
        ' Same walk as the top-80 save, but it stores the area of every affected outlet with
        ' OUTL_ID 0 and the tactic name as Area_Name.
        For Each aNode As TreeNode In TreeView1.Nodes
            GetSelectedNodesShowAndSaveAll(aNode.Nodes)
        Next
        MsgBox("finished")
    End Sub
    ''' <summary>
    ''' Unlike the top-80 walker, this one does not look for an existing area, so running it twice
    ''' on the same tactic inserts a second AREAS row.
    ''' </summary>
    Private Sub GetSelectedNodesShowAndSaveAll(ByVal nodes As TreeNodeCollection)
        Try
            For Each aNode As TreeNode In nodes
                If aNode.Checked And aNode.Level = 3 Then
                    webBrowser.Document.InvokeScript("PriceZonesClear")
                    webBrowser.Document.InvokeScript("clearOverlayperimeterCircle")
                    Dim prevTacticId As Integer = MY_TACTIC_ID
                    Dim prevTacticName As String = Tactic_Name_Exe
                    MY_TACTIC_ID = aNode.Tag
                    Tactic_Name_Exe = aNode.Text
                    ViewAreaAll(aNode.Tag)
                    MY_TACTIC_ID = prevTacticId
                    Tactic_Name_Exe = prevTacticName
                    aNode.Checked = False
                    Dim dtmaxarea As DataTable
                    dtmaxarea = BD.QueryView("select max(AREA_ID) from AREAS")
                    Dim AreaId As Integer = NZ(dtmaxarea.Rows(0)(0), 0)
                    AreaId = AreaId + 1
                    ' Tactic names can contain quotes, so Area_Name goes through EscapeSqlText;
                    ' OUTL_ID is fixed at 0 here.
                    BD.QueryInsert("insert into AREAS(AREA_ID, OUTL_ID,Deletable,Color,Area_Name) values (" + AreaId.ToString + ",0,1,'#7FA8FF','" + EscapeSqlText(aNode.Text) + "')")
                    webBrowser.Document.InvokeScript("SavePoly", {AreaId, Nothing})
                End If
                GetSelectedNodesShowAndSaveAll(aNode.Nodes)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the outlets whose result differs from the base case. The union takes (a) VVSR_TAC rows
    ''' for product 1 whose tactic-type abbreviation is not 'B' or whose Diff is nonzero, and (b)
    ''' OUTL_TAC outlets with Tac_Type 1 that have both a base-case row and a VVSR_TAC row for
    ''' product 1. The distinct outlet ids are then joined to OUTL for coordinates.
    ''' </summary>
    Public Sub ViewAreaAll(ByVal TACTIC_ID As Integer)
        Dim Sql_Strg As String

        Sql_Strg = "select laty_num, lonx_num from OUTL" +
        " inner join (select distinct * from(" +
        "SELECT VVSR_TAC.OUTL_ID FROM (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod)" +
        " INNER JOIN TAC_DESCRIPTION ON VVSR_TAC.Tac_Type = TAC_DESCRIPTION.Code " +
        " Where (((TAC_DESCRIPTION.Abbrev<>'B') or (Diff <>0))" +
        " and (VVSR_TAC.Ref_Prod=1)) AND VVSR_TAC.TACTIC_ID=" + TACTIC_ID.ToString +
        " UNION " +
        "SELECT VVSR_BaseCase.OUTL_ID" +
        " FROM (OUTL_TAC INNER JOIN VVSR_BaseCase ON OUTL_TAC.OUTL_ID = VVSR_BaseCase.OUTL_ID) " +
        " INNER JOIN VVSR_TAC ON (VVSR_BaseCase.Ref_Prod = VVSR_TAC.Ref_Prod)" +
        " AND (OUTL_TAC.OUTL_ID = VVSR_TAC.OUTL_ID)" +
        " AND (OUTL_TAC.TACTIC_ID = VVSR_TAC.TACTIC_ID)" +
        " Where  OUTL_TAC.Tac_Type=1 and VVSR_BaseCase.Ref_Prod=1 AND VVSR_TAC.TACTIC_ID=" + TACTIC_ID.ToString +
        ") as tab1) as tab2 on tab2.OUTL_ID=OUTL.OUTL_ID"

        setareas(Sql_Strg)
    End Sub


    'funcion que limpia el area y muestra dependiendo la barra de desplazamiento
    Public Sub ViewAreaTop80(ByVal TACTIC_ID As Integer)
        ' Finds the smallest number of outlets, ranked from highest Diff down, whose running sum
        ' of Diff passes 80% of the total of negative Diffs taken as a positive number.
        Dim ring As Single
        ring = NZ(BD.QueryView("select sum(diff)  From VVSR_TAC  Where(TACTIC_ID =" + TACTIC_ID.ToString + ") and ref_prod=1 and diff <0 ;").Rows(0)(0), 0)
        Dim QuerySt As DataTable
        QuerySt = BD.QueryView("Select diff   From VVSR_TAC  Where(TACTIC_ID = " + TACTIC_ID.ToString + ") and ref_prod=1   Order by  diff desc")

        ' Worked example: Diffs 70, 20, -100 give ring 100 and threshold 80. Row 0 sums 70, row 1
        ' sums 90 > 80, the loop exits at index 1, and the increment below makes the limit 2.
        ring = ring * -1
        Dim index As Integer = 0
        Dim sum As Single
        ' The loop stops one short of the last row, so the last Diff is never added; if the
        ' threshold is never passed, index ends at Count-1 and the limit becomes Count. An empty
        ' result gives limit 1, and with no negative Diff the threshold is 0, so a positive first
        ' Diff stops at limit 1.
        While index < QuerySt.Rows.Count - 1
            sum = sum + QuerySt.Rows(index)(0)
            If sum > ring * 0.8 Then
                Exit While
            End If
            index += 1
        End While
        ' Turns the zero-based stop index into a row count for LIMIT.
        index += 1
        Dim Sql_Strg As String

        ' Uses the same ordering as the scan, so LIMIT returns exactly the rows that were counted.
        Sql_Strg = "Select LATY_NUM, LONX_NUM   From VVSR_TAC  Where(TACTIC_ID = " + TACTIC_ID.ToString + ") and ref_prod=1   Order by  diff desc limit " + index.ToString

        setareas(Sql_Strg)

    End Sub


    ''' <summary>
    ''' Draws a small square around each row's LATY_NUM/LONX_NUM through the page scripts, then
    ''' shows the combined shape and zooms to it. The query must return those two columns (DataRow
    ''' name lookup ignores case); an empty result leaves the map untouched.
    ''' </summary>
    Public Sub setareas(ByVal query As String)
        Dim outl As DataTable
        outl = BD.QueryView(query)
        If outl.Rows.Count > 0 Then

            ' Earlier shapes are cleared only when something will be drawn.
            webBrowser.Document.InvokeScript("PriceZonesClear")
            webBrowser.Document.InvokeScript("clearOverlayperimeterCircle")

            ' Three slots (latitude, longitude, point index) reused for every
            ' PriceZonesChargePoints call.
            Dim pos(2) As Object

            ' Four corners at ±0.0005 degrees are sent in the order (lat −, lon −), (+, +), (−,
            ' +), (+, −); the third value is i plus 0 to 3, so row 0 uses 0–3 and row 1 uses 1–4.
            For i As Integer = 0 To outl.Rows.Count - 1
                'add vertexes

                'rectangle
                pos(0) = (outl.Rows(i)("lATY_NUM") - 0.0005)
                pos(1) = (outl.Rows(i)("LONX_NUM") - 0.0005)
                pos(2) = i + 0
                webBrowser.Document.InvokeScript("PriceZonesChargePoints", pos)

                pos(0) = (outl.Rows(i)("lATY_NUM") + 0.0005)
                pos(1) = (outl.Rows(i)("LONX_NUM") + 0.0005)
                pos(2) = i + 1
                webBrowser.Document.InvokeScript("PriceZonesChargePoints", pos)

                pos(0) = (outl.Rows(i)("lATY_NUM") - 0.0005)
                pos(1) = (outl.Rows(i)("LONX_NUM") + 0.0005)
                pos(2) = i + 2
                webBrowser.Document.InvokeScript("PriceZonesChargePoints", pos)

                pos(0) = (outl.Rows(i)("lATY_NUM") + 0.0005)
                pos(1) = (outl.Rows(i)("LONX_NUM") - 0.0005)
                pos(2) = i + 3
                webBrowser.Document.InvokeScript("PriceZonesChargePoints", pos)

            Next

            ' The label and id shown come from the form's current tactic, not from the query.
            ' Batch callers set it to the tactic being drawn.
            pos = {3, MY_TACTIC_ID, "TACTIC: " + Tactic_Name_Exe, My.Settings.TA_Color, Nothing}

            ' TA_CR_Show receives 3, the tactic id, the label, the colour setting and Nothing;
            ' zoomToPolyPtsHull then fits the view to the points sent.
            webBrowser.Document.InvokeScript("TA_CR_Show", pos)
            webBrowser.Document.InvokeScript("zoomToPolyPtsHull")

        End If


    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Dim savepoligon As New frmSavePolygonos
        savepoligon.ShowDialog()

    End Sub

    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        webBrowser.Document.InvokeScript("PriceZonesClear")
        webBrowser.Document.InvokeScript("clearOverlayperimeterCircle")
    End Sub

    ''' <summary>
    ''' Builds an outlet filter from checked outlet nodes and hands it to frmAutoTactics2. Example:
    ''' checked outlets 5 and 7 give ' ( OUTL_ID = 5 Or OUTL_ID = 7 Or'; dropping the last two
    ''' characters and adding ')' gives ' ( OUTL_ID = 5 Or OUTL_ID = 7 )'.
    ''' </summary>
    Private Sub AutomaticTacticSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gTacticCheckNodeWhere = " ("
        For Each aNode As TreeNode In TreeView1.Nodes
            GetSelectedNodesOUTL(aNode.Nodes)
        Next
        ' The clause is still ' (' only when nothing was appended.
        If gTacticCheckNodeWhere = " (" Then
            MsgBox("No nodes selected")
        Else
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2)
            gTacticCheckNodeWhere += ")"
            Dim Auto As New frmAutoTactics2
            Auto.Ini_(gTacticCheckNodeWhere)
            Auto.Show()
        End If
    End Sub

    ''' <summary>
    ''' Appends ' OUTL_ID = &lt;tag&gt; Or' for each checked outlet; callers must seed the clause
    ''' with ' (' and strip the trailing 'Or'.
    ''' </summary>
    Private Sub GetSelectedNodesOUTL(ByVal nodes As TreeNodeCollection)
        For Each aNode As TreeNode In nodes
            If aNode.Checked And aNode.Level = 4 Then
                gTacticCheckNodeWhere = gTacticCheckNodeWhere + " OUTL_ID = " & aNode.Tag & " Or"
            End If
            GetSelectedNodesOUTL(aNode.Nodes)
        Next
    End Sub

    Private Sub PlotarEnMapaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlotarEnMapaToolStripMenuItem.Click

        ' Collects the checked tactics, closes the clause and adds ' and Tac_type=2 '; the clause
        ' is left in the shared variable when ShowMarkersTactic is called with -2 instead of a
        ' single tactic id.
        gTacticCheckNodeWhere = " ("
        For Each aNode As TreeNode In TreeView1.Nodes
            GetSelectedNodesTactic(aNode.Nodes)
        Next
        If gTacticCheckNodeWhere = " (" Then
            MsgBox("No nodes selected")
        Else
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2)
            gTacticCheckNodeWhere += ")"
            gTacticCheckNodeWhere += " and Tac_type=2 "
            webBrowser.Document.InvokeScript("ShowMarkersTactic", {-2, Nothing})
        End If

    End Sub

    ''' <summary>
    ''' The three order-by items rebuild the tree with the tactic query sorted by date, name or id;
    ''' folder order stays alphabetical either way.
    ''' </summary>
    Private Sub DateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateToolStripMenuItem.Click
        Load_Tree("TACTIC_DATE")
    End Sub

    Private Sub NameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameToolStripMenuItem.Click
        Load_Tree("TACTIC_DESC")
    End Sub

    Private Sub TacticIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TacticIDToolStripMenuItem.Click
        Load_Tree("TACTIC_ID")
    End Sub

    Private Sub OnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnToolStripMenuItem.Click
        ' Shows the checkboxes that the batch and multi-selection actions read.
        TreeView1.CheckBoxes = True

    End Sub

    Private Sub OffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OffToolStripMenuItem.Click
        TreeView1.CheckBoxes = False

    End Sub
    ''' <summary>
    ''' Opens the strategy graph for the checked tactics with 'LOC_VOL'; RealToolStripMenuItem_Click
    ''' does the same with 'CALC_VOL'.
    ''' </summary>
    Private Sub LocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocationToolStripMenuItem.Click
        gTacticCheckNodeWhere = " ("
        For Each aNode As TreeNode In TreeView1.Nodes
            GetSelectedNodesTactic(aNode.Nodes)
        Next
        If gTacticCheckNodeWhere = " (" Then
            MsgBox("No nodes selected")
        Else
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2)
            gTacticCheckNodeWhere += ")"
            Dim aGraph As New frmGraphicStrategia
            aGraph.setWhere(gTacticCheckNodeWhere, "LOC_VOL")
            aGraph.Show()
        End If
    End Sub

    Private Sub RealToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RealToolStripMenuItem.Click
        gTacticCheckNodeWhere = " ("
        For Each aNode As TreeNode In TreeView1.Nodes
            GetSelectedNodesTactic(aNode.Nodes)
        Next
        If gTacticCheckNodeWhere = " (" Then
            MsgBox("No nodes selected")
        Else
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2)
            gTacticCheckNodeWhere += ")"
            Dim aGraph As New frmGraphicStrategia
            aGraph.setWhere(gTacticCheckNodeWhere, "CALC_VOL")
            aGraph.Show()
        End If
    End Sub

    ''' <summary>
    ''' With no tactic checked the summary form gets an empty filter, otherwise the closed TACTIC_ID
    ''' clause; the shared clause is cleared afterwards.
    ''' </summary>
    Private Sub TacticSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TacticSummaryToolStripMenuItem.Click
        gTacticCheckNodeWhere = " ("
        For Each aNode As TreeNode In TreeView1.Nodes
            GetSelectedNodesTactic(aNode.Nodes)
        Next
        If gTacticCheckNodeWhere = " (" Then

            Dim aGraph As New FRM_NB_SUMMARY
            aGraph.ini_("")
            aGraph.Show()
        Else
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2)
            gTacticCheckNodeWhere += ")"
            Dim aGraph As New FRM_NB_SUMMARY
            aGraph.ini_(gTacticCheckNodeWhere)
            aGraph.Show()
        End If
        gTacticCheckNodeWhere = ""
    End Sub

    Private Sub tsmGraphResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmGraphResults.Click


        Dim frm As New frmGraphTacticResults
        ' Passes the current outlet (Estacion) and tactic, both recorded by the last node click.
        frm.ini_(Estacion, MY_TACTIC_ID)
        frm.Show()

    End Sub

    Private Sub ChangeFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeFolderToolStripMenuItem.Click

        Dim frm As New frmTacticChangeFolder
        frm.ini_(Tactic_Name_Exe, MY_TACTIC_ID)
        frm.ShowDialog()
        ' After the modal folder dialog closes, the tree is reloaded so the tactic appears under
        ' its new folder.
        Load_Tree("TACTIC_DATE")
    End Sub

    ''' <summary>
    ''' Runs each checked tactic in tree order. Unchecking first raises AfterCheck (cascading to its
    ''' outlets) and keeps the node from running twice; the counter drops before the run. A failing
    ''' tactic shows a message and the walk continues.
    ''' </summary>
    Public Sub GetSelectedNodesRun(ByVal nodes As TreeNodeCollection)
        For Each aNode As TreeNode In nodes
            If aNode.Checked And aNode.Level = 3 Then
                aNode.Checked = False
                ' The progress bar and status label reach the run through the shared
                ' MyProgessBarTactic and mystatusStripTactic; runManyTactis sets both back to
                ' Nothing at the end.
                MyProgessBarTactic = ToolStripProgressBar1
                mystatusStripTactic = ToolStripStatusLabel1
                countSelectedTactics -= 1
                MyProgessBarTactic = ToolStripProgressBar1
                mystatusStripTactic = ToolStripStatusLabel1
                ' Batch runs pass True as the fifth argument, while the single-run paths pass
                ' False.
                If Run_INI_Convenience_ratings(Me, MyProgessBarTactic, mystatusStripTactic, aNode.Tag, True, My.Settings.ATCF, Language) Then
                Else

                    MsgBox("Tactic did not execute properly...  Please review inputs and run it again.")
                End If
            End If
            GetSelectedNodesRun(aNode.Nodes)
        Next
    End Sub

    ''' <summary>
    ''' Shows the N outlets with the highest Diff for the current tactic. Val turns a non-number or
    ''' a cancelled box into 0, which gives LIMIT 0, an empty result and no drawing.
    ''' </summary>
    Private Sub ViewAreaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewAreaToolStripMenuItem.Click
        Dim numViewArea As Integer

        numViewArea = Val(InputBox("Please enter the number of max number Stores"))
        Dim Sql_Strg As String

        Sql_Strg = "Select LATY_NUM, LONX_NUM   From VVSR_TAC  Where(TACTIC_ID = " + MY_TACTIC_ID.ToString + ") and ref_prod=1   Order by  diff desc limit " + numViewArea.ToString

        setareas(Sql_Strg)
    End Sub

    Private Sub ViewAreaTop60ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewAreaTop60ToolStripMenuItem.Click
        ViewAreaTop80(MY_TACTIC_ID)
    End Sub

    Private Sub AdvancedSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Settings.ShowDialog()
    End Sub

    Private Sub TacticChangesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TacticChangesToolStripMenuItem.Click
        ' Only the two gas models have this form; for any other model the item does nothing.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Dim frm As New frmOnePAGER
            frm.set_is_a_Tactic(MY_TACTIC_ID)
            frm.iniID(Estacion)
            frm.Show()
        End If

    End Sub
    ''' <summary>
    ''' Appends ' TACTIC_ID = &lt;id&gt; Or' for each checked tactic and counts it in
    ''' countSelectedTactics; callers seed ' (' and strip the trailing 'Or'.
    ''' </summary>
    Private Sub GetSelectedNodesTactic(ByVal nodes As TreeNodeCollection)
        For Each aNode As TreeNode In nodes
            If aNode.Checked And aNode.Level = 3 Then
                gTacticCheckNodeWhere = gTacticCheckNodeWhere + " TACTIC_ID = " & aNode.Tag & " Or"
                countSelectedTactics += 1
            End If
            GetSelectedNodesTactic(aNode.Nodes)
        Next
    End Sub

    ''' <summary>
    ''' Records which nodes are expanded so Load_Tree can reopen them. Folders are identified by
    ''' text (level 2 by parent text plus its own) and tactics by Tag, so a renamed tactic stays
    ''' open but a renamed folder does not. Load_Tree must size the arrays first.
    ''' </summary>
    Public Sub GetSelectedNodesToStayOpen(ByVal nodes As TreeNodeCollection)
        Try
            For Each aNode As TreeNode In nodes

                If aNode.IsExpanded Then
                    If aNode.Level = 1 Then
                        nodeNivel1(nodeNivel1count) = aNode.Text
                        nodeNivel1count += 1
                    ElseIf aNode.Level = 2 Then
                        nodeNivel2(0, nodeNivel2count) = aNode.Parent.Text
                        nodeNivel2(1, nodeNivel2count) = aNode.Text
                        nodeNivel2count += 1
                    ElseIf aNode.Level = 3 Then
                        nodeNivel3(nodeNivel3count) = aNode.Tag
                        nodeNivel3count += 1
                    End If
                End If
                GetSelectedNodesToStayOpen(aNode.Nodes)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reopens each node whose identity matches the snapshot, using a linear search that stops at
    ''' the first match.
    ''' </summary>
    Public Sub ExpandSelectedNodes(ByVal nodes As TreeNodeCollection)
        Try
            For Each aNode As TreeNode In nodes
                If aNode.Level = 1 Then
                    For i = 0 To nodeNivel1count - 1
                        If nodeNivel1(i) = aNode.Text Then
                            aNode.Expand()
                            Exit For
                        End If
                    Next
                ElseIf aNode.Level = 2 Then
                    For i = 0 To nodeNivel2count - 1
                        ' Both parent text and own text must match, since the same Level2 name can
                        ' appear under different Level1 folders.
                        If nodeNivel2(0, i) = aNode.Parent.Text And
                        nodeNivel2(1, i) = aNode.Text Then
                            aNode.Expand()
                            Exit For
                        End If
                    Next
                ElseIf aNode.Level = 3 Then
                    For i = 0 To nodeNivel3count - 1
                        ' Tactic nodes match by TACTIC_ID, so their expansion survives a change of
                        ' sort order or name.
                        If nodeNivel3(i) = aNode.Tag Then
                            aNode.Expand()
                            Exit For
                        End If
                    Next

                End If
                ExpandSelectedNodes(aNode.Nodes)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from the database, ordering tactics by the given TACTIC column and
    ''' keeping earlier expansions.
    ''' </summary>
    Public Sub Load_Tree(ByVal orderby As String)

        nodeNivel1count = 0
        nodeNivel2count = 0
        nodeNivel3count = 0

        ' ReDim x(n+1) gives n+2 slots, counted before the tree is cleared, so every node of the
        ' old tree fits. nodeNivel2 has three rows, but only rows 0 and 1 are used.
        ReDim nodeNivel1(TreeView1.GetNodeCount(True) + 1)
        ReDim nodeNivel2(2, TreeView1.GetNodeCount(True) + 1)
        ReDim nodeNivel3(TreeView1.GetNodeCount(True) + 1)

        'loop over each root node and recursively traverse the tree to get the nodes that are expanded
        For Each oneNode As TreeNode In TreeView1.Nodes
            GetSelectedNodesToStayOpen(oneNode.Nodes)
        Next

        Dim counter As Integer = 0
        Dim other As String = ""
        ' Users other than the one compared here do not see one Level1 folder; the same filter
        ' goes into all three TACTIC queries so folders and tactics agree.
        If Not ApplicationEmpresaUser = "BCG" Then
            other = " and level1 <> 'BCG PROD'"
        End If
        ' The orderby column sets the order in which tactics are added under each Level2 folder;
        ' Level1 and Level2 folders are sorted by name.
        Dim myTactics As DataTable = BD.queryDataTable("Select * FROM TACTIC WHERE TACTIC_ID>0 " + other + " order by " + orderby)
        TreeView1.ImageList = photoList
        TreeView1.Nodes.Clear()
        ' Repainting is suspended while the nodes are added and resumes at EndUpdate below.
        TreeView1.BeginUpdate()
        Dim oRoot As TreeNode
        oRoot = TreeView1.Nodes.Add(Market_Name)
        oRoot.SelectedImageKey = "BCG1.BMP"
        oRoot.ImageKey = "BCG1.BMP"

        oRoot.TreeView.ShowPlusMinus = True
        Dim dt_outl_tac As New DataTable
        ' All outlet rows of all tactics are read once and filtered in memory per tactic with
        ' DataTable.Select, rather than queried per tactic.
        dt_outl_tac = BD.queryDataTable("Select TACTIC_ID, OUTL_ID,Outl_name, P1_BR_NAME FROM OUTL_TAC WHERE TACTIC_ID>0 ;")
        Dim Image_Name As String = ""


        Dim dt_levels1 As DataTable = BD.queryDataTable("Select distinct Level1 FROM TACTIC WHERE TACTIC_ID>0 " + other + " order by Level1;")
        Dim dt_levels2 As DataTable = BD.queryDataTable("Select distinct Level1, Level2 FROM TACTIC WHERE TACTIC_ID>0 " + other + " order by Level1,Level2;")
        Try
            For Each dr_level1 As DataRow In dt_levels1.Rows
                Dim oNode_level1 As TreeNode = oRoot.Nodes.Add(dr_level1.Item("Level1"))
                oNode_level1.Tag = dr_level1.Item("Level1")
                oNode_level1.SelectedImageKey = "FOLDER_OPEN.BMP"
                oNode_level1.ImageKey = "FOLDER.BMP"
                ' Single quotes are doubled because DataTable.Select filters escape quotes that
                ' way inside string literals.
                Dim myLevel2s() As DataRow = dt_levels2.Select("level1='" & dr_level1("Level1").ToString.Replace("'", "''") & "'", "Level2")
                For i As Integer = 0 To myLevel2s.Length - 1
                    Dim dr_level2 As DataRow = myLevel2s(i)
                    Dim oNode_level2 As TreeNode = oNode_level1.Nodes.Add(dr_level2.Item("Level2"))
                    oNode_level2.Tag = dr_level2.Item("Level2")
                    oNode_level2.SelectedImageKey = "SUBFOLDER_OPEN.BMP"
                    oNode_level2.ImageKey = "SUBFOLDER.BMP"
                    Dim myTactics2() As DataRow = myTactics.Select("level1='" & dr_level2.Item("Level1").ToString.Replace("'", "''") & "' and level2='" & dr_level2.Item("Level2").ToString.Replace("'", "''") & "'")
                    For j = 0 To myTactics2.Length - 1
                        Dim dr_tactic As DataRow = myTactics2(j)
                        Dim oNode_tactic As TreeNode = oNode_level2.Nodes.Add(dr_tactic.Item("TACTIC_DESC"))
                        ' Tactic nodes carry TACTIC_ID in Tag and outlet nodes carry OUTL_ID as a
                        ' string; many handlers rely on this Level/Tag layout.
                        oNode_tactic.Tag = dr_tactic.Item("TACTIC_ID")
                        oNode_tactic.SelectedImageKey = "TAC_EDIT.BMP"
                        ' The RAN column only chooses between the two tactic icons.
                        If dr_tactic.Item("RAN") Then
                            oNode_tactic.ImageKey = "WORLD.BMP"
                        Else
                            oNode_tactic.ImageKey = "UNRAN_TATIC.BMP"
                        End If
                        Dim other_rows() As DataRow = dt_outl_tac.Select("TACTIC_ID=" & dr_tactic.Item("TACTIC_ID") & "")
                        For k = 0 To other_rows.Length - 1
                            Dim dr_outl As DataRow = other_rows(k)
                            ' Outlet text is 'name / id'.
                            Dim oNode_outl As TreeNode = oNode_tactic.Nodes.Add(dr_outl.Item("Outl_name") & " / " & dr_outl.Item("OUTL_ID"))
                            oNode_outl.Tag = dr_outl.Item("OUTL_ID").ToString
                            ' A logo named after P1_BR_NAME in Logos_Dir is used when the file
                            ' exists, otherwise the icon depends on Model. The key is only the
                            ' file name, so the image shows only if photoList holds an image under
                            ' that key.
                            If File.Exists(Logos_Dir & dr_outl.Item("P1_BR_NAME") & ".BMP") Then
                                Image_Name = dr_outl.Item("P1_BR_NAME") & ".BMP"
                            Else
                                If Model = "JPCST" Or Model = "CLSUPER" Or Model = "HOCST" Then
                                    Image_Name = "CVS.BMP"
                                ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
                                    Image_Name = "PUMPICON.BMP"
                                Else
                                    Image_Name = "PUMPICON.BMP"
                                End If
                            End If


                            oNode_outl.ImageKey = Image_Name
                            oNode_outl.SelectedImageKey = Image_Name
                        Next
                        counter += 1
                    Next
                Next
            Next
        Catch ex As Exception

            ' An error leaves the tree partly built; EndUpdate and the expansion replay still run.
            MsgBox(ex.Message)
        End Try
        TreeView1.EndUpdate()
        ' The market root is always expanded, then the saved expansions are replayed.
        TreeView1.Nodes(0).Expand()
        For Each aNode As TreeNode In TreeView1.Nodes
            ExpandSelectedNodes(aNode.Nodes)
        Next
        ' The snapshot arrays are released; each call recreates them.
        nodeNivel1 = Nothing
        nodeNivel2 = Nothing
        nodeNivel3 = Nothing
        Mi_MENU.Visible = False
    End Sub

    ''' <summary>
    ''' Abort callback for thumbnail creation; returning False lets the thumbnail finish.
    ''' </summary>
    Public Function MycallBack() As Boolean
        Return False
    End Function


    ''' <summary>
    ''' A right-click configures the context menu for the node's level and records the current
    ''' tactic or outlet; a left-click on a tactic or outlet records them and, for an outlet,
    ''' centres the map. Mi_MENU items are addressed by position, so reordering the menu changes
    ''' what each branch shows.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Mi_MENU.Items.Item(0).Visible = False
        Mi_MENU.Items.Item(1).Visible = False
        TreeView1.ContextMenuStrip = Mi_MENU



        ' Root and folder nodes get the sort menu instead of the tactic menu.
        If e.Button = MouseButtons.Right And (e.Node.Level = 0 Or e.Node.Level = 1 Or e.Node.Level = 2) Then


            Mi_MENU.Items.Item(0).Visible = False
            Mi_MENU.Items.Item(1).Visible = False

            Mi_MENU.Items.Item(2).Visible = False
            Mi_MENU.Items.Item(3).Visible = False
            Mi_MENU.Items.Item(4).Visible = False
            Mi_MENU.Items.Item(5).Visible = False
            Mi_MENU.Items.Item(6).Visible = False
            Mi_MENU.Items.Item(8).Visible = False

            Mi_MENU.Items.Item(9).Visible = False
            Mi_MENU.Items.Item(10).Visible = False
            Mi_MENU.Items.Item(11).Visible = False
            Mi_MENU.Items.Item(12).Visible = False
            Mi_MENU.Items.Item(13).Visible = False
            Mi_MENU.Items.Item(14).Visible = False
            Mi_MENU.Items.Item(14).Visible = False
            Mi_MENU.Items.Item(15).Visible = False

            TreeView1.ContextMenuStrip = menuOrderBy

        ElseIf e.Button = MouseButtons.Right And e.Node.Level = 3 Then
            Mi_MENU.Items.Item(0).Visible = False
            Mi_MENU.Items.Item(1).Visible = True
            Mi_MENU.Items.Item(2).Visible = True
            Mi_MENU.Items.Item(3).Visible = False
            Mi_MENU.Items.Item(4).Visible = True
            Mi_MENU.Items.Item(5).Visible = True
            Mi_MENU.Items.Item(6).Visible = False
            Mi_MENU.Items.Item(7).Visible = False
            ' The paste item shows only after an outlet has been copied.
            If StoreCopiedtoClipboard = True Then
                Mi_MENU.Items.Item(8).Visible = True
            Else
                Mi_MENU.Items.Item(8).Visible = False
            End If
            Mi_MENU.Items.Item(9).Visible = True
            Mi_MENU.Items.Item(10).Visible = True
            Mi_MENU.Items.Item(11).Visible = False
            Mi_MENU.Items.Item(12).Visible = False

            Mi_MENU.Items.Item(13).Visible = True
            ' Item 13 is shown only to the user value compared here.
            If ApplicationEmpresaUser = "BCG" Then
                Mi_MENU.Items.Item(13).Visible = True
            Else
                Mi_MENU.Items.Item(13).Visible = False

            End If
            Mi_MENU.Items.Item(14).Visible = True
            Mi_MENU.Items.Item(15).Visible = True

            ' These fields are what the tactic menu items act on, including Nodetodelete for
            ' removal.
            Tactic_Name_Exe = e.Node.Text
            Nodetodelete = e.Node
            MY_TACTIC_ID = e.Node.Tag


        ElseIf e.Button = MouseButtons.Right And e.Node.Level = 4 Then
            Mi_MENU.Items.Item(0).Visible = True
            Mi_MENU.Items.Item(1).Visible = False
            Mi_MENU.Items.Item(2).Visible = False
            Mi_MENU.Items.Item(3).Visible = True
            Mi_MENU.Items.Item(4).Visible = False
            Mi_MENU.Items.Item(5).Visible = False
            Mi_MENU.Items.Item(6).Visible = True
            Mi_MENU.Items.Item(7).Visible = True
            Mi_MENU.Items.Item(8).Visible = False
            Mi_MENU.Items.Item(9).Visible = False
            Mi_MENU.Items.Item(10).Visible = False
            Mi_MENU.Items.Item(11).Visible = True
            Mi_MENU.Items.Item(12).Visible = True

            Mi_MENU.Items.Item(13).Visible = False
            Mi_MENU.Items.Item(14).Visible = False
            Mi_MENU.Items.Item(14).Visible = False
            Mi_MENU.Items.Item(15).Visible = False

            ' For an outlet, the tactic comes from its parent node.
            Estacion = e.Node.Tag
            Tactic_Name_Exe = e.Node.Parent.Text
            MY_TACTIC_ID = e.Node.Parent.Tag
        ElseIf e.Button = MouseButtons.Left And e.Node.Level = 4 Then
            Estacion = e.Node.Tag
            Tactic_Name_Exe = e.Node.Parent.Text
            MY_TACTIC_ID = e.Node.Parent.Tag

            Dim Outlet As New DataTable
            ' Coordinates come from the outlet's row in this tactic's OUTL_TAC, not from the
            ' master outlet table.
            Outlet = BD.QueryView("SELECT LONX_NUM, LATY_NUM from OUTL_TAC where OUTL_ID= " + (Estacion.ToString) + " And Tactic_ID=" + MY_TACTIC_ID.ToString + ";")
            Dim drOutl As DataRow = Outlet.Rows(0)
            ' A NULL or zero latitude counts as missing; Center_GMAP takes longitude first.
            If NZ(drOutl("LATY_NUM"), 0) = 0 Then

                MsgBox("Station does noy have valid latitudes and longitudes")

            Else
                Center_GMAP(drOutl("LONX_NUM"), drOutl("LATY_NUM"))
                Outlet.Dispose()
            End If
        ElseIf e.Button = MouseButtons.Left And e.Node.Level = 3 Then
            Tactic_Name_Exe = e.Node.Text
            MY_TACTIC_ID = e.Node.Tag
            If ApplicationEmpresaUser = "BCG" Then
                Me.Text = ("Tactic ID:" + MY_TACTIC_ID.ToString)
            End If


        ElseIf e.Button = MouseButtons.Right And e.Node.Level = 0 Then

        End If

    End Sub

    Private Sub EjecutarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EjecutarToolStripMenuItem.Click
        If MessageBox.Show(Me, "Do you want to run " + Tactic_Name_Exe, "Running...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            ' verifyRunningTactic both checks and sets the shared SETTINGS flag; this handler does
            ' not reset it afterwards.
            If verifyRunningTactic() Then
                MyProgessBarTactic = ToolStripProgressBar1
                mystatusStripTactic = ToolStripStatusLabel1
                If Run_INI_Convenience_ratings(Me, MyProgessBarTactic, mystatusStripTactic, MY_TACTIC_ID, False, My.Settings.ATCF, Language) Then
                Else
                    ' On failure the progress bar is hidden, disabled and reset to 0.
                    ToolStripProgressBar1.Visible = False
                    ToolStripProgressBar1.Enabled = False
                    ToolStripProgressBar1.Value = 0
                    MsgBox("Tactic did not execute properly...  Please review inputs and run it again.")
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Opens the model's input form for the current tactic and outlet (Estacion); an unknown Model
    ''' only shows a message naming Country_Name.
    ''' </summary>
    Private Sub EditarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditarToolStripMenuItem.Click
        'Load form
        If Model = "JPCST" Then
            Dim aForm As New frmRO_JP
            aForm.set_is_a_Tactic(MY_TACTIC_ID)
            aForm.iniID(Estacion)
            aForm.Show()
        ElseIf Model = "CLSUPER" Then
            Dim aForm As New frmRO_Super_CL
            aForm.set_is_a_Tactic(MY_TACTIC_ID)
            aForm.iniID(Estacion)
            aForm.Show()
        ElseIf Model = "HOCST" Then
            Dim aForm As New frmOnePagerHonduras
            aForm.set_is_a_Tactic(MY_TACTIC_ID)
            aForm.iniID(Estacion)
            aForm.Show()
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Dim aForm As New frmGasLat
            aForm.set_is_a_Tactic(MY_TACTIC_ID)
            aForm.iniID(Estacion)
            aForm.Show()
        Else
            MsgBox("No form for study:" + Country_Name)
        End If

    End Sub


    Private Sub AnalizarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Load form

        Dim aForm As New frmQuad1
        aForm.set_is_a_Tactic(MY_TACTIC_ID)
        aForm.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Run_INI_Convenience_ratings(Me, MyProgessBarTactic, mystatusStripTactic, MY_TACTIC_ID, False, My.Settings.ATCF, Language) Then
        Else

        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Renames the current tactic after a confirmation and an input box. The new name must not
    ''' equal any existing TACTIC_DESC, and a blank name or cancel stops early. The early exits
    ''' inside the check skip the reload at the end.
    ''' </summary>
    Private Sub CambiarNombreToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarNombreToolStripMenuItem1.Click

        Dim NewFilename As String
        Dim CopyTacticTable As New DataTable
        If MessageBox.Show(Me, "Are you sure you want to Rename this Tactic?  This action cannot be undone... ", "Deleting Tactic...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            NewFilename = InputBox("Enter new name", "Copying tactic file", Tactic_Name_Exe)

            If NewFilename = "" Then
                MsgBox("Invalid file name")
                Exit Sub
            End If

            Try
                ' The name goes through EscapeSqlText because it sits inside a double-quoted
                ' literal, both in this lookup and in the UPDATE.
                CopyTacticTable = BD.queryDataTable("Select * From TACTIC Where TACTIC_DESC=" + Chr(34) + EscapeSqlText(NewFilename) + Chr(34) + ";")
                If CopyTacticTable.Rows.Count > 0 Then
                    MsgBox("Chosen File Name already exist. Please choose a different name")
                    Exit Sub
                Else
                    Sql_Strg = "Update TACTIC SET TACTIC_DESC=" + Chr(34) + EscapeSqlText(NewFilename) + Chr(34) + " WHERE TACTIC_ID=" + MY_TACTIC_ID.ToString + ";"
                    BD.QueryUpdate(Sql_Strg)

                End If
            Catch ex As Exception

                MsgBox(ex.ToString)
            End Try
        End If
        CopyTacticTable.Dispose()
        Load_Tree("TACTIC_DATE")
    End Sub

    ''' <summary>
    ''' Copies the current tactic under a new name: a TACTIC row with the next id and the source's
    ''' Level1/Level2, then every OUTL_TAC row of the source with TACTIC_ID replaced.
    ''' </summary>
    Private Sub CopiarToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiarToolStripMenuItem1.Click
        Dim Sql_Strg As String = ""
        Dim DS_OUTL As DataTable
        Dim CopyTacticTable As New DataTable
        Dim MaxRecord As New DataTable
        Dim NewFilename = InputBox("Enter new name", "Copying tactic file", Tactic_Name_Exe)
        If NewFilename <> "" Then

            Try
                CopyTacticTable = BD.queryDataTable("Select * From TACTIC Where TACTIC_DESC=" + Chr(34) + EscapeSqlText(NewFilename) + Chr(34) + ";")
                If CopyTacticTable.Rows.Count > 0 Then
                    MsgBox("Chosen File Name Already exist. Please choose a different name")
                    Exit Sub
                Else
                    ' New id = highest positive TACTIC_ID + 1. It is computed once, before the
                    ' insert, and reused for the TACTIC row, the folder copy and the OUTL_TAC
                    ' copy.
                    MaxRecord = BD.queryDataTable("SELECT Max(TACTIC_ID) AS MaxOfOUTL_ID FROM TACTIC WHERE TACTIC_ID>0;")
                    BD.QueryInsert("Insert into TACTIC (UserID,TACTIC_ID, TACTIC_DESC) Values (" + UserID.ToString + "," & (NZ(MaxRecord.Rows(0)(0), 0) + 1) & ", " & Chr(34) & EscapeSqlText(NewFilename) & Chr(34) & ")")
                    ' Multi-table UPDATE: the new row (TACTIC) takes level1/level2 from the source
                    ' row (t2), so the copy lands in the same folder.
                    BD.QueryUpdate("update TACTIC, TACTIC as t2 set TACTIC.level1= t2.level1, TACTIC.level2=t2.level2 where TACTIC.tactic_id=" & (NZ(MaxRecord.Rows(0)(0), 0) + 1) & " and t2.tactic_id=" & MY_TACTIC_ID)
                End If

                ' An empty result is read only for OUTL_TAC's column list, so the copy follows the
                ' table's current columns.
                DS_OUTL = BD.QueryView("Select * from OUTL_TAC limit 0")
                ' Example with columns ID, TACTIC_ID, OUTL_ID and new id 42 copied from tactic 7:
                ' 'Insert Into OUTL_TAC ( `TACTIC_ID`,`OUTL_ID` ) Select 42,`OUTL_ID` From
                ' OUTL_TAC Where TACTIC_ID=7;'. ID is left out of both lists, and both loops walk
                ' the columns in the same order so the values line up.
                Sql_Strg = "Insert Into OUTL_TAC ( "
                For Each DC_Column As DataColumn In DS_OUTL.Columns
                    If Not DC_Column.ColumnName = "ID" Then
                        Sql_Strg += "`" + DC_Column.ColumnName + "`,"
                    End If
                Next

                ' Drops the trailing comma before the next clause is added.
                Sql_Strg = Strings.Left(Sql_Strg, Len(Sql_Strg) - 1) + " ) Select "
                For Each DC_Column As DataColumn In DS_OUTL.Columns
                    If DC_Column.ColumnName = "TACTIC_ID" Then
                        Sql_Strg = Sql_Strg & (MaxRecord.Rows(0)(0) + 1) & ","
                    ElseIf DC_Column.ColumnName = "ID" Then

                    Else
                        Sql_Strg += "`" + DC_Column.ColumnName + "`,"
                    End If
                Next

                Sql_Strg = Strings.Left(Sql_Strg, Len(Sql_Strg) - 1) + " From OUTL_TAC Where TACTIC_ID=" + MY_TACTIC_ID.ToString + ";"

                BD.QueryInsert(Sql_Strg)
                Load_Tree("TACTIC_DATE")
                MsgBox("Tactic successfully copied...")
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        CopyTacticTable.Dispose()
        MaxRecord.Dispose()

    End Sub

    ''' <summary>
    ''' Remembers the clicked outlet and its tactic as the paste source and swaps menu items 6 and
    ''' 7.
    ''' </summary>
    Private Sub COPYOUTLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COPYEDSToolStripMenuItem.Click
        Mi_MENU.Items.Item(6).Visible = False
        Mi_MENU.Items.Item(7).Visible = True
        OUTL_source = Estacion
        TAC_ID_SOURCE = MY_TACTIC_ID

        StoreCopiedtoClipboard = True
    End Sub

    ''' <summary>
    ''' Removes the outlet from the current tactic only; the tree is reloaded whether or not the
    ''' user confirmed.
    ''' </summary>
    Private Sub DeleteOUTLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEDSToolStripMenuItem.Click
        If MessageBox.Show(Me, "Are you sure you want to delete this outlet?  This action cannot be undone... ", "Deleting Tactic...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Try
                BD.QueryUpdate("Delete from OUTL_TAC Where (OUTL_ID=" + (Estacion.ToString) + ") AND (TACTIC_ID=" + MY_TACTIC_ID.ToString + ");")
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        Load_Tree("TACTIC_DATE")
    End Sub

    ''' <summary>
    ''' Pastes the copied outlet's OUTL_TAC row into the current tactic (the last one clicked).
    ''' Checks run in order: no outlet in the target may share its coordinates; then, for Tac_Type
    ''' 2, an id clash gets a new id when the id is at or above the model's threshold and is refused
    ''' otherwise; any other Tac_Type refuses an id clash.
    ''' </summary>
    Private Sub PegarOUTLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PegarEDSToolStripMenuItem.Click
        Dim rs As DataTable
        Dim rs_2 As DataTable
        Dim rs_3 As New DataTable

        Dim rs2 As DataTable
        Dim rs3 As DataTable

        Dim OUTL_ID As Integer = OUTL_source
        rs = BD.queryDataTable("Select TACTIC_ID, outl_id, laty_num, lonx_num, Tac_Type From OUTL_TAC Where OUTL_ID=" & OUTL_source & " And TACTIC_ID=" & TAC_ID_SOURCE.ToString)
        ' Coordinates are compared only when both are present.
        If rs.Rows.Count > 0 AndAlso Not IsDBNull(rs.Rows(0)("laty_num")) AndAlso Not IsDBNull(rs.Rows(0)("lonx_num")) Then
            rs_2 = BD.queryDataTable("Select count(*) From OUTL_TAC Where laty_num=" & rs.Rows(0)("laty_num") & " and lonx_num =" & rs.Rows(0)("lonx_num") & " And TACTIC_ID=" & MY_TACTIC_ID)
            If rs_2.Rows(0).Item(0) > 0 Then
                MsgBox("Error: You are trying to add an outlet with duplicate coordinates...Outlet " & OUTL_source & " was not pasted.")
                Exit Sub
            End If
        End If

        If rs.Rows.Count > 0 Then
            ' Example for the 10000 threshold: pasting outlet 10003 into a tactic that already has
            ' it and whose largest outlet id is 10020 gives id 10021, while an outlet below 10000
            ' is refused.
            If rs.Rows(0)("Tac_Type") = 2 Then
                rs3 = BD.queryDataTable("SELECT OUTL_ID FROM OUTL_TAC Where outl_id=" + OUTL_ID.ToString + " and TACTIC_ID=" + MY_TACTIC_ID.ToString)
                If Model = "LAGAS" Or Model = "NAGAS" Then
                    If rs3.Rows.Count > 0 Then
                        If OUTL_ID >= 10000 Then
                            rs_3 = BD.queryDataTable("SELECT Max(OUTL_TAC.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL_TAC Where TACTIC_ID=" + MY_TACTIC_ID.ToString)
                            OUTL_ID = rs_3.Rows(0)("MaxOfOUTL_ID") + 1
                        Else
                            MsgBox("Error: You are trying to add an outlet that alredy exist in the tactic...Outlet was not pasted.")
                            Exit Sub
                        End If
                    End If
                ElseIf Model = "JPCST" Then
                    If rs3.Rows.Count > 0 Then
                        ' JPCST uses 90000 as the threshold instead of 10000.
                        If OUTL_ID >= 90000 Then
                            rs_3 = BD.queryDataTable("SELECT Max(OUTL_TAC.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL_TAC Where TACTIC_ID=" + MY_TACTIC_ID.ToString)
                            OUTL_ID = rs_3.Rows(0)("MaxOfOUTL_ID") + 1
                        Else
                            MsgBox("Error: You are trying to add an outlet that alredy exist in the tactic...Outlet was not pasted.")
                            Exit Sub
                        End If
                    End If
                Else
                    If rs3.Rows.Count > 0 Then
                        If OUTL_ID >= 10000 Then
                            rs_3 = BD.queryDataTable("SELECT Max(OUTL_TAC.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL_TAC Where TACTIC_ID=" + MY_TACTIC_ID.ToString)
                            OUTL_ID = rs_3.Rows(0)("MaxOfOUTL_ID") + 1
                        Else
                            MsgBox("Error: You are trying to add an outlet that alredy exist in the tactic...Outlet was not pasted.")
                            Exit Sub
                        End If
                    End If
                End If
            Else
                ' Any other Tac_Type keeps its id, so a clash ends the paste.
                rs2 = BD.queryDataTable("SELECT OUTL_ID FROM OUTL_TAC Where outl_id=" + OUTL_ID.ToString + " and TACTIC_ID=" + MY_TACTIC_ID.ToString)
                If rs2.Rows.Count > 0 Then
                    MsgBox("Store cannot be added since it already exist in Tactic...")
                    Exit Sub
                End If
            End If
        End If

        Try
            Dim All_Fields As DataTable
            ' The column list comes from an empty result, so the copy follows the table's columns
            ' minus ID.
            All_Fields = BD.QueryView("select * from OUTL_TAC limit 0")
            Dim fields As String
            fields = ""
            For Each column As DataColumn In All_Fields.Columns
                If Not column.ColumnName = "ID" Then
                    ' Each name gets a leading space and trailing comma and the list is
                    ' uppercased, so the Replace calls below match ' TACTIC_ID,' and ' OUTL_ID,'
                    ' and not parts of longer names. Example: ' TACTIC_ID, OUTL_ID, LATY_NUM'
                    ' selects as '12,10021, LATY_NUM'. A column placed last has no comma and is
                    ' not replaced.
                    fields += " " + column.ColumnName + ","
                End If
            Next
            fields = fields.Substring(0, fields.Length - 1).ToUpper
            BD.QueryInsert("Insert Into OUTL_TAC  (" + fields + ") " +
                           " Select " + fields.Replace(" TACTIC_ID,", MY_TACTIC_ID.ToString + ",").Replace(" OUTL_ID,", OUTL_ID.ToString + ",") +
                           "  From OUTL_TAC where TACTIC_ID=" + TAC_ID_SOURCE.ToString + " And OUTL_ID=" & OUTL_source & ";")
            ' Clears the clipboard state so the paste item hides again.
            OUTL_source = Nothing
            Mi_MENU.Items.Item(6).Visible = True
            Mi_MENU.Items.Item(7).Visible = False
            StoreCopiedtoClipboard = False
            MsgBox("STORE was added")
        Catch ex As Exception
            MsgBox("error encountered. No able to insert OUTL: " + ex.ToString)
            Exit Sub
        End Try

        Load_Tree("TACTIC_DATE")
    End Sub

    ''' <summary>
    ''' Deletes the current tactic's OUTL_TAC, VVSR_TAC and TACTIC rows in that order and removes
    ''' the node captured at the last tactic right-click, without reloading the tree.
    ''' </summary>
    Private Sub EliminarToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarToolStripMenuItem1.Click
        Dim CopyTacticTable As New DataTable
        If MessageBox.Show(Me, "Are you sure you want to delete this Tactic?  This action cannot be undone... ", "Deleting Tactic...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            BD.QueryDelete("Delete From OUTL_TAC Where TACTIC_ID=" + MY_TACTIC_ID.ToString)
            BD.QueryDelete("Delete From VVSR_TAC Where TACTIC_ID=" + MY_TACTIC_ID.ToString)
            BD.QueryDelete("Delete From TACTIC Where TACTIC_ID=" + MY_TACTIC_ID.ToString)
            Nodetodelete.Remove()

        End If
        CopyTacticTable.Dispose()
    End Sub

    'emailsubtree
    Public Function Send_Email_With_Attachment(ByVal SendTo As String, ByVal SendFrom As String, ByVal Subject As String, ByVal Body As String, ByVal AttachmentPath As String) As String
        ' Returns '' on success and an error text otherwise. Only the recipient is checked against
        ' the regular expression, and the message goes to an SMTP server on localhost with the
        ' sender added as Bcc.
        Try
            Dim myRegex As New System.Text.RegularExpressions.Regex("\w+(-+.'\w+)*@\w+(-.\w+)*\.\w+(-.\w+)*")
            Dim From As String = SendFrom
            Dim [To] As String = SendTo
            Dim Suj As String = Subject
            Dim Message As String = Body
            Dim IsValid As Boolean = myRegex.IsMatch([To])
            If IsValid = False Then
                Return "Invalid Email Address."

            Else
                Try
                    ' Disposing the message at the end of the Using block also disposes its
                    ' attachments, releasing the file.
                    Using Correo As New Net.Mail.MailMessage(From, [To], Suj, Message)
                        Dim File As New Net.Mail.Attachment(AttachmentPath)
                        Correo.Attachments.Add(File)
                        Correo.Bcc.Add(From)

                        Using servidor As New Net.Mail.SmtpClient
                            servidor.Host = "localhost"
                            servidor.Send(Correo)
                        End Using
                        Return ""
                    End Using
                Catch ex As Exception
                    Return ex.Message
                End Try
            End If
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Private Sub EmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailToolStripMenuItem.Click
        MsgBox("coming soon to a theather near you...")
    End Sub

    Private Sub Visualizar_Tactica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Visualizar_Tactica.Click
        'show markers tactic
        webBrowser.Document.InvokeScript("ShowMarkersTactic", {MY_TACTIC_ID, Nothing})
        ' The id is kept in the shared SelectecTacticID for use elsewhere.
        SelectecTacticID = MY_TACTIC_ID
    End Sub

    ''' <summary>
    ''' Centres the map on the current outlet; nothing happens when the outlet has no row in the
    ''' current tactic.
    ''' </summary>
    Private Sub MapaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MapaToolStripMenuItem.Click
        Dim Outlet As New DataTable
        Dim drVWOutl As DataRow
        Dim strQuery = "SELECT LONX_NUM, LATY_NUM from OUTL_TAC where OUTL_ID= " + (Estacion.ToString) + " and Tactic_ID=" + MY_TACTIC_ID.ToString + ";"
        Outlet = BD.queryDataTable(strQuery)
        If Outlet.Rows.Count > 0 Then
            drVWOutl = Outlet.Rows(0)
            Center_GMAP(drVWOutl("LONX_NUM"), drVWOutl("LATY_NUM"))
        End If


    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Hides tsmTA for other users, builds the tree sorted by date, then translates the text of
    ''' each Mi_MENU item and its sub-items. Every item and sub-item must be a ToolStripMenuItem,
    ''' because each one is cast directly.
    ''' </summary>
    Public Sub Ejecutar_Estrategia_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If Not ApplicationEmpresaUser = "BCG" Then
            tsmTA.Visible = False
        End If
        Load_Tree("TACTIC_DATE")

        For Each mnuItemTitle In Me.Mi_MENU.Items
            Dim item As ToolStripMenuItem = mnuItemTitle
            item.Text = Translated_Str(item.Text)

            For Each mnuItem In item.DropDownItems
                Dim item2 As ToolStripMenuItem = mnuItem
                item2.Text = Translated_Str(item2.Text)

            Next

        Next
        endLoadFormShowDialog(Me, BcgStyle1, components)
    End Sub

    Private Sub TSM_QUAD_ANALYSIS_TACTIC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSM_QUAD_ANALYSIS_TACTIC.Click
        'Load form
        With New frmQuadTM_Tactic1

            ._ini(MY_TACTIC_ID)
            .Show(Me)

        End With

    End Sub
    Private Sub TSM_QuadPositionList_Click(sender As Object, e As EventArgs) Handles TSM_QuadPositionList.Click
        With New frmQuadPPsositionList
            .ini(MY_TACTIC_ID, "MyQuad")
            .Show(Me)
        End With
    End Sub

    'verifica que no se empiece la ejecucion de otra tactica hasta que el primero haya termindo
    Public Function verifyRunningTactic() As Boolean
        ' Check-then-set on one SETTINGS flag shared by every user of the database: a positive
        ' value refuses, otherwise the flag is set to 1 and True is returned. The caller must set
        ' it back to 0, as runManyTactis does.
        If NZ(BD.QueryView("select RUNNNG_TACTIC from SETTINGS").Rows(0)(0), 0) > 0 Then
            MsgBox("Another user is running a tactic on this market." & vbCrLf & " Please wait untill that process finishes to run yours. " & vbCrLf & "Thanks for your patience...")
            Return (False)
        Else
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=1")
            Return (True)
        End If
    End Function
    Private Sub RunSelectedToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RunSelectedToolStripMenuItem1.Click
        messageError = ""
        If MessageBox.Show(Me, "Do you want to run these tactics?  ", "Running...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            If verifyRunningTactic() Then
                ' The counter reset and the gathering must come before runManyTactis, which uses
                ' the count to decide whether anything runs.
                countSelectedTactics = 0
                gTacticCheckNodeWhere = " ("
                For Each aNode As TreeNode In TreeView1.Nodes
                    GetSelectedNodesTactic(aNode.Nodes)
                Next

                runManyTactis()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Runs every checked tactic, or none when the count is 0, then clears the SETTINGS flag and
    ''' the shared progress controls in both branches.
    ''' </summary>
    Public Sub runManyTactis()

        If countSelectedTactics = 0 Then
            ' With no checked tactic nothing runs, but the flag set by verifyRunningTactic is
            ' still released.
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
            Cursor.Current = Cursors.Default
            MyProgessBarTactic = Nothing
            mystatusStripTactic = Nothing
            MsgBox("Finished")
        Else
            For Each aNode As TreeNode In TreeView1.Nodes
                GetSelectedNodesRun(aNode.Nodes)
            Next
            ' Released after the last tactic; a failing tactic does not stop the walk.
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
            MyProgessBarTactic = Nothing
            mystatusStripTactic = Nothing
            MsgBox("Finished")
        End If

    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Load_Tree("TACTIC_DATE")
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Only tactic nodes open the viewer; the two shared values are set before the form is
        ' created.
        If TreeView1.SelectedNode.Level = 3 Then
            Called_From_ProcessTactic = True
            Archivo_Source = TreeView1.SelectedNode.Text
            Dim Mytactic As New frmViewTactic
            Mytactic.ShowTacticForm(TreeView1.SelectedNode.Tag)
            Mytactic.Show()
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Looks the tactic up by the node's text, and only the first matching row is used.
        Dim dtTactic As DataTable = BD.QueryView("Select TACTIC_ID From TACTIC Where TACTIC_DESC ='" + EscapeSqlText(TreeView1.SelectedNode.Text) + "'")
        If dtTactic.Rows.Count > 0 Then
            webBrowser.Document.InvokeScript("ShowMarkersTactic", {dtTactic.Rows(0)(0)})
            SelectecTacticID = dtTactic.Rows(0)(0)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Runs the selected tactic straight from its Tag, independent of MY_TACTIC_ID.
        If TreeView1.SelectedNode.Level = 3 Then
            If MessageBox.Show(Me, "Do you want to run " + TreeView1.SelectedNode.Text, "Running...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                If verifyRunningTactic() Then
                    MyProgessBarTactic = ToolStripProgressBar1
                    mystatusStripTactic = ToolStripStatusLabel1
                    If Run_INI_Convenience_ratings(Me, MyProgessBarTactic, mystatusStripTactic, TreeView1.SelectedNode.Tag, False, My.Settings.ATCF, Language) Then
                    Else
                        MsgBox("Tactic did not execute properly...  Please review inputs and run it again.")
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub DistanceOverrideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDistanceOverride.Click

        Dim aTacticCR As New tacticCROverride
        aTacticCR.Ini_(MY_TACTIC_ID, Tactic_Name_Exe)
        aTacticCR.ShowDialog()

    End Sub

    Private Sub MarketAnalisysToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarketAnalisysToolStripMenuItem.Click

        Dim aMarketAnalisys As New TreeViewCSTtactic
        aMarketAnalisys.Ini_(MY_TACTIC_ID, Tactic_Name_Exe)
        aMarketAnalisys.Show()

    End Sub

    Private Sub DistanceFlushToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDistanceFlush.Click

        ' Deletes every CR row of the current tactic without asking for confirmation.
        BD.QueryDelete("delete from CR where tactic_id=" + MY_TACTIC_ID.ToString)
        MsgBox("Done")

    End Sub
#Region "Classes"

    ''' <summary>
    ''' Manejo de Ordenamiento/Sort
    ''' </summary>
    ''' <remarks></remarks>
    Friend Class TreeViewNodeComparer
        Implements IComparer

        ''' <summary>
        ''' Multiplier applied to String.Compare: 1 keeps ascending order, -1 reverses it.
        ''' </summary>
        Private lSortOrder As Integer = 1
        Private lNodeToSort As TreeNode

        Sub New(ByVal t As TreeNode)
            lSortOrder = 1 'default ascending order
            lNodeToSort = t 'node to sort
        End Sub

        Sub New(ByVal sortOrder As Integer, ByVal t As TreeNode)
            ' SortOrder.None (0) falls back to 1; any other value becomes the multiplier as given.
            If Not sortOrder = System.Windows.Forms.SortOrder.None Then
                lSortOrder = sortOrder
            Else
                lSortOrder = 1 'default
            End If
            lNodeToSort = t 'node to sort
        End Sub

        ''' <summary>
        ''' Only siblings whose parent is the target node are ordered by Text; every other pair
        ''' returns 1, the value of SortOrder.Ascending. Example with multiplier -1:
        ''' String.Compare("Alpha", "Beta") is negative, times -1 is positive, so "Beta" sorts
        ''' first.
        ''' </summary>
        Public Function Compare(ByVal x As Object,
                                ByVal y As Object) As Int32 _
                            Implements Collections.IComparer.Compare

            Dim iResult As Int32 = 0
            Dim tnX As TreeNode = DirectCast(x, TreeNode)
            Dim tnY As TreeNode = DirectCast(y, TreeNode)

            If tnX.Parent Is Nothing Or tnY.Parent Is Nothing Then
                iResult = SortOrder.Ascending
            ElseIf tnX.Parent.Equals(tnY.Parent) And tnX.Parent.Equals(lNodeToSort) Then
                iResult = lSortOrder * _
                          String.Compare(tnX.Text, tnY.Text)
            Else
                'se ejecuta el default 1 o ascendente
                iResult = SortOrder.Ascending
            End If
            Return iResult

        End Function
    End Class 'TreeViewNodeCompare

#End Region
End Class
