' Displays outlets in a tree grouped two ways, a flat MARKET list and one branch per brand, and
' shows matching figures in DataGridView1. The tree covers one area or the whole market, according
' to Utilities2.AREAS_ID, which ini_ sets before the form loads. Load reads that value to build
' the tree and every query. Clicks on the tree fill the grid and store the clicked outlet's ID in
' estacion, which the Mapa, Foto and Datos menu handlers later read. Market_Name chooses the
' address column and volume labels used by the grid queries.
Imports MySql.Data.MySqlClient.MySqlDataAdapter
Imports System.IO
Partial Public Class frmTreeView

    ''' <summary>
    ''' Read once, when the form is constructed; every adapter in Load shares the connection built
    ''' from it.
    ''' </summary>
    Dim Conn_S As String = BD.getConnecionString

    Dim connTree As New MySql.Data.MySqlClient.MySqlConnection(Conn_S)
    ''' <summary>
    ''' ID of the outlet last clicked at tree level 2 or 3, parsed from the node text before "/";
    ''' the map, photo and data handlers all act on it.
    ''' </summary>
    Dim estacion As Double
    Dim cSCBMenu As New ContextMenu
    Dim Operation_Type() As String = {"N/A", "POT", "POD", "AFIL", "OTRO", "CER.", "E.C."}

    Private LARadius As Integer = 2
    Private Producto As Integer
    Dim CallBack As New System.Drawing.Image.GetThumbnailImageAbort(AddressOf MycallBack)
    ''' <summary>
    ''' Column and header names for the grid queries; Load replaces them for SAPPORO, and otherwise
    ''' only address is set, so the volume labels keep these defaults.
    ''' </summary>
    Dim address As String, vol1 As String = "GAS VOL", vol2 As String = "DIESEL VOL", vol3 As String = "T-C VOL"
    ''' <summary>
    ''' Returning False tells GetThumbnailImage never to stop early; CallBack wraps this function as
    ''' the delegate that call requires.
    ''' </summary>
    Public Function MycallBack() As Boolean
        'do nothing but this function has to be here
        Return False
    End Function


    ''' <summary>
    ''' Opens the tree on an area (its AREAS_ID) or on the whole market (0). Load reads the area
    ''' from Utilities2.AREAS_ID.
    ''' </summary>
    Public Sub ini_(ByVal areaID As Integer)
        Utilities2.AREAS_ID = areaID
    End Sub

    ''' <summary>
    ''' Shows the market summary by brand, as a left click on the root node does. Call it once the
    ''' form is shown, since Load builds the tree.
    ''' </summary>
    Public Sub Market_Summary()
        TreeView1_NodeMouseClick(TreeView1, New TreeNodeMouseClickEventArgs(TreeView1.Nodes(0), MouseButtons.Left, 1, 0, 0))
    End Sub

    Private Sub TreeView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' SAPPORO data uses a different address column and generic volume labels; every other
            ' market reads ADDRESS_PRIMARY.
            If Market_Name = "SAPPORO" Then
                address = "ADDRESS"
                vol1 = "VOL 1"
                vol2 = "VOL 2"
                vol3 = "VOL 3"
            Else
                address = "ADDRESS_PRIMARY"
            End If
            Dim SELEC1 As String
            Dim dt1 As New DataTable

            Dim dt2 As New DataTable
            Dim dtAdapt1 As MySql.Data.MySqlClient.MySqlDataAdapter
            Dim dtAdapt2 As MySql.Data.MySqlClient.MySqlDataAdapter

            ' A nonzero area limits the brand list to outlets joined to that area through
            ' AREAS_OUTL; zero takes every brand in OUTL.
            If Utilities2.AREAS_ID <> 0 Then
                SELEC1 = "select distinct c.P1_BR_NAME from OUTL as c inner join AREAS_OUTL as a on c.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString & " order by c.P1_BR_NAME"
                dtAdapt1 = New MySql.Data.MySqlClient.MySqlDataAdapter(SELEC1, connTree)
            Else
                SELEC1 = "select distinct c.P1_BR_NAME from OUTL as c order by c.P1_BR_NAME"
                dtAdapt1 = New MySql.Data.MySqlClient.MySqlDataAdapter(SELEC1, connTree)
            End If
            dtAdapt1.Fill(dt1)
            If Utilities2.AREAS_ID <> 0 Then
                ' The window title, and so the root node's text, is the area's name or, for the
                ' whole market, Market_Name.
                Me.Text = BD.QueryView("select Area_Name from AREAS where ID=" & Utilities2.AREAS_ID.ToString).Rows(0).Item(0)
            Else : Me.Text = Market_Name
            End If


            ' Image keys below refer to entries in Utilities2.photoList; File.Exists only decides
            ' between the brand's bitmap name and the CVS.bmp fallback.
            Me.TreeView1.ImageList = Utilities2.photoList
            Dim node As TreeNode
            Dim nodes As TreeNode
            TreeView1.Nodes.Clear()
            nodes = Me.TreeView1.Nodes.Add(Me.Text)
            nodes.SelectedImageKey = "DORVANEX.bmp"
            nodes.ImageKey = "DORVANEX.bmp"

            nodes.TreeView.ShowPlusMinus = True
            ' First child of the root holds every outlet in the scope, ordered by OUTL_ID; the
            ' brand nodes follow it, so it always sits at index 0.
            node = nodes.Nodes.Add("MARKET", "MARKET", 1, 1)
            node.SelectedImageKey = "WORLD.bmp"
            node.ImageKey = "WORLD.bmp"
            Dim nodes2 As TreeNode
            Dim Imagenes1 As String
            Dim i As Integer
            If Utilities2.AREAS_ID <> 0 Then
                SELEC1 = "SELECT OUTL.* From OUTL inner join AREAS_OUTL as a on OUTL.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString & " order by OUTL.OUTL_ID;"
            Else
                SELEC1 = "SELECT * From OUTL order by OUTL_ID;"

            End If

            dtAdapt2 = New MySql.Data.MySqlClient.MySqlDataAdapter(SELEC1, connTree)

            dt2.Rows.Clear()
            dtAdapt2.Fill(dt2)
            If dt2.Rows.Count > 0 Then
                Dim Row2 As DataRow
                For i = 0 To dt2.Rows.Count - 1
                    Row2 = dt2.Rows(i)
                    ' Outlet nodes use OUTL_ID as key and "ID/NAME" as text; the click handlers
                    ' rely on that "/" to recover the ID, e.g. "1234/Some Name" gives 1234.
                    nodes2 = node.Nodes.Add(Row2("OUTL_ID"), CStr(Row2("OUTL_ID") & "/" & Row2("OUTL_NAME")), 2, 2)
                    If File.Exists(Logos_Dir & Row2("P1_BR_NAME") & ".bmp") Then
                        Imagenes1 = Row2("P1_BR_NAME") & ".bmp"
                    Else : Imagenes1 = "CVS.bmp"
                    End If
                    nodes2.ImageKey = Imagenes1
                    nodes2.SelectedImageKey = Imagenes1
                    nodes2.Checked = False
                Next
            End If
            ' dt2 is reused for each brand below; clearing it here keeps MARKET's outlets out of
            ' the first brand's branch.
            dt2.Clear()
            dt2.Dispose()
            dtAdapt2.Dispose()

            If dt1.Rows.Count > 0 Then
                Dim Row1 As DataRow
                Dim j As Integer

                For j = 0 To dt1.Rows.Count - 1
                    Row1 = dt1.Rows(j)
                    ' One node per distinct brand, keyed and labelled by the brand name, in the
                    ' alphabetical order of the first query.
                    node = nodes.Nodes.Add(Row1("P1_BR_NAME"), Row1("P1_BR_NAME"), 1, 1)
                    If File.Exists(Logos_Dir & Row1("P1_BR_NAME") & ".bmp") Then
                        Imagenes1 = Row1("P1_BR_NAME") & ".bmp"
                    Else : Imagenes1 = "CVS.bmp"
                    End If
                    node.ImageKey = Imagenes1
                    node.SelectedImageKey = Imagenes1

                    If Utilities2.AREAS_ID <> 0 Then
                        ' The brand name is escaped before it is quoted into the SQL, so a name
                        ' with an apostrophe still forms a valid query.
                        SELEC1 = "select * from OUTL as c inner join AREAS_OUTL as a on c.OUTL_ID=a.OUTL_ID where c.P1_BR_NAME= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(Row1("P1_BR_NAME"))) & "' and  a.Area_ID=" & Utilities2.AREAS_ID.ToString & " order by c.P1_BR_NAME"
                    Else
                        SELEC1 = "SELECT * From OUTL where P1_BR_NAME= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(Row1("P1_BR_NAME"))) & "'"
                    End If

                    dtAdapt2 = New MySql.Data.MySqlClient.MySqlDataAdapter(SELEC1, connTree)

                    ' Rows are cleared before each Fill, so a brand's branch gets only its own
                    ' outlets even though dt2 is shared across brands.
                    dt2.Rows.Clear()
                    dtAdapt2.Fill(dt2)
                    If dt2.Rows.Count > 0 Then
                        Dim Row2 As DataRow

                        For i = 0 To dt2.Rows.Count - 1
                            Row2 = dt2.Rows(i)
                            nodes2 = node.Nodes.Add(Row2("OUTL_ID"), CStr(Row2("OUTL_ID") & "/" & Row2("OUTL_NAME")), 2, 2)
                            If File.Exists(Logos_Dir & Row2("P1_BR_NAME") & ".bmp") Then
                                Imagenes1 = Row2("P1_BR_NAME") & ".bmp"
                            Else : Imagenes1 = "CVS.bmp"
                            End If
                            nodes2.ImageKey = Imagenes1
                            nodes2.SelectedImageKey = Imagenes1
                        Next
                        dt2.Clear()
                        dt2.Dispose()
                        dtAdapt2.Dispose()

                    End If
                Next
            End If

            With DataGridView1

                .AutoSize = True
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
                .ColumnHeadersHeight = 40
                .AllowUserToAddRows = False
                .RowHeadersVisible = False
            End With

            dt1.Dispose()

            ' Index 1 is the first brand node, just after MARKET; EnsureVisible expands the root
            ' so the brand list shows on opening.
            Me.TreeView1.Nodes(0).Nodes(1).EnsureVisible()
            VerticalSplitContainer.BorderStyle = BorderStyle.Fixed3D
            VerticalSplitContainer.Panel2.Enabled = True
            VerticalSplitContainer.Panel2.VerticalScroll.Enabled = True
            ' The right pane stays hidden until a node is left-clicked; the click branches below
            ' uncollapse it.
            VerticalSplitContainer.Panel2Collapsed = True
        Catch ex As Exception
            ' Any failure while loading is shown as a message, and the tree keeps whatever nodes
            ' were added before it.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Walks the nodes depth-first, adding each checked node's Tag before visiting its children, so
    ''' parents come before their descendants in the list.
    ''' </summary>
    Private Sub GetSelectedNodes(ByVal nodes As TreeNodeCollection, _
                                    ByRef list As System.Collections.Generic.List(Of String))
        For Each ND As TreeNode In nodes


            If ND.Checked Then

                list.Add(ND.Tag)
            End If

            GetSelectedNodes(ND.Nodes, list)

        Next
    End Sub
    Private Sub TreeView1_BeforeLabelEdit(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.NodeLabelEditEventArgs)

        ' Label editing is refused for nodes whose full path has no separator, that is, top-level
        ' nodes such as the root.
        e.CancelEdit = e.Node.FullPath.IndexOf(TreeView1.PathSeparator) = -1

    End Sub
    ''' <summary>
    ''' Menu item order comes from the designer's AddRange: 0 is Checkboxes Off, 1 is Checkboxes On,
    ''' 2 is Mapa, 3 is Foto, 4 is Datos. Mapa, Foto and Datos act on the outlet last clicked,
    ''' left or right, and they are shown only after an outlet has been left-clicked.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Dim j As Integer
        Dim i As Integer
        Dim L As Integer
        ' Levels: 0 is the root, 1 is MARKET or a brand, and 2 is an outlet. Right-clicks on
        ' levels 0 and 1 hide the two checkbox items.
        If (e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 0) Then
            Me.TreeView1.ContextMenuStrip = Me.MyMenu2
            Me.MyMenu2.Items(0).Visible = False
            Me.MyMenu2.Items(1).Visible = False


        ElseIf (e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 1) Then
            Me.TreeView1.ContextMenuStrip = Me.MyMenu2
            Me.MyMenu2.Items(0).Visible = False
            Me.MyMenu2.Items(1).Visible = False

        ElseIf (e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 2) Then
            ' On an outlet, the checkbox items are shown and estacion is set, but Mapa, Foto and
            ' Datos keep the visibility left by the last left click.
            Me.TreeView1.ContextMenuStrip = Me.MyMenu2
            Me.MyMenu2.Items(0).Visible = True
            Me.MyMenu2.Items(1).Visible = True
            ' InStr finds the "/"; Mid takes the text before it, e.g. "57/North" gives InStr 3 and
            ' Mid(text,1,2) = "57".
            estacion = CDbl(Mid(e.Node.Text, 1, InStr(1, e.Node.Text, "/") - 1))


        ElseIf (e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 3) Then

            j = 0
            i = 1
            L = Len(NZ(Val(e.Node.Text), 1))
            j = InStr(i, e.Node.Text, "/")
            estacion = CDbl(Mid(e.Node.Text, i, j - i))
        ElseIf (e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 0) Then


            ' Map, photo and data items need an outlet, so they are hidden when the root is
            ' chosen.
            Me.MyMenu2.Items(2).Visible = False
            Me.MyMenu2.Items(3).Visible = False
            Me.MyMenu2.Items(4).Visible = False
            VerticalSplitContainer.Panel2Collapsed = False
            Me.Text = e.Node.Text
            'generar datos generales promedio GAS y DIESEL 
            'generar datos generales promedio GAS y DIESEL 
            Dim dt7 As DataTable
            Dim consulta1 As String
            ' Builds one row per brand, joining gas (P1_VOL) and diesel (P2_VOL) figures. Only
            ' outlets with volume above zero are counted. Outl Shr is the brand's count over the
            ' scope's count; mkt Shr is its volume over the scope's volume; Effct Ratio divides
            ' the second by the first. Example: 2 of 10 outlets and 600 of 2000 volume gives
            ' 20.00, 30.00 and 1.50. The inner join drops brands lacking either product.
            If Utilities2.AREAS_ID <> 0 Then
                ' In area mode the share denominators count every outlet of the area; the
                ' whole-market query below counts only outlets whose product volume is above zero.
                consulta1 = "select P1.*, P2.`D # EDS`, P2.`D Vol Avg`, P2.`D Vol Tot`, P2.`D Outl Shr`,P2.`D mkt Shr`,P2.`D Effct Ratio`  " &
