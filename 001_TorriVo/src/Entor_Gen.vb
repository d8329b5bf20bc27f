' Shows, for the outlet id given to iniID, a grid of the outlets linked to it through CR that lie
' within the configured trade-area distance. The grid depends on the product picked in Producto
' and the view picked in Entornos: general, facilities, location, price or merchandising. Loading
' the form, changing either combo and Button1 all go through Populate_Grid. It rebuilds
' LatLon_Reference for the outlet, runs the query held in SQL_ARRAY for that view and product,
' appends an averages row, binds the result and colours each cell against a reference value, after
' which addSeparadorMiles translates headers and sets number formats. A header click sorts the
' grid and repaints it using the view index kept in IndiceI, and iniID has to run before the form
' loads because the load handler already builds the first grid from myOutlID.
Imports BCGbd
Imports QuabeRo

Public Class Entor_Gen
    Private theDataSet As New DataSet
    Private Sql_Strg As String
    ''' <summary>
    ''' Outlet id used in every query and in the window title; it stays 0 until iniID sets it.
    ''' </summary>
    Dim myOutlID As Integer = 0
    ''' <summary>
    ''' View index (position in Entornos) of the data now in the grid; Populate_Grid sets it and
    ''' DataGridView1_ColumnHeaderMouseClick reads it to pick the colouring rules after a sort.
    ''' </summary>
    Dim IndiceI As Integer

    Public Sub New()
        ' This call is required by the designer.

        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Only stores the id; nothing is queried here, so the id takes effect at the next
    ''' Populate_Grid, which for a fresh form is the one started by the load handler.
    ''' </summary>
    Sub iniID(ByVal ID As Integer)
        Me.myOutlID = ID
    End Sub

    ''' <summary>
    ''' Sets up the grid and both combos, then builds the first grid. Any exception in these steps
    ''' is shown in a message box, and the form is still finished through endLoadFormShowDialog
    ''' after the Try block.
    ''' </summary>
    Sub Informes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Configuración del DataGridView
        Try
            With Me.DataGridView1
                .AutoResizeColumns()
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ColumnHeadersHeight = 40
                .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' The last grid row has to be the averages row that Populate_Grid appends; the
                ' colouring loops rely on Rows.Count - 1 being that row and Rows.Count - 2 being
                ' the last data row.
                .AllowUserToAddRows = False
                .RowHeadersVisible = False
                .ScrollBars = Windows.Forms.ScrollBars.Both
                .BorderStyle = Windows.Forms.BorderStyle.Fixed3D
                .AlternatingRowsDefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(211, 222, 229))
            End With
            'Cargar el combo producto
            Utilitarios.FillComboBox(Producto, BD.QueryView("SELECT DISTINCT PRODS.Ref_PROD, PRODS.PROD_NAME FROM PRODS Where Modeled=1;"), False, "")
            ' Setting index 0 on an empty list throws, so a database with no PRODS row having
            ' Modeled=1 ends in the catch below with no grid built. Any change of value raises
            ' SelectedValueChanged, whose handler calls Populate_Grid only if Entornos has a
            ' selection.
            Producto.SelectedIndex = 0
            ' Each item's position is the view index used as the first SQL_ARRAY subscript: 0
            ' General, 1 facilities, 2 location, 3 price, 4 merchandising.
            With Entornos.Items()
                .Clear()
                .Add("General")
                ' Only the LAGAS and NAGAS models get views 1 to 4; every other model sees General
                ' alone. Language chooses only the labels, never their order.
                If QuabeRo.Utilitarios.Model = "LAGAS" Or QuabeRo.Utilitarios.Model = "NAGAS" Then
                    If Language = "SPANISH" Then
                        .Add("Inversión")
                        .Add("Ubicación")
                        .Add("Precio")
                        .Add("P. Comerciales")
                    Else
                        .Add("Facility")
                        .Add("Location")
                        .Add("Price")
                        .Add("Merch.")
                    End If
                End If
            End With
            ' Clear leaves no selection, so setting index 0 raises SelectedIndexChanged, and
            ' Entornos_SelectedIndexChanged calls Populate_Grid for this selection.
            Entornos.SelectedIndex = 0
            ' Builds the grid for view 0 and the chosen product straight from the load handler;
            ' the guard holds because index 0 was just set.
            If Entornos.SelectedIndex <> -1 Then Populate_Grid(Entornos.SelectedIndex, Producto.SelectedValue)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Outside the Try block, so it runs whether or not the steps above failed.
        Utilitarios.endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub
    ''' <summary>
    ''' Rebuilds the grid for view Indice and product LAPROd. Every caller passes
    ''' Producto.SelectedValue as LAPROd, while the queries below also read Producto.SelectedValue
    ''' directly, so the two must agree. It converts the distance limit to miles, refills
    ''' LatLon_Reference for myOutlID, fills SQL_ARRAY, runs the chosen query, appends an averages
    ''' row, then binds, numbers and colours the rows before formatting with addSeparadorMiles.
    ''' </summary>
    Sub Populate_Grid(ByVal Indice As Integer, ByVal LAPROd As Integer)
        ' Subscripts run 0 to 5 by 0 to 4: first the view index, then the product value. Views 1,
        ' 3 and 4 fill only the slots for products 1 to 4, and views 0 and 2 fill the slot of the
        ' current product, so any other product leaves the chosen slot Nothing. A product value
        ' above 4 throws IndexOutOfRangeException at the first assignment below.
        Dim SQL_ARRAY(5, 4) As String
        Dim myMilesDistance As Single

        ' The queries compare LatLon_Reference.Distance with a value in miles, so a KM setting is
        ' converted: 8 km / 1.609344 gives about 4.97 miles. The title still shows the setting as
        ' entered, with its unit.
        If My.Settings.TA_Unit = "KM" Then
            myMilesDistance = CDbl(My.Settings.TA_Distancia) / 1.609344
            Me.Text = "Trade Area - EDS: " & myOutlID & " - " & Producto.Text & "  " & My.Settings.TA_Distancia & " Km."
        Else
            myMilesDistance = My.Settings.TA_Distancia
            Me.Text = "Trade Area- EDS: " & myOutlID & " - " & Producto.Text & "  " & My.Settings.TA_Distancia & " Ml."
        End If

        Dim rs As New DataTable
        ' Only whether the outlet has an OUTL row is used; the row's fields are not read.
        rs = BD.queryDataTable("Select * from OUTL where OUTL_ID =" & myOutlID & ";")

        Cursor.Current = Cursors.WaitCursor
        BD.QueryDelete("Delete  from `Trade Area Averages`;")

        ' LatLon_Reference is cleared and refilled only when the outlet has an OUTL row; otherwise
        ' the view queries read whatever rows it already holds.
        If rs.Rows.Count > 0 Then
            Dim r As DataRow
            r = rs.Rows(0)
            ' LatLon_Reference

            BD.QueryUpdate("Delete  from LatLon_Reference;")

            ' Refills LatLon_Reference with one row per CR link from myOutlID with tactic 0. The
            ' target outlet becomes SITE_ID, and distance takes the GM value when TA_Source is 1
            ' and the ATCF value otherwise, with LATY_NUM and LONX_NUM left NULL. Every view query
            ' filters that distance by the mile limit and shows it as Dist.
            If CDbl(My.Settings.TA_Source) = 1 Then
                BD.QueryUpdate(" insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM, distance) (select TO_OUTL_ID,NULL,NULL,GM from CR inner join VVSR on (CR.TO_OUTL_ID=VVSR.OUTL_ID and VVSR.ref_prod=" & Producto.SelectedValue & " and VVSR.TACTIC_ID=0) where FR_OUTL_ID=" & myOutlID & " and CR.tactic_Id=0 order by  CR.CONV_RATE )")
            Else
                ' For LAGAS and NAGAS the CR targets also need a VVSR row for the chosen product
                ' with tactic 0. Other models only need an OUTL row, and the product filter is
                ' then applied by the view query alone.
                If QuabeRo.Utilitarios.Model = "LAGAS" Or QuabeRo.Utilitarios.Model = "NAGAS" Then
                    BD.QueryUpdate(" insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM, distance) (select TO_OUTL_ID,NULL,NULL,ATCF from CR inner join VVSR on (CR.TO_OUTL_ID=VVSR.OUTL_ID and VVSR.ref_prod=" & Producto.SelectedValue & " and VVSR.TACTIC_ID=0) where FR_OUTL_ID=" & myOutlID & " and CR.tactic_Id=0 order by  CR.CONV_RATE )")
                Else
                    BD.QueryUpdate(" insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM, distance) (select TO_OUTL_ID,NULL,NULL,ATCF from CR inner join OUTL on (CR.TO_OUTL_ID=OUTL.OUTL_ID) where FR_OUTL_ID=" & myOutlID & " and CR.tactic_Id=0 order by  CR.CONV_RATE )")
                End If

            End If
            Dim largor As Integer = 0
        End If
        rs.Dispose()
        rs = Nothing

        ' Only for JPCST does the General view also keep VVSR rows of product 2. The text lands
        ' inside the parentheses after the product value, so product 1 gives (VVSR.Ref_Prod=1 Or
        ' VVSR.Ref_Prod=2); no other view uses it.
        Dim myFilterBrand As String = ""
        If QuabeRo.Utilitarios.Model = "JPCST" Then
            myFilterBrand = " Or VVSR.Ref_Prod=2"
        End If

        ' General view, stored at the current product's slot. Its column order is fixed: 5 to 10
        ' are the volume steps from Vol Loc to Vol Actual, 11 to 18 the Var scores, 19 Oper efft
        ' and 20 Dist. The header colours and colouring loops for view 0 address these positions
        ' by number.
        SQL_ARRAY(0, Producto.SelectedValue) = _
        "SELECT 1 as Row, VVSR.OUTL_ID as `STORE ID`,  VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name,  PRODS.Abreviacion AS Prod, VVSR.LOC_Vol AS `Vol Loc`, " & _
        "VVSR.FL_VOL AS `Vol F/L`, VVSR.BRD_VOL AS `Vol Brand`," & _
        "VVSR.PRICE_VOL AS `Vol Price`, VVSR.OPER_VOL as `Vol Oper`,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.DMD_SCR as `Var DMD`,VVSR.Traffic_SCR as `Var Traf`, VVSR.Fac_SCR as `Var Fac`,  VVSR.BA_SCR as `Var BA`, Round(VVSR.BC_SCR,2) as `Var BC`, VVSR.Price_SCR as `Var Price`," & _
        " VVSR.Merch_SCR as `Var P Com`, round(VVSR.Area_SCR,0) as `Var Entor`,  " & _
        " Round(VVSR.Oper_vol/VVSR.Calc_Vol,1) as `Oper efft`, Round(LatLon_Reference.Distance,2) AS Dist" & _
        " FROM (VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod " & _
        " WHERE ((LatLon_Reference.Distance<=" & myMilesDistance & ") and (VVSR.Ref_Prod=" & Producto.SelectedValue & myFilterBrand & "))" & _
        " Order by LatLon_Reference.Distance, PRODS.ref_prod;"

        ' Facilities view for product 1: fire points with and without canopy, grade counts, and
        ' rating codes turned into text through LK rows of the named groups, always from the
        ' SPanish column. LEFT JOINs keep outlets whose code has no LK match, with a null label.
        ' Rows are ordered by facility score, highest first.
        SQL_ARRAY(1, 1) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.Fac_SCR AS `Var Fac`, OUTL.GAS_ATTD_CANOPY_FP + OUTL.GAS_SELF_CANOPY_FP AS `PSA CT`," & _
        " OUTL.GAS_ATTD_NO_CANOPY_FP + OUTL.GAS_SELF_NO_CANOPY_FP AS `PSA ST`, OUTL.GAS_OCT1_SFP AS `PSA C`, OUTL.GAS_OCT2_SFP AS `PSA E`, LK_Acc.SPanish AS Acc,LK_App.SPanish AS Apa, LK_AVis.SPanish AS Vis, " & _
        " LK_Lot.SPanish AS Frente, LK_Dep.SPanish AS Fondo, LK_For.SPanish AS `Layout`, Round(LatLon_Reference.Distance,2) AS Dist" & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " left join LK as LK_Acc on (OUTL.Accessibility_Rating = LK_Acc.BASE_CODE and LK_Acc.LK_GRP_NAME='Evaluacion') " & _
        " left join LK as LK_App on (OUTL.Appearance_Rating = LK_App.BASE_CODE and LK_App.LK_GRP_NAME='Evaluacion') " & _
        " left join LK as LK_AVis on (OUTL.Visibility_Rating = LK_AVis.BASE_CODE and LK_AVis.LK_GRP_NAME='Evaluacion') " & _
        " left join LK as LK_Lot on (OUTL.LotFront = LK_Lot.BASE_CODE and LK_Lot.LK_GRP_NAME='LOT') " & _
        " left join LK as LK_Dep on (OUTL.LotDepth = LK_Dep.BASE_CODE and LK_Dep.LK_GRP_NAME='LOT') " & _
        " left join LK as LK_For on (OUTL.FORECOURT_LAYOUT = LK_For.BASE_CODE and LK_For.LK_GRP_NAME='FORECOURT_LAYOUT2') " & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & ")) " & _
        " ORDER BY VVSR.Fac_SCR Desc, PRODS.ref_prod; "

        ' Product 2 shows the same rating fields as raw codes, with no LK lookups.
        SQL_ARRAY(1, 2) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.Fac_SCR AS `Var Fac`, OUTL.GAS_ATTD_CANOPY_FP + OUTL.GAS_SELF_CANOPY_FP AS `PSA CT`," & _
        " OUTL.GAS_ATTD_NO_CANOPY_FP + OUTL.GAS_SELF_NO_CANOPY_FP AS `PSA ST`, " & _
        " OUTL.GAS_OCT1_SFP AS `PSA C`, OUTL.GAS_OCT2_SFP AS `PSA E`, OUTL.Accessibility_Rating AS Acc, OUTL.Appearance_Rating AS Apa, " & _
        " OUTL.Visibility_Rating AS Vis, OUTL.LotFront AS Frente, OUTL.LotDepth AS Fondo, OUTL.FORECOURT_LAYOUT AS `Layout`, " & _
        " Round(LatLon_Reference.Distance,2) AS Dist " & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" & _
        " ORDER BY VVSR.Fac_SCR Desc, PRODS.ref_prod;"

        ' Product 3 keeps only volume, facility score and distance.
        SQL_ARRAY(1, 3) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.Fac_SCR AS `Var Fac`, " & _
        " Round(LatLon_Reference.Distance,2) AS Dist " & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" & _
        " ORDER BY VVSR.Fac_SCR Desc, PRODS.ref_prod;"

        ' Product 4 takes fire points from the CNG fields and accessibility and island layout from
        ' the GNV fields.
        SQL_ARRAY(1, 4) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.Fac_SCR AS `Var Fac`, OUTL.CNG_CANOPY_SFP AS `PSA CT`," & _
        " CNG_NO_CANOPY_SFP AS `PSA ST`,  OUTL.GNV_Accesibilidad AS Acc, OUTL.Appearance_Rating AS Apa, " & _
        " OUTL.Visibility_Rating AS Vis, OUTL.LotFront AS Frente, OUTL.LotDepth AS Fondo, OUTL.Disposicion_Islas_GNV AS `Layout`, " & _
        " Round(LatLon_Reference.Distance,2) AS Dist " & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" & _
        " ORDER BY VVSR.Fac_SCR Desc, PRODS.ref_prod;"

        ' Location view, stored at the current product's slot and ordered by location volume. The
        ' product value picks the traffic fields inside the SQL: 2 reads the DSL columns, 4 the
        ' CNG columns and any other value the general address traffic. Barrier and yes/no labels
        ' come from the LK column named by Language, so Language must match an LK column name.
        SQL_ARRAY(2, Producto.SelectedValue) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.LOC_VOL AS `Vol Ubic`, VVSR.DMD_SCR AS `Var Deman`, VVSR.Traffic_SCR AS `Var Traf`, " & _
        " OUTL.ADDRESS_PRIMARY AS `C Principal`, if(" & Producto.SelectedValue & "=2,OUTL.DSL_ADR1_AADT_TRAFF,if(" & Producto.SelectedValue & "=4,OUTL.CNG_ADDR1_TRAFF,OUTL.ADDRESS1_TRAFFIC)) AS `Flujo P`, " & _
        " LK_BPrim." & Language & " AS `Separ P`," & _
        " OUTL.ADDRESS_SECONDARY AS `C Secundaria`, " & _
        " if(" & Producto.SelectedValue & "=2,OUTL.DSL_ADR2_AADT_TRAFF,if(" & Producto.SelectedValue & "=4,OUTL.CNG_ADDR2_TRAFF,OUTL.ADDRESS2_TRAFFIC))  AS `Flujo S`, " & _
        " LK_BSec." & Language & " AS `Separ S`, " & _
        " LK_2Prim." & Language & " as `2 Princ`, " & _
        " LK_3ST." & Language & " As `3era Cll`," & _
        " Round(LatLon_Reference.Distance,2) AS Dist " & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " left join LK as LK_3ST on (OUTL.ACCESS_TO_3RD_STREET = LK_3ST.BASE_CODE and LK_3ST.LK_GRP_NAME='Yes_NO') " & _
        " left join LK as LK_2Prim on (OUTL.ACCESS_2_PRIMARY_ST = LK_2Prim.BASE_CODE and LK_2Prim.LK_GRP_NAME='Yes_NO') " & _
        " left join LK as LK_BPrim on (OUTL.ADDRESS1_BARRIER = LK_BPrim.BASE_CODE and LK_BPrim.LK_GRP_NAME='ADDRESS_BARRIER') " & _
        " left join LK as LK_BSec on (OUTL.ADDRESS2_BARRIER = LK_BSec.BASE_CODE and LK_BSec.LK_GRP_NAME='ADDRESS_BARRIER') " & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" & _
        " ORDER BY VVSR.LOC_VOL Desc, PRODS.ref_prod;"

        ' Price view for product 1. Null self-serve prices are shown as 0; the averages row leaves
        ' out both nulls and zeros, so this changes only what is displayed.
        SQL_ARRAY(3, 1) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.Price_SCR AS `Var Price`, OUTL.GAS_ATTD_GRD1_PRICE AS Corriente, OUTL.GAS_ATTD_GRD2_PRICE AS Super," & _
        " OUTL.GAS_ATTD_GRD3_PRICE AS Extra, if(isnull(OUTL.GAS_Self_GRD1_PRICE),0,OUTL.GAS_Self_GRD1_PRICE) AS `Corr AS`, " & _
        " if(isnull(OUTL.GAS_Self_GRD2_PRICE),0,OUTL.GAS_Self_GRD2_PRICE) AS `Super AS`, " & _
        " if(isnull(OUTL.GAS_Self_GRD3_PRICE),0,OUTL.GAS_Self_GRD3_PRICE) AS `Extra AS`, " & _
        " Round(LatLon_Reference.Distance,2) AS Dist " & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" & _
        " ORDER BY VVSR.Price_SCR Desc, PRODS.ref_prod;"

        ' Product 2 shows diesel prices only.
        SQL_ARRAY(3, 2) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `STORE ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.Price_SCR AS `Var Price`, " & _
        " OUTL.DSL_ATTD_GRD1_PRICE AS Diesel, OUTL.DSL_SELF_GRD1_PRICE AS `Diesel AS`, " & _
        " Round(LatLon_Reference.Distance,2) AS Dist " & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" & _
        " ORDER BY VVSR.Price_SCR Desc, PRODS.ref_prod;"

        ' Product 3 lists gasoline, diesel and CNG prices together.
        SQL_ARRAY(3, 3) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `STORE ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod, " & _
        " VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.Price_SCR AS `Var Price`, OUTL.GAS_ATTD_GRD1_PRICE AS Corriente, OUTL.GAS_ATTD_GRD2_PRICE AS Super, " & _
        " OUTL.GAS_Self_GRD1_PRICE AS `Corr AS`, OUTL.GAS_Self_GRD2_PRICE AS `Super AS`, " & _
        " OUTL.DSL_ATTD_GRD1_PRICE AS ACPM, OUTL.DSL_SELF_GRD1_PRICE AS `ACPM AS`, OUTL.CNG_PRICE AS GNV, " & _
        " Round(LatLon_Reference.Distance,2) AS Dist " & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" & _
        " ORDER BY VVSR.Price_SCR Desc, PRODS.ref_prod;"

        ' Product 4 shows the CNG price only.
        SQL_ARRAY(3, 4) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `STORE ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.Price_SCR AS `Var Price`, " & _
        " OUTL.CNG_PRICE AS GNV, " & _
        " Round(LatLon_Reference.Distance,2) AS Dist " & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" & _
        " ORDER BY VVSR.Price_SCR Desc, PRODS.ref_prod;"

        ' Merchandising view for product 1, ordered by merchandising score. Horas prom is average
        ' daily opening hours over a week: 12 h Monday to Friday, 10 Saturday and 8 Sunday give
        ' (60 + 10 + 8) / 7 = 11.1, shown as 11. These queries have no Dist column, so the last
        ' column, which the averaging and colouring loops skip, is Restaurante.
        SQL_ARRAY(4, 1) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `STORE ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.MERCH_SCR AS `Var P Comer`, " & _
        "  round(((`HOURS_OPEN_MON_FRI`*5)+(`HOURS_OPEN_SAt`)+(`HOURS_OPEN_SUN`))/7,0) AS `Horas prom`, OUTL.GAS_CREDIT_PCT AS `Crédito %`, " & _
        " OUTL.GAS_CREDIT_DAYS AS `Crédito dias`, OUTL.WSH_VOL AS `# Lav`, OUTL.OIL_CHANGE_VOL AS `# Cambios`, OUTL.P3_VOL AS `Ventas T-C` , Credit_Card_Bank as `T Cred`, OUTL.SERV_ATM as `Cajero`, OUTL.SERV_KIOSK as `Kiosco`, OUTL.SERV_RESTAURANT as `Restaurante` " & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" & _
        " ORDER BY VVSR.MERCH_SCR Desc, PRODS.ref_prod;"

        ' Product 2 differs from product 1 only in taking credit days from DSL_BSNS_CREDIT_DAYS.
        SQL_ARRAY(4, 2) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.MERCH_SCR AS `Var P Comer`, " & _
        "  round(((`HOURS_OPEN_MON_FRI`*5)+(`HOURS_OPEN_SAt`)+(`HOURS_OPEN_SUN`))/7,0) AS `Horas prom`, OUTL.GAS_CREDIT_PCT AS `Crédito %`, " & _
        " DSL_BSNS_CREDIT_DAYS AS `Crédito dias`, OUTL.WSH_VOL AS `# Lav`, OUTL.OIL_CHANGE_VOL AS `# Cambios`, OUTL.P3_VOL AS `Ventas T-C` , Credit_Card_Bank as `T Cred`, SERV_ATM as `Cajero`, SERV_KIOSK as `Kiosco`, SERV_RESTAURANT as `Restaurante` " & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" & _
        " ORDER BY VVSR.MERCH_SCR Desc, PRODS.ref_prod;"

        ' Product 3 leaves out the hours, credit, wash and oil-change columns.
        SQL_ARRAY(4, 3) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.MERCH_SCR AS `Var P Comer`, " & _
        " OUTL.P3_VOL AS `Ventas T-C` , Credit_Card_Bank as `T Cred`, SERV_ATM as `Cajero`, SERV_KIOSK as `Kiosco`, SERV_RESTAURANT as `Restaurante` " & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" & _
        " ORDER BY VVSR.MERCH_SCR Desc, PRODS.ref_prod;"

        ' Product 4 takes credit percentage and days from the GNV fields.
        SQL_ARRAY(4, 4) = _
        "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`, VVSR.OUTL_NAME AS Name, " & _
        "PRODS.Abreviacion AS Prod,  VVSR.CALC_VOL AS `Vol Actual`," & _
        " VVSR.MERCH_SCR AS `Var P Comer`, " & _
        "  round(((`HOURS_OPEN_MON_FRI`*5)+(`HOURS_OPEN_SAt`)+(`HOURS_OPEN_SUN`))/7,0) AS `Horas prom`, OUTL.GNV_CREDITO_PERCENT AS `Crédito %`, " & _
        " GNV_CREDITO_DIAS AS `Crédito dias`, OUTL.WSH_VOL AS `# Lav`, OUTL.OIL_CHANGE_VOL AS `# Cambios`, OUTL.P3_VOL AS `Ventas T-C` , Credit_Card_Bank as `T Cred`, SERV_ATM as `Cajero`, SERV_KIOSK as `Kiosco`, SERV_RESTAURANT as `Restaurante` " & _
        " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" & _
        " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" & _
        " WHERE(((LatLon_Reference.Distance) <= " & myMilesDistance & ")" & _
        " And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" & _
        " ORDER BY VVSR.MERCH_SCR Desc, PRODS.ref_prod;"
        ' Writes the chosen SQL to the debug output only.
        Debug.Print(SQL_ARRAY(Indice, LAPROd))

        ' EJECUCIÓN DEL SQL
        Dim myDataSet As New DataSet
        ' The query is picked by view and product; the result is read from Tables(0).
        myDataSet = BD.queryDataSet(SQL_ARRAY(Indice, LAPROd))

        ' CALCULO DE LOS DATOS NECESARIOS
        Dim largorDataSet As Integer = myDataSet.Tables(0).Rows().Count

        ' FILA DE PROMEDIOS DEL AREA
        Dim Data_Table As New DataTable
        ' The averages row is built from the result's own schema, so it fits any view. Brand and
        ' Name carry the labels that DataGridView1_ColumnHeaderMouseClick searches for; the first
        ' five columns get no average.
        Dim fila As DataRow = myDataSet.Tables(0).NewRow
        fila("Brand") = "Averages"
        fila("Name") = "Trade Area"


        ' Visits columns 5 to Count - 2, skipping the five identity columns and the last one. With
        ' the 21 General columns that is 5 through 19, so Dist gets no average. String columns
        ' fail the value-type test and stay null in this row.
        For Indice_Columna = 0 To myDataSet.Tables(0).Columns().Count - 7
            If myDataSet.Tables(0).Columns(Indice_Columna + 5).DataType.IsValueType Then
                Dim criterio As String
                ' Zeros and nulls are left out of the average, so a missing value does not pull it
                ' down: 10, 0 and 20 average to 15, not 10.
                criterio = "(`" & (myDataSet.Tables(0).Columns(Indice_Columna + 5).ColumnName.ToString) & "` > 0)" + " And (`" & (myDataSet.Tables(0).Columns(Indice_Columna + 5).ColumnName.ToString) & "` IS Not Null)"
                Dim myVar As Object
                myVar = myDataSet.Tables(0).Compute("AVG(`" & myDataSet.Tables(0).Columns(Indice_Columna + 5).ColumnName.ToString() & "`)", criterio)
                If Not IsDBNull(myVar) Then
                    ' Int(x + 0.5) rounds these positive averages half up: 12.5 gives 13 and 12.4
                    ' gives 12. When no value qualifies, Compute returns DBNull and the cell gets
                    ' 0.
                    fila(Indice_Columna + 5) = Int(myVar + 0.5)
                Else
                    fila(Indice_Columna + 5) = 0
                End If
            End If
        Next
        ' Added last, it becomes the final grid row.
        myDataSet.Tables(0).Rows.Add(fila)

        ' ASIGNACIÓN DE LA DATAGRIDVIEW AL RESULTADO DE SQL
        With Me.DataGridView1
            ' Drops the previous view's columns before binding, since each view has its own column
            ' set.
            .Columns.Clear()
            .DataSource = myDataSet.Tables(0)
        End With
        IndiceI = Indice

        With DataGridView1

            ' View 0 colours each volume step against the step before it and each score against
            ' the averages row; every other view colours columns from 6 on against the averages
            ' row.
            If Indice = 0 Then
                .EnableHeadersVisualStyles = False

                ' Header colours and tooltips are set by column position in the General query;
                ' EnableHeadersVisualStyles is turned off so these header colours are used instead
                ' of the system style.
                .Columns(5).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                .Columns(6).HeaderCell.Style.BackColor = Color.Yellow
                .Columns(7).HeaderCell.Style.BackColor = Color.Tomato
                .Columns(8).HeaderCell.Style.BackColor = Color.Orange
                .Columns(9).HeaderCell.Style.BackColor = Color.LightBlue
                .Columns(10).HeaderCell.Style.BackColor = Color.Black
                .Columns(10).HeaderCell.Style.ForeColor = Color.White
                .Columns(11).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                .Columns(11).ToolTipText = "Residential Support"
                .Columns(12).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                .Columns(12).ToolTipText = "Traffic"
                .Columns(13).HeaderCell.Style.BackColor = Color.Yellow
                .Columns(13).ToolTipText = "Facilities"
                .Columns(14).HeaderCell.Style.BackColor = Color.LightSalmon
                .Columns(14).ToolTipText = "Brand acceptance"
                .Columns(15).HeaderCell.Style.BackColor = Color.LightSalmon
                .Columns(15).ToolTipText = "Brand concept"
                .Columns(16).HeaderCell.Style.BackColor = Color.Orange
                .Columns(16).ToolTipText = "Price"
                .Columns(17).HeaderCell.Style.BackColor = Color.LightBlue
                .Columns(17).ToolTipText = "Merchandising"
                .Columns(18).HeaderCell.Style.BackColor = Color.LightBlue
                .Columns(18).ToolTipText = "Area Score"
                .Columns(19).HeaderCell.Style.BackColor = Color.Black
                .Columns(19).HeaderCell.Style.ForeColor = Color.White
                .Columns(19).ToolTipText = "operation"
                ' Replaces the constant 1 from the SQL with 1 to n; the bound stops before the
                ' averages row, which stays unnumbered.
                For f = 0 To .Rows.Count - 2
                    .Rows(f).Cells(0).Value = f + 1
                Next
                'volumen loc
                For c = 6 To 10
                    ' Vol F/L, Vol Brand, Vol Price, Vol Oper and Vol Actual are each compared
                    ' with the column to their left on the same row: Vol Loc 1000 and Vol F/L 1100
                    ' paint F/L blue, 900 would paint it red, and equal values stay black. The row
                    ' bound skips the averages row.
                    For f = 0 To .RowCount - 2
                        With .Item(c, f)
                            ' marca[columna de volumen, registro]
                            If IsNumeric(.Value) Then
                                If Utilitarios.NZ(.Value, 0) < Utilitarios.NZ(DataGridView1.Item(c - 1, f).Value, 0) Then
                                    ' anterior [diferencia de columna de atras, mismo registro]
                                    .Style.ForeColor = Color.Red
                                ElseIf Utilitarios.NZ(.Value, 0) > Utilitarios.NZ(DataGridView1.Item(c - 1, f).Value, 0) Then
                                    .Style.ForeColor = Color.Blue
                                Else : .Style.ForeColor = Color.Black
                                End If
                            End If
                        End With
                    Next
                Next

                ' Scores from column 11 on are compared with the same column of the last row, the
                ' averages row; that row is included too, so it compares equal with itself and
                ' shows black.
                For c = 11 To .ColumnCount - 1
                    For f = 0 To .RowCount - 1
                        With .Item(c, f)
                            ' marca[columna de volumen, registro]
                            If IsNumeric(.Value) Then

                                ' comparación con la línea de promedios
                                If c = DataGridView1.ColumnCount - 1 Then
                                    ' On the last column (Dist) the inner loop is left at its
                                    ' first numeric cell, and since it is the last column the
                                    ' outer loop ends too, so Dist is never coloured.
                                    Exit For
                                End If
                                If Utilitarios.NZ(.Value, 0) < Utilitarios.NZ(DataGridView1.Item(c, DataGridView1.Rows.Count - 1).Value, 0) Then
                                    .Style.ForeColor = Color.Red
                                ElseIf Utilitarios.NZ(.Value, 0) > Utilitarios.NZ(DataGridView1.Item(c, DataGridView1.Rows.Count - 1).Value, 0) Then
                                    .Style.ForeColor = Color.Blue
                                Else : .Style.ForeColor = Color.Black
                                End If
                            End If
                        End With
                    Next
                Next
            Else
                'pintar todo
                For f = 0 To .Rows.Count - 2
                    .Rows(f).Cells(0).Value = f + 1
                Next
                ' Other views start at column 6 because column 5 is Vol Actual in every
                ' non-General query; column 6 holds that view's score.
                For c = 6 To .ColumnCount - 1
                    For f = 0 To .RowCount - 1
                        With .Item(c, f)
                            ' marca[columna de volumen, registro]
                            If IsNumeric(.Value) Then

                                ' comparación con la línea de promedios
                                If c = DataGridView1.ColumnCount - 1 Then
                                    Exit For
                                End If
                                If Utilitarios.NZ(.Value, 0) < Utilitarios.NZ(DataGridView1.Item(c, DataGridView1.Rows.Count - 1).Value, 0) Then
                                    ' In the price view the colours are swapped for columns after
                                    ' 6: a price below the area average is blue and one above it
                                    ' red. Column 6, the price score, keeps the usual rule.
                                    If Indice = 3 And c > 6 Then
                                        .Style.ForeColor = Color.Blue
                                    Else
                                        .Style.ForeColor = Color.Red
                                    End If
                                ElseIf Utilitarios.NZ(.Value, 0) > Utilitarios.NZ(DataGridView1.Item(c, DataGridView1.Rows.Count - 1).Value, 0) Then
                                    If Indice = 3 And c > 6 Then
                                        .Style.ForeColor = Color.Red
                                    Else
                                        .Style.ForeColor = Color.Blue
                                    End If
                                Else : .Style.ForeColor = Color.Black
                                End If
                            End If
                        End With
                    Next
                Next

            End If
        End With
        ' Runs after binding, because it reads the column types the new DataSource created.
        addSeparadorMiles()
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Each view change rebuilds the grid with the current product, so the LatLon_Reference refill
    ''' and the query run again.
    ''' </summary>
    Private Sub Entornos_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Entornos.SelectedIndexChanged
        Try
            If Entornos.SelectedIndex <> -1 Then Populate_Grid(Entornos.SelectedIndex, Producto.SelectedValue)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Bound to SelectedValueChanged; the guard skips the rebuild while Entornos has no selection.
    ''' </summary>
    Private Sub Producto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Producto.SelectedValueChanged
        Try
            If Entornos.SelectedIndex <> -1 Then Populate_Grid(Entornos.SelectedIndex, Producto.SelectedValue)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the current view. Populate_Grid rereads TA_Unit, TA_Distancia and TA_Source on
    ''' every call, so settings changed while the form is open take effect here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If Entornos.SelectedIndex <> -1 Then
                IndiceI = Entornos.SelectedIndex
                Populate_Grid(Entornos.SelectedIndex, Producto.SelectedValue)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces each column header with Utilitarios.Translated_Str of the column name, which is the
    ''' SQL alias, and gives numeric columns a grouped format chosen by value type.
    ''' </summary>
    Public Sub addSeparadorMiles()

        For f = 0 To Me.DataGridView1.ColumnCount - 1

            Me.DataGridView1.Columns.Item(f).HeaderText = Utilitarios.Translated_Str(Me.DataGridView1.Columns.Item(f).Name)

        Next
        With Me.DataGridView1
            For c = 0 To Me.DataGridView1.ColumnCount - 1
                If .Columns(c).ValueType IsNot Nothing Then

                    ' Any type whose name contains Int, such as Int16, Int32, Int64 or UInt32, is
                    ' grouped with no decimals: 1234567 shows as 1,234,567. Because every
                    ' placeholder is #, a zero shows as an empty cell.
                    If CStr(.Columns(c).ValueType.Name).Contains("Int") Then
                        .Columns(c).DefaultCellStyle.Format = "###,###,###"
                    ElseIf CStr(.Columns(c).ValueType.Name) = "Double" Or CStr(.Columns(c).ValueType.Name) = "Decimal" Then
                        ' Double and Decimal columns get up to two decimals, except these four
                        ' names, which show whole numbers: 1234.567 shows as 1,234.57 normally and
                        ' as 1,235 for them.
                        If Me.DataGridView1.Columns.Item(c).Name = "Dmd SCR" Or Me.DataGridView1.Columns.Item(c).Name = "Oper SCR" Or Me.DataGridView1.Columns.Item(c).Name = "Area SCR" Or Me.DataGridView1.Columns.Item(c).Name = "BC Scr" Then
                            .Columns(c).DefaultCellStyle.Format = "###,###,###"
                        Else
                            .Columns(c).DefaultCellStyle.Format = "###,###,###.##"
                        End If


                    End If
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Repaints the header colours, the row numbers and the cell colours after a header click, so
    ''' the numbering follows the new row order. The comparison uses the averages row wherever the
    ''' sort put it, and that row is left unnumbered.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        ' Any exception here is caught and dropped with no message, so a failure ends the repaint
        ' at the point reached.
        Try
            ' A sort can move the averages row, so it is found by its Brand.
            Dim a As Integer = DataGridView1.Rows.Count - 1
            ' If no row's Brand is Averages, a stays at the last row; if several match, the last
            ' one wins.
            For f = 0 To DataGridView1.Rows.Count - 1
                If "Averages".Equals(DataGridView1.Item("Brand", f).Value) Then a = f
            Next
            ' The view is taken from IndiceI, the view that Populate_Grid last put in the grid.
            If IndiceI = 0 Then
                With DataGridView1
                    .EnableHeadersVisualStyles = False

                    .Columns(5).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(6).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(7).HeaderCell.Style.BackColor = Color.Tomato
                    .Columns(8).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(9).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(10).HeaderCell.Style.BackColor = Color.Black
                    .Columns(10).HeaderCell.Style.ForeColor = Color.White
                    .Columns(11).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(11).ToolTipText = "Residential Support"
                    .Columns(12).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(12).ToolTipText = "Traffic"
                    .Columns(13).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(13).ToolTipText = "Facilities"
                    .Columns(14).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(14).ToolTipText = "Brand acceptance"
                    .Columns(15).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(15).ToolTipText = "Brand concept"
                    .Columns(16).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(16).ToolTipText = "Price"
                    .Columns(17).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(17).ToolTipText = "Merchandising"
                    .Columns(18).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(18).ToolTipText = "Area Score"
                    .Columns(19).HeaderCell.Style.BackColor = Color.Black
                    .Columns(19).HeaderCell.Style.ForeColor = Color.White
                    .Columns(19).ToolTipText = "operation"
                    For f = 0 To .Rows.Count - 1
                        ' With the averages row at index 2 of 6 rows, rows 0 and 1 get 1 and 2 and
                        ' rows 3, 4 and 5 get 3, 4 and 5, so the numbering stays consecutive
                        ' around it.
                        If f <> a Then .Rows(f).Cells(0).Value = If(f < a, f + 1, f)
                    Next
                    'volumen loc
                    For c = 6 To 10
                        ' Same step-to-step rule as in Populate_Grid, except that every row is
                        ' visited and the averages row is skipped by its index a.
                        For f = 0 To .RowCount - 1
                            With .Item(c, f)
                                ' marca[columna de volumen, registro]
                                If IsNumeric(.Value) And f <> a Then
                                    If Utilitarios.NZ(.Value, 0) < Utilitarios.NZ(DataGridView1.Item(c - 1, f).Value, 0) Then
                                        ' anterior [diferencia de columna de atras, mismo registro]
                                        .Style.ForeColor = Color.Red
                                    ElseIf Utilitarios.NZ(.Value, 0) > Utilitarios.NZ(DataGridView1.Item(c - 1, f).Value, 0) Then
                                        .Style.ForeColor = Color.Blue
                                    Else : .Style.ForeColor = Color.Black
                                    End If
                                End If
                            End With
                        Next
                    Next

                    For c = 11 To .ColumnCount - 1
                        For f = 0 To .RowCount - 1
                            With .Item(c, f)
                                ' marca[columna de volumen, registro]
                                If IsNumeric(.Value) Then

                                    ' comparación con la línea de promedios
                                    If c = DataGridView1.ColumnCount - 1 Then
                                        Exit For
                                    End If
                                    ' Scores are compared with row a, so the colours still refer
                                    ' to the averages row after the sort has moved it.
                                    If Utilitarios.NZ(.Value, 0) < Utilitarios.NZ(DataGridView1.Item(c, a).Value, 0) Then
                                        .Style.ForeColor = Color.Red
                                    ElseIf Utilitarios.NZ(.Value, 0) > Utilitarios.NZ(DataGridView1.Item(c, a).Value, 0) Then
                                        .Style.ForeColor = Color.Blue
                                    Else : .Style.ForeColor = Color.Black
                                    End If
                                End If
                            End With
                        Next
                    Next
                End With
            Else
                'pintar todo
                With DataGridView1
                    For f = 0 To .Rows.Count - 1
                        If f <> a Then .Rows(f).Cells(0).Value = If(f < a, f + 1, f)
                    Next
                    For c = 6 To .ColumnCount - 1
                        For f = 0 To .RowCount - 1
                            With .Item(c, f)
                                ' marca[columna de volumen, registro]
                                If IsNumeric(.Value) Then

                                    ' comparación con la línea de promedios
                                    If c = DataGridView1.ColumnCount - 1 Then
                                        Exit For
                                    End If
                                    If Utilitarios.NZ(.Value, 0) < Utilitarios.NZ(DataGridView1.Item(c, a).Value, 0) Then
                                        ' The same price-view swap as in Populate_Grid, keyed on
                                        ' IndiceI because this handler has no view argument.
                                        If IndiceI = 3 And c > 6 Then
                                            .Style.ForeColor = Color.Blue
                                        Else
                                            .Style.ForeColor = Color.Red
                                        End If
                                    ElseIf Utilitarios.NZ(.Value, 0) > Utilitarios.NZ(DataGridView1.Item(c, a).Value, 0) Then
                                        If IndiceI = 3 And c > 6 Then
                                            .Style.ForeColor = Color.Red
                                        Else
                                            .Style.ForeColor = Color.Blue
                                        End If
                                    Else : .Style.ForeColor = Color.Black
                                    End If
                                End If
                            End With
                        Next
                    Next
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
