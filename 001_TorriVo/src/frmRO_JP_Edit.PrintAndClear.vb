' Builds language-specific pick lists for the form's combo boxes, prints an image of one tab page,
' and resets input controls to default values. DLookup_Array maps a lookup name, taken from a
' combo's Tag, to display strings chosen by MainModule.Language and, for some lists, by Version1.
' clear uses it to refill one plain ComboBox, while ComboDORVANEX controls are refilled from
' matching rows of tabComboDORVANEX. The print menu handlers all go through PrintDocument1, whose
' PrintPage handler captures TabPage1 as a bitmap; page setup changes persist in
' PrintDocument1.DefaultPageSettings for later prints. Clear_Form wipes the controls on every tab
' page and then retitles the form from dr.
Imports System.Drawing.Printing
Imports QuabeRo.Utilitarios
Partial Public Class frmRO_JP_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage

    ''' <summary>
    ''' Scratch reference shared by clear; it holds whichever plain ComboBox was reset last.
    ''' </summary>
    Dim comboBox_ As ComboBox
    ''' <summary>
    ''' Spanish cases return their list directly, while English cases assign strArray and fall
    ''' through to the final Return; any other language, or a name with no case, yields the
    ''' five-element default.
    ''' </summary>
    Private Function DLookup_Array(ByVal Nombre_Array As String) As Array
        ' Fallback for unmatched input, e.g. English with "LOTFRONT", which only the Spanish block
        ' lists.
        Dim strArray As Array = {"", "", "", "", "Mall"}
        Select Case MainModule.Language
            Case "English"
                Select Case Nombre_Array
                    Case "TYPE_LOCATION"
                        strArray = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                    Case "DSL_ACCESS_RATE"
                        strArray = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Case "VISIBILITY_RATING"
                        strArray = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Case "CST_PED_RATE"
                        strArray = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Case "HYPERMARKET_TYPE"
                        strArray = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                    Case "SITE_LOCATION"
                        strArray = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                    Case "CST_INSIDE_APPEARANCE"
                        strArray = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                End Select
            Case "Spanish"
                ' Shared six-step rating scale; the rating cases below return this very array, so
                ' their Dim mystr(5) allocations are replaced. A new misval is built on each call,
                ' so separate callers never share one array.
                Dim misval() As String = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
                Select Case Nombre_Array
                    Case "TYPE_OF_OPERATION"
                        Dim mystr1() As String = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const."}
                        Dim mystr() As String = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                        Dim myST() As String
                        ' Version1 above 1 selects the seven-entry list, otherwise the six-entry
                        ' one.
                        If Version1 > 1 Then myST = mystr1 Else myST = mystr
                        Return myST
                    Case "DSL_ACCESS_RATE"
                        Dim mystr(5) As String
                        mystr = misval
                        Return mystr
                    Case "CNG_ACCESS_RATE"
                        Dim mystr(5) As String
                        mystr = misval
                        Return mystr
                    Case "GNV_Accesibilidad"
                        Dim mystr(5) As String
                        mystr = misval
                        Return mystr
                    Case "VISIBILITY_RATING"
                        Dim mystr(5) As String
                        mystr = misval
                        Return mystr
                    Case "CST_PED_RATE"
                        Dim mystr(5) As String
                        mystr = misval
                        Return mystr
                    Case "TYPE_LOCATION"
                        Return {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                    Case "HYPERMARKET_TYPE"
                        Return {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                    Case "SITE_LOCATION"
                        Return {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                    Case "APPEARANCE_RATING"
                        Dim mystr(5) As String
                        mystr = misval
                        Return mystr
                    Case "CST_INSIDE_APPEARANCE"
                        Dim mystr(5) As String
                        mystr = misval
                        Return mystr
                    Case "ADDRESS1_BARRIER"
                        Return {"Sin", "Total", "Parcial"}
                    Case "ADDRESS2_BARRIER"
                        Return {"Sin", "Total", "Parcial"}
                    Case "NEAR_FAR_CORNER"
                        Return {"N/A", "Cercana", "Lejana"}
                    Case "FORECOURT_LAYOUT"

                        Dim array1() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                        Dim array2() As String = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                        Dim mystr() As String
                        ' FORECOURT_LAYOUT and Disposicion_Islas_GNV use the same two lists;
                        ' Version1 above 1 picks the four-entry one, anything else the six-entry
                        ' one.
                        If Version1 > 1 Then
                            mystr = array1
                        Else
                            mystr = array2
                        End If
                        Return mystr

                    Case "Disposicion_Islas_GNV"

                        Dim array1() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                        Dim array2() As String = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                        Dim mystr() As String
                        If Version1 > 1 Then
                            mystr = array1
                        Else
                            mystr = array2
                        End If
                        Return mystr

                    Case "PAYMENT_LOCATION"
                        Return {" ", "Isla", "T-C", "Caseta"}
                    Case "LOTFRONT"
                        Return {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    Case "LOTDEPTH"
                        Return {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    Case "ACCESSIBILITY_RATING"
                        Return misval
                    Case "CST_SELLING_AREA"
                        Return {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                    Case "CST_STORE_TYPE"
                        Return {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                    Case "CST_GONDOLAS_SIZE"
                        Return {"N/A", "Pequeña", "Mediana", "Grande"}
                    Case "WSH_FAC_TYPE"
                        Return {" ", "Manual", "Automatico"}

                End Select
        End Select
        Return strArray
    End Function
    ''' <summary>
    ''' Draws TabPage1's client area as one image at offset 20,20 on the page; HasMorePages is never
    ''' set, so each print job produces a single page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The white backdrop applies only during the capture; WhiteSmoke is restored once the page
        ' is drawn.
        Me.BackColor = Color.White

        Dim b As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)

        TabPage1.DrawToBitmap(b, TabPage1.ClientRectangle)

        e.Graphics.DrawImage(b, 20, 20)
        ' A new bitmap is made for every page printed, so each one is disposed right after
        ' drawing.
        b.Dispose()
        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' Exceptions raised while showing the preview are reported in a message box instead of
            ' propagating.
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Printing happens only when the user confirms; Cancel does nothing.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        With PageSetupDialog1
            ' Seeds the dialog with the current settings so it opens on them; on OK the edited
            ' settings become the document default used by later prints.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With
        Try
            If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Empty handler, so closing proceeds with no extra work.
    ''' </summary>
    Private Sub OnePAGER_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    ''' <summary>
    ''' Resets one control by type; cntl is typed Object, so Tag and Text are late-bound, and
    ''' control types not tested here are left unchanged.
    ''' </summary>
    Sub clear(ByVal cntl As Object)
        ' Tested before ComboBox, so a control matching both takes this branch.
        If TypeOf cntl Is ComboDORVANEX Then
            combo = DirectCast(cntl, ComboDORVANEX)
            If combo.DataSource IsNot Nothing Then
                combo.DataSource.Clear()
            End If
            Dim dv As DataView
            ' This is the table's own DefaultView, so the filter set below stays on it after the
            ' call for any other code reading that view.
            dv = tabComboDORVANEX.DefaultView.Table.DefaultView
            ' For a LookUp of X the filter becomes [LK_GRP_NAME] = 'X'.
            dv.RowFilter = "[LK_GRP_NAME] = " & "'" & combo.LookUp & "'"
            ' With no matching rows the combo keeps only its emptied data source.
            If dv.Count > 0 Then
                FillComboBox(combo, dv.ToTable, False, "")
                ' A combo with a nonblank Tag is left with no selection after refilling.
                If combo.Tag <> "" Then combo.SelectedIndex = -1

            End If
        ElseIf TypeOf cntl Is ComboBox Then
            comboBox_ = DirectCast(cntl, ComboBox)
            ' The Tag prefix picks the source: "#LOTFRONT" drops the "#" and loads the LOTFRONT
            ' list, a "%" prefix keeps the current items, and any other Tag is used whole as the
            ' lookup name.
            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' VALOR NUMERICO
                comboBox_.Items.Clear()
                comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))
            Else
                If Strings.Left(cntl.Tag, 1) <> "%" Then
                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
                End If
            End If
            ' The first entry is selected in every case, including the "%" case where the items
            ' were not reloaded.
            comboBox_.SelectedIndex = 0
        ElseIf TypeOf cntl Is TextBox Then
            ' "#" marks numeric text boxes, which reset to 0 instead of blank.
            If Strings.Left(cntl.Tag, 1) = "#" Then
                cntl.Text = 0
            Else
                cntl.Text = ""

            End If
        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = DirectCast(cntl, CheckBox)
            myCheckbox.CheckState = Windows.Forms.CheckState.Unchecked
        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = DirectCast(cntl, RadioButton)
            myRadioButton.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Visits only controls placed directly on each tab page; controls nested inside containers are
    ''' not reached. Unlike clear, ComboDORVANEX items are removed without refilling, and plain
    ''' ComboBox controls are not touched.
    ''' </summary>
    Private Sub Clear_Form()
        Dim n As Integer
        For n = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(n).Controls
                If TypeOf cntl Is ComboDORVANEX Then
                    combo = DirectCast(cntl, ComboDORVANEX)
                    combo.Items.Clear()
                    combo.SelectedIndex = -1

                ElseIf TypeOf cntl Is TextBox Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        cntl.Text = CStr(0)
                    Else
                        cntl.Text = ""

                    End If
                ElseIf TypeOf cntl Is CheckBox Then
                    myCheckbox = DirectCast(cntl, CheckBox)
                    myCheckbox.CheckState = Windows.Forms.CheckState.Unchecked
                ElseIf TypeOf cntl Is RadioButton Then
                    myRadioButton = DirectCast(cntl, RadioButton)
                    myRadioButton.Checked = False
                End If
            Next
        Next

        ' The title is set only once dr holds the outlet row.
        If dr IsNot Nothing Then Me.Text = "STORE ATRIBUTES: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
    End Sub
End Class
