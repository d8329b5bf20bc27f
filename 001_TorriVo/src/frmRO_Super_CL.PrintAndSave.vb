Imports System.Data.OleDb
Imports BCGbd
Imports QuabeRo

Partial Public Class frmRO_Super_CL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by clear and setData, which each overwrite it with the control being handled.
    ''' </summary>
    Dim comboBox_ As ComboBox

    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Save_Click requires its text to convert to an integer.
    ''' </summary>
    Friend WithEvents txtOUTL_ID As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Returns a list by assigning to the function name. English and Spanish each match a set of
    ''' list names. Any other name or language keeps the five-entry default, so indices 0 to 4
    ''' always exist.
    ''' </summary>
    Private Function DLookup_Array(ByVal Nombre_Array As String) As System.Array

        DLookup_Array = {"", "", "", "", "Mall"}
        If Language = "English" Then
            Select Case Nombre_Array
                Case "TYPE_LOCATION"
                    DLookup_Array = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                Case "DSL_ACCESS_RATE", "VISIBILITY_RATING", "CST_PED_RATE", "CST_INSIDE_APPEARANCE"
                    DLookup_Array = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                Case "HYPERMARKET_TYPE"
                    DLookup_Array = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                Case "SITE_LOCATION"
                    DLookup_Array = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
            End Select
        ElseIf Language = "Spanish" Then
            Dim a_n = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    Dim Tipo_Op_Nuevo = {"N/A", "Independiente", "Franquisiado", "Compañía", "Otro", "Cerrada", "Em Const."}
                    Dim Tipo_Op_Anterior = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                    ' The four-slot declaration is replaced by whole-array assignment, so the
                    ' result has 7 entries when Version1 > 1 and 6 otherwise.
                    Dim Tipo_Op(3) As String
                    ' The two lists differ in order and length, so a stored index names different
                    ' entries depending on Version1.
                    If QuabeRo.Utilitarios.Version1 > 1 Then
                        Tipo_Op = Tipo_Op_Nuevo
                    Else
                        Tipo_Op = Tipo_Op_Anterior
                    End If
                    DLookup_Array = Tipo_Op
                Case "VISIBILITY_RATING"
                    DLookup_Array = a_n
                Case "CST_PED_RATE"
                    DLookup_Array = a_n
                Case "TYPE_LOCATION"
                    DLookup_Array = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                Case "SITE_LOCATION"
                    DLookup_Array = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                Case "APPEARANCE_RATING"
                    DLookup_Array = a_n
                Case "CST_INSIDE_APPEARANCE"
                    DLookup_Array = a_n
                Case "ADDRESS1_BARRIER"
                    DLookup_Array = {"Sin", "Total", "Parcial"}
                Case "ADDRESS2_BARRIER"
                    DLookup_Array = {"Sin", "Total", "Parcial"}
                Case "NEAR_FAR_CORNER"
                    DLookup_Array = {"N/A", "Cercana", "Lejana"}
                Case "ACCESSIBILITY_RATING"
                    DLookup_Array = a_n
                Case "CST_SELLING_AREA"
                    DLookup_Array = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                Case "CST_OUTL_TYPE"
                    DLookup_Array = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                Case "CST_GONDOLAS_SIZE"
                    DLookup_Array = {"N/A", "Pequeña", "Mediana", "Grande"} 'Tamaño de góndolas
                Case "WSH_FAC_TYPE"
                    DLookup_Array = {" ", "Manual", "Automatico"}
            End Select
        End If
    End Function

    ''' <summary>
    ''' The tab page is captured with a white background and drawn unscaled at 20,20 on a single
    ''' page. Using disposes the bitmap even on an exception, but the WhiteSmoke restore then does
    ''' not run.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White
        Using x As New Bitmap(TabPage1.ClientRectangle.Width, TabPage1.ClientRectangle.Height)
            TabPage1.DrawToBitmap(x, TabPage1.ClientRectangle)
            e.Graphics.DrawImage(x, 20, 20)
        End Using
        Me.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click

        ' Printing starts only when the user confirms the print dialog.
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click

        With PageSetupDialog1
            ' The dialog opens on the document's current settings. Only OK copies the edits back.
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

    Private Sub OnePAGER_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Combos are only deselected here; their item lists are kept. Numeric textboxes tagged "#"
    ''' reset to "0", and other textboxes to blank.
    ''' </summary>
    Sub clear(ByVal cntl)

        If TypeOf cntl Is ComboDORVANEX Then
            combo = cntl
            combo.SelectedIndex = -1

        ElseIf TypeOf cntl Is ComboBox Then
            comboBox_ = cntl
            comboBox_.SelectedIndex = -1

        ElseIf TypeOf cntl Is TextBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then
                cntl.Text = 0
            Else
                cntl.Text = ""
            End If

        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = cntl
            myCheckbox.CheckState = CheckState.Unchecked

        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = cntl
            myRadioButton.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Descends one level into controls whose type name is "GroupBox". Clear resolves to clear,
    ''' because Visual Basic names are case-insensitive.
    ''' </summary>
    Private Sub Clear_Form()
        Dim i As Integer
        For i = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each contl2 In cntl.Controls
                        Clear(contl2)
                    Next
                Else
                    Clear(cntl)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Builds only the SQL fragment; unlike a row-updating save, dr is not changed. Plain combos
    ''' always store their quoted text under the full Tag, so a "#" or "%" prefix stays part of the
    ''' column name.
    ''' </summary>
    Public Sub setData(ByRef Update_Str As String, ByVal cntl As Object)

        If TypeOf cntl Is ComboDORVANEX Then

            combo = cntl
            ' SelectedValue is passed through Isnothing with 0 as the fallback argument.
            Update_Str &= combo.Tag & "=" & Isnothing(combo.SelectedValue, 0) & ", "

        ElseIf TypeOf cntl Is ComboBox Then

            comboBox_ = cntl
            Update_Str &= cntl.Tag & "=""" & CStr(cntl.Text).Replace("""", """""") & """, "

        ElseIf TypeOf cntl Is TextBox Then

            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' An empty numeric box is set to "0" on screen before its value is read.
                If cntl.Text.Length = 0 Then
                    cntl.Text = 0
                End If
                ' Blank text gives 0. Otherwise the text goes through Numero_SQL, and Str adds a
                ' leading space to non-negative results.
                Update_Str &= Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Str(Honduras_Var.IIf(IsDBNull(cntl.Text) Or cntl.Text.trim = "", 0, Numero_SQL(cntl.Text))) & ", "
            Else
                Update_Str &= cntl.Tag & "=""" & CStr(cntl.Text).Replace("""", """""") & """, "
            End If

        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = cntl

            If myCheckbox.CheckState = CheckState.Checked Then
                Update_Str &= myCheckbox.Tag & "=1" & ", "
            Else
                Update_Str &= myCheckbox.Tag & "=0" & ", "
            End If

        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = cntl
            If myRadioButton.Tag <> "" Then
                If myRadioButton.Tag.ToString.Substring(0, 1) <> "" Then
                    If myRadioButton.Checked Then
                        Update_Str &= myRadioButton.Tag & "=1" & ", "
                    Else
                        Update_Str &= myRadioButton.Tag & "=0" & ", "
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes each tab page as its own UPDATE of OUTL_TAC, keyed by both myTacticID and the OUTL_ID
    ''' in dr.
    ''' </summary>
    Sub Save_Attributes_To_OUTL_TAC()
        Dim i As Integer
        Me.Cursor = Cursors.WaitCursor
        Dim Update_Str As String = ""
        For i = 0 To TabControl1.TabPages.Count - 1

            Update_Str = "Update OUTL_TAC Set "

            For Each cntl In TabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each cntl2 In cntl.Controls
                        setData(Update_Str, cntl2)
                    Next
                Else
                    setData(Update_Str, cntl)
                End If
            Next

            ' Removes the trailing ", " left by the last fragment.
            Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
            Update_Str &= " Where TACTIC_ID=" & myTacticID.ToString & " AND OUTL_ID=" & dr("OUTL_ID")

            BD.QueryUpdate(Update_Str)

        Next
        Me.Cursor = Cursors.Default
        MsgBox("OUTL attributes have been saved")
    End Sub

    ''' <summary>
    ''' Same per-page loop as the tactic save, but it updates OUTL keyed only by OUTL_ID.
    ''' </summary>
    Sub Save_Attributes_To_OUTL()
        Dim i As Integer
        Me.Cursor = Cursors.WaitCursor
        Dim Update_Str As String = ""

        For i = 0 To TabControl1.TabPages.Count - 1

            Update_Str = "Update OUTL Set "

            For Each cntl In TabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each cntl2 In cntl.Controls
                        setData(Update_Str, cntl2)
                    Next
                Else
                    setData(Update_Str, cntl)
                End If
            Next

            Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
            Update_Str &= " Where OUTL_ID=" & dr("OUTL_ID")

            BD.QueryUpdate(Update_Str)

        Next
        Me.Cursor = Cursors.Default
        MsgBox("OUTL attributes have been saved")
    End Sub

    ''' <summary>
    ''' The ID is validated before saving. Editform chooses the OUTL or OUTL_TAC save, each save
    ''' shows its own message, and the form then closes.
    ''' </summary>
    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        If Me.txtOUTL_ID.Text.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        End If
        Try
            ' The converted value is discarded. The conversion only rejects text such as "12a",
            ' which makes CInt throw.
            Dim CheckNewOutlID As Integer = CInt(Me.txtOUTL_ID.Text)
        Catch ex As Exception
            MsgBox("El numerop de la tienda debe ser numerico.")
            Exit Sub
        End Try

        If Me.txtOUTL_ID.Text.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        Else
            Me.Cursor = Cursors.WaitCursor
            If Editform Then
                Save_Attributes_To_OUTL()
            Else
                Save_Attributes_To_OUTL_TAC()
            End If
            Me.Cursor = Cursors.Default
            Close()
        End If

    End Sub


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Set before the selection check, so it stays True even when the no-tactic message is
        ' shown.
        IS_THIS_A_TACTIC = True
        ' Index 0 counts as no tactic chosen. Index 2 is stored as the string "2".
        If Tipo_Tactica.SelectedIndex > 0 Then
            Tipo_de_Tactica = CStr(Tipo_Tactica.SelectedIndex)
            Using f As New Save_Tac_Frm
                f.setOutl(myOutlID)
                f.ShowDialog(Me)
            End Using
            ' When NB_Cancel_Early is set after the dialog, the handler exits without closing the
            ' form.
            If NB_Cancel_Early Then Exit Sub
            If Tactic_File_Name <> "" Then
                Create_Alter_EDS()
                New_Tactic_File = False
            End If
            Close()
        Else
            MsgBox("No indicó tipo de táctica")
        End If
    End Sub
End Class
