' Turns the tactic form's controls into SQL for the OUTL_TAC table and wires the form's buttons to
' that work. Create_Alter_EDS walks the tab pages and their group boxes. Each control's Tag gives
' a column name and its state gives the value, and the routine then runs one insert that also
' carries the tactic type and tactic id. Create_New_EDS copies the "NEW SUPER" template into a new
' outlet row, patches it and reloads it into the form. The error button fills a grid from logic
' checks on that row, and the create button asks for a tactic type and a save dialog before
' inserting. Shared values such as dr, Tipo_de_Tactica, New_Tactic_id and myTacticID are read
' directly rather than passed as parameters.
Option Explicit On
Option Strict Off

Imports BCGbd
Imports QuabeRo

Partial Public Class frmRO_Super_CL
    Inherits System.Windows.Forms.Form

    '*********** Declaraciones **********


    '*********** Rutinas de Actualización y Tests **********


#Region "Create/Alter EDS  & Tactic definitions table "

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a single-quoted SQL literal; for
    ''' example it's becomes it''s.
    ''' </summary>
    Private Function Texto_SQL(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' Reads a numeric text box value. Empty or non-numeric text gives 0.
    ''' </summary>
    Private Function Numero_SQL(ByVal s As String) As Double
        Dim d As Double = 0
        If Not Double.TryParse(s, d) Then d = 0
        Return d
    End Function

    ''' <summary>
    ''' Builds the column list and the value list side by side, and each handled control adds one
    ''' entry to each, so positions always line up.
    ''' </summary>
    Private Sub Create_Alter_EDS()


        Dim ms As ComboDORVANEX
        Dim mc As ComboBox
        ' sInsert collects the column names and sInsert2 the matching values; both keep a trailing
        ' comma until the fixed closing columns are appended.
        Dim sInsert As String = "insert into OUTL_TAC ("
        Dim sInsert2 As String = " values ("
        Dim sWh As String = ""

        '************* Inventario tactico 
        For contador As Integer = 0 To TabControl1.TabPages.Count - 1
            ' Only controls placed directly on a tab page, or directly inside a group box on it,
            ' are read; anything nested deeper adds no column.
            For Each cntl In TabControl1.TabPages(contador).Controls
                '*** es un grupo ?
                If TypeName(cntl) = "GroupBox" Then
                    '=== buscar hijos have children
                    For Each childCntl As Control In cntl.Controls
                        ' Tested before ComboBox, so a control that matches both always gets this
                        ' branch.
                        If TypeOf childCntl Is ComboDORVANEX Then
                            ms = CType(childCntl, ComboDORVANEX)
                            sInsert = sInsert & ms.Tag & ","
                            ' Inside a group box the selected value goes in unquoted, with 0
                            ' passed to Isnothing as the fallback; the top-level branch below
                            ' quotes it instead.
                            sInsert2 = sInsert2 & Isnothing(ms.SelectedValue, 0) & ","
                        ElseIf TypeOf childCntl Is ComboBox Then
                            mc = CType(childCntl, ComboBox)
                            sInsert = sInsert & mc.Tag & ","
                            sInsert2 = sInsert2 & "'" & Texto_SQL(mc.Text) & "',"
                        ElseIf TypeOf childCntl Is TextBox Then
                            ' A tag starting with "#" marks a numeric column. The prefix is
                            ' stripped to give the column name, and the value is written unquoted.
                            ' Empty or non-numeric text is written as 0.
                            If Strings.Left(childCntl.Tag, 1) = "#" Then
                                sInsert = sInsert & Strings.Right(childCntl.Tag, Len(childCntl.Tag) - 1) & ","
                                sInsert2 = sInsert2 & Numero_SQL(childCntl.Text) & ","
                            Else
                                sInsert = sInsert & childCntl.Tag & ","
                                sInsert2 = sInsert2 & "'" & Texto_SQL(childCntl.Text) & "',"
                            End If

                        ElseIf TypeOf childCntl Is CheckBox Then
                            myCheckbox = CType(childCntl, CheckBox)
                            sInsert = sInsert & myCheckbox.Tag & ","
                            ' CheckState 1 is Checked, so an Indeterminate box is stored as 0 like
                            ' an unchecked one.
                            If myCheckbox.CheckState = 1 Then
                                sInsert2 = sInsert2 & 1 & ","
                            Else
                                sInsert2 = sInsert2 & 0 & ","
                            End If
                        ElseIf TypeOf childCntl Is RadioButton Then
                            myRadioButton = CType(childCntl, RadioButton)
                            ' A radio button with an empty tag, or a tag starting with "*", adds
                            ' nothing to either list; every other one gets its own 0/1 column.
                            If myRadioButton.Tag <> "" Then
                                If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                                Else
                                    sInsert = sInsert & myRadioButton.Tag & ","
                                    If myRadioButton.Checked = True Then
                                        sInsert2 = sInsert2 & 1 & ","
                                    Else
                                        sInsert2 = sInsert2 & 0 & ","
                                    End If
                                End If
                            End If
                        End If
                    Next
                ElseIf TypeOf cntl Is ComboDORVANEX Then

                    ms = CType(cntl, ComboDORVANEX)
                    sInsert = sInsert & ms.Tag & ","
                    ' At tab-page level the selected value is escaped and stored as quoted text.
                    sInsert2 = sInsert2 & "'" & Texto_SQL(Isnothing(ms.SelectedValue, 0)) & "',"
                ElseIf TypeOf cntl Is ComboBox Then
                    mc = CType(cntl, ComboBox)
                    ' A "%" prefix is only stripped from the column name; the value is stored as
                    ' quoted text, as with no prefix.
                    If Strings.Left(mc.Tag, 1) = "%" Then
                        sInsert = sInsert & Strings.Right(mc.Tag, Len(mc.Tag) - 1) & ","
                        sInsert2 = sInsert2 & "'" & Texto_SQL(mc.Text) & "',"

                    ElseIf Strings.Left(mc.Tag, 1) = "#" Then
                        ' A "#" prefix stores the selected position unquoted; for example Tag
                        ' "#Zona" with the third item chosen writes Zona = 2, and no selection
                        ' writes -1.
                        sInsert = sInsert & Strings.Right(mc.Tag, Len(mc.Tag) - 1) & ","
                        sInsert2 = sInsert2 & mc.SelectedIndex & ","
                    Else

                        sInsert = sInsert & mc.Tag & ","
                        sInsert2 = sInsert2 & "'" & Texto_SQL(mc.Text) & "',"
                    End If
                ElseIf TypeOf cntl Is TextBox Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        sInsert = sInsert & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                        sInsert2 = sInsert2 & Numero_SQL(cntl.Text) & ","
                    Else
                        sInsert = sInsert & cntl.Tag & ","
                        sInsert2 = sInsert2 & "'" & Texto_SQL(cntl.Text) & "',"
                    End If
                ElseIf TypeOf cntl Is CheckBox Then
                    myCheckbox = CType(cntl, CheckBox)
                    sInsert = sInsert & myCheckbox.Tag & ","
                    If myCheckbox.CheckState = 1 Then
                        sInsert2 = sInsert2 & 1 & ","
                    Else
                        sInsert2 = sInsert2 & 0 & ","
                    End If

                ElseIf TypeOf cntl Is RadioButton Then
                    myRadioButton = CType(cntl, RadioButton)
                    If myRadioButton.Tag <> "" Then
                        If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                        Else
                            sInsert = sInsert & myRadioButton.Tag & ","
                            If myRadioButton.Checked = True Then
                                sInsert2 = sInsert2 & 1 & ","
                            Else
                                sInsert2 = sInsert2 & 0 & ","
                            End If
                        End If
                    End If
                End If
            Next
        Next

        ' Tipo_de_Tactica is set by Create_Alter_Tac_Click just before this routine runs.
        sInsert = sInsert & "Tac_Type" & ","
        sInsert2 = sInsert2 & Tipo_de_Tactica & ","

        ' The last column closes the parenthesis, which makes every earlier trailing comma valid.
        sInsert = sInsert & "TACTIC_ID)"
        sInsert2 = sInsert2 & New_Tactic_id & ")"

        ' Always inserts a new row; no existing row is updated here.
        BD.QueryInsert(sInsert & sInsert2)

    End Sub

    Private Sub Create_New_EDS()

        Dim Max_Outlet_id As Integer = 0
        Dim Template As DataTable
        Dim TemplateRow As DataRow


        Try
            Template = New DataTable
            ' Rows(0) throws when no template row matches; the Catch below shows that as a message
            ' and nothing is inserted.
            Template = BD.queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=""NEW SUPER"";")
            TemplateRow = Template.Rows(0)


            Dim O As System.Object
            ' Takes the highest outlet id across OUTL and this tactic's OUTL_TAC rows, so the new
            ' id collides with neither.
            O = BD.QueryView("select max(OUTL_ID) from( Select OUTL_ID from OUTL UNION select OUTL_ID from OUTL_TAC where tactic_ID=" & myTacticID & ") as tab1;").Rows(0)(0)
            Max_Outlet_id = CInt(NZ(O, 0))
            ' New ids start above 10000; for example a maximum of 523 gives id 10001, while a
            ' maximum of 12040 gives 12041.
            If Max_Outlet_id < 10000 Then
                Max_Outlet_id = 10000
            End If


            '** Build Base Questionnaire information 
            Dim dt1 As DataTable = BD.queryDataTable("Select * From OUTL_TAC limit 1;")

            Dim W As String
            Dim V As String
            V = " insert into OUTL_TAC ("
            W = " values ("

            Dim i As Integer
            Dim c1 As DataColumn
            '** insert query  for new items

            For i = 2 To Template.Columns.Count - 1

                c1 = Template.Columns(i)
                If c1.ColumnName <> "ID" And c1.ColumnName <> "OUTL_ID" And c1.ColumnName <> "TACTIC_ID" And c1.ColumnName <> "LONX_NUM" And c1.ColumnName <> "LATY_NUM" Then   ' 12/10/2012  nunca actualice  LATY_NUM LONX_num del template
                    V = V & c1.ColumnName & ","
                    ' Every copied value is written as quoted text, with a null replaced by 0
                    ' through NZ.
                    W = W & "'" & Texto_SQL(NZ(TemplateRow(i), 0)) & "',"
                End If
            Next

            V = V & "OUTL_ID,"
            W = W & (Max_Outlet_id + 1) & ","

            V = V & "TACTIC_ID)"
            W = W & myTacticID & ")"
            BD.QueryInsert(V & W)

            ' The fresh row is then patched: type 2, both volumes zeroed, and fY_coord written to
            ' LATY_NUM and fX_coord to LONX_NUM.
            V = "UPDATE OUTL_TAC set "
            V = V & "Tac_Type =" & 2 & ","
            V = V & "P1_VOL=0,"
            V = V & "P2_VOL=0 ,"

            V = V & "LATY_NUM=" & fY_coord & ","
            V = V & "LONX_NUM=" & fX_coord & ""

            V = V & " where OUTL_ID=" & Max_Outlet_id + 1 & " and TACTIC_ID= " & myTacticID

            BD.QueryUpdate(V)

            ' Re-reads the new row into dt and dr; Set_Error_Mesages later checks that same dr.
            dt = BD.QueryView("SELECT * from OUTL_TAC WHERE OUTL_ID=" & Max_Outlet_id + 1 & " AND TACTIC_ID=" & myTacticID & ";")
            dr = dt.Rows.Item(0)

            Fill_Form()
            ' Shows the stored type, which is 2 after the update above.
            Tipo_Tactica.SelectedIndex = dt.Rows(0).Item("Tac_Type")

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            ' Steps that already ran are kept; for example if the update fails, the inserted row
            ' remains without its coordinates.
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub ErrorCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub

    Private Sub Set_Error_Mesages()

        ' Runs the checks on the current row, which fill Error_IndexHonduras and ErrorListHonduras
        ' read below.
        LogicChecks_Honduras(dr)
        With DataGridView1
            .Columns.Clear()
            .RowCount = Error_IndexHonduras
            .ColumnCount = 2

            .Columns.Item(0).Width = 450
            ' The second value stays in the grid but hidden.
            .Columns.Item(1).Visible = False


            Dim dgr As DataGridViewRow
            For Each dgr In .Rows

                ' The grid row index is used as the first array index, with the message in slot 1
                ' and the hidden value in slot 2.
                dgr.Cells(0).Value = ErrorListHonduras(dgr.Index, 1)
                dgr.Cells(1).Value = ErrorListHonduras(dgr.Index, 2)
            Next

        End With


    End Sub

    Private Sub Create_Alter_Tac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_Alter_Tac.Click
        IS_THIS_A_TACTIC = True
        ' Index 0 counts as no tactic type chosen.
        If Tipo_Tactica.SelectedIndex > 0 Then
            '** Select the type of tactic 
            Tipo_de_Tactica = Tipo_Tactica.SelectedIndex
            ' ** Save Tactic Dialog
            Dim sForm As New Save_Tac_Frm
            sForm.setOutl(myOutlID)
            sForm.ShowDialog(Me)
            ' Read after the dialog closes; when set, nothing is saved and this form stays open.
            If NB_Cancel_Early Then
                Exit Sub
            End If
            '*** then 
            Create_Alter_EDS()
            ' Cleared only after the insert has run, just before the form closes.
            New_Tactic_File = False

            Me.Close()
        Else
            MsgBox("No indicó tipo de táctica")

        End If


    End Sub

#End Region

End Class
