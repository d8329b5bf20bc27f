' Loads one store's data row into the controls of a tabbed form, clears them again, and prints the
' first tab as an image. Fill_Form and Clear_Form walk every tab page, going one level into group
' boxes, and pass each control to getData or clear, which act by control type and treat each
' control's Tag as a column name in the shared row dr. ComboDORVANEX lists are built from the
' shared lookup table tabComboDORVANEX through FillComboBox before their saved value is selected.
' DLookup_Array maps a field name and the current Language to a list of labels, and menu handlers
' open the page setup, print and preview dialogs.
Imports System.IO.Path

Partial Public Class frmOnePagerHonduras
    Inherits System.Windows.Forms.Form

    Dim cntl As Control
    ''' <summary>
    ''' Scratch references shared by getData and clear; each holds only whichever control of its
    ''' type was handled last.
    ''' </summary>
    Dim combo As ComboDORVANEX
    Dim myCheckbox As System.Windows.Forms.CheckBox
    Dim comboBox_ As ComboBox
    Dim myRadioButton As RadioButton
    ''' <summary>
    ''' Current store row; getData reads the column named by each control's Tag, so every bound Tag
    ''' must name a column of this row.
    ''' </summary>
    Dim dr As System.Data.DataRow
    Dim dt As System.Data.DataTable
    Dim myOutlID As Integer
    Dim myTacticID As Integer
    Dim IS_THIS_A_TACTIC As Boolean
    ''' <summary>
    ''' Lookup rows for every ComboDORVANEX; getData filters them by LK_GRP_NAME and copies the
    ''' matches, and FillComboBox then uses their first two columns as ID and Display.
    ''' </summary>
    Dim tabComboDORVANEX As System.Data.DataTable

    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' The only page that PrintPage captures.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage

    ''' <summary>
    ''' Only direct children of a tab page and children of a GroupBox are visited; controls nested
    ''' deeper, such as inside a Panel, are never filled. The test matches the exact type name, so a
    ''' class derived from GroupBox is passed to getData as a whole and its children are skipped.
    ''' </summary>
    Private Sub Fill_Form()
        For numTab = 0 To TabControl1.TabPages.Count - 1
            For Each ctlPage In TabControl1.TabPages(numTab).Controls
                If TypeName(ctlPage) = "GroupBox" Then
                    For Each ctl In ctlPage.Controls
                        ' getData catches its own errors, so one bad Tag shows a message and the
                        ' loop goes on to the next control.
                        getData(ctl)
                    Next
                Else
                    getData(ctlPage)
                End If
            Next
        Next

        ' dr must hold OUTL_ID and Outl_Name, and both dr and tabComboDORVANEX must be set before
        ' this form is filled.
        Me.Text = "Atributos Tienda: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")
    End Sub
    ''' <summary>
    ''' Copies the first two columns of tb into a new two-column string table and binds Combo to
    ''' that copy, not to tb. With FirstEmpty a leading row is added with ID "0" and Text or a
    ''' blank; for example, two lookup rows plus FirstEmpty give three items.
    ''' </summary>
    Public Sub FillComboBox(ByVal Combo As ComboBox, ByVal tb As DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")
        'Se construye un DataTable con dos columnas "id","display"
        Dim cb As New DataTable
        Dim col As New DataColumn()
        col.DataType = System.Type.GetType("System.String")
        col.ColumnName = "ID"
        cb.Columns.Add(col)
        col = New DataColumn()
        col.DataType = System.Type.GetType("System.String")
        col.ColumnName = "Display"
        cb.Columns.Add(col)
        Dim row As System.Data.DataRow
        'Si se agrega un primer elemento en blanco
        If FirstEmpty = True Then
            row = cb.NewRow()
            ' The integer 0 is stored as "0" because the column is typed String, the same text
            ' getData passes to SelectedValue when a column is null.
            row(0) = 0
            If Text = "" Then
                row(1) = "" 'cnombre
            Else
                row(1) = Text
            End If
            cb.Rows.Add(row)
            row = Nothing
        End If
        Dim i As Integer = 0
        Try
            ' A null tb or a row with fewer than two columns throws here; the catch shows a
            ' message and the combo keeps whatever list it had, which for a ComboDORVANEX is its
            ' emptied one.
            While i < tb.Rows.Count
                row = cb.NewRow()
                row(0) = tb.Rows(i).Item(0)
                row(1) = tb.Rows(i).Item(1)
                cb.Rows.Add(row)
                row = Nothing
                i += 1
            End While
            Combo.DataSource = cb 'Se llena el combo
            Combo.ValueMember = "ID" 'Identificador del Combo (código)
            Combo.DisplayMember = "Display" 'Texto visible del combo
        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
        End Try

    End Sub

    ''' <summary>
    ''' Fills one control from dr by its type, reading the column named in its Tag. Any error, such
    ''' as a Tag that is not a column of dr, is caught and shown with the Tag appended so the
    ''' failing control can be found.
    ''' </summary>
    Public Sub getData(ByVal cntl As Control)
        Try


            Dim tabComboDORVANEX1 As System.Data.DataTable
            ' This test must stay ahead of the plain ComboBox test, because a ComboDORVANEX is
            ' passed where a ComboBox is expected. If it came second, it would only get its Text
            ' set and never get a list.
            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                ' When the list came from an earlier FillComboBox call, its rows are emptied in
                ' place; that is the copied table, not tabComboDORVANEX.
                If combo.DataSource Is Nothing Then
                Else
                    combo.DataSource.Clear()
                End If
                ' This is the lookup table's own default view, so the RowFilter set here stays on
                ' tabComboDORVANEX between calls; each ComboDORVANEX overwrites it with its own
                ' LookUp before copying the matching rows.
                Dim dv As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                dv.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                ' With no rows for this LookUp the combo keeps its emptied list and no selection
                ' is tried.
                If dv.Count > 0 Then
                    tabComboDORVANEX1 = dv.ToTable


                    FillComboBox(combo, tabComboDORVANEX1, False)
                    If combo.Tag <> "" Then
                        ' Runs after the list is bound, so the value can be found among its IDs.
                        ' It is converted to text to match the string ID column. A null column
                        ' gives "0", but FirstEmpty is False above, so nothing matches unless the
                        ' lookup group itself has an ID of "0".
                        combo.SelectedValue = CStr(QuabeRo.Honduras_Var.IIf(IsDBNull(dr.Item(combo.Tag)), 0, dr.Item(combo.Tag)))

                    End If
                End If
            ElseIf TypeOf cntl Is ComboBox Then
                ' A plain ComboBox is given no list here; only its Text is set from the Tag
                ' column.
                cntl.Text = Utilitarios.NZ(dr.Item(cntl.Tag), "")
            ElseIf TypeOf cntl Is TextBox Then
                ' An empty Tag or a bare "#" marks a textbox that is not bound, so it keeps its
                ' text.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    ' A leading "#" marks a numeric field: the rest of the Tag is the column name
                    ' and 0 is passed to NZ instead of ""; for example, Tag "#LOTFRONT" reads
                    ' column LOTFRONT. clear uses the same marker to reset such boxes to 0.
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        cntl.Text = Utilitarios.NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                    Else
                        cntl.Text = Utilitarios.NZ(dr.Item(cntl.Tag), "")
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                ' Only a value equal to 1 checks the box; 0 and any other number uncheck it. There
                ' is no empty-Tag guard here, so an untagged checkbox fails the column lookup and
                ' is reported by the catch.
                If Utilitarios.NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = System.Windows.Forms.CheckState.Checked
                Else
                    myCheckbox.CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    ' A Tag starting with "*" keeps the radio button out of the fill; getData
                    ' leaves at once with its state unchanged. clear does not check this marker
                    ' and still unchecks it.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                        Exit Sub
                    End If
                    If Utilitarios.NZ(dr.Item(myRadioButton.Tag), 0) = 1 Then
                        ' With AutoCheck on, setting Checked to True unchecks the other radio
                        ' buttons in the same container, so if two of them read 1, the one visited
                        ' later stays checked.
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the label list for a field name in the current Language. When the language is none
    ''' of the three, or that language's branch has no case for the name, the five-element default
    ''' declared first is returned. The branches cover different names: Spanish has no case for
    ''' LOTFRONT or FORECOURT_LAYOUT, for example, and English none for APPEARANCE_RATING, so those
    ''' fall back to the default.
    ''' </summary>
    Private Function DLookup_Array(ByVal Nombre_Array As String) As System.Array
        Dim cadena As Array = {"", "", "", "", "Mall"}
        If Language = "English" Then
            Select Case Nombre_Array
                Case "TYPE_LOCATION"
                    Dim aTipo As String() = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                    cadena = aTipo
                Case "DSL_ACCESS_RATE"
                    Dim aDSL_ACCESS_RATE As String() = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    cadena = aDSL_ACCESS_RATE
                Case "VISIBILITY_RATING"
                    Dim aVISIBILITY_RATING As String() = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    cadena = aVISIBILITY_RATING
                Case "CST_PED_RATE"
                    Dim aCST_PED_RATE As String() = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    cadena = aCST_PED_RATE
                Case "HYPERMARKET_TYPE"
                    Dim aHYPERMARKET_TYPE As String() = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                    cadena = aHYPERMARKET_TYPE
                Case "SITE_LOCATION"
                    Dim aLOCATION As String() = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                    cadena = aLOCATION
                Case "TYPE_OF_OPERATION"
                    Dim aType_Tenancy As String() = {"None", "Arrendatario", "Compania", "Distribuidor", "Other", "Closed", "U. Const."}
                    cadena = aType_Tenancy
                Case "CST_INSIDE_APPEARANCE"
                    Dim aCST_INSIDE_APPEARANCE As String() = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    cadena = aCST_INSIDE_APPEARANCE
                Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                    Dim aLocationDetail As String() = {"None", "Total", "Partial"}
                    cadena = aLocationDetail
                Case "NEAR_FAR_CORNER"
                    Dim aFAR_NEAR_CORNER As String() = {"None", "NEAR", "FAR"}
                    cadena = aFAR_NEAR_CORNER
                Case "FORECOURT_LAYOUT"
                    Dim aFORMAT As String() = {"None", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
                    cadena = aFORMAT
                Case "PAYMENT_LOCATION"
                    Dim aWASH_TYPE As String() = {"None", "Pump Island", "Sales Office"}
                    cadena = aWASH_TYPE
                Case "LOTFRONT"
                    Dim aSITE_SELLING_AREA As String() = {"None", "20M or Less", "21-30M", "31-40M", "41-60M", "61-100M", "More than 100M"}
                    cadena = aSITE_SELLING_AREA
                Case "CST_SELLING_AREA"
                    Dim aCST_GONDOLAS_FT As String() = {"None", "Less than 40", "40-80", "81-120M", "121-160", "More than 160"}
                    cadena = aCST_GONDOLAS_FT
                Case "CST_OUTL_TYPE"
                    Dim aSTORE_SIZE As String() = {"None", "C. OUTL", "Snack Shop", "Stand-Alone"}
                    cadena = aSTORE_SIZE
                Case "CST_GONDOLAS_SIZE"
                    Dim aVOLUME As String() = {"None", "Small", "Medium", "Large"}
                    cadena = aVOLUME
                Case "WSH_FAC_TYPE"
                    Dim aCASHIER_OPERATION As String() = {"None", "Manual", "Automatic"}
                    cadena = aCASHIER_OPERATION

            End Select
        ElseIf Language = "Spanish" Then
            ' Built on every Spanish call; each Spanish rating case returns this same array.
            Dim aRate_Esp As String() = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    Dim aType_Tenancy As String() = {"N/A", "Independiente", "Franquisiado", "Compañía", "Otro", "Cerrada", "Em Const."}
                    Dim aType_Tenancy0 As String() = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                    Dim aType_Tenancy1(3) As String
                    ' Version1 above 1 selects the seven descriptive labels; otherwise the six
                    ' short codes are returned, one entry fewer. The four-element aType_Tenancy1
                    ' allocation is replaced either way.
                    If QuabeRo.Utilitarios.Version1 > 1 Then
                        aType_Tenancy1 = aType_Tenancy
                    Else
                        aType_Tenancy1 = aType_Tenancy0

                    End If

                    cadena = aType_Tenancy1

                Case "VISIBILITY_RATING"
                    ' The six-element array from aRate(5) is discarded by this assignment; aRate
                    ' then refers to aRate_Esp whatever its length.
                    Dim aRate(5) As String
                    aRate = aRate_Esp
                    cadena = aRate
                Case "CST_PED_RATE"
                    Dim aRate(5) As String
                    aRate = aRate_Esp
                    cadena = aRate
                Case "TYPE_LOCATION"
                    Dim aLOCATION As String() = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                    cadena = aLOCATION
                Case "SITE_LOCATION"
                    Dim aTipo_Esquina As String() = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                    cadena = aTipo_Esquina
                Case "APPEARANCE_RATING"
                    Dim aRate(5) As String
                    aRate = aRate_Esp
                    cadena = aRate
                Case "CST_INSIDE_APPEARANCE"
                    Dim aRate(5) As String
                    aRate = aRate_Esp
                    cadena = aRate
                Case "ADDRESS1_BARRIER"
                    Dim aLocationDetail As String() = {"Sin", "Total", "Parcial"}
                    cadena = aLocationDetail
                Case "ADDRESS2_BARRIER"
                    Dim aLocationDetail As String() = {"Sin", "Total", "Parcial"}
                    cadena = aLocationDetail
                Case "NEAR_FAR_CORNER"
                    Dim aFAR_NEAR_CORNER As String() = {"N/A", "Cercana", "Lejana"}
                    cadena = aFAR_NEAR_CORNER
                Case "ACCESSIBILITY_RATING"
                    cadena = aRate_Esp
                Case "CST_SELLING_AREA"
                    Dim aSITE_SELLING_AREA As String() = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                    cadena = aSITE_SELLING_AREA
                Case "CST_OUTL_TYPE"
                    Dim aSTORE_SIZE As String() = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                    cadena = aSTORE_SIZE
                Case "CST_GONDOLAS_SIZE"
                    Dim aCST_GONDOLAS_FT As String() = {"N/A", "Pequeña", "Mediana", "Grande"}
                    cadena = aCST_GONDOLAS_FT
                Case "WSH_FAC_TYPE"
                    Dim aCASHIER_OPERATION As String() = {" ", "Manual", "Automatico"}
                    cadena = aCASHIER_OPERATION

            End Select
        ElseIf Language = "Portuguese" Then
            ' Every Portuguese list is built before the Select on each call, though only one is
            ' returned.
            Dim aLOCATION As String() = {" ", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
            Dim aHypermarket_type As String() = {" ", "Grande", "Pequeno", "Atacadista", "Especialista", "Outro"}
            Dim aLOCATION_Detail As String() = {" ", "Mitad de Cuadra", "Esquina", "Interseccion-T", "Esq. con 1 Acceso", "Lejos de Calle", "Especifique"}
            Dim aType_Tenancy As String() = {"Nenhum", "Arrendatario", "Compania", "Distribuidor", "Outro", "Fechado", "Em Const."}
            Dim aRate_Por As String() = {"Nenhuma", "Inferior", "< Media", "Media", "> Media", "Superior"}
            Dim aLocationDetail As String() = {"Sem", "Total", "Parcial"}
            Dim aFAR_NEAR_CORNER As String() = {" ", "NEAR", "FAR"}
            Dim aFORMAT As String() = {" ", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
            Dim aSITE_SELLING_AREA_type As String() = {" ", "Ilha de Bombas", "Loja"}
            Dim aSITE_SELLING_AREA As String() = {"Nenhum", "20M o Menos", "21-30M", "31-40M", "41-60M", "61-100M", "Mas de 100M"}
            Dim aCST_GONDOLAS_FT As String() = {" ", "Menos de 40", "40-80", "81-120M", "121-160", "Mais que 160"}
            Dim aSTORE_SIZE As String() = {" ", "Loja Conv.", "Snack Shop", "Stand-Alone"}
            Dim aSTORE_SIZE1 As String() = {" ", "Pequeno", "Medio", "Grande"}
            Dim aCASHIER_OPERATION As String() = {"Nenhum", "Manual", "Automatica"}
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    cadena = aType_Tenancy
                ' Six rating names share one Portuguese scale.
                Case "DSL_ACCESS_RATE", "VISIBILITY_RATING", "CST_PED_RATE", "APPEARANCE_RATING", "CST_INSIDE_APPEARANCE", "ACCESSIBILITY_RATING"
                    cadena = aRate_Por
                Case "TYPE_LOCATION"
                    cadena = aLOCATION
                Case "HYPERMARKET_TYPE"
                    cadena = aHypermarket_type
                Case "SITE_LOCATION"
                    cadena = aLOCATION_Detail
                Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                    cadena = aLocationDetail
                Case "NEAR_FAR_CORNER"
                    cadena = aFAR_NEAR_CORNER
                Case "FORECOURT_LAYOUT"
                    cadena = aFORMAT
                Case "PAYMENT_LOCATION"
                    cadena = aSITE_SELLING_AREA_type
                Case "LOTFRONT"
                    cadena = aSITE_SELLING_AREA
                Case "CST_SELLING_AREA"
                    cadena = aCST_GONDOLAS_FT
                Case "CST_OUTL_TYPE"
                    cadena = aSTORE_SIZE
                Case "CST_GONDOLAS_SIZE"
                    cadena = aSTORE_SIZE1
                Case "WSH_FAC_TYPE"
                    cadena = aCASHIER_OPERATION
            End Select
        End If
        Return cadena
    End Function

    ''' <summary>
    ''' Prints a single page holding a snapshot of TabPage1 only; HasMorePages is never set, so
    ''' other tabs are not printed and content past the page edge is cut off. The form background is
    ''' switched to white for the capture and then set to WhiteSmoke, not back to whatever it was
    ''' before.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Me.BackColor = Color.White
        ' The bitmap takes the tab page's client size, and Using disposes it once it has been
        ' drawn on the page.
        Using bmp As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)

        TabPage1.DrawToBitmap(bmp, TabPage1.ClientRectangle)

        ' Placed 20 units in from the top-left of the page's graphics.
        e.Graphics.DrawImage(bmp, 20, 20)
        End Using
        Me.BackColor = Color.WhiteSmoke

    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' Exceptions raised while the preview dialog is open are shown in a message box rather
            ' than passed up.
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Printing starts only on OK; cancelling the dialog prints nothing.
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        With PageSetupDialog1
            ' The dialog is loaded with the document's current defaults so it opens showing them;
            ' on OK they are written back for later printing of PrintDocument1.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With

        Try
            If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OnePAGER_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    ''' <summary>
    ''' Resets one control to its empty state, testing types in the same order as getData. Unlike
    ''' getData it takes any Object, reads no row, ignores Tags except the "#" marker, and leaves
    ''' ComboDORVANEX lists bound, clearing only the selection.
    ''' </summary>
    Public Sub clear(ByVal cntl As Object)
        If TypeOf cntl Is ComboDORVANEX Then
            combo = cntl
            combo.SelectedIndex = -1
        ElseIf TypeOf cntl Is ComboBox Then
            comboBox_ = cntl
            comboBox_.SelectedIndex = -1
        ElseIf TypeOf cntl Is TextBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' Numeric boxes, marked by a leading "#" in the Tag, reset to 0 so they still hold
                ' a number; others become empty. A missing Tag counts as no marker.
                cntl.Text = 0
            Else
                cntl.Text = ""
            End If

        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = cntl
            myCheckbox.CheckState = System.Windows.Forms.CheckState.Unchecked
        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = cntl
            myRadioButton.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Walks the tabs as Fill_Form does, with the same one-level GroupBox descent, but uses the
    ''' class field cntl as its loop variable, so afterwards that field holds the last top-level
    ''' control visited.
    ''' </summary>
    Private Sub Clear_Form()


        For numTab = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(numTab).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each ctl In cntl.Controls
                        clear(ctl)
                    Next
                Else
                    clear(cntl)
                End If
            Next
        Next

    End Sub
End Class
