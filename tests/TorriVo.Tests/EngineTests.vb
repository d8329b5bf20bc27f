Imports System.Reflection
Imports TorriVo

''' <summary>
''' The scoring engine (QuabeRo) and the tactic run. A LAGAS market of its own near (-33.9, 18.4):
''' outlets 96001 and 96002 in the base case; tactic 9601 closes 96002 and adds 96003.
''' </summary>
Public Class EngineTests
    Implements IDisposable
    ' The market's base rows that the tests change are put back after each test.
    Private ReadOnly saved As String() = {"SETTINGS", "MKT", "PRODS"}
    Private ReadOnly before As New List(Of DataTable)
    Private ReadOnly model As String = QuabeRo.Utilitarios.Model
    Private ReadOnly atcf As Integer = TorriVo.My.MySettings.Default.ATCF

    Public Sub New()
        For Each t In saved
            before.Add(BD.queryDataTable("SELECT * FROM " & t))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For i = 0 To saved.Length - 1
            Dim now = BD.queryDataTable("SELECT * FROM " & saved(i))
            For r = 0 To Math.Min(now.Rows.Count, before(i).Rows.Count) - 1
                now.Rows(r).ItemArray = before(i).Rows(r).ItemArray
            Next
            BD.UpdateDataTable(now, saved(i))
        Next
        QuabeRo.Utilitarios.Model = model
        TorriVo.My.MySettings.Default.ATCF = atcf
    End Sub

    Private Shared Sub Exec(ParamArray sql() As String)
        For Each s In sql
            Assert.True(BD.QueryInsert(s) <> -1, BD.LastError & " in: " & s)
        Next
    End Sub

    Private Shared Sub Market(model As String)
        QuabeRo.Utilitarios.Model = model
        ' Road distances are asked for, as the market's load sets ATCF from AsTheCrowFlies=0.
        TorriVo.My.MySettings.Default.ATCF = 0
        If BD.QueryView("SELECT * FROM SETTINGS").Rows.Count = 0 Then Exec("INSERT INTO SETTINGS (RUNNNG_TACTIC) VALUES (0)")
        If BD.QueryView("SELECT * FROM MKT").Rows.Count = 0 Then Exec("INSERT INTO MKT (VERSION) VALUES (5)")
        Exec("UPDATE SETTINGS SET AsTheCrowFlies=0, RUNNNG_TACTIC=0",
             "UPDATE MKT SET VERSION=5, COUNTRY_FIT=0, GAS_PRICE_ATTD_GRD1_AVG=10, GAS_ATTD_GRD1_HI_PCT=1.1, GAS_ATTD_GRD1_LO_PCT=0.9, PRODUCT_RATIO_GAS_GRD1=1, SERVICE_RATIO_ATTD_GAS=1, AVG_FREEZER_DOOR_CNT=1, AVG_REFRIGERATOR_DOOR_CNT=1, AVG_OPEN_CASE_WIDTH=1",
             "INSERT INTO PRODS (Ref_Prod, Modeled, Closed_Prod) VALUES (1,1,1),(2,0,0),(3,0,0),(4,0,0) ON DUPLICATE KEY UPDATE Modeled=VALUES(Modeled), Closed_Prod=VALUES(Closed_Prod)",
             "DELETE FROM VVSR WHERE OUTL_ID BETWEEN 96001 AND 96009", "DELETE FROM OUTL WHERE OUTL_ID BETWEEN 96001 AND 96009",
             "DELETE FROM OUTL_TAC WHERE TACTIC_ID=9601 OR OUTL_ID BETWEEN 96001 AND 96009", "DELETE FROM CR WHERE FR_OUTL_ID BETWEEN 96001 AND 96009",
             "DELETE FROM D WHERE DMD_ID BETWEEN 96001 AND 96009", "DELETE FROM TACTIC WHERE TACTIC_ID=9601",
             "INSERT INTO D (DMD_ID, LATY_NUM, LONX_NUM, AUTO_CNT, POPULATION_CNT, SUPER_DEMAND) VALUES (96001,-33.9,18.4,50,500,900),(96002,-33.896,18.396,30,300,600)",
             "INSERT INTO OUTL (OUTL_ID, OUTL_NAME, LATY_NUM, LONX_NUM, P1_OFFR_ANS, P1_VOL, P1_BR_NAME) VALUES (96001,'A',-33.9,18.4,1,3000,'X'),(96002,'B',-33.905,18.405,1,800,'X')",
             "INSERT INTO VVSR (OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, LATY_NUM, LONX_NUM, Survey_Vol, CALC_VOL, Traffic_SCR, Fac_SCR, BA_SCR, BC_SCR, Price_SCR, Merch_SCR, Area_SCR) " &
             "VALUES (96001,1,'A','X',-33.9,18.4,3000,3000,10,10,100,1,10,10,100),(96002,1,'B','X',-33.905,18.405,800,800,100,100,100,1,100,100,100)",
             "INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2, RAN) VALUES (9601,'engine test','Engine','Tests',0)",
             "INSERT INTO OUTL_TAC (TACTIC_ID, OUTL_ID, Tac_Type, OUTL_NAME, LATY_NUM, LONX_NUM, P1_OFFR_ANS, P1_VOL, P1_BR_NAME) VALUES (9601,96001,1,'A',-33.9,18.4,1,3000,'X'),(9601,96002,3,'B',-33.905,18.405,1,800,'X')",
             "INSERT INTO OUTL_TAC (TACTIC_ID, OUTL_ID, Tac_Type, OUTL_NAME, LATY_NUM, LONX_NUM, P1_OFFR_ANS, P1_VOL, P1_BR_NAME, ACCESSIBILITY_RATING, VISIBILITY_RATING, APPEARANCE_RATING, LOTFRONT, GAS_ATTD_GRD1_PRICE, ADDRESS1_TRAFFIC, HOURS_OPEN_MON_FRI) " &
             "VALUES (9601,96003,2,'C',-33.895,18.395,1,0,'X',4,4,4,10,10,10000,24)",
             "INSERT INTO CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE) VALUES (0,96002,96001,1)")
    End Sub

    Private Shared Function Vol(outl As Integer, Optional col As String = "CALC_AFT_CIERRE") As Double
        Return BD.QueryView("SELECT " & col & " FROM VVSR_TAC WHERE TACTIC_ID=9601 AND Ref_Prod=1 AND OUTL_ID=" & outl).Rows(0)(0)
    End Function

    Private Shared Function Tactic(nodes As TreeNodeCollection) As TreeNode
        For Each n As TreeNode In nodes
            If n.Level = 3 AndAlso n.Tag = 9601 Then Return n
            Dim inner = Tactic(n.Nodes)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens the tactic window, right-clicks tactic 9601 in its tree and answers Yes to Run (or,
    ''' with the tactic checked, to Run Selected); tells whether the tactic ran. A run that shows a
    ''' message besides its question and "Finished" (an error it went on past) fails the test.
    ''' </summary>
    Private Shared Function Run(Optional selected As Boolean = False) As Boolean
        MainModule.Language = "English"
        Dim f As New Ejecutar_Estrategia
        Dialogs.Shown.Clear()
        Dialogs.Answer(Sub()
                           f.Show()
                           Dim n = Tactic(f.TreeView1.Nodes)
                           f.GetType().GetMethod("TreeView1_NodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, New TreeNodeMouseClickEventArgs(n, MouseButtons.Right, 1, 0, 0)})
                           n.Checked = selected
                           f.GetType().GetMethod(If(selected, "RunSelectedToolStripMenuItem1_Click", "EjecutarToolStripMenuItem_Click"), BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
                           f.Close()
                       End Sub, DialogResult.Yes)
        Dim ran = CInt(BD.QueryView("SELECT RAN FROM TACTIC WHERE TACTIC_ID=9601").Rows(0)(0)) = 1
        If ran Then Assert.All(Dialogs.Shown, Sub(m) Assert.Matches("^Running\.\.\.: |: Finished\s*$", m))
        Return ran
    End Function

    <Fact>
    Public Sub TacticRunFromTheWindowWritesVvsrTacAndCr()
        Market("LAGAS")
        Assert.True(Run())
        ' The new outlet's pairs: no road route is found here, so each keeps its straight line.
        Dim cr = BD.QueryView("SELECT * FROM CR WHERE TACTIC_ID=9601 AND FR_OUTL_ID<>TO_OUTL_ID")
        Assert.Equal(4, cr.Rows.Count)
        For Each r As DataRow In cr.Rows
            Assert.True(r("CONV_RATE") > 0 And r("CONV_RATE") = r("ORIG_CR"))
        Next
        ' The closed outlet sells nothing, its neighbour takes its volume and loses some to the new
        ' one; the changed outlet, scored as in the base case (10 each), keeps its volume.
        Assert.Equal(0, Vol(96002))
        Dim added = Vol(96003)
        Assert.True(added > 0)
        Assert.Equal(3000 + 800, Vol(96001) + added, 0)
        Assert.Equal(3000, Vol(96001, "CALC_VOL"), 6)
        Assert.Equal(0, CInt(BD.QueryView("SELECT RUNNNG_TACTIC FROM SETTINGS").Rows(0)(0)))
        ' Run Selected, after more traffic at the new outlet and a better access (facility 22
        ' against 10) at the changed one; the batch frees the market at its end.
        Dim calc = Vol(96003, "CALC_VOL")
        Exec("UPDATE OUTL_TAC SET ADDRESS1_TRAFFIC=20000 WHERE OUTL_ID=96003", "UPDATE OUTL_TAC SET ACCESSIBILITY_RATING=4 WHERE OUTL_ID=96001", "UPDATE TACTIC SET RAN=0 WHERE TACTIC_ID=9601")
        Assert.True(Run(True))
        Assert.True(Vol(96003, "CALC_VOL") > calc)
        Assert.Equal(3000 * 22 / 10, Vol(96001, "CALC_VOL"), 6)
        Assert.Equal(0, CInt(BD.QueryView("SELECT RUNNNG_TACTIC FROM SETTINGS").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' Runs tactic 9601 holding one outlet of the sample market as it stands, with the given
    ''' Tac_Type and change.
    ''' </summary>
    Private Shared Sub SampleTactic(outl As Integer, tacType As Integer, Optional change As String = "TAC_TYPE=TAC_TYPE")
        Dim cols = String.Join(",", BD.QueryView("SELECT * FROM OUTL LIMIT 0").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).Where(Function(c) c <> "ID" And c <> "TAC_TYPE"))
        Exec("DELETE FROM OUTL_TAC WHERE TACTIC_ID=9601", "UPDATE TACTIC SET RAN=0 WHERE TACTIC_ID=9601",
             "INSERT INTO OUTL_TAC (TACTIC_ID, TAC_TYPE, " & cols & ") SELECT 9601, " & tacType & ", " & cols & " FROM OUTL WHERE OUTL_ID=" & outl,
             "UPDATE OUTL_TAC SET " & change & " WHERE TACTIC_ID=9601")
        Assert.True(Run())
    End Sub

    ''' <summary>
    ''' The gasoline volumes of the sample's outlets 101-106 after the closed system, in the base
    ''' case or in tactic 9601.
    ''' </summary>
    Private Shared Function Gas(Optional tactic As Boolean = True) As Double()
        Return BD.QueryView("SELECT CALC_AFT_CIERRE FROM " & If(tactic, "VVSR_TAC WHERE TACTIC_ID=9601 AND", "VVSR WHERE") & " Ref_Prod=1 AND OUTL_ID BETWEEN 101 AND 106 ORDER BY OUTL_ID").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))).ToArray()
    End Function

    ''' <summary>
    ''' The changed outlet lost volume and the others gained all of it, each staying within ten
    ''' times its base volume.
    ''' </summary>
    Private Shared Sub Moved(base As Double(), changed As Integer)
        Dim after = Gas(), i = changed - 101, gained = 0.0
        Assert.True(after(i) < base(i))
        For k = 0 To 5
            If k <> i Then Assert.InRange(after(k), base(k), 10 * base(k)) : gained += after(k) - base(k)
        Next
        Assert.Equal(base(i) - after(i), gained, 3.0)
    End Sub

    <Fact>
    Public Sub SampleMarketTacticsCompareWithItsBaseCase()
        QuabeRo.Utilitarios.Model = "LAGAS"
        Exec("DELETE FROM VVSR WHERE OUTL_ID BETWEEN 96001 AND 96009", "DELETE FROM OUTL WHERE OUTL_ID BETWEEN 96001 AND 96009", "DELETE FROM D WHERE DMD_ID BETWEEN 96001 AND 96009",
             "DELETE FROM TACTIC WHERE TACTIC_ID=9601", "INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2, RAN) VALUES (9601,'engine test','Engine','Tests',0)")
        Dim base = Gas(False)
        ' 103's volume steps (Loc, Fac, Brand, Price, Oper Vol, rounded), price score and surveyed
        ' volume, per product.
        Dim steps = Function(from As String) BD.QueryView("SELECT Round(LOC_VOL), Round(FL_VOL), Round(BRD_VOL), Round(PRICE_VOL), Round(OPER_VOL), Price_SCR, Survey_Vol FROM " & from & " OUTL_ID=103 ORDER BY Ref_Prod").Rows.Cast(Of DataRow).Select(Function(r) r.ItemArray.Select(Function(v) CDbl(v)).ToArray()).ToArray()
        ' 103's gasoline price from its value to the same value: the engine scores 103 as the base
        ' case does, its demand from the market's demand points, no volume moves and each of its
        ' products keeps the base case's steps.
        SampleTactic(103, 1, "GAS_SELF_GRD1_PRICE=GAS_SELF_GRD1_PRICE")
        Dim scores = "SELECT DMD_SCR>0, Traffic_SCR, Fac_SCR, Price_SCR, Merch_SCR FROM {0} Ref_Prod=1 AND OUTL_ID=103"
        Assert.Equal(BD.QueryView(String.Format(scores, "VVSR WHERE")).Rows(0).ItemArray, BD.QueryView(String.Format(scores, "VVSR_TAC WHERE TACTIC_ID=9601 AND")).Rows(0).ItemArray)
        Assert.Equal(base, Gas())
        Assert.Equal(steps("VVSR WHERE"), steps("VVSR_TAC WHERE TACTIC_ID=9601 AND"))
        ' A dearer gasoline at 103 (9400 against the market's 9150) sells less there, though more
        ' than a tenth of its base, and more at its neighbours; its Loc, Fac and Brand Vol stay the
        ' base case's, its Price and Oper Vol fall with its price score.
        SampleTactic(103, 1, "GAS_SELF_GRD1_PRICE=9400")
        Moved(base, 103)
        Assert.True(Gas()(2) > base(2) / 10)
        Dim b = steps("VVSR WHERE")(0), t = steps("VVSR_TAC WHERE TACTIC_ID=9601 AND")(0)
        Assert.Equal(b.Take(3), t.Take(3))
        Assert.True(t(5) < b(5))
        Assert.Equal(b(3) * t(5) / b(5), t(3), 1.0)
        Assert.Equal(b(4) * t(5) / b(5), t(4), 1.0)
        ' Closing 104 moves its volume to the others.
        SampleTactic(104, 3)
        Moved(base, 104)
        Assert.Equal(0, Gas()(3))
    End Sub

    <Fact>
    Public Sub EachOtherModelScoresItsOutlets()
        ' NAGAS scores the base case (from OUTL); the other models score the tactic's new outlet.
        ' Their markets sell one or two products: the sample market's other products stand aside.
        Dim aside = BD.queryDataTable("SELECT * FROM VVSR WHERE Ref_Prod>1")
        Exec("DELETE FROM VVSR WHERE Ref_Prod>1")
        Try
            For Each mkt In {"NAGAS", "JPCST", "CLSUPER", "HOCST"}
                Market(mkt)
                ' The new outlet has no surveyed volume.
                Exec("UPDATE OUTL_TAC SET P1_VOL=NULL WHERE OUTL_ID=96003")
                Assert.True(Run(), mkt)
                Dim scored = If(mkt = "NAGAS", 96001, 96003)
                Assert.True(Vol(scored, "Fac_SCR") > 0 And Vol(scored, "Price_SCR") > 0, mkt)
                Assert.Equal(0, Vol(96002))
            Next
        Finally
            For Each r As DataRow In aside.Rows
                r.SetAdded()
            Next
            BD.UpdateDataTable(aside, "VVSR")
        End Try
    End Sub

    <Fact>
    Public Sub ASecondStartFindsTheMarketLocked()
        Market("LAGAS")
        Exec("UPDATE SETTINGS SET RUNNNG_TACTIC=1")
        Assert.False(Run())
        Assert.Contains(Dialogs.Shown, Function(m) m.Contains("Another user is running a tactic"))
    End Sub

    <Fact>
    Public Sub ScoresAreHeldBetweenTheirLimits()
        Assert.Equal(10.0, QuabeRo.Utilitarios.limit_Var_Range(5))
        Assert.Equal(50.0, QuabeRo.Utilitarios.limit_Var_Range(50))
        Assert.Equal(599.0, QuabeRo.Utilitarios.limit_Var_Range(700))
        Assert.Equal(20.0, QuabeRo.Utilitarios.limit_Price_Var_Range(15))
    End Sub

    Private Shared Function LaScores(ParamArray values() As Object) As Integer(,)
        Dim dt = BD.QueryView("SELECT * FROM OUTL_TAC LIMIT 0")
        Dim row = dt.NewRow()
        For i = 0 To values.Length - 1 Step 2
            row(values(i)) = values(i + 1)
        Next
        Return QuabeRo.LatinAmerica.Calc_LA_Scores_2012(row)
    End Function

    <Fact>
    Public Sub GasolineScoresFromAKnownOutlet()
        Market("LAGAS")
        Dim s = LaScores("ACCESSIBILITY_RATING", 4, "VISIBILITY_RATING", 4, "APPEARANCE_RATING", 4, "LOTFRONT", 10, "GAS_ATTD_GRD1_PRICE", 10, "ADDRESS1_TRAFFIC", 10000)
        ' Facility: lot 1.5*10*1.32 = 19.8, access 22, visibility 14, appearance 26: 81.8 gives 82.
        Assert.Equal(82, s(1, 1))
        ' Price at the market's average: exp(1.164) = 3.2028, (0.05 + 2.7028/6)*200 = 100.09.
        Assert.Equal(100, s(1, 3))
        ' Traffic (version 5): (30*10000/1000)^0.7 = 54.19.
        Assert.Equal(54, s(1, 4))
        ' 5% under the average: x = 0.5, band (10-9)*0.62895; exp(0.5*0.66147/0.62895+1.164) = 5.4186,
        ' (0.05 + 4.9186/6)*200 = 173.95.
        Assert.Equal(174, LaScores("GAS_ATTD_GRD1_PRICE", 9.5)(1, 3))
        ' Merchandising: open 24 hours Monday to Friday, 0.65*0.69*(98.5+6*2.5) + 3 - 0.2 = 53.7;
        ' wine and liquor add 10.
        Assert.Equal(54, LaScores("HOURS_OPEN_MON_FRI", 24)(1, 2))
        Assert.Equal(64, LaScores("HOURS_OPEN_MON_FRI", 24, "CST_WINE_LIQUOR", 1)(1, 2))
        ' 22 self-serve positions under the canopy and 22 in the open weigh 18*7 + 18*3.5 = 189,
        ' capped at 126; all on grade 1 at a ratio of 50 they add 0.01*126*50*1.35 = 85.05: 166.85.
        Exec("UPDATE MKT SET PRODUCT_RATIO_GAS_GRD1=50")
        Assert.Equal(167, LaScores("ACCESSIBILITY_RATING", 4, "VISIBILITY_RATING", 4, "APPEARANCE_RATING", 4, "LOTFRONT", 10, "GAS_SELF_CANOPY_FP", 22, "GAS_SELF_NO_CANOPY_FP", 22, "GAS_OCT1_SFP", 44)(1, 1))
    End Sub

    <Fact>
    Public Sub DistanceIsInMilesAlongTheGreatCircle()
        ' One degree of latitude: 0.01745329252 * 3963 = 69.1674 miles.
        Assert.Equal(69.1674, QuabeRo.Funciones_Distancia.Distance(18.4, 0, 18.4, 1), 4)
        Assert.Equal(0.0, QuabeRo.Funciones_Distancia.Distance(18.4, -33.9, 18.4, -33.9))
    End Sub

    <Fact>
    Public Sub JenksBreaksAreTheWidestGaps()
        Exec("DELETE FROM VVSR_TAC WHERE TACTIC_ID=0")
        For Each v In {10, 11, 12, 30, 31, 60, 61, 100, 101, 200}
            Exec("INSERT INTO VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, CALC_VOL) VALUES (0," & 96100 + v & ",1," & v & ")")
        Next
        Dialogs.Shown.Clear()
        Dialogs.Answer(Sub() QuabeRo.Jenks_ClassificationMethod.CreateNatBreaks(QuabeRo.Jenks_ClassificationMethod.moRawGaps, "CALC_VOL"))
        Assert.Contains("11 -- 30 -- 60 -- 100", Dialogs.Shown(0))
    End Sub
End Class
