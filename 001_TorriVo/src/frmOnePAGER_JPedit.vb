' Loads one data record into the form's controls, lets the user preview a printout of the first
' tab page, and maps lookup-list names to display labels in three languages. getData reads two
' shared fields: dr, the current record, and tabComboDORVANEX, a lookup table filtered on
' LK_GRP_NAME. Both must be assigned before getData is called for a control, and each control's
' Tag names the column it shows. Printing draws TabPage1 into a bitmap inside the PrintPage
' handler, which the preview dialog drives. DLookup_Array picks a string array from Language and
' Nombre_Array, and for two Spanish lists also from Version.
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.PowerPacks

Imports System.Drawing.Printing

Partial Public Class frmOnePAGER_JPedit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inside getData this field is hidden by the parameter of the same name, so that method never
    ''' reads or sets it.
    ''' </summary>
    Dim cntl As Control
    ''' <summary>
    ''' The typed references below are set by getData to the control it is filling, so that
    ''' type-specific members can be reached; each call overwrites them.
    ''' </summary>
    Dim combo As ComboDORVANEX
    Dim myCheckbox As System.Windows.Forms.CheckBox
    Dim myRadioButton As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' The record whose columns getData copies into controls; it must be set before getData runs,
    ''' or every branch that reads it fails into the Catch.
    ''' </summary>
    Dim dr As DataRow
    ''' <summary>
    ''' Lookup rows for all ComboDORVANEX controls, told apart by LK_GRP_NAME; getData filters it
    ''' once per such control.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable

    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage

    ''' <summary>
    ''' Fills one control from dr according to its type and Tag, and is meant to be called once per
    ''' control. Any exception, such as a Tag naming a missing column, is shown in a message box and
    ''' ends the call, so that control may be left half-filled.
    ''' </summary>
    Sub getData(ByVal cntl As Control)
        Try
            ' This test comes before the plain ComboBox test, so a ComboDORVANEX never reaches the
            ' generic ComboBox branch.
            If TypeOf (cntl) Is ComboDORVANEX Then
                combo = cntl
                If combo.DataSource Is Nothing Then
                Else
                    ' Empties the previously bound list before rebinding; if the filter below
                    ' matches no rows, the combo is left empty.
                    combo.DataSource.Clear()
                End If
                ' This chain leads back to the table's single default view, so the RowFilter set
                ' next replaces whatever filter an earlier call left on it.
                Dim reportView As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                ' For example, a LookUp of SITE gives the filter [LK_GRP_NAME] = 'SITE', so only
                ' that group's rows reach the combo.
                reportView.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                If reportView.Count > 0 Then
                    Call Utilitarios.FillComboBox(combo, reportView.ToTable, False, "")
                    ' A combo with an empty Tag gets its list but no selection; a DBNull column
                    ' selects the value 0.
                    If combo.Tag <> "" Then
                        combo.SelectedValue = iif(IsDBNull(dr(combo.Tag)), 0, dr(combo.Tag))
                    End If
                End If
            ElseIf TypeOf (cntl) Is ComboBox Then

                ' For a Tag of CITY the query is select distinct CITY,CITY from OUTL where CITY is
                ' not null order by CITY, so the list holds the column's distinct non-null values,
                ' with the same column returned twice.
                Call Utilitarios.FillComboBox(CType(cntl, ComboBox), BD.QueryView("select distinct " & cntl.Tag & "," & cntl.Tag & " from OUTL where " & cntl.Tag & "  is not null order by " & cntl.Tag), True, "")
                cntl.Text = NZ(dr(cntl.Tag), "")
            ElseIf TypeOf (cntl) Is TextBox Then
                ' An empty Tag, or a Tag that is only "#", leaves the text box untouched.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then

                    ' A leading "#" is stripped to get the column name: "#AMOUNT" reads column
                    ' AMOUNT, and 0 rather than an empty string is passed to NZ.
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        cntl.Text = NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                    Else
                        cntl.Text = NZ(dr(cntl.Tag), "")
                    End If
                End If

            ElseIf TypeOf (cntl) Is CheckBox Then
                myCheckbox = cntl
                ' Only a value of 1 checks the box; any other value, including 0 or 2, clears it.
                If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            ElseIf TypeOf (cntl) Is RadioButton Then
                myRadioButton = cntl
                ' Unlike the check box branch, an empty Tag is skipped here, so the radio button
                ' keeps its current state.
                If myRadioButton.Tag <> "" Then
                    If NZ(dr(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Renders TabPage1 as it looks on screen onto the page, offset 20 units from the top-left
    ''' corner. HasMorePages is never set, so each print job is a single page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage


        ' The back color is switched to white for the capture and restored afterward, so the
        ' printout does not carry the on-screen tint.
        Me.BackColor = Color.White
        Dim bmp As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)
        TabPage1.DrawToBitmap(bmp, TabPage1.ClientRectangle)
        e.Graphics.DrawImage(bmp, 20, 20)
        ' The bitmap is disposed once drawn, so repeated previews do not keep old page images
        ' alive.
        bmp.Dispose()
        Me.BackColor = color.WhiteSmoke
    End Sub

  
    ''' <summary>
    ''' Opens the print preview; any error while showing it, including errors thrown while the
    ''' preview renders pages, is reported in a message box instead of ending the program.
    ''' </summary>
    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the display labels for a lookup list, chosen by Language and Nombre_Array. The
    ''' result starts as the five-slot default below; it is returned unchanged when Language is none
    ''' of the three handled values, or when Nombre_Array matches no Case in that language's Select.
    ''' </summary>
    Private Function DLookup_Array(ByVal Nombre_Array As String) As Array
        ' Default result: four empty strings, then "Mall" at index 4.
        Dim v(4) As String
        v(0) = ""
        v(1) = ""
        v(2) = ""
        v(3) = ""
        v(4) = "Mall"
        DLookup_Array = v

        If Language = "English" Then

            Select Case Nombre_Array
                Case "TYPE_LOCATION"
                    ' In every list, index 0 is the none or blank entry, so a stored code maps to
                    ' the label at that index; for example, 3 under VISIBILITY_RATING gives "Avg".
                    Dim Values() As String = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                    DLookup_Array = Values
                Case "DSL_ACCESS_RATE"
                    Dim Values() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    DLookup_Array = Values
                Case "VISIBILITY_RATING"
                    Dim Values() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    DLookup_Array = Values
                Case "CST_PED_RATE"
                    Dim Values() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    DLookup_Array = Values
                Case "HYPERMARKET_TYPE"
                    Dim Values() As String = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                    DLookup_Array = Values
                Case "SITE_LOCATION"
                    Dim Values() As String = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                    DLookup_Array = Values
                Case "TYPE_OF_OPERATION"
                    Dim Values2() As String = {"None", "Arrendatario", "Compania", "Distribuidor", "Other", "Closed", "U. Const."}
                    DLookup_Array = Values2

                Case "CST_INSIDE_APPEARANCE"
                    Dim Values() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    DLookup_Array = Values
                ' Both barrier fields share one three-entry list.
                Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                    Dim ArrayValores1() As String = {"None", "Total", "Partial"}
                    DLookup_Array = ArrayValores1
                Case "NEAR_FAR_CORNER"
                    Dim ArrayValores3() As String = {"None", "NEAR", "FAR"}
                    DLookup_Array = ArrayValores3
                Case "FORECOURT_LAYOUT"
                    Dim ArrayValores4() As String = {"None", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
                    DLookup_Array = ArrayValores4
                Case "PAYMENT_LOCATION"
                    Dim ArrayValores5() As String = {"None", "Pump Island", "Sales Office"}
                    DLookup_Array = ArrayValores5
                Case "LOTFRONT"
                    Dim ArrayValores6() As String = {"None", "20M or Less", "21-30M", "31-40M", "41-60M", "61-100M", "More than 100M"}
                    DLookup_Array = ArrayValores6
                Case "LOTDEPTH"
                    Dim ArrayValores7() As String = {"None", "Less than 40", "40-80", "81-120M", "121-160", "More than 160"}
                    DLookup_Array = ArrayValores7
                Case "CST_STORE_TYPE"
                    Dim ArrayValores8() As String = {"None", "C. Store", "Snack Shop", "Stand-Alone"}
                    DLookup_Array = ArrayValores8
                Case "CST_GONDOLAS_SIZE"
                    Dim ArrayValores9() As String = {"None", "Small", "Medium", "Large"}
                    DLookup_Array = ArrayValores9
                Case "WSH_FAC_TYPE"
                    Dim ArrayValores10() As String = {"None", "Manual", "Automatic"}
                    DLookup_Array = ArrayValores10
            End Select

        ElseIf Language = "Spanish" Then
            ' A shared six-entry rating list, reused by several Cases below.
            Dim Values() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"

                    Dim Values1() As String = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const."}
                    ' With Version 1 or lower, TYPE_OF_OPERATION returns these six codes; above 1,
                    ' the seven labels in Values1.
                    Dim Values2() As String = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                    Dim Values3(3) As String
                    If Version > 1 Then
                        Values3 = Values1
                    Else
                        Values3 = Values2
                    End If
                    DLookup_Array = Values3

                Case "DSL_ACCESS_RATE"
                    Dim Values4(5) As String
                    ' Array assignment points Values4 at the shared Values array, so the six slots
                    ' allocated by the Dim are dropped and the caller gets Values itself.
                    Values4 = Values
                    DLookup_Array = Values4
                Case "CNG_ACCESS_RATE"
                    Dim Values4(5) As String
                    Values4 = Values
                    DLookup_Array = Values4
                ' This Case name is spelled differently from the other keys and must be passed
                ' exactly so.
                Case "GNV_Accesibilidad"
                    Dim Values4(5) As String
                    Values4 = Values
                    DLookup_Array = Values4

                Case "VISIBILITY_RATING"
                    Dim Values4(5) As String
                    Values4 = Values
                    DLookup_Array = Values4

                Case "CST_PED_RATE"
                    Dim Values4(5) As String
                    Values4 = Values
                    DLookup_Array = Values4

                Case "TYPE_LOCATION"
                    Dim Values1() As String = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                    DLookup_Array = Values1

                Case "HYPERMARKET_TYPE"
                    Dim Values1() As String = {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                    DLookup_Array = Values1

                Case "SITE_LOCATION"
                    ' Index 6 is an empty string, so the list still has seven entries, like the
                    ' English SITE_LOCATION list.
                    Dim Values1() As String = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                    DLookup_Array = Values1

                Case "APPEARANCE_RATING"
                    Dim Values4(5) As String
                    Values4 = Values
                    DLookup_Array = Values4

                Case "CST_INSIDE_APPEARANCE"
                    Dim Values4(5) As String
                    Values4 = Values
                    DLookup_Array = Values4

                Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                    Dim Values1() As String = {"Sin", "Total", "Parcial"}
                    DLookup_Array = Values1
                Case "NEAR_FAR_CORNER"
                    Dim Values1() As String = {"N/A", "Cercana", "Lejana"}
                    DLookup_Array = Values1
                Case "FORECOURT_LAYOUT"

                    ' Above Version 1 the four-entry Values1 is returned; otherwise the six-entry
                    ' Values4 is. Each ReDim is replaced by the assignment after it, so only these
                    ' two arrays can be returned.
                    Dim Values1() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                    Dim Values4() As String = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                    Dim Values2() As String
                    ReDim Values2(3)
                    If Version > 1 Then
                        Values2 = Values1
                    Else
                        ReDim Values2(5)
                        Values2 = Values4
                    End If
                    DLookup_Array = Values2

                ' Same choice between four and six entries as FORECOURT_LAYOUT, under its own key.
                Case "CNG_LAYOUT"
                    Dim Values1() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                    Dim Values4() As String = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                    Dim Values2() As String
                    ReDim Values2(3)
                    If Version > 1 Then
                        Values2 = Values1
                    Else
                        ReDim Values2(5)
                        Values2 = Values4
                    End If

                    DLookup_Array = Values2
                Case "PAYMENT_LOCATION"
                    Dim Values1() As String = {" ", "Isla", "T-C", "Caseta"}
                    DLookup_Array = Values1
                Case "LOTFRONT"
                    Dim Values1() As String = {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    DLookup_Array = Values1
                Case "LOTDEPTH"
                    ' LOTDEPTH here uses the same size bands as LOTFRONT, in metres; only the
                    ' first label differs.
                    Dim Values1() As String = {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    DLookup_Array = Values1
                Case "ACCESSIBILITY_RATING"
                    ' Returns the shared rating array directly, with no intermediate variable.
                    DLookup_Array = Values
                Case "CST_SELLING_AREA"
                    Dim Values1() As String = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                    DLookup_Array = Values1
                Case "CST_STORE_TYPE"
                    Dim Values1() As String = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                    DLookup_Array = Values1
                Case "CST_GONDOLAS_SIZE"
                    Dim Values1() As String = {"N/A", "Pequeña", "Mediana", "Grande"}
                    DLookup_Array = Values1
                Case "WSH_FAC_TYPE"
                    Dim Values1() As String = {" ", "Manual", "Automatico"}
                    DLookup_Array = Values1
            End Select


        ElseIf Language = "Portuguese" Then
            ' Every Portuguese array is built up front, and several keys share one array through
            ' the multi-value Cases below.
            Dim ArrayStationType() As String = {" ", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
            Dim ArrayHypermarketType() As String = {" ", "Grande", "Pequeno", "Atacadista", "Especialista", "Outro"}
            Dim ArraySiteLocation() As String = {" ", "Mitad de Cuadra", "Esquina", "Interseccion-T", "Esq. con 1 Acceso", "Lejos de Calle", "Especifique"}
            Dim ArrayBusinessType() As String = {"Nenhum", "Arrendatario", "Compania", "Distribuidor", "Outro", "Fechado", "Em Const."}
            Dim ArrayAppearanceRating() As String = {"Nenhuma", "Inferior", "< Media", "Media", "> Media", "Superior"}
            Dim ArrayBarrier() As String = {"Sem", "Total", "Parcial"}
            Dim ArrayForecourtShape() As String = {" ", "NEAR", "FAR"}
            Dim ArrayForecourtLayout() As String = {" ", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
            Dim ArrayPaymentLocation() As String = {" ", "Ilha de Bombas", "Loja"}
            Dim ArrayLotFront() As String = {"Nenhum", "20M o Menos", "21-30M", "31-40M", "41-60M", "61-100M", "Mas de 100M"}
            Dim ArrayAcessibilityRating() As String = {" ", "Menos de 40", "40-80", "81-120M", "121-160", "Mais que 160"}
            Dim ArrayStoreType() As String = {" ", "Loja Conv.", "Snack Shop", "Stand-Alone"}
            Dim ArrayGondolaSize() As String = {" ", "Pequeno", "Medio", "Grande"}
            Dim ArrayWAshType() As String = {"Nenhum", "Manual", "Automatica"}
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    DLookup_Array = ArrayBusinessType
                Case "DSL_ACCESS_RATE", "CNG_ACCESS_RATE", "GNV_Accesibilidad", "VISIBILITY_RATING", "CST_PED_RATE", "APPEARANCE_RATING", "CST_INSIDE_APPEARANCE", "ACCESSIBILITY_RATING"
                    DLookup_Array = ArrayAppearanceRating
                Case "TYPE_LOCATION"
                    DLookup_Array = ArrayStationType
                Case "HYPERMARKET_TYPE"
                    DLookup_Array = ArrayHypermarketType
                Case "SITE_LOCATION"
                    DLookup_Array = ArraySiteLocation
                Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                    DLookup_Array = ArrayBarrier
                Case "NEAR_FAR_CORNER"
                    DLookup_Array = ArrayForecourtShape
                Case "FORECOURT_LAYOUT", "CNG_LAYOUT"
                    DLookup_Array = ArrayForecourtLayout
                Case "PAYMENT_LOCATION"
                    DLookup_Array = ArrayPaymentLocation
                Case "LOTFRONT"
                    DLookup_Array = ArrayLotFront
                Case "LOTDEPTH"
                    ' LOTDEPTH returns the array named ArrayAcessibilityRating, whose entries are
                    ' depth bands, not ratings.
                    DLookup_Array = ArrayAcessibilityRating
                Case "CST_STORE_TYPE"
                    DLookup_Array = ArrayStoreType
                Case "CST_GONDOLAS_SIZE"
                    DLookup_Array = ArrayGondolaSize
                Case "WSH_FAC_TYPE"
                    DLookup_Array = ArrayWAshType
            End Select

        End If
    End Function

End Class
