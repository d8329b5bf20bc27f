Imports BCGbd

Partial Public Class frmOnePagerHonduras
    Inherits System.Windows.Forms.Form

#Region "Create/Alter EDS  & Tactic definitions table "

    ''' <summary>
    ''' Each single quote is doubled so the text fits inside a quoted SQL literal. For example,
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function Texto_SQL(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' Writes the record as shown into OUTL_TAC for the tactic that Save_Tac_Frm chose
    ''' (New_Tactic_id), with the change type picked in Tipo_Tactica (Tipo_de_Tactica).
    ''' </summary>
    Private Sub Create_Alter_EDS()

        Dim ms As ComboDORVANEX
        Dim mc As ComboBox
        ' sInsert collects the column names and sInsert2 the matching values in the same order.
        ' Each field adds a trailing comma, and the two fixed columns at the end close both lists.
        Dim sInsert As String = "insert into OUTL_TAC ("
        Dim sInsert2 As String = " values ("

        ' Controls are walked with the same one-level GroupBox rule as Fill_Form, so the fields
        ' written are the ones that were filled.
        For contador As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(contador).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each childCntl As Control In cntl.Controls
                        Alter_EDS_Field(childCntl, sInsert, sInsert2)
                    Next
                Else
                    Alter_EDS_Field(cntl, sInsert, sInsert2)
                End If
            Next
        Next

        ' The fixed columns come last, so the statement stays well formed even when no control
        ' adds a field.
        sInsert = sInsert & "Tac_Type" & ","
        sInsert2 = sInsert2 & Tipo_de_Tactica & ","

        sInsert = sInsert & "TACTIC_ID)"
        sInsert2 = sInsert2 & New_Tactic_id & ")"

        BD.QueryInsert(sInsert & sInsert2)

    End Sub

    ''' <summary>
    ''' Adds one control's column (its Tag) and value to the insert, as getData reads them back.
    ''' </summary>
    Private Sub Alter_EDS_Field(ByVal cntl As Control, ByRef sInsert As String, ByRef sInsert2 As String)
        ' An empty Tag, or "#" alone, adds nothing, matching the controls that getData skips. It
        ' also keeps the Substring call further down from running on an empty Tag.
        If cntl.Tag Is Nothing OrElse cntl.Tag.ToString = "" OrElse cntl.Tag.ToString = "#" Then Exit Sub
        If TypeOf cntl Is ComboDORVANEX Then
            combo = CType(cntl, ComboDORVANEX)
            sInsert = sInsert & combo.Tag & ","
            ' The selected ID goes in unquoted, as a number.
            sInsert2 = sInsert2 & Util_Functions.Isnothing(combo.SelectedValue, 0) & ","
        ElseIf TypeOf cntl Is ComboBox Then
            sInsert = sInsert & cntl.Tag & ","
            sInsert2 = sInsert2 & "'" & Texto_SQL(cntl.Text) & "',"
        ElseIf TypeOf cntl Is TextBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then
                sInsert = sInsert & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                ' Val reads the leading number and Str formats it with a leading space for
                ' non-negative values. For example, "12abc" is written as " 12" and an empty box
                ' as " 0".
                sInsert2 = sInsert2 & Str(Val(cntl.Text)) & ","
            Else
                sInsert = sInsert & cntl.Tag & ","
                sInsert2 = sInsert2 & "'" & Texto_SQL(cntl.Text) & "',"
            End If
        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = CType(cntl, CheckBox)
            sInsert = sInsert & myCheckbox.Tag & ","
            If myCheckbox.CheckState = CheckState.Checked Then
                sInsert2 = sInsert2 & 1 & ","
            Else
                sInsert2 = sInsert2 & 0 & ","
            End If
        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = CType(cntl, RadioButton)
            ' A "*" Tag marks an unbound button, which is left out, as getData leaves it
            ' untouched.
            If myRadioButton.Tag.ToString.Substring(0, 1) <> "*" Then
                sInsert = sInsert & myRadioButton.Tag & ","
                If myRadioButton.Checked = True Then
                    sInsert2 = sInsert2 & 1 & ","
                Else
                    sInsert2 = sInsert2 & 0 & ","
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A new store for the tactic: the "NEW STORE" template copied into OUTL_TAC under the next
    ''' free OUTL_ID (10001 at least), as a new build (Tac_Type 2) at the last map point, then
    ''' shown.
    ''' </summary>
    Private Sub Create_New_EDS()

        Dim Max_Outlet_id As Integer = 0
        Dim Template As DataTable
        Dim TemplateRow As DataRow

        Try
            Template = BD.queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=""NEW STORE"";")
            TemplateRow = Template.Rows(0)

            ' The highest OUTL_ID is taken over both the base outlets and this tactic's outlets.
            ' When neither has rows, the null result becomes 0.
            Dim O As Object = BD.QueryView("select max(OUTL_ID) from( Select OUTL_ID from OUTL UNION select OUTL_ID from OUTL_TAC where tactic_ID=" & myTacticID & ") as tab1;").Rows(0)(0)
            Max_Outlet_id = CInt(Utilitarios.NZ(O, 0))
            ' The floor keeps new IDs at 10001 or above. A maximum of 523 gives 10001, and a
            ' maximum of 10007 gives 10008.
            If Max_Outlet_id < 10000 Then
                Max_Outlet_id = 10000
            End If

            Dim V As String = " insert into OUTL_TAC ("
            Dim W As String = " values ("
            ' The first two template columns are never copied, and the key and coordinate columns
            ' are skipped. Every other value goes in as quoted text, with null written as '0'.
            For i As Integer = 2 To Template.Columns.Count - 1
                Dim c1 As DataColumn = Template.Columns(i)
                If c1.ColumnName <> "ID" And c1.ColumnName <> "OUTL_ID" And c1.ColumnName <> "TACTIC_ID" And c1.ColumnName <> "LONX_NUM" And c1.ColumnName <> "LATY_NUM" Then
                    V = V & c1.ColumnName & ","
                    W = W & "'" & Texto_SQL(Utilitarios.NZ(TemplateRow(i), 0)) & "',"
                End If
            Next
            V = V & "OUTL_ID,TACTIC_ID)"
            W = W & (Max_Outlet_id + 1) & "," & myTacticID & ")"
            BD.QueryInsert(V & W)

            ' Str always uses a period as the decimal separator, so the coordinates keep their SQL
            ' form whatever the culture.
            BD.QueryUpdate("UPDATE OUTL_TAC set Tac_Type =2,P1_VOL=0,P2_VOL=0 ,LATY_NUM=" & Str(fY_coord) & ",LONX_NUM=" & Str(fX_coord) & " where OUTL_ID=" & Max_Outlet_id + 1 & " and TACTIC_ID= " & myTacticID)

            ' The new row is reloaded into dt and dr, which Fill_Form reads, so this must come
            ' before Fill_Form.
            dt = BD.QueryView("SELECT * from OUTL_TAC WHERE OUTL_ID=" & Max_Outlet_id + 1 & " AND TACTIC_ID=" & myTacticID & ";")
            dr = dt.Rows.Item(0)

            Fill_Form()
            ' The stored Tac_Type of 2 selects item 2 of Tipo_Tactica.
            Tipo_Tactica.SelectedIndex = dt.Rows(0).Item("Tac_Type")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the record shown as a change of the chosen type (Tipo_Tactica) into a tactic that
    ''' Save_Tac_Frm picks or creates, then closes.
    ''' </summary>
    Private Sub Create_Alter_Tac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_Alter_Tac.Click
        IS_THIS_A_TACTIC = True
        ' Index 0 means no type was picked. The index itself becomes the change type written to
        ' Tac_Type.
        If Tipo_Tactica.SelectedIndex > 0 Then
            Tipo_de_Tactica = Tipo_Tactica.SelectedIndex
            Dim sForm As New Save_Tac_Frm
            sForm.setOutl(myOutlID)
            sForm.ShowDialog(Me)
            ' When NB_Cancel_Early is set after the dialog closes, nothing is written and the form
            ' stays open.
            If NB_Cancel_Early Then
                Exit Sub
            End If
            Create_Alter_EDS()
            New_Tactic_File = False

            Me.Close()
        Else
            MsgBox("No indicó tipo de táctica")
        End If
    End Sub

#End Region

End Class
