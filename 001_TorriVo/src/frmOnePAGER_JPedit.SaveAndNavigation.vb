Imports System.Data.OleDb

Partial Public Class frmOnePAGER_JPedit
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Form_Header As System.Windows.Forms.Label
    Friend WithEvents txtOUTL_ID As System.Windows.Forms.TextBox

    ''' <summary>
    ''' dt is the one-row result that the current store row dr is taken from. It is reloaded after
    ''' an insert, after a first save and on each Previous/Next move.
    ''' </summary>
    Private dt As DataTable

    ''' <summary>
    ''' NEW_RECORD makes Save_Click insert the key and then update each page. Otherwise Save_Click
    ''' delegates to Save_Attributes_to_OUTL. It is set back to False once the new store has been
    ''' saved.
    ''' </summary>
    Dim NEW_RECORD As Boolean
    ''' <summary>
    ''' newLatitud and newLongitud are added to the first-save UPDATE only when both are non-zero.
    ''' For example, latitude 0 with longitude 5.2 writes neither.
    ''' </summary>
    Dim newLatitud As Single
    Dim newLongitud As Single


    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        Dim iID As Integer

        ' Valid Data
        Try
            ' CInt converts the typed id. Text it cannot convert, such as "12a", ends the save
            ' with a message before the cursor changes.
            iID = CInt(txtOUTL_ID.Text)
        Catch ex As Exception
            MsgBox("El OUTL ID debe ser un numero.")
            Exit Sub
        End Try

        If txtOUTL_ID.Text.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")

            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor


        '----------------
        ' INSERT STORE
        '----------------
        Dim rr As DataTable

        ' A new id must be unused. If the count query finds a row, the save stops and the cursor
        ' is reset to default.
        If NEW_RECORD = True Then

            rr = BD.QueryView("select count(*) from OUTL where OUTL_ID=" & iID)
            If rr.Rows(0)(0) > 0 Then
                MsgBox("Esta OUTL ID ya se encuentra en uso.")
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                ' Only the key is inserted. The row is then re-read so that dr holds every OUTL
                ' column, which setData needs because it assigns dr by tag name.
                BD.QueryInsert("Insert into OUTL(OUTL_ID) values('" & iID & "')")
                dt = BD.QueryView("select * from OUTL where OUTL_ID=" & iID)
                dr = dt.Rows(0)
                ' nSubjectOUTL follows the new id, so Previous and Next start from this store.
                nSubjectOUTL = dr("OUTL_ID")

            End If
            Me.Cursor = Cursors.WaitCursor

            '----------------------
            ' SAVE OnePAGER ATRIBUTTES
            '----------------------
            Dim Query As String = ""
            ' Each tab page gets its own UPDATE keyed by iID. Controls inside a GroupBox are
            ' visited one level deep, as in Save_Attributes_to_OUTL.
            For i As Integer = 0 To TabControl1.TabPages.Count - 1

                Query = "Update OUTL Set "

                For Each cntl In TabControl1.TabPages(i).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each ctl In cntl.Controls
                            setData(Query, ctl)
                        Next
                    Else
                        setData(Query, cntl)
                    End If
                Next
                ' Cuts the final two characters, which are the ", " that the last setData call
                ' left.
                Query = Query.Substring(0, Query.Length - 2)
                If (newLatitud <> 0 And newLongitud <> 0) Then
                    Query = Query & ", LATY_NUM=""" & newLatitud & """, LONX_NUM=""" & newLongitud & """"
                End If
                Query = Query & " Where OUTL_ID=" & iID
                BD.QueryUpdate(Query)
            Next
            ' The row is re-read after all page updates so that the error checks below see the
            ' stored values.
            dt = BD.QueryView("select * from OUTL where OUTL_ID=" & iID)
            dr = dt.Rows(0)
            NEW_RECORD = False
            MsgBox("Store attributes have been saved")

        Else

            '---------------------------------
            ' UPDATE 1 PAGER ATRIBUTES
            '---------------------------------
            Save_Attributes_to_OUTL()
        End If
        ' Both branches end by rebuilding the error grid from dr.
        Set_Error_Mesages()
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub OnePAGERgasLat_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
    End Sub

    ' Error Handling
    Private Sub ErrorCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub

    ''' <summary>
    ''' LogicChecks_Japan is run on dr, and the grid is then sized to Error_Index_JP rows. Column 0
    ''' shows each message. Hidden column 1 holds the name that the click handlers compare with
    ''' control tags.
    ''' </summary>
    Private Sub Set_Error_Mesages()
        LogicChecks_Japan(dr)

        With DataGridView1
            .Columns.Clear()
            .RowCount = Error_Index_JP
            .ColumnCount = 2
            .Columns(0).Width = 450
            .Columns(1).Width = 0

            Dim currentRow As DataGridViewRow
            For Each currentRow In .Rows
                ' Grid row n reads Errorlist_JP(n, 1) for the message and Errorlist_JP(n, 2) for
                ' the name. Row 0, for example, reads entries (0,1) and (0,2).
                currentRow.Cells(0).Value = Errorlist_JP(currentRow.Index, 1)
                currentRow.Cells(1).Value = Errorlist_JP(currentRow.Index, 2)
            Next
            .Columns(1).Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Clicking a message in column 0 searches every tab for a control whose tag matches the hidden
    ''' name, after a leading "#" is removed. It selects that tab and focuses the control. The
    ''' search goes one GroupBox level deep, and the last match keeps the focus.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim id As String = ""


        If e.ColumnIndex = 0 And e.RowIndex > -1 Then
            For i As Integer = 0 To TabControl1.TabPages.Count - 1

                For Each cntl In TabControl1.TabPages(i).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each ctl In cntl.Controls
                            id = ""
                            If Strings.Left(ctl.Tag, 1) = "#" Then
                                id = Strings.Right(ctl.Tag, Len(ctl.Tag) - 1).ToString
                            ElseIf ctl.Tag <> Nothing Then
                                id = ctl.Tag
                            End If
                            If id = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = i
                                ctl.Focus()
                            End If
                        Next
                    Else

                        id = ""
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            id = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                        ElseIf cntl.Tag <> Nothing Then
                            id = cntl.Tag
                        End If
                        If id = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = i
                            cntl.Focus()
                        End If
                    End If
                Next
            Next

        End If

    End Sub


    ''' <summary>
    ''' The double-click version assigns the tag directly, without resetting id or testing for an
    ''' empty tag.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick

        Dim id As String
        If e.ColumnIndex = 0 And e.RowIndex > -1 Then

            For i As Integer = 0 To TabControl1.TabPages.Count - 1

                For Each cntl In TabControl1.TabPages(i).Controls
                    If TypeName(cntl) = "GroupBox" Then

                        For Each ctl In cntl.Controls
                            If Strings.Left(ctl.Tag, 1) = "#" Then
                                id = Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)
                            Else
                                id = ctl.Tag
                            End If
                            If id = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = i
                                ctl.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            ' The debug output shows the dr value for the column and has no effect
                            ' on the search.
                            Debug.Print(NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString), 0))

                            id = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)
                        Else
                            id = cntl.Tag
                        End If
                        If id = DataGridView1.Item(1, e.RowIndex).Value.ToString Then

                            TabControl1.SelectedIndex = i
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If

    End Sub

    Private Sub butDORVANEXPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDORVANEXPrevious.Click
        Dim myQuery As DataTable
        ' Previous takes the highest OUTL_ID below the current one through the descending order
        ' and limit 1. At the lowest id the query is empty and nothing changes.
        myQuery = BD.QueryView("SELECT * from OUTL Where OUTL_ID< " + nSubjectOUTL.ToString + " order by OUTL_ID desc limit 1 ;")
        If myQuery.Rows.Count > 0 Then
            nSubjectOUTL = myQuery.Rows(0)("OUTL_ID")
        Else
            Exit Sub
        End If

        Form_Header.Text = "STORE ATRIBUTES - " & nSubjectOUTL.ToString
        ' The fetched row becomes the current row before Fill_Form runs, so the form and the error
        ' grid both reflect the new store.
        dt = myQuery
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
    End Sub

    Private Sub butDORVANEXNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDORVANEXNext.Click
        Dim myQuery As DataTable
        ' Next mirrors Previous with the lowest OUTL_ID above the current one. At the highest id
        ' nothing changes.
        myQuery = BD.QueryView("SELECT * from OUTL Where OUTL_ID> " + nSubjectOUTL.ToString + " order by OUTL_ID asc limit 1 ;")
        If myQuery.Rows.Count > 0 Then
            nSubjectOUTL = myQuery.Rows(0)("OUTL_ID")
        Else
            Exit Sub
        End If

        Form_Header.Text = "STORE ATRIBUTES - " & nSubjectOUTL.ToString
        dt = myQuery
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
    End Sub

    Private Sub Label69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
