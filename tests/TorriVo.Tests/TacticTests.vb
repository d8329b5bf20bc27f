Imports System.Reflection
Imports TorriVo

''' <summary>
''' The tactic window and the tactic result screens, on a small market of three outlets (7101-7103,
''' brands TACBR1/TACBR2) and two tactics in folder TacFolder/TacSub: 7101 alters 7101 and adds 7103
''' as a new build, 7102 closes 7102.
''' </summary>
Public Class TacticTests
    ''' <summary>
    ''' Runs once, before the first test of the class, so every test shares these globals, the
    ''' seeded rows and one recording map browser. The MapBrowser put in Utilities2.webBrowser is
    ''' what MapCalls reads back, so map assertions see the calls the forms make.
    ''' </summary>
    Shared Sub New()
        MainModule.Model = "LAGAS"
        MainModule.Language = "English"
        MainModule.Market_Name = "TacMarket"
        ' Climbs five parent directories from the test binaries' base directory into the
        ' application's source Logos folder, so the path only resolves while the test output keeps
        ' that depth under the repository.
        MainModule.Logos_Dir = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../001_TorriVo/src/Logos/")
        Utilities2.webBrowser = New MapBrowser
        Utilities2.photoList = New ImageList
        ' Rows in the 7101-7199 id range are deleted before the inserts, so a second run starts
        ' from the same rows instead of adding to those a previous run left behind.
        For Each t In {"OUTL", "NEW_SITES"}
            BD.QueryDelete("DELETE FROM " & t & " WHERE OUTL_ID BETWEEN 7101 AND 7199")
        Next
        ' The tactic-keyed tables are cleared over the same id range; CR is included so the two
        ' seeded conversion rates are the only ones for tactic 7101.
        For Each t In {"TACTIC", "OUTL_TAC", "VVSR_TAC", "CR"}
            BD.QueryDelete("DELETE FROM " & t & " WHERE TACTIC_ID BETWEEN 7101 AND 7199")
        Next
        ' Outlet 7103's coordinates, 10.03 and -84.03, are the ones the map tests expect in
        ' CenterMap and as the centre of the trade area's four corners.
        BD.QueryInsert("INSERT INTO OUTL (OUTL_ID, OUTL_NAME, P1_BR_NAME, LATY_NUM, LONX_NUM, JEFE_ZONA_ID) VALUES (7101,'Tac Alpha','TACBR1',10.01,-84.01,1),(7102,'Tac Beta','TACBR2',10.02,-84.02,1),(7103,'Tac Gamma','TACBR1',10.03,-84.03,1)")
        BD.QueryInsert("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2, RAN) VALUES (7101,'TacTest One','TacFolder','TacSub',1),(7102,'TacTest Another','TacFolder','TacSub',1)")
        ' Tactic 7101 holds outlet 7101 as altered (type 1) and 7103 as a new build (type 2), and
        ' tactic 7102 holds 7102 as closed (type 3). These rows become the outlet nodes of the
        ' tactic tree, for example "Tac Alpha / 7101" and "Tac Gamma / 7103".
        BD.QueryInsert("INSERT INTO OUTL_TAC (TACTIC_ID, OUTL_ID, OUTL_NAME, P1_BR_NAME, LATY_NUM, LONX_NUM, JEFE_ZONA_ID, Tac_Type) VALUES (7101,7101,'Tac Alpha','TACBR1',10.01,-84.01,1,1),(7101,7103,'Tac Gamma','TACBR1',10.03,-84.03,1,2),(7102,7102,'Tac Beta','TACBR2',10.02,-84.02,1,3)")
        ' Tac_Type 0 is an outlet the tactic leaves as it is (B), 1 altered, 2 new build, 3 closed.
        BD.QueryInsert("INSERT INTO VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, Tac_Type, OUTL_NAME, BR_NAME, LATY_NUM, LONX_NUM, Survey_Vol, LOC_VOL, CALC_VOL, CALC_AFT_CIERRE, Diff) VALUES " &
                       "(7101,7101,1,1,'Tac Alpha','TACBR1',10.01,-84.01,1000,1200,900,900,-100),(7101,7102,1,0,'Tac Beta','TACBR2',10.02,-84.02,1000,800,1000,1000,0)," &
                       "(7101,7103,1,2,'Tac Gamma','TACBR1',10.03,-84.03,0,700,500,500,500),(7101,7103,2,2,'Tac Gamma','TACBR1',10.03,-84.03,0,300,200,200,200)," &
                       "(7102,7101,1,1,'Tac Alpha','TACBR1',10.01,-84.01,1000,1200,1100,1100,100),(7102,7102,1,3,'Tac Beta','TACBR2',10.02,-84.02,1000,800,0,0,-1000)")
        ' One 1.5 rate in each direction between 7101 and 7103. The override tests expect exactly
        ' two rows and restore both afterwards.
        BD.QueryInsert("INSERT INTO CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE) VALUES (7101,7101,7103,1.5),(7101,7103,7101,1.5)")
        ' The base case (tactic 0) that the result views compare against: the sample market's, as loaded.
        BD.QueryDelete("DELETE FROM VVSR_TAC WHERE TACTIC_ID=0")
        ' SELECT * relies on VVSR and VVSR_TAC having the same columns in the same order. The
        ' DELETE just before keeps a rerun from doubling the base case rows.
        BD.QueryInsert("INSERT INTO VVSR_TAC SELECT * FROM VVSR")
    End Sub

    ''' <summary>
    ''' Invokes a handler by name, private ones included, with a Nothing sender and EventArgs.Empty
    ''' when no arguments are given. Reflection wraps any exception the handler throws in a
    ''' TargetInvocationException, which is why the import test reads InnerException. A name that
    ''' does not exist makes GetMethod return Nothing and the call fail.
    ''' </summary>
    Private Shared Sub Run(target As Object, handler As String, Optional e As EventArgs = Nothing)
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, {Nothing, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row. A query that returns no rows fails here instead
    ''' of yielding Nothing.
    ''' </summary>
    Private Shared Function Value(sql As String) As Object
        Return BD.QueryView(sql).Rows(0)(0)
    End Function

    ''' <summary>
    ''' Skips the grid's new-row placeholder. Convert.ToString turns Nothing and DBNull into "", so
    ''' a missing value compares as an empty string; the before volume of a brand missing from the
    ''' base case reads as "/1400".
    ''' </summary>
    Private Shared Function Column(grid As DataGridView, name As String) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(name).Value)).ToList
    End Function

    ''' <summary>
    ''' The main window is built only on first use, by Menu or by the new-sites test, and then
    ''' shared by every later test.
    ''' </summary>
    Private Shared ReadOnly browser As New Lazy(Of DORVANEXBrowser)(Function() New DORVANEXBrowser())

    ''' <summary>Chooses an item of the main window's menus (runs its handler), as the user does.</summary>
    Private Shared Sub Menu(handler As String)
        Run(browser.Value, handler)
    End Sub

    ''' <summary>
    ''' Show makes the form's Load logic run, which fills the tree the helpers search. Each test
    ''' closes its own window.
    ''' </summary>
    Private Shared Function Window() As Ejecutar_Estrategia
        Dim w As New Ejecutar_Estrategia
        w.Show()
        Return w
    End Function

    ''' <summary>
    ''' Walks the tree depth first, yielding each parent before its children, so every level is
    ''' searched, not only the roots.
    ''' </summary>
    Private Shared Iterator Function All(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        For Each n As TreeNode In nodes
            Yield n
            For Each c In All(n.Nodes)
                Yield c
            Next
        Next
    End Function

    ''' <summary>
    ''' Returns the first node in that order whose text matches exactly. First throws when nothing
    ''' matches, which makes a missing tactic fail the test at once.
    ''' </summary>
    Private Shared Function Node(w As Ejecutar_Estrategia, text As String) As TreeNode
        Return All(w.TreeView1.Nodes).First(Function(n) n.Text = text)
    End Function

    ''' <summary>Clicks a tree node, as the user does before choosing a command of its menu.</summary>
    Private Shared Sub Click(w As Ejecutar_Estrategia, n As TreeNode, Optional button As MouseButtons = MouseButtons.Right)
        ' The right button is the default, as for opening a context menu; the click count is 1 and
        ' the coordinates are zero.
        Run(w, "TreeView1_NodeMouseClick", New TreeNodeMouseClickEventArgs(n, button, 1, 0, 0))
    End Sub

    ''' <summary>Types text into the InputBox that action opens and presses OK.</summary>
    Private Shared Sub Input(action As Action, text As String)
        ' The callback fills the first TextBox of the dialog and clicks the button whose text is
        ' "OK".
        Dialogs.WhenOpen(Of Form)(action, Sub(f)
                                      f.Controls.OfType(Of TextBox).First().Text = text
                                      f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                  End Sub)
    End Sub

    ''' <summary>
    ''' Takes the last open form of the type, so the form just opened is chosen over one of the same
    ''' type that an earlier test may still have open.
    ''' </summary>
    Private Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    Private Shared Function MapCalls() As List(Of String)
        ' Formats each recorded call as Key(arguments joined by commas).
        ' "ShowMarkersTactic(7101,)" is therefore a call whose second argument is empty.
        Return Utilities2.webBrowser.Document.Calls.Select(Function(c) c.Key & "(" & String.Join(",", c.Value) & ")").ToList
    End Function

    <Fact>
    Public Sub TacticTreeHoldsFoldersTacticsAndOutletsInTheChosenOrder()
        Dim w = Window()
        Dim tactic = Node(w, "TacTest One")
        ' The tactic sits at level 3 under its subfolder (2) and folder (1), so the tree has one
        ' more level above the folders.
        Assert.Equal({3, 2, 1}, {tactic.Level, tactic.Parent.Level, tactic.Parent.Parent.Level})
        Assert.Equal("TacFolder\TacSub", tactic.Parent.Parent.Text & "\" & tactic.Parent.Text)
        Assert.Equal({"Tac Alpha / 7101", "Tac Gamma / 7103"}, tactic.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        ' mine is a function, so the tree is queried again after each sort. Filtering to the two
        ' test tactics keeps other tactics in the shared database out of the order being checked.
        Dim mine = Function() Node(w, "TacSub").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).Where(Function(t) t = "TacTest One" Or t = "TacTest Another")
        Run(w, "NameToolStripMenuItem_Click")
        ' Sorting by name puts "Another" before "One"; sorting by id then restores 7101 before
        ' 7102.
        Assert.Equal({"TacTest Another", "TacTest One"}, mine())
        Run(w, "TacticIDToolStripMenuItem_Click")
        Assert.Equal({"TacTest One", "TacTest Another"}, mine())
        Run(w, "OnToolStripMenuItem_Click")
        Assert.True(w.TreeView1.CheckBoxes)
        w.Close()
    End Sub

    <Fact>
    Public Sub RenameChangesTheTacticName()
        Dim w = Window()
        Click(w, Node(w, "TacTest Another"))
        ' The Yes answer goes to the confirmation that follows the name prompt. The node's Tag
        ' keeps the integer tactic id, 7102.
        Dialogs.Answer(Sub() Input(Sub() Run(w, "CambiarNombreToolStripMenuItem1_Click"), "TacTest Renamed"), DialogResult.Yes)
        Assert.Equal("TacTest Renamed", Value("SELECT TACTIC_DESC FROM TACTIC WHERE TACTIC_ID=7102"))
        Assert.Equal(7102, Node(w, "TacTest Renamed").Tag)
        ' The database is shared by all the tests, so the name is restored for the tests that look
        ' the tactic up by "TacTest Another".
        BD.QueryUpdate("UPDATE TACTIC SET TACTIC_DESC='TacTest Another' WHERE TACTIC_ID=7102")
        w.Close()
    End Sub

    <Fact>
    Public Sub CopyOfATacticCopiesItsOutletsIntoItsFolder()
        Dim w = Window()
        Click(w, Node(w, "TacTest One"))
        Dialogs.Answer(Sub() Input(Sub() Run(w, "CopiarToolStripMenuItem1_Click"), "TacTest Copy"))
        ' The copy's id is found by name and folder, since the new id is not known in advance.
        Dim id = Value("SELECT TACTIC_ID FROM TACTIC WHERE TACTIC_DESC='TacTest Copy' AND LEVEL1='TacFolder' AND LEVEL2='TacSub'")
        ' GROUP_CONCAT with ORDER BY gives "7101,7103" whatever order the rows were copied in.
        Assert.Equal("7101,7103", Value("SELECT GROUP_CONCAT(OUTL_ID ORDER BY OUTL_ID) FROM OUTL_TAC WHERE TACTIC_ID=" & id))
        Assert.Equal(2, Node(w, "TacTest Copy").Nodes.Count)
        BD.QueryDelete("DELETE FROM OUTL_TAC WHERE TACTIC_ID=" & id)
        BD.QueryDelete("DELETE FROM TACTIC WHERE TACTIC_ID=" & id)
        w.Close()
    End Sub

    <Fact>
    Public Sub DeleteOfATacticRemovesItsOutletsAndResults()
        ' The test seeds its own tactic, 7150, inside the range the constructor clears, so the
        ' deletion never touches the shared tactics 7101 and 7102.
        BD.QueryInsert("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2) VALUES (7150,'TacTest Doomed','TacFolder','TacSub')")
        BD.QueryInsert("INSERT INTO OUTL_TAC (TACTIC_ID, OUTL_ID, OUTL_NAME) VALUES (7150,7101,'Tac Alpha')")
        BD.QueryInsert("INSERT INTO VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod) VALUES (7150,7101,1)")
        Dim w = Window()
        Click(w, Node(w, "TacTest Doomed"))
        Dialogs.Answer(Sub() Run(w, "EliminarToolStripMenuItem1_Click"), DialogResult.Yes)
        ' The three counts are added together, so any row left in any of the tables makes the sum
        ' non-zero.
        Assert.Equal(0, CInt(Value("SELECT (SELECT count(*) FROM TACTIC WHERE TACTIC_ID=7150)+(SELECT count(*) FROM OUTL_TAC WHERE TACTIC_ID=7150)+(SELECT count(*) FROM VVSR_TAC WHERE TACTIC_ID=7150)")))
        Assert.DoesNotContain("TacTest Doomed", All(w.TreeView1.Nodes).Select(Function(n) n.Text))
        w.Close()
    End Sub

    <Fact>
    Public Sub AStoreIsCopiedPastedIntoAnotherTacticAndDeleted()
        Dim w = Window()
        ' Node 0 of tactic 7101 is outlet 7101, Tac Alpha, which is the row copied.
        Click(w, Node(w, "TacTest One").Nodes(0))
        Run(w, "COPYOUTLToolStripMenuItem_Click")
        Click(w, Node(w, "TacTest Another"))
        Dialogs.Answer(Sub() Run(w, "PegarOUTLToolStripMenuItem_Click"))
        Assert.Equal("Tac Alpha", Value("SELECT OUTL_NAME FROM OUTL_TAC WHERE TACTIC_ID=7102 AND OUTL_ID=7101"))
        ' Outlet nodes keep their id in Tag as the string "7101", while tactic nodes keep an
        ' integer.
        Dim pasted = Node(w, "TacTest Another").Nodes.Cast(Of TreeNode).First(Function(n) n.Tag = "7101")
        Click(w, pasted)
        ' Deleting the pasted outlet leaves tactic 7102 with only its seeded closed outlet.
        Dialogs.Answer(Sub() Run(w, "DeleteOUTLToolStripMenuItem_Click"), DialogResult.Yes)
        Assert.Equal(0, CInt(Value("SELECT count(*) FROM OUTL_TAC WHERE TACTIC_ID=7102 AND OUTL_ID=7101")))
        w.Close()
    End Sub

    <Fact>
    Public Sub ChangeFolderMovesTheTactic()
        Dim w = Window()
        Click(w, Node(w, "TacTest Another"))
        Dialogs.WhenOpen(Of frmTacticChangeFolder)(Sub() Run(w, "ChangeFolderToolStripMenuItem_Click"),
                                           Sub(f)
                                               f.cboFolder.Text = "TacMoved"
                                               f.cboSubfolder.Text = "Sub2"
                                               f.Save.PerformClick()
                                           End Sub)
        ' Both the database and the tree are checked; the node has to move under the new "Sub2"
        ' subfolder.
        Assert.Equal("TacMoved/Sub2", Value("SELECT CONCAT(LEVEL1,'/',LEVEL2) FROM TACTIC WHERE TACTIC_ID=7102"))
        Assert.Equal("Sub2", Node(w, "TacTest Another").Parent.Text)
        ' The original folders are written back for the other tests.
        BD.QueryUpdate("UPDATE TACTIC SET LEVEL1='TacFolder', LEVEL2='TacSub' WHERE TACTIC_ID=7102")
        w.Close()
    End Sub

    <Fact>
    Public Sub AlterTacticAndTacticChangesOpenTheOutletRecordOfTheTactic()
        Dim w = Window()
        Click(w, Node(w, "TacTest One").Nodes(0))
        ' Each command opens its own form; Answer takes care of any prompt on the way.
        Dialogs.Answer(Sub() Run(w, "EditarToolStripMenuItem_Click"))
        Dialogs.Answer(Sub() Run(w, "TacticChangesToolStripMenuItem_Click"))
        For Each f As Form In {Opened(Of frmGasLat)(), Opened(Of frmOnePAGER)()}
            ' myTacticID and myOutlID are private fields, read through reflection. Both are 7101
            ' because outlet node 0 of tactic 7101 is outlet 7101.
            Dim field = Function(name As String) f.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
            Assert.Equal({7101, 7101}, {field("myTacticID"), field("myOutlID")})
            f.Close()
        Next
        w.Close()
    End Sub

    <Fact>
    Public Sub VisualizeAndMapShowTheTacticOnTheMap()
        Dim w = Window()
        ' The record is cleared so the assertion sees only the calls of this test, in order.
        Utilities2.webBrowser.Document.Calls.Clear()
        Click(w, Node(w, "TacTest One"))
        ' Showing the tactic gives ShowMarkersTactic(7101,). Mapping outlet node 1, 7103, then
        ' centres the map on its seeded coordinates.
        Run(w, "Visualizar_Tactica_Click")
        Click(w, Node(w, "TacTest One").Nodes(1))
        Run(w, "MapaToolStripMenuItem_Click")
        ' Display selection in map: the new builds of the checked tactics.
        Run(w, "OnToolStripMenuItem_Click")
        Node(w, "TacTest One").Checked = True
        ' Plotting the checked tactics gives ShowMarkersTactic with -2. The WHERE clause it leaves
        ' in gTacticCheckNodeWhere selects tactic 7101's Tac_type 2 rows, its new builds.
        Run(w, "PlotarEnMapaToolStripMenuItem_Click")
        Assert.Equal({"ShowMarkersTactic(7101,)", "CenterMap(10.03,-84.03)", "ShowMarkersTactic(-2,)"}, MapCalls())
        Assert.Equal(" ( TACTIC_ID = 7101 ) and Tac_type=2 ", MainModule.gTacticCheckNodeWhere)
        Assert.Equal(7101, Util_Functions.SelectecTacticID)
        w.Close()
    End Sub

    <Fact>
    Public Sub ViewResultsShowsTheTacticAgainstTheBaseCase()
        Dim w = Window()
        w.TreeView1.SelectedNode = Node(w, "TacTest One")
        ' The button opens the results form for the selected node, so SelectedNode is set instead
        ' of simulating a click.
        Dialogs.Answer(Sub() Run(w, "ToolStripButton2_Click"))
        Dim f = Opened(Of frmViewTactic)()
        ' The tick handler is run directly instead of waiting for the timer to fire.
        Run(f, "Timer1_Tick")
        Assert.Equal("Tactic Results: TacTest One", f.Text)
        Assert.Equal("7101", f.cboTactic.SelectedValue)
        ' The new build first, then the altered outlet; the unchanged 7102 is left out.
        Assert.Equal({"7103", "7101"}, Column(f.DataGridView1, "STORE"))
        ' 500 is new build 7103's Diff and -100 is outlet 7101's, both from the seeded tactic 7101
        ' gasoline rows.
        Assert.Equal({"500", "-100"}, Column(f.DataGridView1, "Diff"))
        f.Close()
        w.Close()
    End Sub

    ''' <summary>Tactic > View Results for tactic 7101, gasoline, in the view given.</summary>
    Private Shared Function Results(view As Func(Of frmViewTactic, RadioButton)) As frmViewTactic
        ' Opens the results form through the main window's menu, as the user does, instead of
        ' creating it directly.
        Menu("ViewResultsToolStripMenuItem_Click")
        Dim f = Opened(Of frmViewTactic)()
        f.cboTactic.SelectedValue = "7101"
        f.cboProduct.SelectedValue = "1"
        view(f).Checked = True
        Dialogs.Shown.Clear()
        ' Dialogs.Shown is cleared first, so the empty check below fails on any message shown
        ' while the query runs.
        Dialogs.Answer(Sub() Run(f, "Button1_Click"))
        Assert.Empty(Dialogs.Shown)
        Return f
    End Function

    Private Shared Function Cells(grid As DataGridView, brand As String, ParamArray names() As String) As IEnumerable(Of Double)
        ' When the grid has a "T Oper" column, a brand has one row per type of operation and only
        ' its "All" row is used. Otherwise the brand's first row is taken.
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Brand").Value = brand AndAlso (Not grid.Columns.Contains("T Oper") OrElse Convert.ToString(r.Cells("T Oper").Value) = "All"))
        ' Values are rounded to two places, so the expected numbers are written as 58.33 and 0.88.
        Return names.Select(Function(c) Math.Round(CDbl(row.Cells(c).Value), 2))
    End Function

    <Fact>
    Public Sub ResultSharesAreBrandVolumeAndSitesOverTheTacticMarket()
        Dim f = Results(Function(v) v.rbShares)
        ' TACBR1 after tactic 7101: 2 of 3 outlets, 1400 of 2400; it is not in the base case.
        Assert.Equal({2.0, 2, 58.33, 66.67, 0.88}, Cells(f.DataGridView1, "TACBR1", "N EDS", "EDS Diff", "MS", "OS", "ME"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ResultNetworkEffectsCompareTheBrandBeforeAndAfter()
        Dim f = Results(Function(v) v.rbNEB)
        ' Average volume after is 1400 / 2 = 700. 0.87 matches 58.33 over 66.67, that is 0.8749,
        ' rounded.
        Assert.Equal({2.0, 1400, 700, 58.33, 66.67, 0.87}, Cells(f.DataGridView1, "TACBR1", "EDS Aft", "Tot Vol Aft", "Avg Vol Aft", "MS Aft", "OS Aft", "ME Aft"))
        ' The market row counts every type of operation, also one without a label (the new builds' 0).
        Dim market = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Brand").Value = "MARKET")
        ' The 3 outlets and 2400 are 900 + 1000 + 500 after the tactic.
        Assert.Equal({3.0, 2400}, {CDbl(market.Cells("EDS Aft").Value), CDbl(market.Cells("Tot Vol Aft").Value)})
        ' An outlet that sells nothing after the tactic (its model volume kept) is not counted after it.
        BD.QueryUpdate("UPDATE VVSR_TAC SET CALC_AFT_CIERRE=0 WHERE TACTIC_ID=7101 AND OUTL_ID=7102")
        Dialogs.Answer(Sub() Run(f, "Button1_Click"))
        ' The seeded value is restored straight after the run; the grid keeps the result of that
        ' run.
        BD.QueryUpdate("UPDATE VVSR_TAC SET CALC_AFT_CIERRE=CALC_VOL WHERE TACTIC_ID=7101 AND OUTL_ID=7102")
        ' 7102 is TACBR2's only outlet in tactic 7101, so the brand drops out once that outlet
        ' sells nothing.
        Assert.DoesNotContain("TACBR2", Column(f.DataGridView1, "Brand"))
        ' Gasoline and diesel together, whose query has no ME columns: the grid still fills, the base
        ' case volumes before and the tactic's after, per product. CIMA's outlet is kept as it is.
        f.cboProduct.SelectedValue = "5"
        ' The CIMA rows are copied from the base case with their after volume set equal to their
        ' before volume.
        BD.QueryInsert("INSERT INTO VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, BR_NAME, TYPE_OF_OPERATION, CALC_VOL, CALC_AFT_CIERRE) SELECT 7101, OUTL_ID, Ref_Prod, BR_NAME, TYPE_OF_OPERATION, CALC_VOL, CALC_VOL FROM VVSR_TAC WHERE TACTIC_ID=0 AND BR_NAME='CIMA'")
        Dialogs.Answer(Sub() Run(f, "Button1_Click"))
        BD.QueryDelete("DELETE FROM VVSR_TAC WHERE TACTIC_ID=7101 AND BR_NAME='CIMA'")
        Assert.Empty(Dialogs.Shown)
        ' Sorting the strings ordinally puts "/1400" before "/200". The empty part before the
        ' slash is TACBR1's missing base case volume.
        Dim vols = Function(brand As String) f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells("Brand").Value = brand).Select(Function(r) Convert.ToString(r.Cells("Tot Vol Bef").Value) & "/" & Convert.ToString(r.Cells("Tot Vol Aft").Value)).OrderBy(Function(v) v)
        Assert.Equal({"20200/20200", "5500/5500"}, vols("CIMA"))
        Assert.Equal({"/1400", "/200"}, vols("TACBR1"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ResultOutletsAreDrawnAsAnAreaOnTheMapAndSaved()
        ' The first row of the volumes view is the new build 7103.
        Dim f = Results(Function(v) v.rbVols_Vars)
        f.chbSelect.Checked = True
        f.DataGridView1.Rows(0).Cells("Select").Value = 1
        Utilities2.webBrowser.Document.Calls.Clear()
        Dialogs.Shown.Clear()
        Dialogs.Answer(Sub() Run(f, "butDrawSelectedZone_Click"))
        ' The first row is the new build 7103: four corners around it, the area and the zoom.
        Assert.Equal(6, MapCalls().Where(Function(c) c.StartsWith("PriceZonesChargePoints(10.0") Or c.StartsWith("TA_CR_Show(3,7101") Or c = "zoomToPolyPtsHull()").Count)
        Run(f, "butSave_Click")
        Dim save = Opened(Of frmSavePolygonos)()
        ' Opening the save form hides the form's own save button.
        Assert.False(f.butSave.Visible)
        save.Close()
        ' Gasoline and diesel together: the zone is drawn from the outlet's rows of both products.
        f.cboProduct.SelectedValue = "5"
        ' The grid is refilled for the product change, and its selection is lost, so Select is
        ' checked and marked again before drawing.
        Dialogs.Answer(Sub() Run(f, "Button1_Click"))
        f.chbSelect.Checked = True
        f.DataGridView1.Rows(0).Cells("Select").Value = 1
        Utilities2.webBrowser.Document.Calls.Clear()
        Dialogs.Answer(Sub() Run(f, "butDrawSelectedZone_Click"))
        Assert.Contains("zoomToPolyPtsHull()", MapCalls())
        f.Close()
    End Sub

    <Fact>
    Public Sub ResultGridIsCopiedAsAnImageAndPrinted()
        Dim f = Results(Function(v) v.rbVols_Vars)
        ' Copying puts an image of the grid on the clipboard.
        Run(f, "Button2_Click_1")
        Assert.True(Clipboard.ContainsImage())
        ' No printer here, so the page the preview would show is drawn on a bitmap.
        Dim title As String = Nothing, more As Boolean = True, ink As Integer
        Dialogs.Answer(Sub() Dialogs.WhenOpen(Of PrintPreviewDialog)(Sub() f.Button3.PerformClick(),
                                                            Sub(p)
                                                                title = p.Document.DocumentName
                                                                ' The page is 1100 by 850 with 50-pixel margins.
                                                                ' OnPrintPage is protected, so it is invoked through
                                                                ' reflection with hand-built event arguments.
                                                                Using page As New Bitmap(1100, 850), g = Graphics.FromImage(page)
                                                                    g.Clear(Color.White)
                                                                    Dim e As New Drawing.Printing.PrintPageEventArgs(g, New Rectangle(50, 50, 1000, 750), New Rectangle(0, 0, 1100, 850), Nothing)
                                                                    p.Document.GetType().GetMethod("OnPrintPage", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(p.Document, {e})
                                                                    more = e.HasMorePages
                                                                    ' Samples 100 pixels along y = 95, from x = 60 to x
                                                                    ' = 951 in steps of 9, and counts those that are not
                                                                    ' white.
                                                                    ink = Enumerable.Range(0, 100).Count(Function(y) page.GetPixel(60 + y * 9, 95).ToArgb <> Color.White.ToArgb)
                                                                End Using
                                                                ' Cancelling closes the preview without printing.
                                                                p.DialogResult = DialogResult.Cancel
                                                            End Sub))
        Assert.Equal(f.Text, title)
        ' HasMorePages false means the seeded result fits on one page.
        Assert.False(more)
        Assert.True(ink > 0)
        ' The print button only prints: the form's Excel routine, which would say where it saved the
        ' sheet, is joined to no control.
        Assert.Empty(Dialogs.Shown)
        f.Close()
    End Sub

    <Fact>
    Public Sub GraphResultsChartsTheVolumeStepsOfAnOutlet()
        Dim w = Window()
        Click(w, Node(w, "TacTest One").Nodes(0))
        ' Opens the graph for outlet 7101 of tactic 7101; the tick handler is then run directly to
        ' fill it.
        Run(w, "tsmGraphResults_Click")
        Dim f = Opened(Of frmGraphTacticResults)()
        Run(f, "Timer1_Tick")
        Dim pane = f.zg1.GraphPane
        Assert.Equal({"Loc", "Inver", "Brand", "Price", "Oper", "Real"}, pane.CurveList.Select(Function(c) c.Label.Text))
        ' 900 is outlet 7101's seeded volume in tactic 7101 for gasoline.
        Assert.Equal(900, pane.CurveList("Real").Points(0).Y)
        f.Close()
        w.Close()
    End Sub

    <Fact>
    Public Sub LocationAndRealChartTheNewBuildsOfTheCheckedTactics()
        Dim w = Window()
        Run(w, "OnToolStripMenuItem_Click")
        Node(w, "TacTest One").Checked = True
        Run(w, "LocationToolStripMenuItem_Click")
        Run(w, "RealToolStripMenuItem_Click")
        ' The forms are in the order they were opened, location chart first and the real chart
        ' second.
        Dim charts = Application.OpenForms.OfType(Of frmGraphicStrategia).ToList
        ' New build 7103: location volume 700 gasoline and 300 diesel, actual 500 and 200.
        Assert.Equal({700.0, 300, 500, 200}, charts.SelectMany(Function(c) c.zg1.MasterPane.PaneList(0).CurveList.Select(Function(k) k.Points(0).Y)))
        ' The axis label joins the tactic id, 7101, with the new build's outlet name.
        Assert.Equal("7101-Tac Gamma", charts(0).zg1.MasterPane.PaneList(0).XAxis.Scale.TextLabels(0))
        charts.ForEach(Sub(c) c.Close())
        w.Close()
    End Sub

    <Fact>
    Public Sub TacticSummarySumsNewBuildsAndTheOthersChange()
        Dim w = Window()
        Run(w, "OnToolStripMenuItem_Click")
        Node(w, "TacTest One").Checked = True
        Run(w, "TacticSummaryToolStripMenuItem_Click")
        Dim f = Opened(Of FRM_NB_SUMMARY)()
        Dim gas = f.DataGridView1.Rows(0)
        ' There is one row per product, and the first row is gasoline.
        Assert.Equal(2, f.DataGridView1.RowCount)
        ' One new build, 7103, with 500. The other outlets change by -100 + 0 = -100, so the net
        ' is 500 - 100 = 400.
        Assert.Equal({1.0, 500, -100, 400}, {"N NB", "NB Vol", "Others Diff", "Net Vol"}.Select(Function(c) CDbl(gas.Cells(c).Value)))
        f.Close()
        w.Close()
    End Sub

    <Fact>
    Public Sub QuadAnalysisPlotsTheTacticOutletsOfTheZone()
        Dim w = Window()
        Click(w, Node(w, "TacTest One"))
        Run(w, "TSM_QUAD_ANALYSIS_TACTIC_Click")
        Dim f = Opened(Of frmQuadTM_Tactic1)()
        f.cboProducto.SelectedValue = "5"
        ' Product 5 is gasoline and diesel together.
        f.cboTM.SelectedValue = "1"
        Dialogs.Answer(Sub() Run(f, "Button1_Click"))
        ' The outlet curve's label starts with a space, and each point carries its outlet id in
        ' Tag.
        Dim outlets = f.zg1.GraphPane.CurveList.Where(Function(c) c.Label.Text = " Dealer Blue").SelectMany(Function(c) Enumerable.Range(0, c.NPts).Select(Function(i) c.Points(i)))
        ' Gas and diesel summed per outlet of the tactic: 7103 has 500 + 200 actual volume.
        Assert.Contains(outlets, Function(p) CStr(p.Tag) = "7103" AndAlso p.Y = 700 AndAlso p.X = 1000)
        f.Close()
        w.Close()
    End Sub

    <Fact>
    Public Sub QuadPositionListPlacesEachOutletAgainstTheAverage()
        Dim w = Window()
        Click(w, Node(w, "TacTest One"))
        Run(w, "TSM_QuadPositionList_Click")
        Dim f = Opened(Of frmQuadPPsositionList)()
        ' Average actual volume in tactic 7101: 800 for gasoline, 200 for diesel.
        Assert.Equal({"7101", "7102", "7103", "7103"}, Column(f.DataGridView1, "OUTL_ID"))
        ' Outlet 7101, at 900, is above the gasoline average of 800 and outlet 7103, at 500, is
        ' below it, matching "HP & HP" and "LP & LP".
        Assert.Equal({"HP & HP", "HP & LP", "LP & LP", "LP & HP"}, Column(f.DataGridView1, "Position"))
        f.Close()
        w.Close()
    End Sub

    <Fact>
    Public Sub DistanceOverrideWritesTheOverrideBothWaysAndFlushDeletesTheDistances()
        Dim w = Window()
        Click(w, Node(w, "TacTest One"))
        Dialogs.WhenOpen(Of tacticCROverride)(Sub() Run(w, "DistanceOverrideToolStripMenuItem_Click"),
                                      Sub(f)
                                          ' The override is set before the end-of-edit handler
                                          ' runs for column 3 of row 0, as when the user leaves
                                          ' the cell.
                                          f.DataGridView1.Rows(0).Cells("Override").Value = 0.8
                                          Run(f, "DataGridView1_CellEndEdit", New DataGridViewCellEventArgs(3, 0))
                                          f.SaveOverrideToolStripMenuItem.PerformClick()
                                          f.Close()
                                      End Sub)
        ' Saving writes 0.8 into both directions' rows, so two rows match, and CONV_RATE keeps its
        ' 1.5.
        Assert.Equal(2, CInt(Value("SELECT count(*) FROM CR WHERE TACTIC_ID=7101 AND OVR_CR=0.8 AND CONV_RATE=1.5")))
        Dialogs.Answer(Sub() Run(w, "DistanceFlushToolStripMenuItem_Click"))
        Assert.Equal(0, CInt(Value("SELECT count(*) FROM CR WHERE TACTIC_ID=7101")))
        ' The flush removed the seeded rates, so they are inserted again for the other tests.
        BD.QueryInsert("INSERT INTO CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE) VALUES (7101,7101,7103,1.5),(7101,7103,7101,1.5)")
        w.Close()
    End Sub

    <Fact>
    Public Sub TacticAnalysisTreeShowsBrandsAndOutlets()
        Dim w = Window()
        Click(w, Node(w, "TacTest One"))
        Run(w, "MarketAnalisysToolStripMenuItem_Click")
        Dim f = Opened(Of TreeViewCSTtactic)()
        Dim root = f.TreeView1.Nodes(0)
        ' The analysis tree lists MARKET and then one node per brand of the tactic, each brand
        ' holding its outlets as "id/name".
        Assert.Equal({"MARKET", "TACBR1", "TACBR2"}, root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.Equal({"7101/Tac Alpha", "7103/Tac Gamma"}, root.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Run(f, "TreeView1_NodeMouseClick", New TreeNodeMouseClickEventArgs(root, MouseButtons.Left, 1, 0, 0))
        Dim br1 = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Brand").Value = "TACBR1")
        ' 1400 is TACBR1's 900 + 500 after tactic 7101.
        Assert.Equal(1400, CInt(br1.Cells("Tot Vol").Value))
        f.Close()
        w.Close()
    End Sub

    <Fact>
    Public Sub TradeAreaOfTheTopEightyPercentIsDrawnSavedAndCleared()
        Dim w = Window()
        Click(w, Node(w, "TacTest One"))
        Utilities2.webBrowser.Document.Calls.Clear()
        Run(w, "ViewAreaTop60ToolStripMenuItem_Click")
        ' Diffs 500, 0 and -100: the loss is 100, and 500 alone passes 80 % of it, so one outlet.
        Assert.Equal({"PriceZonesClear()", "clearOverlayperimeterCircle()", "PriceZonesChargePoints(10.0295,-84.0305,0)", "PriceZonesChargePoints(10.0305,-84.0295,1)",
                      "PriceZonesChargePoints(10.0295,-84.0295,2)", "PriceZonesChargePoints(10.0305,-84.0305,3)", "TA_CR_Show(3,7101,TACTIC: TacTest One," & TorriVo.My.MySettings.Default.TA_Color & ",)",
                      "zoomToPolyPtsHull()"}, MapCalls())
        Dialogs.WhenOpen(Of frmSavePolygonos)(Sub() Run(w, "SaveToolStripMenuItem_Click"),
                                      Sub(f)
                                          f.txtName.Text = "TacArea"
                                          f.Button1.PerformClick()
                                      End Sub)
        ' The last recorded call saves the polygon under the AREA_ID the form stored for
        ' "TacArea".
        Assert.Equal("SavePoly(" & Value("SELECT AREA_ID FROM AREAS WHERE Area_Name='TacArea'").ToString & ",)", MapCalls.Last)
        Run(w, "ClearToolStripMenuItem_Click")
        ' Clearing the area sends the same two calls that begin every drawing.
        Assert.Equal({"PriceZonesClear()", "clearOverlayperimeterCircle()"}, MapCalls.Skip(MapCalls.Count - 2))
        w.Close()
    End Sub

    <Fact>
    Public Sub EmailSaysItIsComing()
        Dim w = Window()
        Dialogs.Shown.Clear()
        Dialogs.Answer(Sub() Run(w, "EmailToolStripMenuItem_Click"))
        ' Single fails unless exactly one message was shown.
        Assert.Contains("coming soon", Dialogs.Shown.Single)
        w.Close()
    End Sub

    <Fact>
    Public Sub CompareTacticsShowsTheDifferenceAndExportsIt()
        Menu("CompareTacticRptToolStripMenuItem_Click")
        Dim f = Opened(Of frmTacCompare)()
        f.cboTactic1.SelectedValue = "7101"
        f.cboTactic2.SelectedValue = "7102"
        f.cboProduct.SelectedValue = "1"
        Dialogs.Shown.Clear()
        Dialogs.Answer(Sub() Run(f, "Button1_Click"))
        Assert.Empty(Dialogs.Shown)
        Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("EDS").Value = 7101)
        ' 200 is the difference between outlet 7101's 1100 in tactic 7102 and its 900 in tactic
        ' 7101.
        Assert.Equal(200, CInt(row.Cells("Tactic Volume").Value))
        Dim file = "C:\DORVANEX\DORVANEX.xlsx"
        ' The file is deleted first, so the read below sees only this export. Its contents are
        ' read as tab-separated text.
        IO.File.Delete(file)
        Dialogs.Answer(Sub() f.Button3.PerformClick())
        Assert.Contains("7101" & vbTab & "TACBR1" & vbTab & "Tac Alpha", IO.File.ReadAllText(file))
        ' One line per grid row, the last (an outlet) among them.
        Dim lines = IO.File.ReadAllLines(file)
        Assert.Equal(f.DataGridView1.RowCount, lines.Length)
        ' The last line has to hold the last grid row's values in column order.
        Assert.Equal(String.Join(vbTab, f.DataGridView1.Rows(f.DataGridView1.RowCount - 1).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value.ToString())), lines.Last)
        f.Close()
    End Sub

    <Fact>
    Public Sub ComparedSharesAreBrandVolumeOverMarketVolume()
        Menu("CompareTacticRptToolStripMenuItem_Click")
        Dim f = Opened(Of frmTacCompare)()
        f.cboTactic1.SelectedValue = "7101"
        f.cboTactic2.SelectedValue = "7102"
        f.cboProduct.SelectedValue = "1"
        f.rbShares.Checked = True
        Dialogs.Shown.Clear()
        Dialogs.Answer(Sub() Run(f, "Button1_Click"))
        Assert.Empty(Dialogs.Shown)
        ' Tactic 7102: TACBR1 holds all 1100 of the market; tactic 7101: 1400 of 2400.
        Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value = "TACBR1")
        Assert.Equal(100.0, CDbl(row.Cells("MS").Value), 2)
        ' The difference is 100 - 58.33 = 41.67.
        Assert.Equal(100 - 1400 * 100 / 2400, CDbl(row.Cells("MS Diff").Value), 2)
        ' Diesel, tactic 7101 compared: TACBR1's new build 7103 is that whole market.
        f.cboTactic1.SelectedValue = "7102"
        f.cboTactic2.SelectedValue = "7101"
        f.cboProduct.SelectedValue = "2"
        Dialogs.Answer(Sub() Run(f, "Button1_Click"))
        row = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value = "TACBR1")
        ' A share of 100 over one site of one gives an efficiency of 1.
        Assert.Equal({100.0, 1}, {CDbl(row.Cells("MS").Value), CDbl(row.Cells("ME").Value)})
        f.Close()
    End Sub

    <Fact>
    Public Sub AutomaticTacticsCloseEachCheckedStore()
        Menu("AutomaticTactics2ToolStripMenuItem_Click")
        Dim f = Opened(Of frmAutoTactics2)()
        f.cboFolder.Text = "TacAuto"
        ' Only outlet 7102's row is selected; its index is found by id, so the grid's order does
        ' not matter.
        f.DataGridView1.Rows(Column(f.DataGridView1, "OUTL_ID").IndexOf("7102")).Cells("Select").Value = 1
        Dialogs.Answer(Sub() Run(f, "Button1_Click"))
        Dim id = Value("SELECT TACTIC_ID FROM TACTIC WHERE TACTIC_DESC='Close 7102 Tac Beta' AND LEVEL1='TacAuto'")
        ' The tactic is named from the outlet, and the outlet is stored as closed, type 3.
        Assert.Equal(3, CInt(Value("SELECT Tac_Type FROM OUTL_TAC WHERE OUTL_ID=7102 AND TACTIC_ID=" & id)))
        f.Close()
    End Sub

    <Fact>
    Public Sub CROverrideSavesTheDistanceBothWays()
        Dim f As New CROverride
        ' Ini_ loads tactic 7101's rates before the form is shown.
        f.Ini_(7101)
        f.Show()
        f.DataGridView1.Rows(0).Cells("Dist").Value = 2.5
        f.DataGridView1.Rows(0).Cells("Descrip").Value = "bridge"
        Run(f, "dgvData_CellEndEdit", New DataGridViewCellEventArgs(2, 0))
        f.SaveOverrideToolStripMenuItem.PerformClick()
        ' Both directions get the new distance and description.
        Assert.Equal(2, CInt(Value("SELECT count(*) FROM CR WHERE TACTIC_ID=7101 AND CONV_RATE=2.5 AND OVR_Description='bridge'")))
        BD.QueryUpdate("UPDATE CR SET CONV_RATE=1.5, OVR_Description=NULL WHERE TACTIC_ID=7101")
        f.Close()
    End Sub

    <Fact>
    Public Sub NewPotentialSiteBecomesANewBuildOfANewTactic()
        ' INSERT IGNORE lets a rerun keep the template it already added.
        BD.QueryInsert("INSERT IGNORE INTO OUTL_TEMPLATE (Plantilla_NAME, GAS_SELF_PUMPS, CNG_CANOPY_SFP) VALUES ('TacTemplate',6,1.5)")
        ' The map calls setNewNBsites(latitude, longitude) for a point clicked with the new sites on.
        Dialogs.Answer(Sub() browser.Value.setNewNBsites("10.05", "-84.05"))
        ' The clicked point opens the potential sites form, and its first row is the new site.
        Dim f = Opened(Of frmNewPotentialSites)()
        Dim row = f.DataGridView1.Rows(0)
        row.Cells("Name").Value = "Tac Site"
        row.Cells("FUEL Brand").Value = "TACBR1"
        row.Cells("GNV Brand").Value = "TACGNV"
        row.Cells("CST Brand").Value = "TACCST"
        row.Cells("Thru Lanes Pri.").Value = 3
        row.Cells("Thru Lanes Sec.").Value = 2
        row.Cells("Template").Value = "TacTemplate"
        row.Cells("Select").Value = 1
        f.txtName.Text = "TacTest Site"
        f.cboFolder.Text = "TacFolder"
        ' Saved under a culture with a decimal comma, as on a Colombian machine.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' The save runs under a culture with a decimal comma, and the previous culture comes back
        ' in Finally, so a failing click does not leave the other tests under es-CO.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-CO")
        Try
            Dialogs.Answer(Sub() Run(f, "Button1_Click"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Dim site = row.Cells("OUTL_ID").Value
        ' The fuel brand goes to the new-build outlet, while the GNV and CST brands are stored in
        ' NEW_SITES as P4 and P3.
        Assert.Equal("Tac Site TACGNV TACCST 3 2 10.05", Value("SELECT CONCAT_WS(' ', name, P4_BR_NAME, P3_BR_NAME, PrimaryThruLanes, SecondaryThruLanes, ROUND(laty_num, 2)) FROM NEW_SITES WHERE outl_id=" & site))
        ' The outlet becomes a type 2 new build, with 6 pumps and 1.5 taken from the template and
        ' a longitude that kept its sign and decimals.
        Assert.Equal("2 Tac Site TACBR1 6 1.5 -84.05", Value("SELECT CONCAT(o.Tac_Type,' ',o.OUTL_NAME,' ',o.P1_BR_NAME,' ',o.GAS_SELF_PUMPS,' ',o.CNG_CANOPY_SFP,' ',ROUND(o.LONX_NUM, 2)) FROM OUTL_TAC o JOIN TACTIC t ON t.TACTIC_ID=o.TACTIC_ID WHERE t.TACTIC_DESC='TacTest Site' AND o.OUTL_ID=" & site))
        ' Show All, with the saved site still in the grid, adds the other stored sites beside it.
        BD.QueryInsert("INSERT INTO NEW_SITES (outl_id, name) VALUES (" & site + 1 & ",'Tac Stored')")
        Dialogs.Answer(Sub() f.chbShowAll.Checked = True)
        Assert.Equal({"Tac Site", "Tac Stored"}, Column(f.DataGridView1, "Name").Where(Function(n) n.StartsWith("Tac")))
        f.Close()
    End Sub

    <Fact>
    Public Sub Importing20TacticsTakesADorvanexFileAndStopsAtItsAccessRead()
        ' The tactic is named after the file picked, which is read through BD_ACCESS (OleDb, Jet).
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "TacImport")
        BD.QueryDelete("DELETE FROM TACTIC WHERE TACTIC_DESC='" & file & "'")
        Dim pick As New Timer With {.Interval = 50}
        AddHandler pick.Tick, Sub()
                                  ' Every 50 ms the timer looks for a visible form titled "Save
                                  ' Windows". It fills the editable combo box with the file name
                                  ' and presses Open.
                                  Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.Visible AndAlso o.Text = "Save Windows")
                                  If f Is Nothing Then Exit Sub
                                  f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file & ".dorvanex"
                                  f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                              End Sub
        pick.Start()
        Dim ex As Exception = Nothing
        ' The exception comes back wrapped by the reflection call, so the message is read from
        ' InnerException.
        Dialogs.Answer(Sub() ex = Record.Exception(Sub() Menu("Importing20TacticsToolStripMenuItem_Click")))
        pick.Dispose()
        Assert.Equal("OleDb is not implemented.", ex.InnerException.Message)
        Dim id = Value("SELECT TACTIC_ID FROM TACTIC WHERE TACTIC_DESC='" & file & "'")
        ' The tactic row was already created when the read failed, but it has no outlets.
        Assert.Equal(0, CInt(Value("SELECT COUNT(*) FROM OUTL_TAC WHERE TACTIC_ID=" & id)))
        ' Only the tactic row remains, and it is deleted.
        BD.QueryDelete("DELETE FROM TACTIC WHERE TACTIC_ID=" & id)
    End Sub

    <Fact>
    Public Sub SaveTacticFormCreatesTheTacticOfAnOutlet()
        Dim f As New Save_Tac_Frm
        ' setOutl comes before Show, so the proposed name is there when the form opens.
        f.setOutl(7103)
        f.Show()
        ' The proposed name is the outlet id followed by its name.
        Assert.Equal("7103 Tac Gamma", f.Save_Name_Box.Text)
        f.Save_Name_Box.Text = "TacSaved 7103"
        f.cboFolder.Text = "TacFolder"
        f.Save.PerformClick()
        ' Saving leaves its result in MainModule: not cancelled, the chosen name, and the new
        ' tactic id, which is used to check the folder.
        Assert.False(MainModule.NB_Cancel_Early)
        Assert.Equal("TacSaved 7103", MainModule.Tactic_File_Name)
        Assert.Equal("TacFolder", Value("SELECT LEVEL1 FROM TACTIC WHERE TACTIC_DESC='TacSaved 7103' AND TACTIC_ID=" & MainModule.New_Tactic_id))
    End Sub
End Class
