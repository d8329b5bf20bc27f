Imports TorriVo
''' <summary>The Market, Query and Support menus of the main window.</summary>
Public Class MenuTests
    Private Shared Sub Outlet(id As Integer, Optional lat As Double = 10.5, Optional lon As Double = -66.9, Optional type As Integer = 1)
        BD.QueryDelete("DELETE FROM OUTL WHERE OUTL_ID=" & id)
        BD.QueryInsert("INSERT INTO OUTL (OUTL_ID, OUTL_NAME, ADDRESS, CITY, LATY_NUM, LONX_NUM, TYPE_OF_OPERATION) VALUES (" & id & ", 'Mnu " & id & "', 'Calle " & id & "', 'Caracas', " & lat & ", " & lon & ", " & type & ")")
    End Sub

    ''' <summary>
    ''' Each target table needs at least one row before the form opens, because the form's two grids
    ''' edit their first row. The current market name is kept so it can be written back at the end.
    ''' COUNTRY_FIT is left at 7 afterwards.
    ''' </summary>
    <Fact>
    Public Sub MarketSettingsSavesTheSettingsAndMarketRows()
        If BD.QueryView("SELECT * FROM SETTINGS").Rows.Count = 0 Then BD.QueryInsert("INSERT INTO SETTINGS (Market_Name) VALUES ('')")
        If BD.QueryView("SELECT * FROM MKT").Rows.Count = 0 Then BD.QueryInsert("INSERT INTO MKT (COUNTRY_FIT) VALUES (0)")
        ' Only the first SETTINGS row is read and later restored, through an UPDATE with no WHERE
        ' clause.
        Dim before = BD.QueryView("SELECT Market_Name FROM SETTINGS").Rows(0)(0)
        Dim f As New frmEditMKTsettings
        f.Show()
        f.DataGridView1.Rows(0).Cells("Market_Name").Value = "Mnu Market"
        f.DataGridView2.Rows(0).Cells("COUNTRY_FIT").Value = 7
        ' The save runs inside Dialogs.Answer, like the other clicks in these tests that may raise
        ' a message box.
        Dialogs.Answer(Sub() f.Button1.PerformClick())
        f.Close()
        Assert.Equal("Mnu Market", BD.QueryView("SELECT Market_Name FROM SETTINGS").Rows(0)(0))
        Assert.Equal(7, CInt(BD.QueryView("SELECT COUNTRY_FIT FROM MKT").Rows(0)(0)))
        BD.QueryUpdate("UPDATE SETTINGS SET Market_Name='" & before.ToString & "'")
    End Sub

    <Fact>
    Public Sub ChangePasswordSavesTheNewPasswordOnlyAfterTheRightOne()
        ' The check compares against this stored value. User id 7 is only handed to the form.
        Util_Functions.ApplicationUserPassword = "old"
        Dim f As New frmChangePassword
        f.setUserId(7)
        f.Show()
        f.txtOldPassword.Text = "wrong"
        f.txtNewPassword.Text = "new1"
        f.txtConfirmPassword.Text = "new1"
        ' The first click has the wrong old password, so the stored password must stay "old". The
        ' same click then runs again with the right one and must store "new1".
        Dialogs.Answer(Sub() f.Button1.PerformClick())
        Assert.Equal("old", Util_Functions.ApplicationUserPassword)
        f.txtOldPassword.Text = "old"
        Dialogs.Answer(Sub() f.Button1.PerformClick())
        Assert.Equal("new1", Util_Functions.ApplicationUserPassword)
        ' The start reads the password from here.
        Assert.Equal("new1", TorriVo.My.MySettings.Default.User_Password)
        ' The setting is cleared so the new password does not carry over into later runs.
        TorriVo.My.MySettings.Default.User_Password = ""
    End Sub

    <Fact>
    Public Sub QueryBuilderWritesTheSelectRunsItAndLoadsASavedQuery()
        ' Outlet 95201, named "Mnu 95201", is the row the built query has to find.
        Outlet(95201)
        Dim f As New frmQueryBuilder
        f.Show()
        ' Picking the table fills lstFields. The fields are ticked name-first, but the expected
        ' SELECT lists OUTL_ID first and quotes every name with backticks.
        f.cboTables.SelectedItem = "outl"
        f.lstFields.SetItemChecked(f.lstFields.Items.IndexOf("OUTL_NAME"), True)
        f.lstFields.SetItemChecked(f.lstFields.Items.IndexOf("OUTL_ID"), True)
        f.txtWhere.Text = "OUTL_ID=95201"
        ' txtSQL is rebuilt from the picks and the WHERE box without any click.
        Assert.Equal("SELECT `OUTL_ID`, `OUTL_NAME` FROM `outl` WHERE OUTL_ID=95201", f.txtSQL.Text)
        ' Running puts the result into DataGridView1 as a bound DataTable.
        f.butRun.PerformClick()
        Assert.Equal("Mnu 95201", CType(f.DataGridView1.DataSource, DataTable).Rows(0)("OUTL_NAME"))

        BD.QueryDelete("DELETE FROM QUERIES WHERE Name='mnu-q'")
        BD.QueryInsert("INSERT INTO QUERIES (Name, QUERY_TEXT) VALUES ('mnu-q', 'select OUTL_ID from OUTL where OUTL_ID=95201')")
        ' The first action opens frmQueryLoad, where the saved query is picked and confirmed.
        ' Loading must also run it, since the grid then holds exactly the one row for 95201.
        Dialogs.WhenOpen(Of frmQueryLoad)(Sub() f.butLoad.PerformClick(), Sub(q)
                                                                               q.ListBox1.SelectedItem = "mnu-q"
                                                                               q.Button1.PerformClick()
                                                                           End Sub)
        Assert.Equal("select OUTL_ID from OUTL where OUTL_ID=95201", f.txtSQL.Text)
        Assert.Equal(1, CType(f.DataGridView1.DataSource, DataTable).Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub CrossTableTurnsATransformIntoOneColumnPerPivotValue()
        BD.QueryDelete("DELETE FROM VVSR_TAC WHERE BR_NAME='MNU_CT'")
        ' Brand MNU_CT has three rows: product 1 at outlets 95501 and 95502 with volumes 10 and
        ' 30, and product 2 at 95501 with volume 5.
        BD.QueryInsert("INSERT INTO VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, BR_NAME, CALC_VOL) VALUES (95, 95501, 1, 'MNU_CT', 10), (95, 95502, 1, 'MNU_CT', 30), (95, 95501, 2, 'MNU_CT', 5)")
        Dim ct As New CT_mod
        Dim sql = ct.CT("TRANSFORM Count(VVSR_TAC.OUTL_ID) SELECT VVSR_TAC.BR_NAME FROM VVSR_TAC WHERE BR_NAME='MNU_CT' GROUP BY VVSR_TAC.BR_NAME PIVOT VVSR_TAC.Ref_Prod;")
        ' In the expected text, each distinct pivot value becomes one SUM(IF(...)) column. Count
        ' adds 1 per matching row. The ORDER BY repeats the group column.
        Assert.Equal("SELECT VVSR_TAC.BR_NAME, SUM(IF(VVSR_TAC.Ref_Prod = '1',1,0)) AS '1', SUM(IF(VVSR_TAC.Ref_Prod = '2',1,0)) AS '2' FROM VVSR_TAC WHERE BR_NAME='MNU_CT' GROUP BY VVSR_TAC.BR_NAME ORDER BY VVSR_TAC.BR_NAME;", sql)
        Dim row = BD.QueryView(sql).Rows(0)
        ' Counting gives two rows for product 1 and one for product 2, so 2 and 1.
        Assert.Equal({2.0, 1.0}, {CDbl(row(1)), CDbl(row(2))})
        row = BD.QueryView(ct.CT("TRANSFORM Sum(CALC_VOL) SELECT BR_NAME FROM VVSR_TAC WHERE BR_NAME='MNU_CT' GROUP BY BR_NAME PIVOT Ref_Prod;")).Rows(0)
        ' Summing CALC_VOL instead gives 10 + 30 = 40 for product 1 and 5 for product 2.
        Assert.Equal({40.0, 5.0}, {CDbl(row(1)), CDbl(row(2))})
    End Sub

    <Fact>
    Public Sub TranslationsShowsTheServiceErrorWhenTheTranslatorIsUnreachable()
        Dim f As New LanguageTranslator
        f.Show()
        ' With no reachable service, the click must show exactly one more message and leave the
        ' output box empty.
        f.TextBox1.Text = "テスト"
        Dim shown = Dialogs.Shown.Count
        Dialogs.Answer(Sub() f.Button1.PerformClick())
        f.Close()
        Assert.Equal(shown + 1, Dialogs.Shown.Count)
        Assert.Equal("", f.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub FindAddressAsksTheMapToGeocodeTheOutletsAddress()
        Outlet(95301)
        ' A MapBrowser takes the place of the shared browser, so the script calls the form makes
        ' are recorded in Document.Calls.
        Utilities2.webBrowser = New MapBrowser
        Dim f As New frmFindAddress
        f.Show()
        ' The grid lists every outlet. The row of 95301 is selected so the geocode call carries
        ' its id.
        Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("OUTL_ID").Value) = 95301)
        row.Selected = True
        f.TextBox1.Text = "Calle 95301, Caracas"
        f.Button1.PerformClick()
        f.Close()
        Dim c = Utilities2.webBrowser.Document.Calls.Last
        Assert.Equal("FindAddress", c.Key)
        ' Numeric arguments are cast to Integer so the array compares as id, then address. The
        ' typed address must also be kept in Setting_Find_Address.
        Assert.Equal({95301, "Calle 95301, Caracas"}, c.Value.Select(Function(v) CObj(If(TypeOf v Is String, v, CInt(v)))).ToArray)
        Assert.Equal("Calle 95301, Caracas", TorriVo.My.MySettings.Default.Setting_Find_Address)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProductAndTheMarket()
        ' The about box is expected to put this market name into its description.
        MainModule.Market_Name = "Mnu Market"
        Dim f As New DORVANEXAboutBox
        f.Show()
        Assert.Equal("TorriVo", f.LabelProductName.Text)
        Assert.Contains("Mnu Market", f.TextBoxDescription.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub CRTestFallsBackToXWhenNoRoadRouteIsFound()
        ' Two outlets about 0.01 degree apart in each direction are joined by one row in tactic 0.
        Outlet(95401, 10.5, -66.9) : Outlet(95402, 10.51, -66.91)
        BD.QueryDelete("DELETE FROM CR WHERE FR_OUTL_ID=95401")
        BD.QueryInsert("INSERT INTO CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE) VALUES (0, 95401, 95402, 1)")
        Dim f As New frmCRtest
        f.Show()
        Dialogs.Answer(Sub() f.Button1.PerformClick())
        Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("fromID").Value) = 95401)
        ' When no road route is found, the Dist cell holds "X" in place of a distance.
        Assert.Equal("X", row.Cells("Dist").Value)
        f.Close()
    End Sub

    <Fact>
    Public Sub CreateTypOpDataCountsAndAveragesEachBrandByTypeOfOperation()
        BD.QueryDelete("DELETE FROM VVSR_TAC WHERE BR_NAME='MNU_TYPOP'")
        ' The three outlets have operation types 1, 1 and 2. No outlet is given type 3.
        Outlet(95101, type:=1) : Outlet(95102, type:=1) : Outlet(95103, type:=2)
        BD.QueryInsert("INSERT INTO VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, BR_NAME, CALC_VOL, LOC_VOL) VALUES (0, 95101, 1, 'MNU_TYPOP', 100, 125), (0, 95102, 1, 'MNU_TYPOP', 300, 300), (0, 95103, 1, 'MNU_TYPOP', 500, 500)")
        Dialogs.Answer(Sub() Utilitarios.Create_ByTypeOP_Data())
        Dim n = BD.QueryView("SELECT `1`, `2`, `3` FROM N_OUTLETS_TYPE_OP WHERE BRAND='MNU_TYPOP'").Rows(0)
        ' Outlet counts per type are two for type 1, one for type 2 and none for type 3.
        Assert.Equal({2.0, 1.0, 0.0}, {CDbl(n(0)), CDbl(n(1)), CDbl(n(2))})
        Dim vol = BD.QueryView("SELECT CODO, COCO FROM TYPE_OP_DATA WHERE BRAND='MNU_TYPOP' AND DATA='Total Market Volume'").Rows(0)
        ' Mean CALC_VOL per type is (100 + 300) / 2 = 200 for type 1, read from CODO, and 500 for
        ' type 2, read from COCO.
        Assert.Equal({200.0, 500.0}, {CDbl(vol(0)), CDbl(vol(1))})
        ' The outlet share's denominator counts every positive product-1 row of tactic 0 in the
        ' table, not only this brand's, so it is read from the database.
        Dim total = CDbl(BD.QueryView("SELECT Count(Calc_VOL) FROM VVSR_TAC WHERE CALC_VOL>0 AND Ref_Prod=1 AND TACTIC_ID=0").Rows(0)(0))
        Dim share = BD.QueryView("SELECT CODO FROM TYPE_OP_DATA WHERE BRAND='MNU_TYPOP' AND DATA='Outlet Share'").Rows(0)
        ' Type 1 holds 2 of those outlets.
        Assert.Equal(2 / total, CDbl(share(0)), 6)
        ' Market share is the type's volume over the product's: 400 of all.
        Dim volume = CDbl(BD.QueryView("SELECT Sum(Calc_VOL) FROM VVSR_TAC WHERE CALC_VOL>0 AND Ref_Prod=1 AND TACTIC_ID=0").Rows(0)(0))
        Assert.Equal(400 / volume, CDbl(BD.QueryView("SELECT CODO FROM TYPE_OP_DATA WHERE BRAND='MNU_TYPOP' AND DATA='Market Share'").Rows(0)(0)), 6)
        ' Location effectiveness keeps its fraction: (0.8 + 1) / 2.
        Assert.Equal(0.9, CDbl(BD.QueryView("SELECT CODO FROM TYPE_OP_DATA WHERE BRAND='MNU_TYPOP' AND DATA='Location Effectiveness'").Rows(0)(0)), 6)
    End Sub

    <Fact>
    Public Sub HelpShowsWhatEachMenuOfTheWindowDoes()
        Dim w As New DORVANEXBrowser
        ' Shown is cleared first, so Single() proves the Help item shows exactly one message.
        Dialogs.Shown.Clear()
        Dialogs.Answer(Sub() w.HelpToolStripMenuItem.PerformClick())
        w.Dispose()
        Dim shown = Dialogs.Shown.Single()
        ' Each menu label must start a line and be followed by a space.
        For Each menu In {"Market:", "TA:", "Themes:", "Query:", "Tactic:", "Analyze:", "Support:", "Window:", "Price Zones:", "DORVANEX:"}
            Assert.Contains(vbLf & menu & " ", shown)
        Next
    End Sub
End Class
