' Loads one record's fields into the edit form's controls, clears them again, supplies localized
' option lists by lookup name, and prints the first tab page. getData and clear1 both branch on
' the control's type, and each control's Tag names the column of dr it is bound to. getData needs
' dr to hold the current row, and needs tabComboDORVANEX to hold lookup rows keyed by LK_GRP_NAME
' before any ComboDORVANEX is passed. The fields combo, comboBox_, myCheckbox and myRadioButton
' are scratch references that each call overwrites. Printing runs through PrintDocument1: the menu
' handlers open preview, print or page setup, and PrintPage draws TabPage1 as a bitmap.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Office.Interop
Imports QuabeRo
Imports System.Data
Imports System.Threading.Thread
Imports System.Linq



Partial Public Class frmOnePAGERHondurasEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inside getData this field is hidden by the parameter of the same name, so getData never
    ''' reads or writes it.
    ''' </summary>
    Dim cntl As Control
    Dim combo As ComboDORVANEX
    Dim myCheckbox As CheckBox
    Dim comboBox_ As System.Windows.Forms.ComboBox

    Dim myRadioButton As RadioButton
    ''' <summary>
    ''' The current record that getData reads, column by column, through each control's Tag; it must
    ''' be set before getData runs.
    ''' </summary>
    Dim dr As DataRow
    Dim dt As DataTable
    Dim myOutlID As Integer
    ''' <summary>
    ''' Holds the lookup rows for every ComboDORVANEX; getData filters them by LK_GRP_NAME against
    ''' each combo's LookUp value.
    ''' </summary>
    Dim tabComboDORVANEX As DataTable

    ''' <summary>
    ''' The PrintPage handler draws TabPage1, so preview and print both output that tab.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage

    ''' <summary>
    ''' Fills one control from dr, which must already hold the current row. tabComboDORVANEX must
    ''' also be loaded before any ComboDORVANEX is passed.
    ''' </summary>
    Public Sub getData(ByVal cntl As Control)
        'LOAD COMBOS AND TEXTBOXES
        Try

            'LOAD COMBOBCG
            If TypeOf cntl Is ComboDORVANEX Then
                ' cntl is typed as Control, so this is an implicit narrowing assignment; the
                ' TypeOf test above ensures the object really is a ComboDORVANEX.
                combo = cntl
                ' DataSource is typed Object, so Clear is a late-bound call on the old source;
                ' with a DataTable it empties the previous rows before the combo is filled again.
                If combo.DataSource IsNot Nothing Then combo.DataSource.Clear()

                ' DefaultView.Table.DefaultView is the table's one shared view, so the RowFilter
                ' set below stays on tabComboDORVANEX for any later caller until the next combo
                ' sets it again.
                Dim dvCombo = tabComboDORVANEX.DefaultView.Table.DefaultView
                ' For example, LookUp "VISIBILITY_RATING" produces the filter [LK_GRP_NAME] =
                ' 'VISIBILITY_RATING', which keeps only that group's rows.
                dvCombo.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"

                ' If no rows match, the combo keeps its emptied source and no value is selected.
                If dvCombo.Count > 0 Then
                    ' ToTable copies the filtered rows into a new DataTable, so what the combo
                    ' gets does not change when the next combo resets the shared filter.
                    FillComboBox(combo, dvCombo.ToTable, False, "")

                    ' The Tag gives the column that holds the stored value; a DBNull becomes "0",
                    ' and any other value is converted to a string before it is assigned to
                    ' SelectedValue.
                    If combo.Tag <> "" Then combo.SelectedValue = CStr(IIf(IsDBNull(dr(combo.Tag)), 0, dr(combo.Tag)))

                    'LOAD DATA COMBO BOXES
                End If
                'LOAD COMBOBOX
            ElseIf TypeOf cntl Is ComboBox Then
                ' A plain combo gets no item list here; only its Text is set from the column named
                ' by Tag.
                Dim myCombo As ComboBox = cntl
                myCombo.Text = NZ(dr(cntl.Tag), "")
                'LOAD TEXTBOXES
            ElseIf TypeOf cntl Is TextBox Then

                ' An empty Tag or a lone "#" means the textbox is not bound. A leading "#" marks a
                ' field that uses 0 instead of "" as the second NZ argument.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then

                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        ' Right(Tag, Len - 1) drops the "#". For example, "#AREA" has 4
                        ' characters, Right takes the last 3, and the column read is "AREA".
                        cntl.Text = NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                    Else
                        cntl.Text = NZ(dr(cntl.Tag), "")
                    End If
                End If

                'LOAD CHECKBOX
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                ' The box is checked only when the value compares equal to 1; any other value,
                ' such as 0 or 2, leaves it unchecked.
                If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If

                'LOAD RADIOBUTTON
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    ' Substring is safe here because the empty Tag case was excluded above. A
                    ' leading "*" makes getData return at once and leaves the button's state
                    ' unchanged.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Exit Sub
                    If NZ(dr(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If

            End If

        Catch ex As Exception
            ' Any failure, such as a Tag that names no column of dr, is reported with the Tag
            ' appended, and the remaining steps for that control are skipped.
            MsgBox(ex.Message & cntl.Tag)
        End Try

    End Sub

    ''' <summary>
    ''' Returns display strings for a lookup name. Language chooses which of three list sets is
    ''' used, and for a few names QuabeRo.Utilitarios.Version1 picks between two lists. A Language
    ''' or name that matches no branch returns the default.
    ''' </summary>
    Private Function DLookup_Array(ByVal Nombre_Array As String) As Array

        ' This five-entry default is returned whenever no Case assigns CMatriz.
        Dim CMatriz() As String = {"", "", "", "", _
                                   "Mall"}


        ' Only the exact strings "English", "Spanish" and "Portuguese" are handled; any other
        ' Language value returns the default array.
        If (Language = "English") Then
            Select Case Nombre_Array

                Case "TYPE_LOCATION"
                    ' Only the Case label matters; local variable names such as TOPERATION here do
                    ' not affect which list is returned.
                    Dim TOPERATION() As String = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                    CMatriz = TOPERATION

                Case "DSL_ACCESS_RATE"
                    Dim DSL_ACCESS_RATE() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    CMatriz = DSL_ACCESS_RATE

                Case "VISIBILITY_RATING"
                    Dim VISIBILITY_RATING() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    CMatriz = VISIBILITY_RATING

                Case "CST_PED_RATE"
                    Dim CST_PED_RATE() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    CMatriz = CST_PED_RATE


                Case "HYPERMARKET_TYPE"
                    Dim HYPERMARKET_TYPE() As String = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                    CMatriz = HYPERMARKET_TYPE

                Case "SITE_LOCATION"
                    Dim TYPE_LOCATION() As String = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                    CMatriz = TYPE_LOCATION

                Case "TYPE_OF_OPERATION"
                    Dim TYPE_ADDRESS1() As String = {"None", "Arrendatario", "Compania", "Distribuidor", "Other", "Closed", "U. Const."}
                    CMatriz = TYPE_ADDRESS1

                Case "CST_INSIDE_APPEARANCE"
                    Dim INSIDEA() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    CMatriz = INSIDEA


                Case "ADDRESS1_BARRIER"
                    Dim ADDRESS1_BARRIER() As String = {"None", "Total", "Partial"}
                    CMatriz = ADDRESS1_BARRIER
                Case "NEAR_FAR_CORNER"
                    Dim NEAR_FAR_CORNER() As String = {"None", "NEAR", "FAR"}
                    CMatriz = NEAR_FAR_CORNER
                Case "FORECOURT_LAYOUT"
                    Dim FORECOURT_LAYOUT() As String = {"None", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
                    CMatriz = FORECOURT_LAYOUT
                Case "PAYMENT_LOCATION"
                    Dim PAYMENT_LOCATION() As String = {"None", "Pump Island", "Sales Office"}
                    CMatriz = PAYMENT_LOCATION
                Case "LOTFRONT"
                    Dim LOTFRONTLINE() As String = {"None", "20M or Less", "21-30M", "31-40M", "41-60M", "61-100M", "More than 100M"}
                    CMatriz = LOTFRONTLINE
                Case "LOTDEPTH"
                    Dim LOTRIGHTDEPTH() As String = {"None", "Less than 40", "40-80", "81-120M", "121-160", "More than 160"}
                    CMatriz = LOTRIGHTDEPTH
                Case "CST_STORE_TYPE"
                    Dim CST_STORE_TYPE() As String = {"None", "C. Store", "Snack Shop", "Stand-Alone"}
                    CMatriz = CST_STORE_TYPE

                Case "CST_GONDOLAS_SIZE"
                    Dim CST_GONDOLAS_SIZE() As String = {"None", "Small", "Medium", "Large"}
                    CMatriz = CST_GONDOLAS_SIZE

                Case "WSH_FAC_TYPE"
                    Dim WSH_FAC_TYPE() As String = {"None", "Manual", "Automatic"}
                    CMatriz = WSH_FAC_TYPE


            End Select


        ElseIf Language = "Spanish" Then
            ' A six-entry rating scale that all of the Spanish rating Cases return.
            Dim CST_RATING() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
            Select Case Nombre_Array

                Case "TYPE_OF_OPERATION"
                    Dim TYPE_OF_OPERATION() As String = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const."}

                    Dim TYPE_OF_OPERATION2() As String = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                    ' The declared size (3) does not matter, because the assignment replaces the
                    ' array: the result has 7 entries when Version1 > 1 and 6 otherwise.
                    Dim TYPE_OF_OPERATION3(3) As String
                    If QuabeRo.Utilitarios.Version1 > 1 Then
                        TYPE_OF_OPERATION3 = TYPE_OF_OPERATION
                    Else
                        TYPE_OF_OPERATION3 = TYPE_OF_OPERATION2
                    End If
                    CMatriz = TYPE_OF_OPERATION3

                Case "DSL_ACCESS_RATE"
                    Dim DSL_ACCESS_RATE(5) As String
                    ' Assignment replaces the (5)-sized array, so CMatriz ends up as CST_RATING
                    ' itself, with six entries.
                    DSL_ACCESS_RATE = CST_RATING
                    CMatriz = DSL_ACCESS_RATE

                Case "GNV_Accesibilidad"
                    Dim GNV_Accesibilidad(5) As String

                    GNV_Accesibilidad = CST_RATING
                    CMatriz = GNV_Accesibilidad


                Case "VISIBILITY_RATING"
                    Dim VISIBILITY_RATING(5) As String
                    VISIBILITY_RATING = CST_RATING
                    CMatriz = VISIBILITY_RATING

                Case "CST_PED_RATE"
                    Dim CST_PED_RATE(5) As String
                    CST_PED_RATE = CST_RATING
                    CMatriz = CST_PED_RATE

                Case "TYPE_LOCATION"
                    Dim TYPE_LOCATION() As String = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                    CMatriz = TYPE_LOCATION
                Case "HYPERMARKET_TYPE"
                    Dim HYPERMARKET_TYPE() As String = {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                    CMatriz = HYPERMARKET_TYPE
                Case "SITE_LOCATION"
                    Dim SITE_LOCATION() As String = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                    CMatriz = SITE_LOCATION

                Case "APPEARANCE_RATING"
                    Dim APPEARANCE_RATING(5) As String
                    APPEARANCE_RATING = CST_RATING
                    CMatriz = APPEARANCE_RATING

                Case "CST_INSIDE_APPEARANCE"
                    Dim CST_INSIDE_APPEARANCE(5) As String
                    CST_INSIDE_APPEARANCE = CST_RATING
                    CMatriz = CST_INSIDE_APPEARANCE

                Case "ADDRESS1_BARRIER"
                    ' ADDRESS1_BARRIER and ADDRESS2_BARRIER differ only in their first entry.
                    Dim ADDRESS1_BARRIER() As String = {"Sin1", "Total", "Parcial"}
                    CMatriz = ADDRESS1_BARRIER

                Case "ADDRESS2_BARRIER"
                    Dim ADDRESS1_BARRIER() As String = {"Sin", "Total", "Parcial"}
                    CMatriz = ADDRESS1_BARRIER

                Case "NEAR_FAR_CORNER"
                    Dim NEAR_FAR_CORNER() As String = {"N/A", "Cercana", "Lejana"}
                    CMatriz = NEAR_FAR_CORNER

                Case "FORECOURT_LAYOUT"

                    Dim FORECOURT_VERSION1() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                    Dim FORECOURT_LAYOUT() As String = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}

                    ' When Version1 > 1 the result is the four-entry list; otherwise it is the
                    ' six-entry list. The ReDim has no effect on the result because the assignment
                    ' that follows replaces the array.
                    Dim FORECOURT_LAYOUT3(3) As String
                    If QuabeRo.Utilitarios.Version1 > 1 Then
                        FORECOURT_LAYOUT3 = FORECOURT_VERSION1
                    Else
                        ReDim FORECOURT_LAYOUT3(5)
                        FORECOURT_LAYOUT3 = FORECOURT_LAYOUT
                    End If
                    CMatriz = FORECOURT_LAYOUT3

                ' Uses the same pair of lists and the same Version1 test as FORECOURT_LAYOUT.
                Case "Disposicion_Islas_GNV"

                    Dim Disposicion_Islas_GNV_VERSION1() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                    Dim Disposicion_Islas_GNV() As String = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}

                    Dim Disposicion_Islas_GNV_(3) As String
                    If QuabeRo.Utilitarios.Version1 > 1 Then
                        Disposicion_Islas_GNV_ = Disposicion_Islas_GNV_VERSION1
                    Else
                        ReDim Disposicion_Islas_GNV_(5)
                        Disposicion_Islas_GNV_ = Disposicion_Islas_GNV
                    End If
                    CMatriz = Disposicion_Islas_GNV_

                Case "PAYMENT_LOCATION"
                    Dim PAYMENT_LOCATION() As String = {" ", "Isla", "T-C", "Caseta"}
                    CMatriz = PAYMENT_LOCATION

                Case "LOTFRONT"
                    Dim LOTFRONTLINE() As String = {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    CMatriz = LOTFRONTLINE

                Case "LOTDEPTH"


                    ' In Spanish, LOTDEPTH uses the same ranges as LOTFRONT, apart from the first
                    ' entry.
                    Dim LOTRIGHTDEPTH() As String = {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    CMatriz = LOTRIGHTDEPTH

                Case "ACCESSIBILITY_RATING"
                    CMatriz = CST_RATING

                Case "CST_SELLING_AREA"
                    Dim CST_SELLING_AREA() As String = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                    CMatriz = CST_SELLING_AREA

                Case "CST_STORE_TYPE"
                    Dim CST_STORE_TYPE() As String = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                    CMatriz = CST_STORE_TYPE

                Case "CST_GONDOLAS_SIZE"
                    Dim CST_GONDOLAS_SIZE() As String = {"N/A", "Pequeña", "Mediana", "Grande"}
                    CMatriz = CST_GONDOLAS_SIZE

                Case "WSH_FAC_TYPE"
                    Dim WSH_FAC_TYPE() As String = {" ", "Manual", "Automatico"}
                    CMatriz = WSH_FAC_TYPE



            End Select


        ElseIf Language = "Portuguese" Then
            ' Portuguese builds every list before the Select, and its Case clauses map several
            ' lookup names to one shared list.
            Dim TYPE_LOCATION() As String = {" ", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
            Dim HYPERMARKET_TYPE() As String = {" ", "Grande", "Pequeno", "Atacadista", "Especialista", "Outro"}
            Dim SITE_LOCATION() As String = {" ", "Mitad de Cuadra", "Esquina", "Interseccion-T", "Esq. con 1 Acceso", "Lejos de Calle", "Especifique"}
            Dim TYPE_ADDRESS1() As String = {"Nenhum", "Arrendatario", "Compania", "Distribuidor", "Outro", "Fechado", "Em Const."}
            Dim CST_PED_RATE() As String = {"Nenhuma", "Inferior", "< Media", "Media", "> Media", "Superior"}
            Dim ADDRESS1_BARRIER() As String = {"Sem", "Total", "Parcial"}
            Dim NEAR_FAR_CORNER() As String = {" ", "NEAR", "FAR"}
            Dim FORECOURT_LAYOUT() As String = {" ", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
            Dim PAYMENT_LOCATION() As String = {" ", "Ilha de Bombas", "Loja"}
            Dim LOTFRONTLINE() As String = {"Nenhum", "20M o Menos", "21-30M", "31-40M", "41-60M", "61-100M", "Mas de 100M"}
            Dim LOTRIGHTDEPTH() As String = {" ", "Menos de 40", "40-80", "81-120M", "121-160", "Mais que 160"}
            Dim CST_STORE_TYPE() As String = {" ", "Loja Conv.", "Snack Shop", "Stand-Alone"}
            Dim CST_GONDOLAS_SIZE() As String = {" ", "Pequeno", "Medio", "Grande"}
            Dim WSH_FAC_TYPE() As String = {"Nenhum", "Manual", "Automatica"}
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    CMatriz = TYPE_ADDRESS1
                ' All seven rating names return the same six-entry scale.
                Case "DSL_ACCESS_RATE", "GNV_Accesibilidad", "VISIBILITY_RATING", "CST_PED_RATE", "APPEARANCE_RATING", "CST_INSIDE_APPEARANCE", "ACCESSIBILITY_RATING"
                    CMatriz = CST_PED_RATE
                Case "TYPE_LOCATION"
                    CMatriz = TYPE_LOCATION
                Case "HYPERMARKET_TYPE"
                    CMatriz = HYPERMARKET_TYPE
                Case "SITE_LOCATION"
                    CMatriz = SITE_LOCATION
                Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER"
                    CMatriz = ADDRESS1_BARRIER
                Case "NEAR_FAR_CORNER"
                    CMatriz = NEAR_FAR_CORNER
                Case "FORECOURT_LAYOUT", "Disposicion_Islas_GNV"
                    CMatriz = FORECOURT_LAYOUT
                Case "PAYMENT_LOCATION"
                    CMatriz = PAYMENT_LOCATION
                Case "LOTFRONT"
                    CMatriz = LOTFRONTLINE
                Case "LOTDEPTH"
                    CMatriz = LOTRIGHTDEPTH
                Case "CST_STORE_TYPE"
                    CMatriz = CST_STORE_TYPE
                Case "CST_GONDOLAS_SIZE"
                    CMatriz = CST_GONDOLAS_SIZE
                Case "WSH_FAC_TYPE"
                    CMatriz = WSH_FAC_TYPE
            End Select

        End If
        ' Every call builds new arrays, so a caller can change the result without affecting later
        ' calls.
        Return CMatriz
    End Function

    ''' <summary>
    ''' Draws a bitmap of TabPage1's client area, unscaled, at offset 20,20. HasMorePages is never
    ''' set, so each print job has one page. BackColor is set to White for the capture and then to
    ''' WhiteSmoke afterwards, whatever it was before.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        ' Using disposes the bitmap after each page is drawn.
        Using bmap As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)
            TabPage1.DrawToBitmap(bmap, TabPage1.ClientRectangle)
            e.Graphics.DrawImage(bmap, 20, 20)
        End Using
        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' Any exception raised while the preview renders is shown in a message box instead of
            ' ending the handler.
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Printing starts only on OK; Print raises PrintPage, which does the drawing.
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            PrintDocument1.Print()
        End If

    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        With Me.PageSetupDialog1
            ' Seeds the dialog with the document's current settings so it opens showing them.
            .PageSettings = PrintDocument1.DefaultPageSettings

        End With

        Try
            If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' On OK, the chosen settings become the defaults that later previews and prints
                ' use.
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no body, so closing the form goes ahead unchanged.
    ''' </summary>
    Private Sub OnePAGER_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    ''' <summary>
    ''' Resets one control to its empty state, using the same type order as getData; a control of
    ''' any other type is left as it is.
    ''' </summary>
    Public Sub clear1(ByVal cntl As Object)
        'LOAD COMBOS AND TEXTBOXES
        'LOAD COMBOBCG
        If TypeOf cntl Is ComboDORVANEX Then
            combo = CType(cntl, ComboDORVANEX)

            ' Index -1 removes the selection but keeps the loaded items.
            combo.SelectedIndex = -1

            'LOAD COMBOBOX
        ElseIf TypeOf cntl Is System.Windows.Forms.ComboBox Then
            comboBox_ = CType(cntl, System.Windows.Forms.ComboBox)

            comboBox_.SelectedIndex = -1

            'LOAD TEXTBOXES
        ElseIf TypeOf cntl Is TextBox Then

            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' 0 is converted to the text "0", matching the 0 that getData uses for "#" tags.
                cntl.Text = 0
            Else
                cntl.Text = ""
            End If

        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = CType(cntl, CheckBox)
            myCheckbox.CheckState = CheckState.Unchecked
            'LOAD RADIOBUTTON
        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = CType(cntl, RadioButton)

            ' Unlike getData, this also clears radio buttons whose Tag starts with "*".
            myRadioButton.Checked = False
        End If
    End Sub

End Class