"from (select c.P1_BR_NAME as Brand, count(*) as `G # EDS`, round(avg(c.P1_VOL),0) as `G Vol Avg`, sum(c.P1_VOL) as `G Vol Tot`,  " &
"round(count(*)/(select count(*) from OUTL inner join AREAS_OUTL as a on OUTL.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString &
")*100,2) as `G Outl Shr`, " &
"round( sum(c.P1_VOL)/(select sum(P1_VOL) from OUTL inner join AREAS_OUTL as a on OUTL.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString &
")*100 ,2)as `G mkt Shr`,  " &
"round((( sum(c.P1_VOL)/(select sum(P1_VOL) from OUTL inner join AREAS_OUTL as a on OUTL.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString &
")*100) " &
" / (count(*)/(select count(*) from OUTL inner join AREAS_OUTL as a on OUTL.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString &
")*100)),2) as `G Effct Ratio` " &
" from OUTL as c inner join AREAS_OUTL as a on c.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString &
" and P1_VOL>0 group by c.P1_BR_NAME ) as P1 inner join " &
" (select c.P1_BR_NAME as Brand, count(*) as `D # EDS`, round(avg(c.P2_VOL),0) as`D Vol Avg`,sum(c.P2_VOL) as `D Vol Tot`, " &
" round(count(*)/(select count(*) from OUTL inner join AREAS_OUTL as a on OUTL.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString &
")*100,2) as `D Outl Shr`, " &
" round(sum(c.P2_VOL)/(select sum(P2_VOL) from OUTL inner join AREAS_OUTL as a on OUTL.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString &
")*100 ,2) as `D mkt Shr`, " &
" round(((sum(c.P2_VOL)/(select sum(P2_VOL) from OUTL inner join AREAS_OUTL as a on OUTL.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString &
")*100) " &
" / (count(*)/(select count(*) from OUTL inner join AREAS_OUTL as a on OUTL.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString &
")*100)),2) as `D Effct Ratio` " &
" from OUTL as c inner join AREAS_OUTL as a on c.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString &
" and c.P2_VOL>0 group by c.P1_BR_NAME ) as P2 on P1.Brand=P2.Brand "
            Else : consulta1 = "select P1.*, P2.`D # EDS`, P2.`D Vol Avg`, P2.`D Vol Tot`, P2.`D Outl Shr`,P2.`D mkt Shr`,P2.`D Effct Ratio`  " &
