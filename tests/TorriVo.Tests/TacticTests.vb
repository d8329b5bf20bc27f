Imports System.Reflection
Imports TorriVo

''' <summary>
''' The tactic window and the tactic result screens, on a small market of three outlets (7101-7103,
''' brands TACBR1/TACBR2) and two tactics: 7101 alters 7101 and adds 7103 as a new build, 7102 closes
''' 7102.
''' </summary>
Public Class TacticTests
    Shared Sub New()
        MainModule.Model = "LAGAS"
        MainModule.Language = "English"
        MainModule.Market_Name = "TacMarket"
        MainModule.Logos_Dir = IO.Path.GetTempPath()
        For Each logo In {"INDEPENDIENTE.BMP", "PUMPICON.BMP"}
            Using b As New Bitmap(16, 16)
                b.Save(IO.Path.Combine(MainModule.Logos_Dir, logo))
            End Using
        Next
        Utilities2.webBrowser = New MapBrowser
        Utilities2.photoList = New ImageList
        For Each t In {"OUTL", "NEW_SITES"}
            BD.QueryDelete("DELETE FROM " & t & " WHERE OUTL_ID BETWEEN 7101 AND 7199")
        Next
        For Each t In {"TACTIC", "OUTL_TAC", "VVSR_TAC", "CR"}
            BD.QueryDelete("DELETE FROM " & t & " WHERE TACTIC_ID BETWEEN 7101 AND 7199")
        Next
        BD.QueryInsert("INSERT INTO OUTL (OUTL_ID, OUTL_NAME, P1_BR_NAME, LATY_NUM, LONX_NUM) VALUES (7101,'Tac Alpha','TACBR1',10.01,-84.01),(7102,'Tac Beta','TACBR2',10.02,-84.02),(7103,'Tac Gamma','TACBR1',10.03,-84.03)")
        BD.QueryInsert("INSERT IGNORE INTO PRODS (Ref_Prod, PROD_NAME, Abreviacion, Modeled) VALUES (1,'Gasoline','GAS',1)")
        BD.QueryInsert("INSERT IGNORE INTO TAC_DESCRIPTION (Code, Abbrev) VALUES (1,'B'),(2,'N'),(3,'C')")
        BD.QueryInsert("INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2, RAN) VALUES (7101,'TacTest One','TacFolder','TacSub',1),(7102,'TacTest Two','TacFolder','TacSub',1)")
        BD.QueryInsert("INSERT INTO OUTL_TAC (TACTIC_ID, OUTL_ID, OUTL_NAME, P1_BR_NAME, LATY_NUM, LONX_NUM, Tac_Type) VALUES (7101,7101,'Tac Alpha','TACBR1',10.01,-84.01,1),(7101,7103,'Tac Gamma','TACBR1',10.03,-84.03,2),(7102,7102,'Tac Beta','TACBR2',10.02,-84.02,3)")
        BD.QueryInsert("INSERT INTO VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, Tac_Type, OUTL_NAME, BR_NAME, Survey_Vol, LOC_VOL, CALC_VOL, CALC_AFT_CIERRE, Diff) VALUES " &
                       "(7101,7101,1,1,'Tac Alpha','TACBR1',1000,1200,900,900,-100),(7101,7102,1,1,'Tac Beta','TACBR2',1000,800,1000,1000,0),(7101,7103,1,2,'Tac Gamma','TACBR1',0,700,500,500,500)," &
                       "(7102,7101,1,1,'Tac Alpha','TACBR1',1000,1200,1100,1100,100),(7102,7102,1,3,'Tac Beta','TACBR2',1000,800,0,0,-1000)")
        BD.QueryInsert("INSERT INTO CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE) VALUES (7101,7101,7103,1.5),(7101,7103,7101,1.5)")
    End Sub

    Private Shared Sub Run(target As Object, handler As String, Optional e As EventArgs = Nothing)
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, {Nothing, If(e, EventArgs.Empty)})
    End Sub

    Private Shared Function Value(sql As String) As Object
        Return BD.QueryView(sql).Rows(0)(0)
    End Function

    Private Shared Function Column(grid As DataGridView, name As String) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(name).Value)).ToList
    End Function

    <Fact>
    Public Sub CompareTacticsShowsTheDifferenceAndExportsIt()
        Dim f As New frmTacCompare
        f.Show()
        f.cboTactic1.SelectedValue = "7101"
        f.cboTactic2.SelectedValue = "7102"
        f.cboProduct.SelectedValue = "1"
        Dialogs.Shown.Clear()
        Dialogs.Answer(Sub() Run(f, "Button1_Click"))
        Assert.Empty(Dialogs.Shown)
        Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("EDS").Value = 7101)
        Assert.Equal(200, CInt(row.Cells("Tactic Volume").Value))
        Dim file = "C:\DORVANEX\DORVANEX.xlsx"
        IO.Directory.CreateDirectory("C:/DORVANEX")
        IO.File.Delete(file)
        Dialogs.Answer(Sub() f.Button3.PerformClick())
        Assert.Contains("7101" & vbTab & "TACBR1" & vbTab & "Tac Alpha", IO.File.ReadAllText(file))
        f.Close()
    End Sub

    <Fact>
    Public Sub ComparedSharesAreBrandVolumeOverMarketVolume()
        Dim f As New frmTacCompare
        f.Show()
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
        Assert.Equal(100 - 1400 * 100 / 2400, CDbl(row.Cells("MS Diff").Value), 2)
        f.Close()
    End Sub

    <Fact>
    Public Sub AutomaticTacticsCloseEachCheckedStore()
        Dim f As New frmAutoTactics2
        f.Ini_(" ( OUTL_ID = 7102 )")
        f.Show()
        Assert.Equal({"7102"}, Column(f.DataGridView1, "OUTL_ID"))
        f.cboFolder.Text = "TacAuto"
        f.DataGridView1.Rows(0).Cells("Select").Value = 1
        Dialogs.Answer(Sub() Run(f, "Button1_Click"))
        Dim id = Value("SELECT TACTIC_ID FROM TACTIC WHERE TACTIC_DESC='Close 7102 Tac Beta' AND LEVEL1='TacAuto'")
        Assert.Equal(3, CInt(Value("SELECT Tac_Type FROM OUTL_TAC WHERE OUTL_ID=7102 AND TACTIC_ID=" & id)))
        f.Close()
    End Sub

    <Fact>
    Public Sub CROverrideSavesTheDistanceBothWays()
        Dim f As New CROverride
        f.Ini_(7101)
        f.Show()
        f.DataGridView1.Rows(0).Cells("Dist").Value = 2.5
        f.DataGridView1.Rows(0).Cells("Descrip").Value = "bridge"
        Run(f, "dgvData_CellEndEdit", New DataGridViewCellEventArgs(2, 0))
        f.SaveOverrideToolStripMenuItem.PerformClick()
        Assert.Equal(2, CInt(Value("SELECT count(*) FROM CR WHERE TACTIC_ID=7101 AND CONV_RATE=2.5 AND OVR_Description='bridge'")))
        BD.QueryUpdate("UPDATE CR SET CONV_RATE=1.5, OVR_Description=NULL WHERE TACTIC_ID=7101")
        f.Close()
    End Sub

    <Fact>
    Public Sub SaveTacticFormCreatesTheTacticOfAnOutlet()
        Dim f As New Save_Tac_Frm
        f.setOutl(7103)
        f.Show()
        Assert.Equal("7103 Tac Gamma", f.Save_Name_Box.Text)
        f.Save_Name_Box.Text = "TacSaved 7103"
        f.cboFolder.Text = "TacFolder"
        f.Save.PerformClick()
        Assert.False(MainModule.NB_Cancel_Early)
        Assert.Equal("TacSaved 7103", MainModule.Tactic_File_Name)
        Assert.Equal("TacFolder", Value("SELECT LEVEL1 FROM TACTIC WHERE TACTIC_DESC='TacSaved 7103' AND TACTIC_ID=" & MainModule.New_Tactic_id))
    End Sub

    <Fact>
    Public Sub TacticSummarySumsNewBuildsAndTheOthersChange()
        Dim f As New FRM_NB_SUMMARY
        f.ini_(" ( TACTIC_ID = 7101 )")
        f.Show()
        Dim row = f.DataGridView1.Rows(0)
        Assert.Equal(1, f.DataGridView1.RowCount)
        Assert.Equal({1.0, 500, -100, 400}, {"N NB", "NB Vol", "Others Diff", "Net Vol"}.Select(Function(c) CDbl(row.Cells(c).Value)))
        f.Close()
    End Sub

    <Fact>
    Public Sub QuadPositionListPlacesEachOutletAgainstTheAverage()
        Dim f As New frmQuadPPsositionList
        f.ini(7101, "MyQuad")
        f.Show()
        ' Average actual volume of tactic 7101 is 800.
        Assert.Equal({"7101", "7102", "7103"}, Column(f.DataGridView1, "OUTL_ID").OrderBy(Function(s) s))
        Dim pos = f.DataGridView1.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CInt(r.Cells("OUTL_ID").Value), Function(r) r.Cells("Position").Value)
        Assert.Equal("HP & HP", pos(7101))
        Assert.Equal("HP & LP", pos(7102))
        Assert.Equal("LP & LP", pos(7103))
        f.Close()
    End Sub

    <Fact>
    Public Sub TacticDistanceOverrideWritesOverrideBothWays()
        Dim f As New tacticCROverride
        f.Ini_(7101, "TacTest One")
        f.Show()
        f.DataGridView1.Rows(0).Cells("Override").Value = 0.8
        Run(f, "DataGridView1_CellEndEdit", New DataGridViewCellEventArgs(3, 0))
        f.SaveOverrideToolStripMenuItem.PerformClick()
        Assert.Equal(2, CInt(Value("SELECT count(*) FROM CR WHERE TACTIC_ID=7101 AND OVR_CR=0.8 AND CONV_RATE=1.5")))
        BD.QueryUpdate("UPDATE CR SET OVR_CR=NULL WHERE TACTIC_ID=7101")
        f.Close()
    End Sub

    <Fact>
    Public Sub TacticAnalysisTreeShowsBrandsAndOutlets()
        Dim f As New TreeViewCSTtactic
        f.Ini_(7101, "TacTest One")
        f.Show()
        Dim root = f.TreeView1.Nodes(0)
        Assert.Equal({"MARKET", "TACBR1", "TACBR2"}, root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.Equal({"7101/Tac Alpha", "7103/Tac Gamma"}, root.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Run(f, "TreeView1_NodeMouseClick", New TreeNodeMouseClickEventArgs(root, MouseButtons.Left, 1, 0, 0))
        Dim br1 = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Brand").Value = "TACBR1")
        Assert.Equal(1400, CInt(br1.Cells("Tot Vol").Value))
        f.Close()
    End Sub
End Class
