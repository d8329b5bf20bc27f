Imports System.Drawing.Printing
Imports System.Reflection
Imports TorriVo

''' <summary>
''' The outlet records: one-pagers, record editors, quality control, photos, templates and the
''' forms they open, created as the program creates them, on outlets 8801-8803 of their own.
''' 8801 is complete and closed (passes the checks), 8802 is closed but reports volume.
''' </summary>
Public Class RecordTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this setup runs before every test. It sets the
    ''' version, language, empty photo list, user company and the LAGAS model, then rebuilds outlets
    ''' 8801–8803.
    ''' </summary>
    Public Sub New()
        QuabeRo.Utilitarios.Version1 = 9
        MainModule.Language = "English"
        MainModule.PhotoListName = New String() {}
        Util_Functions.ApplicationEmpresaUser = "DORVANEX"
        Market("LAGAS")
        BD.QueryDelete("DELETE FROM OUTL WHERE OUTL_ID BETWEEN 8800 AND 8899")
        ' OUTL_TAC rows above id 10000 are also removed, so new builds left by earlier runs do not
        ' pile up.
        BD.QueryDelete("DELETE FROM OUTL_TAC WHERE OUTL_ID BETWEEN 8800 AND 8899 OR OUTL_ID > 10000")
        BD.QueryDelete("DELETE FROM OUTL_TEMPLATE WHERE Plantilla_NAME LIKE 'REC %' OR Plantilla_NAME='NEW SUPER'")
        BD.QueryDelete("DELETE FROM TACTIC WHERE TACTIC_DESC LIKE 'Rec %'")
        ' The name of operation type 5 in each model's lookup group.
        BD.QueryInsert("INSERT IGNORE INTO LK (LK_GRP_NAME, BASE_CODE, CODE_NAME, English, Spanish) VALUES ('TYPE_OF_OPERATION1',5,'Rec Closed','Rec Closed','Rec Closed'),('TYPE_OF_OPERATION',5,'Rec Closed','Rec Closed','Rec Closed'),('OPTYP',5,'Rec Closed','Rec Closed','Rec Closed')")
        ' All three outlets have operation type 5 and zone manager 1. 8801 and 8803 report no
        ' volume; 8802 reports 900.
        BD.QueryInsert("INSERT INTO OUTL (OUTL_ID,OUTL_NAME,ADDRESS_PRIMARY,ADDRESS,ADDRESS1,SUBURB,COMMENTS,TYPE_LOCATION,ADDRESS1_THRU_LANES,TYPE_OF_OPERATION,P1_VOL,LATY_NUM,LONX_NUM,P1_BR_NAME,JEFE_ZONA_ID) VALUES " &
                       "(8801,'Rec Uno','Calle 1','Calle 1','Calle 1','Centro','',1,2,5,0,4.65,-74.06,'ALFA',1),(8802,'Rec Dos','Calle 2','Calle 2','Calle 2','Norte','',1,2,5,900,4.65,-74.06,'ALFA',1),(8803,'Rec Tres','Calle 3','Calle 3','Calle 3','Sur','',1,2,5,0,4.65,-74.06,'ALFA',1)")
    End Sub

    Private Shared Sub Market(model As String)
        ' Only the model changes. Tests call this before creating a model's form.
        QuabeRo.Utilitarios.Model = model
    End Sub

    ''' <summary>The control of the form whose Tag names the column.</summary>
    Private Shared Function ByTag(parent As Control, tag As String) As Control
        ' The search is depth-first: a control's own Tag is checked before its children, and the
        ' first match wins. Nothing is returned when no control carries the tag.
        For Each c As Control In parent.Controls
            If TypeOf c.Tag Is String AndAlso c.Tag = tag Then Return c
            Dim inner = ByTag(c, tag)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Private Shared Function Open(Of T As Form)(f As T) As T
        ' The form is shown inside Answer so messages raised while loading are answered. DoEvents
        ' runs any pending load work before the test reads the form.
        Dialogs.Answer(Sub()
                           f.Show()
                           Application.DoEvents()
                       End Sub)
        Return f
    End Function

    Private Shared Sub Click(f As Object, handler As String)
        ' The form itself is passed as sender, not Nothing.
        f.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
    End Sub

    Private Shared Function Field(sql As String) As Object
        ' This throws when the query returns no rows.
        Return BD.QueryView(sql).Rows(0)(0)
    End Function

    ''' <summary>
    ''' Prints one page of the form's PrintDocument1 (there is no printer here, so the print
    ''' dialogs cannot run) and tells whether the document has more pages.
    ''' </summary>
    Private Shared Function PrintPage(f As Object) As Boolean
        ' 850 × 1100 is a letter page in hundredths of an inch. The page is drawn into this bitmap
        ' and then thrown away.
        Using b As New Bitmap(850, 1100), g = Graphics.FromImage(b)
            Dim e As New PrintPageEventArgs(g, New Rectangle(0, 0, 850, 1100), New Rectangle(0, 0, 850, 1100), Nothing)
            f.GetType().GetMethod("PrintDocument1_PrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, e})
            Return e.HasMorePages
        End Using
    End Function

    <Fact>
    Public Sub OnePagerShowsTheOutletForEachModel()
        ' Each model has its own one-pager. The JPCST form is not printed.
        For Each m In {"LAGAS", "HOCST", "JPCST", "CLSUPER"}
            Market(m)
            Dim f As Form = If(m = "LAGAS", New frmOnePAGER, If(m = "HOCST", New frmOnePagerHonduras, If(m = "JPCST", CType(New frmRO_JP, Form), New frmRO_Super_CL)))
            ' iniID is reached through CallByName because the four forms share no common type.
            CallByName(f, "iniID", CallType.Method, 8801)
            Open(f)
            Assert.Equal("Rec Uno", ByTag(f, "OUTL_NAME").Text)
            Assert.Equal("Rec Closed", ByTag(f, "TYPE_OF_OPERATION").Text)
            If m <> "JPCST" Then Assert.False(PrintPage(f))
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub RecordEditorsSaveTheirEdit()
        ' RO Edit of the sample's outlet 101 from the main window, saved unchanged: its row stays as it was.
        Dim main As New DORVANEXBrowser
        ' Loading fills the OUTL_ID array, whose index then selects outlet 101 in the combo.
        main.LoadOUTL(0)
        main.ComboIconOUTL.SelectedIndex = Array.IndexOf(main.OUTL_ID, "101")
        Dim before = BD.QueryView("SELECT * FROM OUTL WHERE OUTL_ID=101").Rows(0).ItemArray
        Dialogs.Answer(Sub() Click(main, "ROToolStripMenuItem_Click"))
        ' Last() is the editor the menu item has just opened.
        Dim ro = Application.OpenForms.OfType(Of frmGasLat_Edit).Last()
        Dialogs.Answer(Sub() Click(ro, "Save_Click"))
        Assert.Equal(before, BD.QueryView("SELECT * FROM OUTL WHERE OUTL_ID=101").Rows(0).ItemArray)
        ro.Close()
        main.Dispose()
        Dim editors As New Dictionary(Of String, Form) From {{"LAGAS", New frmGasLat_Edit}, {"JPCST", New frmRO_JP_Edit}, {"HOCST", New frmOnePAGERHondurasEdit}, {"CLSUPER", New frmRO_Super_CL}}
        For Each e In editors
            Market(e.Key)
            CallByName(e.Value, "iniID", CallType.Method, 8801)
            ' For CLSUPER, one form is used both to view and to edit; setEditForm switches it to
            ' editing.
            If e.Key = "CLSUPER" Then CType(e.Value, frmRO_Super_CL).setEditForm()
            Open(e.Value)
            ByTag(e.Value, "OUTL_NAME").Text = "Rec " & e.Key
            ' For JPCST, ticking the radio button must write P1_OFFR_ANS as 1.
            If e.Key = "JPCST" Then CType(ByTag(e.Value, "P1_OFFR_ANS"), RadioButton).Checked = True
            If e.Key = "HOCST" Then ByTag(e.Value, "#SEATS").Text = "n/a" ' A number box left with a note.
            Dialogs.Answer(Sub() Click(e.Value, "Save_Click"))
            If e.Key = "JPCST" Then Assert.Equal(1, CInt(Field("SELECT P1_OFFR_ANS FROM OUTL WHERE OUTL_ID=8801")))
            ' The name is compared ignoring case. Type 5 and manager 1 must come through the save
            ' unchanged.
            Assert.Equal("Rec " & e.Key, Field("SELECT OUTL_NAME FROM OUTL WHERE OUTL_ID=8801").ToString, True)
            Assert.Equal("5 1", Field("SELECT CONCAT(TYPE_OF_OPERATION, ' ', JEFE_ZONA_ID) FROM OUTL WHERE OUTL_ID=8801"))
            e.Value.Close()
        Next
    End Sub

    <Fact>
    Public Sub EditorStepsToTheNextAndPreviousOutlet()
        Dim f As New frmGasLat_Edit
        f.iniID(8801)
        Open(f)
        ' Next steps from 8801 to 8802, and Previous steps back.
        Click(f, "butBCGNext_Click")
        Assert.Equal("Rec Dos", ByTag(f, "OUTL_NAME").Text)
        Click(f, "butBCGPrevious_Click")
        Assert.Equal("Rec Uno", ByTag(f, "OUTL_NAME").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ErrorCheckListsTheFaultsOfTheRecordShown()
        Dim f As New frmGasLat_Edit
        f.iniID(8802)
        Open(f)
        ' Opening 8802 already lists its fault. After stepping back to 8801, a fresh check leaves
        ' the list empty.
        Assert.Equal("Outlet is closed or under construction but volume(s) indicated", f.DataGridView1.Rows(0).Cells(0).Value)
        Click(f, "butBCGPrevious_Click")
        Click(f, "ErrorCheck_Click")
        Assert.Equal(0, f.DataGridView1.Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub GlobalQcWritesEveryOutletsFaults()
        Dim main = GetType(frmOnePAGER).Assembly.GetType("TorriVo.DORVANEXBrowser")
        Assert.NotNull(main)
        Dim folder = IO.Path.GetTempPath()
        ' The run log is written into this folder.
        TorriVo.My.Settings.SettingPermissFolder = folder
        Try
            Dialogs.Answer(Sub() Click(Activator.CreateInstance(main), "GlobalQCToolStripMenuItem_Click"))
        Catch ex As TargetInvocationException When TypeOf ex.InnerException Is ComponentModel.Win32Exception
            ' The run file is opened with the desktop's program for .txt, which may be missing.
        End Try
        ' The log has one line per faulty outlet, as "id: message". 8801 passes, so it has no
        ' line.
        Dim log = IO.File.ReadAllText(folder & "Quality_Control_Run.txt")
        Assert.Contains("8802: Outlet is closed or under construction but volume(s) indicated", log)
        Assert.DoesNotContain("8801:", log)
    End Sub

    <Fact>
    Public Sub AlterTacticShowsAndSavesTheTacticRow()
        Dim f As New frmGasLat
        ' The form edits tactic 1's copy of outlet 103, not the market row.
        f.set_is_a_Tactic(1)
        f.iniID(103)
        Open(f)
        Dim pumps = ByTag(f, "#GAS_SELF_PUMPS")
        Assert.Equal(Field("SELECT GAS_SELF_PUMPS FROM OUTL_TAC WHERE OUTL_ID=103 AND TACTIC_ID=1").ToString, pumps.Text)
        ' Operation type code 3 is shown by its name.
        Assert.Equal("DODO", ByTag(f, "TYPE_OF_OPERATION").Text)
        pumps.Text = "9"
        Dialogs.Answer(Sub() Click(f, "Save_Click"))
        ' The tactic row takes 9 pumps and keeps type 3 and manager 1. The market row still has 3
        ' pumps.
        Assert.Equal("9 3 1", Field("SELECT CONCAT(GAS_SELF_PUMPS, ' ', TYPE_OF_OPERATION, ' ', JEFE_ZONA_ID) FROM OUTL_TAC WHERE OUTL_ID=103 AND TACTIC_ID=1"))
        Assert.Equal(3, CInt(Field("SELECT GAS_SELF_PUMPS FROM OUTL WHERE OUTL_ID=103")))
        f.Close()
    End Sub

    <Fact>
    Public Sub TemplatesAreEditedAndApplied()
        Dim t = Open(New FrmTemplates)
        Dim grid = CType(t.DataGridView1.DataSource, DataTable)
        ' The row is added to the bound DataTable, and Save must insert it.
        grid.Rows.Add(grid.NewRow())
        grid.Rows(grid.Rows.Count - 1)("Plantilla_NAME") = "REC PLAIN"
        grid.Rows(grid.Rows.Count - 1)("GAS_SELF_PUMPS") = 7
        Dialogs.Answer(Sub() Click(t, "Save_Click"))
        Assert.Equal(7, CInt(Field("SELECT GAS_SELF_PUMPS FROM OUTL_TEMPLATE WHERE Plantilla_NAME='REC PLAIN'")))
        t.Close()
        Dim f As New frmGasLat
        f.iniID(8801)
        Open(f)
        ' Picking the template asks whether to apply it. Yes copies its 7 pumps into the box.
        Dialogs.Answer(Sub() f.cbo_Templates.SelectedItem = "REC PLAIN", DialogResult.Yes)
        Assert.Equal("7", ByTag(f, "#GAS_SELF_PUMPS").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub NewOutletModeMakesANewBuildInTheTacticAtTheClickedPoint()
        Dim main As New DORVANEXBrowser
        main.chbNewsites.Checked = True
        main.chbRunNB.Checked = True
        ' Turning on the new-build run turns new-sites mode off and calls the page's Run_NB with
        ' 1.
        Assert.False(main.chbNewsites.Checked)
        Assert.Equal(1, Utilities2.webBrowser.Document.Calls.Last(Function(c) c.Key = "Run_NB").Value(0))
        ' Template NEW SUPER gives the CLSUPER form its starting name.
        BD.QueryInsert("INSERT INTO OUTL_TEMPLATE (Plantilla_NAME, OUTL_NAME, COMMENTS) VALUES ('NEW SUPER', 'Nuevo Super', 'plantilla')")
        ' New builds are written into the tactic with this id.
        SelectecTacticID = 8801
        For Each m In {"LAGAS", "CLSUPER"}
            Market(m)
            ' The page's call-back for a click on the map: the model's form creates the outlet there.
            Dialogs.Answer(Sub() main.setNewNB("4.6601", "-74.0502"))
            Dim f = Application.OpenForms.Cast(Of Form).Last()
            ' The LAGAS form starts with a blank name; the CLSUPER form takes the template's name.
            Assert.Equal(If(m = "LAGAS", "", "Nuevo Super"), ByTag(f, "OUTL_NAME").Text)
            ByTag(f, "OUTL_NAME").Text = "Rec " & m
            Dialogs.Answer(Sub() Click(f, "Save_Click"))
            f.Close()
        Next
        ' Both rows must have TAC_TYPE 2, sit at the clicked point and carry their typed names,
        ' ordered by OUTL_ID.
        Assert.Equal("2 4.6601 -74.0502 Rec LAGAS|2 4.6601 -74.0502 Rec CLSUPER", Field("SELECT GROUP_CONCAT(CONCAT_WS(' ', TAC_TYPE, LATY_NUM, LONX_NUM, OUTL_NAME) ORDER BY OUTL_ID SEPARATOR '|') FROM OUTL_TAC WHERE TACTIC_ID=8801"))
        BD.QueryDelete("DELETE FROM OUTL_TAC WHERE TACTIC_ID=8801")
        main.Dispose()
    End Sub

    <Fact>
    Public Sub HondurasAlterTacticWritesTheOutletIntoTheNewTactic()
        Market("HOCST")
        Dim f As New frmOnePagerHonduras
        f.iniID(8801)
        Open(f)
        ByTag(f, "OUTL_NAME").Text = "Rec Alterada"
        ByTag(f, "#ADDRESS1_TRAFFIC").Text = "1234"
        ' Index 1 picks the kind of tactic, which is written as TAC_TYPE 1.
        f.Tipo_Tactica.SelectedIndex = 1
        ' Save_Tac_Frm asks the new tactic's name.
        Dim timer As New Timer With {.Interval = 100}
        ' While the click waits, this fills in the tactic name and saves. The Visible check skips
        ' a form that is still opening or already closed.
        AddHandler timer.Tick, Sub()
                                   Dim s = Application.OpenForms.OfType(Of Save_Tac_Frm).FirstOrDefault()
                                   If s Is Nothing OrElse Not s.Visible Then Exit Sub
                                   s.Save_Name_Box.Text = "Rec Honduras"
                                   s.Save.PerformClick()
                               End Sub
        timer.Start()
        Dialogs.Answer(Sub() Click(f, "Create_Alter_Tac_Click"))
        timer.Dispose()
        ' The outlet is found through the new tactic's description, joined to TACTIC.
        Assert.Equal("Rec Alterada 1234 1", Field("SELECT CONCAT_WS(' ', o.OUTL_NAME, o.ADDRESS1_TRAFFIC, o.TAC_TYPE) FROM OUTL_TAC o JOIN TACTIC t ON t.TACTIC_ID=o.TACTIC_ID WHERE t.TACTIC_DESC='Rec Honduras' AND o.OUTL_ID=8801"))
        ' Japan's record with a note in a number box: its insert fails, and the form stays open with the edit.
        Market("JPCST")
        Dim jp As New frmRO_JP
        jp.iniID(101)
        Open(jp)
        ' Text in a number box makes the insert fail, but the form must stay open with the edit.
        ByTag(jp, "#Years_Store_open").Text = "n/a"
        jp.Tipo_Tactica.SelectedIndex = 1
        Dialogs.WhenOpen(Of Save_Tac_Frm)(Sub() Dialogs.Answer(Sub() Click(jp, "CreateTactic_Click")),
                                          Sub(s)
                                              s.Save_Name_Box.Text = "Rec JP"
                                              s.Save.PerformClick()
                                          End Sub)
        Assert.False(jp.IsDisposed)
        ' Closing asks for confirmation, and Yes lets the form close.
        Dialogs.Answer(Sub() jp.Close(), DialogResult.Yes)
        BD.QueryDelete("DELETE FROM TACTIC WHERE TACTIC_DESC LIKE 'Rec %'")
    End Sub

    <Fact>
    Public Sub MarketReviewDatosShowsTheGasRecordOfAPlainOutlet()
        Dim tree = Open(New frmTreeView)
        Dim node = tree.TreeView1.Nodes(0).Nodes("MARKET").Nodes("101")
        ' A left click on node 101 under MARKET makes it the outlet the menu acts on.
        tree.GetType().GetMethod("TreeView1_NodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tree, {tree, New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
        Dialogs.Shown.Clear()
        Dialogs.Answer(Sub() Click(tree, "DatosToolStripMenuItem_Click"))
        ' Opening a plain outlet must raise no message.
        Assert.Empty(Dialogs.Shown)
        Dim f = Application.OpenForms.OfType(Of frmGasLat).Last()
        ' The sample's outlet 101 is expected to show the name "ALFA Centro".
        Assert.Equal("ALFA Centro", ByTag(f, "OUTL_NAME").Text)
        f.Close()
        ' Right-clicking another outlet makes it the one the menu acts on.
        tree.GetType().GetMethod("TreeView1_NodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tree, {tree, New TreeNodeMouseClickEventArgs(node.Parent.Nodes("102"), MouseButtons.Right, 1, 0, 0)})
        Dialogs.Answer(Sub() Click(tree, "DatosToolStripMenuItem_Click"))
        f = Application.OpenForms.OfType(Of frmGasLat).Last()
        Assert.Equal("ALFA Norte", ByTag(f, "OUTL_NAME").Text)
        f.Close()
        tree.Close()
    End Sub

    <Fact>
    Public Sub PhotoViewerShowsTheOutletsPhotos()
        ' The folder name is fixed under the temp path and ends in "/".
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "rec-photos") & "/"
        IO.Directory.CreateDirectory(folder)
        Using b As New Bitmap(20, 10)
            ' The photo is named by the outlet id plus letter A, and its width of 20 marks it.
            b.Save(folder & "8801A.jpg", Imaging.ImageFormat.Jpeg)
        End Using
        MainModule.Photos_Dir = folder
        Dim f As New frmPhotos
        f.iniID(8801)
        Open(f)
        ' A width of 20 shows this file was the one loaded.
        Assert.Equal(20, f.PictureBox1.Image.Width)
        f.Close()
    End Sub

    <Fact>
    Public Sub TradeAreaGridListsTheNeighbours()
        Market("JPCST")
        BD.QueryDelete("DELETE FROM CR WHERE FR_OUTL_ID=101")
        ' Outlet 101 links to itself, to 103 and to 104, each with a rate and an ATCF.
        BD.QueryInsert("INSERT INTO CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE, ATCF) VALUES (0,101,101,1,0),(0,101,103,0.5,0.4),(0,101,104,0.4,0.6)")
        Dim f As New frmRO_JP
        f.iniID(101)
        Open(f)
        Dialogs.Answer(Sub() Click(f, "ToolStripButton2_Click"))
        Dim grid = TorriVo.My.MyProject.Forms.Entor_Gen.DataGridView1
        ' Column 1 holds the neighbour ids. Distinct keeps first-seen order, so the expected ids
        ' are 101, 103 and 104.
        Assert.Equal({"101", "103", "104"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString).Distinct.Take(3).ToArray)
        TorriVo.My.MyProject.Forms.Entor_Gen.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub OnePagerPrintFormFillsItsPages()
        ' 8803's cigarette field is set so the checkbox has something to show.
        BD.QueryUpdate("UPDATE OUTL SET CST_CIGARRILLOS=1 WHERE OUTL_ID=8803")
        Dim f As New frmOnePAGERPanama
        f.iniID(8803)
        Open(f)
        Assert.Equal("Rec Tres", ByTag(f, "OUTL_NAME").Text)
        ' The box labelled Cigarrillos shows the cigarette field.
        Assert.True(f.CheckBox19.Checked)
        ' Print All: one page per outlet of the list, each filled in turn.
        f.GetType().GetField("dtPrintAll", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, BD.QueryView("SELECT OUTL_ID FROM OUTL WHERE OUTL_ID IN (8801, 8802) ORDER BY OUTL_ID"))
        ' The first page fills in 8801 and reports more pages. The second fills in 8802 and ends
        ' the document.
        Assert.True(PrintPage(f))
        Assert.Equal("Rec Uno", ByTag(f, "OUTL_NAME").Text)
        Assert.False(PrintPage(f))
        Assert.Equal("Rec Dos", ByTag(f, "OUTL_NAME").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub CommentTranslationShowsTheUnreachableService()
        Market("JPCST")
        Dim f As New frmRO_JP_Edit
        f.iniID(8801)
        Open(f)
        f.TextBox73.Text = "テスト"
        Dialogs.Shown.Clear()
        ' The double-click handler gets the form as sender and Nothing for its arguments.
        Dialogs.Answer(Sub() f.GetType().GetMethod("TextBox73_MouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, Nothing}))
        ' Two messages are expected, and the second carries the service error.
        Assert.Equal(2, Dialogs.Shown.Count)
        Assert.Contains("An error occurred", Dialogs.Shown(1))
        f.Close()
    End Sub

    <Fact>
    Public Sub FormSkinResizesTheFormByItsEdge()
        ' The "sizable" tag is on the host form, which starts 300 pixels wide.
        Dim f As New Form With {.Tag = "sizable", .Size = New Size(300, 200)}
        Dim skin As New DORVANEXFormSkin
        f.Controls.Add(skin)
        f.Show()
        Application.DoEvents()
        skin.resizeDir = DORVANEXFormSkin.ResizeDirection.Right
        ' The real cursor moves 40 pixels right, and the move handler must widen the form by the
        ' same amount: 300 + 40 = 340.
        Dim start = Cursor.Position
        skin.GetType().GetMethod("Form1_MouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(skin, {skin, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Cursor.Position = New Point(start.X + 40, start.Y)
        skin.GetType().GetMethod("Frame_MouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(skin, {skin, New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0)})
        Assert.Equal(340, f.Width)
        f.Close()
    End Sub

    Private Shared Function Checked(module_ As String, values As String) As String
        ' Each call starts from a fresh copy of 8801, so overrides never carry over to the next
        ' call.
        Dim dt = BD.queryDataTable("SELECT * FROM OUTL WHERE OUTL_ID=8801")
        For Each pair In values.Split(","c)
            ' Each pair has the form "COLUMN=value". An empty right side, as in "SUBURB=", sets an
            ' empty string.
            Dim kv = pair.Split("="c)
            dt.Rows(0)(kv(0).Trim) = kv(1)
        Next
        Dim messages As New List(Of String)
        If module_ = "LA" Then
            QCONTROL_LA.LogicChecks_Lat(dt.Rows(0), False)
            ' Messages are taken from column 1 of the module's error list, up to its error index.
            For i = 0 To QCONTROL_LA.Error_Index_Lat - 1 : messages.Add(QCONTROL_LA.Errorlist_Lat(i, 1)) : Next
        ElseIf module_ = "JP" Then
            QCONTROL_JP.LogicChecks_Japan(dt.Rows(0))
            For i = 0 To QCONTROL_JP.Error_Index_JP - 1 : messages.Add(QCONTROL_JP.Errorlist_JP(i, 1)) : Next
        Else
            QControlHonduras.LogicChecks_Honduras(dt.Rows(0))
            For i = 0 To QControlHonduras.Error_IndexHonduras - 1 : messages.Add(QControlHonduras.ErrorListHonduras(i, 1)) : Next
        End If
        ' Messages are joined with "|", so "" means no fault was found.
        Return String.Join("|", messages)
    End Function

    <Fact>
    Public Sub LatinAmericaChecks()
        ' 8801 is closed (type 5): volume 0 passes and volume 10 fails.
        Assert.Equal("", Checked("LA", "P1_VOL=0"))
        Assert.Equal("Outlet is closed or under construction but volume(s) indicated", Checked("LA", "P1_VOL=10"))
        Assert.Equal("No Neighborhood indicated", Checked("LA", "SUBURB="))
        ' TYPE_LOCATION 5 needs a hypermarket type as well.
        Assert.Equal("Outlet is a Hypermarket but no hypermarket type selected", Checked("LA", "TYPE_LOCATION=5"))
        Assert.Equal("", Checked("LA", "TYPE_LOCATION=5,HYPERMARKET_TYPE=1"))
        ' Type 1 means open, which also needs a lot depth.
        Assert.Contains("Outlet is open but no lot size depth indicated", Checked("LA", "TYPE_OF_OPERATION=1"))
        Assert.DoesNotContain("no attendant hours", Checked("LA", "TYPE_OF_OPERATION=1,GAS_SELF_PUMPS=2,HOURS_ATTD_NOT_OFRD=24"))
    End Sub

    ''' <summary>
    ''' These values pass every Japan check. Each case below breaks one of them.
    ''' </summary>
    Private Const JapanClean As String = "LOT_FRONT_RANGE_LK=1,LOT_DEPTH_RANGE_LK=1,LOCATION_CORNER=1,ADDRESS=X,MON_FRI_HOURS=12,TYPE_OF_OPERATION=1,P1_VOL=100,TYPE_BUSINESS_LK=1,REGULAR_REGISTER_CNT=1,PRICE_EGG=1,SWEETS_OFFR=1,ACC_RATE=1,BUILDING_APPEARANCE_RATE=1,VIS_RATE=1,CLEANNESS_RATE=1,SALES_AREA_SIZE=1,APPARATUS_UTENSIL_RATE=1,DEDICATED_PARKING_CNT=1,NEATNESS_OF_ITEM_DISPLAY_RATE=1,OUT_OF_STOCK_RATING=1,INSIDE_PROMO_MERCH_RATE=1,PRICE_CARD_DISPLAY_RATE=1"

    <Fact>
    Public Sub JapanChecks()
        Assert.Equal("", Checked("JP", JapanClean))
        Assert.Equal(",Outlet has no Location identified", Checked("JP", JapanClean & ",LOCATION_CORNER=0"))
        Assert.Contains("Outlet has Monday - Friday Hours Open out of range (Valid range is 1 - 24)", Checked("JP", JapanClean & ",MON_FRI_HOURS=25"))
        Assert.Equal("Outlet has no Egg Price", Checked("JP", JapanClean & ",PRICE_EGG=0"))
    End Sub

    ''' <summary>
    ''' These values pass every Honduras check. With ACCESS_TYPE 1, the mid-block traffic check
    ''' applies.
    ''' </summary>
    Private Const HondurasClean As String = "ACCESS_TYPE=1,TYPE_LOCATION=1,ADDRESS1=X,HOURS_MON_FRI=12,PRICE_3=1,ACCESSIBILITY=1,EXTERNAL_APPEARANCE=1,VISIBILITY=1,CLEANNESS=1,SELLING_AREA=25,ADDRESS1_TRAFFIC=1000,ADDRESS1_THRU_LANES=2,NO_OF_REGISTERS=1"

    <Fact>
    Public Sub HondurasChecks()
        Assert.Equal("", Checked("HO", HondurasClean))
        Assert.Equal("Store has selling area but  doesn't have any registers", Checked("HO", HondurasClean & ",NO_OF_REGISTERS=0"))
        Assert.Equal("Store is mid block location, but some of the following info is missing on the primary street: Thru lanes or Traffic", Checked("HO", HondurasClean & ",ADDRESS1_TRAFFIC=0"))
        ' ACCESS_TYPE 2 turns off the mid-block check, even with no traffic.
        Assert.DoesNotContain("mid block", Checked("HO", HondurasClean & ",ACCESS_TYPE=2,ADDRESS1_TRAFFIC=0"))
        Assert.Equal("Store has no Price 3", Checked("HO", HondurasClean & ",PRICE_3=0"))
    End Sub
End Class