"from (select c.P1_BR_NAME as Brand, count(*) as `G # EDS`, round(avg(c.P1_VOL),0) as `G Vol Avg`, sum(c.P1_VOL) as `G Vol Tot`,  " &
"round(count(*)/(select count(*) from OUTL where P1_VOL>0)*100,2) as `G Outl Shr`, " &
"round( sum(c.P1_VOL)/(select sum(P1_VOL) from OUTL)*100 ,2)as `G mkt Shr`,  " &
"round( (sum(c.P1_VOL)/(select sum(P1_VOL) from OUTL)*100 ) " &
" /  (count(*)/(select count(*) from OUTL where P1_VOL>0)*100) ,2) as `G Effct Ratio` " &
" from OUTL as c where P1_VOL>0 group by c.P1_BR_NAME ) as P1 inner join " &
" (select c.P1_BR_NAME as Brand, count(*) as `D # EDS`, round(avg(c.P2_VOL),0) as`D Vol Avg`,sum(c.P2_VOL) as `D Vol Tot`, " &
" round(count(*)/(select count(*) from OUTL where P2_VOL>0)*100,2) as `D Outl Shr`, " &
" round(sum(c.P2_VOL)/(select sum(P2_VOL) from OUTL)*100 ,2) as `D mkt Shr`, " &
" round(((sum(c.P2_VOL)/(select sum(P2_VOL) from OUTL)*100) " &
" / (count(*)/(select count(*) from OUTL where P2_VOL>0)*100)),2) as `D Effct Ratio` " &
" from OUTL as c where P2_VOL>0 group by c.P1_BR_NAME ) as P2 on P1.Brand=P2.Brand "
            End If


            dt7 = BD.QueryView(consulta1)
            ' Column positions follow the query: 0 Brand, 1 to 6 the gas figures, and 7 to 12 the
            ' diesel figures in the same order.
            Dim rowo As DataRow = dt7.NewRow
            rowo(0) = "MARKET"
            rowo(1) = 0
            rowo(2) = 0
            rowo(3) = 0
            rowo(7) = 0
            rowo(8) = 0
            rowo(9) = 0

            If dt7.Rows.Count > 0 Then
                For i = 0 To dt7.Rows.Count - 1
                    ' Outlet counts and total volumes are summed across brands into the MARKET
                    ' row.
                    rowo(1) += dt7.Rows(i)(1)
                    rowo(3) += dt7.Rows(i)(3)
                    rowo(7) += dt7.Rows(i)(7)
                    rowo(9) += dt7.Rows(i)(9)
                    rowo(2) += dt7.Rows(i)(2)
                    rowo(8) += dt7.Rows(i)(8)
                Next
                ' The average volume is the plain mean of the brand averages, not weighted by
                ' outlet count: brand averages of 100 and 300 give 200.
                rowo(2) = rowo(2) / dt7.Rows.Count
                rowo(8) = rowo(8) / dt7.Rows.Count
                ' Share and ratio cells are fixed values, not computed from the rows above.
                rowo(4) = "100.00"
                rowo(5) = "100.00"
                rowo(10) = "100.00"
                rowo(11) = "100.00"
                rowo(6) = "1.00"
                rowo(12) = "1.00"

                ' The MARKET row is appended only when at least one brand came back, so the
                ' division by the row count never sees zero.
                dt7.Rows.Add(rowo)
            End If
            DataGridView1.DataSource = dt7
        ElseIf (e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 1) Then

            Me.DataGridView1.Visible = True
            Me.MyMenu2.Items(2).Visible = False
            Me.MyMenu2.Items(3).Visible = False
            Me.MyMenu2.Items(4).Visible = False
            Me.Text = e.Node.Text 'visualizar tabla estaciones por area
            ' The MARKET node lists every outlet in scope with its brand; any other level-1 node
            ' is a brand and gets that brand's outlets.
            If e.Node.Text = "MARKET" Then


                If Utilities2.AREAS_ID <> 0 Then
                    Me.DataGridView1.DataSource = BD.QueryView("select c.OUTL_ID as ID, c.OUTL_NAME as Name, c.P1_BR_NAME as Brand, c.P1_VOL as `AVG " & vol1 & "`, (c.P2_VOL) as `AVG " & vol2 & "` , (c.P3_VOL) as `AVG " & vol3 & "` from OUTL as c inner join AREAS_OUTL as a on c.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString & " order by c.OUTL_ID")
                Else
                    Me.DataGridView1.DataSource = BD.QueryView("select c.OUTL_ID as ID, c.OUTL_NAME as Name, c.P1_BR_NAME as Brand, c.P1_VOL as `AVG " & vol1 & "`, (c.P2_VOL) as `AVG " & vol2 & "` , (c.P3_VOL) as `AVG " & vol3 & "` from OUTL as c order by c.OUTL_ID")
                End If

            Else
                ' The node text is the brand name, escaped because it is placed inside quotes in
                ' both queries.
                Dim brandText As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(e.Node.Text)
                If Utilities2.AREAS_ID <> 0 Then
                    Dim str1 As String = "select c.OUTL_ID as ID,c.Client_ID as `Client ID`,c.OUTL_NAME as Name, c.P1_VOL as `" & vol1 & "`, (c.P2_VOL) as `" & vol2 & "` , (c.P3_VOL) as `" & vol3 & "` from OUTL as c  inner join AREAS_OUTL as a on c.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString & " and c.P1_BR_NAME= '" & brandText & "'"
                    ' A summary row that holds the outlet count in the ID column and rounded
                    ' averages in the volume columns. The two NULLs pad it to the six columns of
                    ' str1, since UNION requires matching column counts and takes its headers from
                    ' the first SELECT.
                    Dim str2 As String = "select count(*) as ID,NULL,NULL, round( AVG(c.P1_VOL),0) as `" & vol1 & "`,  round(AVG(c.P2_VOL),0) as `" & vol2 & "` ,  round(AVG(c.P3_VOL),0) as `" & vol3 & "` from OUTL as c inner join AREAS_OUTL as a on c.OUTL_ID=a.OUTL_ID where a.Area_ID=" & Utilities2.AREAS_ID.ToString & " and c.P1_BR_NAME= '" & brandText & "' group by c.P1_BR_NAME"
                    Me.DataGridView1.DataSource = BD.QueryView(str1 & " UNION " & str2)
                Else
                    Dim str1 As String = "select c.OUTL_ID as ID,c.Client_ID as `Client ID`,c.OUTL_NAME as Name, c.P1_VOL as `" & vol1 & "`, (c.P2_VOL) as `" & vol2 & "` , (c.P3_VOL) as `" & vol3 & "` from OUTL as c where c.P1_BR_NAME= '" & brandText & "'"
                    Dim str2 As String = "select count(*) as ID,NULL,NULL,round( AVG(c.P1_VOL),0) as `" & vol1 & "`,  round(AVG(c.P2_VOL),0) as `" & vol2 & "` ,  round(AVG(c.P3_VOL),0) as `" & vol3 & "` from OUTL as c where c.P1_BR_NAME= '" & brandText & "' group by c.P1_BR_NAME"
                    Me.DataGridView1.DataSource = BD.QueryView(str1 & " UNION " & str2)
                End If

            End If

            VerticalSplitContainer.Panel2Collapsed = False
            VerticalSplitContainer.Panel2.Enabled = True
            VerticalSplitContainer.Panel2.VerticalScroll.Enabled = True
        ElseIf (e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 2) Then
            Me.DataGridView1.Visible = True
            ' A left click on an outlet is what makes Mapa, Foto and Datos visible for later right
            ' clicks.
            Me.MyMenu2.Items(2).Visible = True
            Me.MyMenu2.Items(3).Visible = True
            Me.MyMenu2.Items(4).Visible = True
            j = 0
            i = 1
            L = Len(NZ(Val(e.Node.Text), 1))
            j = InStr(i, e.Node.Text, "/")
            ' Same "/" parsing as the right-click branch; the ID text goes into the title and,
            ' unquoted, into the OUTL_ID filter below.
            Me.Text = "STORE: " & Mid(e.Node.Text, i, j - i)
            VerticalSplitContainer.Panel2Collapsed = False
            VerticalSplitContainer.Panel2.Enabled = True
            VerticalSplitContainer.Panel2.VerticalScroll.Enabled = True
            estacion = CDbl(Mid(e.Node.Text, i, j - i))

            ' Shows the single outlet record, with the address column chosen in Load given the
            ' header Calle Principal.
            Me.DataGridView1.DataSource = BD.QueryView("select OUTL_ID as ID, Client_ID, OUTL_NAME as Name, P1_BR_NAME as Brand, " & address & " as `Calle Principal`,  P1_VOL as `" & vol1 & "`, P2_VOL as `" & vol2 & "` , P3_VOL as `" & vol3 & "`  from OUTL where OUTL_ID=" & Mid(e.Node.Text, i, j - i))

        End If

    End Sub
    ''' <summary>
    ''' Inserts an image column named Brand at position 1, every cell showing the same fixed bitmap
    ''' from Logos_Dir; the bitmap is copied into the column's image.
    ''' </summary>
    Sub logo()


        Dim MyLogoColumn As New DataGridViewImageColumn()
        Dim bm As Bitmap

        bm = New Bitmap(Logos_Dir & "Terpel.bmp")
        'build logo column
        With MyLogoColumn
            .Image = New Bitmap(bm)
            .Name = "Brand"
            .HeaderText = "Brand"
        End With
        Me.DataGridView1.Columns.Insert(1, MyLogoColumn)
        Me.DataGridView1.AutoSize = True

    End Sub


    ''' <summary>
    ''' Requires the grid to have columns named Brand, ContactName and Phone; each Brand cell is
    ''' displayed as "ContactName : Phone" from its own row.
    ''' </summary>
    Private Sub OnCellFormatting(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs)
        ' Set the value of a custom column from values within the row.
        If e.ColumnIndex = Me.DataGridView1.Columns("Brand").Index Then
            ' Setting FormattingApplied tells the grid to use e.Value as given, without its own
            ' formatting.
            e.FormattingApplied = True
            Dim row As DataGridViewRow = Me.DataGridView1.Rows(e.RowIndex)
            e.Value = String.Format("{0} : {1}", row.Cells("ContactName").Value, row.Cells("Phone").Value)
        End If
    End Sub

    ''' <summary>
    ''' Handles both the MyMenu2 click and ToolStripMenuItem3; estacion is concatenated as a number,
    ''' so 1234 gives "OUTL_ID= 1234;".
    ''' </summary>
    Private Sub MapaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyMenu2.Click, ToolStripMenuItem3.Click
        Dim dt As New DataTable
        Dim query As String

        query = "SELECT * from OUTL where OUTL_ID= " & estacion & ";"

        dt = BD.QueryView(query)
        Dim row1 As DataRow
        If dt.Rows.Count > 0 Then
            row1 = dt.Rows(0)
            ' Calls a CenterMap script function in the loaded web page with latitude and
            ' longitude; this needs the page already loaded with that function. Nothing happens
            ' when no outlet matches.
            webBrowser.Document.InvokeScript("CenterMap", New [Object]() {row1("LATY_NUM"), row1("LONX_NUM")})

        End If

    End Sub

    Private Sub FotoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' nSubjectOUTL is set before the check, so it keeps this ID even when no photo is found.
        nSubjectOUTL = CInt(estacion)
        ' The photo test looks only for the "A" image, e.g. outlet 1234 checks Photos_Dir &
        ' "1234A.JPG", before frmPhotos opens.
        Dim fileName As String = Photos_Dir & nSubjectOUTL & "A.JPG"
        Dim found As Boolean = False
        found = Web_Exist(fileName)
        If found = True Then
            Dim foto As New frmPhotos
            foto.iniID(nSubjectOUTL)
            foto.Show()

        ElseIf found = False Then
            MsgBox("No Picture available for outlet " & nSubjectOUTL, MsgBoxStyle.OkOnly)
        End If


    End Sub


    Private Sub DatosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        nSubjectOUTL = CInt(estacion)

        Dim formulario As Form
        ' Market names are compared upper-cased, so any casing selects the same form; TEGUCIGALPA
        ' and HONDURAS share one form.
        If Market_Name.ToUpper = "TEGUCIGALPA" Or Market_Name.ToUpper = "HONDURAS" Then
            formulario = New frmOnePagerHonduras
            CType(formulario, frmOnePagerHonduras).iniID(nSubjectOUTL)
            formulario.Show()
        ElseIf Market_Name.ToUpper = "SAPPORO" Then
            formulario = New frmRO_JP
            CType(formulario, frmRO_JP).iniID(nSubjectOUTL)
            formulario.Show()

        Else
            ' frmGasLat is shown without iniID; nSubjectOUTL has still been set above.
            formulario = New frmGasLat
            formulario.Show()

        End If

    End Sub
    Private Sub VerticalSplitContainer_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles VerticalSplitContainer.SplitterMoved
        ' Vertical scroll bars are switched on when the splitter moves with more than 25 rows;
        ' nothing here switches them back off.
        If DataGridView1.RowCount > 25 Then
            DataGridView1.ScrollBars = ScrollBars.Vertical
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click

        ' Turning checkboxes on is what lets GetSelectedNodes find checked nodes, since each
        ' Checked starts False.
        Me.TreeView1.CheckBoxes = True

    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Me.TreeView1.CheckBoxes = False
    End Sub


End Class
