' Renders the outlet attribute panel (Panel1) to printers, print previews and the clipboard,
' filling it from OUTL rows. The print-all handlers put a list of outlet IDs in dtPrintAll and
' reset IprintAll to 0, then start a PrintDocument. Its PrintPage handler loads the next outlet
' into the panel, captures Panel1 as a bitmap and asks for another page while IDs remain.
' PrintDocument1 loads through setForm and PrintDocument2 through setForm_With_Overrides, and
' formEmpty decides whether a full row or only a blank column is fetched. Fill_Form_Empty compares
' the current row dr with dr2 and marks differing controls.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports clsUtilitarios
Imports TorriVo.Module_Parametros
Imports DgvFilterPopup
Partial Public Class frmOnePAGERPanama
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks only the direct children of Panel1, plus one level into each GroupBox, so controls
    ''' nested deeper are not touched. Values come from dr. A control whose dr value differs from
    ''' dr2, with nulls compared as 0, gets ForeColor Chocolate and a tooltip showing the dr2 value.
    ''' </summary>
    Private Sub Fill_Form_Empty()
        Dim mycontrol
        Try
            For Each mycontrol In Panel1.Controls
                If TypeOf mycontrol Is TextBox Then
                    Try
                        ' A tag starting with "#" names the field after the hash; for example, tag
                        ' "#OUTL_NAME" reads dr("OUTL_NAME"). Those boxes show the value, while
                        ' other boxes are blanked but still compared.
                        If Strings.Left(mycontrol.Tag, 1) = "#" Then


                            mycontrol.Text = NZ(dr(Strings.Right(mycontrol.Tag, Len(mycontrol.Tag) - 1)), "")

                            If NZ(dr(Strings.Right(mycontrol.Tag, Len(mycontrol.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(mycontrol.Tag, Len(mycontrol.Tag) - 1)), 0) Then
                                Me.ToolTip1.SetToolTip(mycontrol, NZ(dr2(Strings.Right(mycontrol.Tag, Len(mycontrol.Tag) - 1)), 0))
                                mycontrol.ForeColor = Color.Chocolate
                            End If
                        Else
                            mycontrol.Text = ""
                            If NZ(dr.Item(mycontrol.Tag), 0) <> NZ(dr2.Item(mycontrol.Tag), 0) Then
                                Me.ToolTip1.SetToolTip(mycontrol, NZ(dr2.Item(mycontrol.Tag), ""))
                                mycontrol.ForeColor = Color.Chocolate
                            End If
                        End If
                    Catch ex As Exception
                        ' A tag that is not a column of dr lands here and leaves the box empty.
                        mycontrol.Text = ""

                    End Try
                ElseIf TypeOf mycontrol Is GroupBox Then
                    For Each tabRadioButtom As Object In mycontrol.Controls
                        If TypeOf tabRadioButtom Is RadioButtonDORVANEX Then
                            Try
                                radioDORVANEX = tabRadioButtom

                                ' A radio button is checked when its BCGfield value in dr equals
                                ' its Tag, and buttons with an empty BCGfield are skipped
                                ' entirely.
                                If radioDORVANEX.BCGfield.Length > 0 Then
                                    If NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                        radioDORVANEX.Checked = True
                                    End If
                                    If NZ(dr(radioDORVANEX.BCGfield), 0) <> NZ(dr2(radioDORVANEX.BCGfield), 0) Then
                                        Me.ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2(radioDORVANEX.BCGfield), "0"))
                                        radioDORVANEX.ForeColor = Color.Chocolate
                                    End If
                                End If


                            Catch ex As Exception
                                radioDORVANEX.Checked = False
                            End Try
                        End If
                    Next
                ElseIf TypeOf mycontrol Is CheckBox Then
                    myCheckbox = mycontrol
                    Try
                        ' Only a stored value of 1 checks the box; null reads as 0, so null and
                        ' any other value leave it unchecked.
                        If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                            myCheckbox.CheckState = CheckState.Checked
                        Else
                            myCheckbox.CheckState = CheckState.Unchecked
                        End If
                        If NZ(dr.Item(myCheckbox.Tag), 0) <> NZ(dr2.Item(myCheckbox.Tag), 0) Then
                            Me.ToolTip1.SetToolTip(myCheckbox, NZ(dr2.Item(mycontrol.Tag), ""))
                            myCheckbox.ForeColor = Color.Chocolate
                        End If


                    Catch ex As Exception
                        myCheckbox.CheckState = CheckState.Unchecked
                    End Try

                End If
            Next
            ' Runs after the loop; a missing OUTL_ID or Outl_Name column is reported by the outer
            ' handler.
            Me.Text = "Atributos EDS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ' With an empty dtPrintAll the PrintPage handlers load nothing and report no further
            ' pages, so only the panel as currently filled is produced.
            dtPrintAll = New DataTable

            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Same as the preview: an empty list means one page showing the panel as it stands.
        dtPrintAll = New DataTable


        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            PrintDocument1.Print()
        End If

    End Sub
    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        ' Set PageSetupDialog.PageSettings to PrintDocument1.DefaultPageSettings 
        ' to allow the user to set the margins based on the default page setting.

        PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
        Try
            ' Display the PageSetupDialog control. 
            If PageSetupDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Update the DefaultPageSettings with the setting from 
                ' PageSetupDialog1.
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub OnePAGER_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        IS_THIS_A_TACTIC = False

    End Sub
    Private Sub CopyClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyClipboardToolStripMenuItem.Click
        Dim bm As Bitmap
        Dim rect As System.Drawing.Size = Me.Panel1.Size
        ' The bitmap matches the panel's full size, and DrawToBitmap renders the panel with its
        ' child controls, so the copy shows the on-screen layout.
        bm = New Bitmap(rect.Width, rect.Height)
        Dim marginRectangle As New Rectangle(0, 0, 100, 100)  'pass in your required margins here you can also use 0, 0 these are just the margin defaults

        Dim pan As Panel = Me.Panel1
        pan.DrawToBitmap(bm, pan.ClientRectangle)

        ' Passing True asks the clipboard to keep the image after the application exits.
        Clipboard.SetDataObject(bm, True)
        bm.Dispose()
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only if called directly. For each OUTL_ID it loads the row
    ''' into dt, dr and dr2, fills the form, asks PrintDialog2 for confirmation, prints
    ''' PrintDocument2 and then waits five seconds.
    ''' </summary>
    Private Sub PrintAllToolStripMenuItemxx_Click()
        ' Margins are in hundredths of an inch, so 10 is a tenth of an inch on each side.
        Dim m As System.Drawing.Printing.Margins = New System.Drawing.Printing.Margins(10, 10, 10, 10)
        Me.PrintDocument1.DefaultPageSettings.Margins = m

        Me.PrintDocument1.DefaultPageSettings.Landscape = False
        Me.PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True
        ' Falls back to MainModule.Estacion when no outlet is set; if neither is positive it only
        ' warns and carries on.
        If myOutlID <= 0 Then
            If MainModule.Estacion > 0 Then
                myOutlID = MainModule.Estacion
            Else
                MsgBox("Store Id missing...")

            End If
        End If
        Me.Text = "Atributos de la Estación - " & myOutlID

        IprintAll = 0

        Dim dt As DataTable

        dt = BD.queryDataTable("Select OUTL_ID From OUTL")


        Me.Printing_ALL_Originals = False

        Me.total_NUM_PAGS = dt.Rows.Count


        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL  order by zona_id, outl_id ")
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                Me.dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & dt.Rows(i).Item(0))
                Me.Current_PAG = i
                ' dt2 is the same table as dt, so dr and dr2 are the same row and no field is
                ' marked as differing.
                Me.dt2 = Me.dt
                Me.dr = Me.dt.Rows(0)
                Me.dr2 = Me.dt2.Rows(0)
                ' The label column is the one named by MainModule.Language, falling back to
                ' CODE_NAME when that column holds an empty string.
                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & MainModule.Language & " = '',CODE_NAME," & MainModule.Language & "),LK_GRP_NAME from LK order by BASE_CODE")

                Fill_Form()
                If PrintDialog2.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                    ' IprintAll is set to 0 only once before the loop, so each Print call's
                    ' PrintPage handler continues from the current IprintAll position in
                    ' dtPrintAll.
                    PrintDocument2.Print()
                End If
                Delay(5.0)
            Next
        End If


    End Sub
    ''' <summary>
    ''' Busy-waits while pumping window messages, so the UI keeps repainting and handling input, and
    ''' events such as menu clicks can run inside the wait. For example, Delay(5.0) returns once the
    ''' clock passes about five seconds after the call; the added 1/86400 of a second is negligible.
    ''' </summary>
    Public Sub Delay(ByVal dblSecs As Double)
        '*** dblSecs - number of seconds to delay             ***
        Const conMSecPerSec = 1000
        Dim sngEndTime As Date
        Dim x As Integer = 0
        ' Calculate what time it will be when delay is over.  ***
        sngEndTime = CDate(Now).AddSeconds(1 / 86400)
        Dim d As Date = CDate(Now).AddSeconds(1 / 86400).AddSeconds(dblSecs)

        ' Loop until delay is over.                           ***
        Do Until Now > d
            ' Allow windows to process other events.          ***
            Application.DoEvents()
        Loop
    End Sub
    Private Sub PrintAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAllToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0
        ' Prints only the outlets linked to one area in AREAS_OUTL, through PrintDocument2 and its
        ' override-aware loading.
        dtPrintAll = BD.QueryView("Select OUTL_ID from AREAS_OUTL Where AREA_ID=25909")
        If PrintDialog2.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            PrintDocument2.Print()
        End If
    End Sub
    Private Sub PrintAllASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAllASToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0

        ' Every outlet, in ID order, goes through PrintDocument1 and setForm.
        dtPrintAll = BD.QueryView("Select OUTL_ID from OUTL   order by outl_id")
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            PrintDocument1.Print()
        End If
    End Sub
    Private Sub PrintAllEmptyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAllEmptyToolStripMenuItem.Click
        formEmpty = True
        Label102.Visible = False
        IprintAll = 0


        ' WHERE 1=0 returns no rows, so PrintDocument1 prints a single page of the panel as
        ' currently shown, with Label102 hidden. formEmpty stays True until another print-all
        ' handler clears it.
        dtPrintAll = BD.QueryView("SELECT  0 as ok from OUTL where 1=0")
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            PrintDocument1.Print()
        End If
    End Sub
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' The form background is white only during the capture and is restored to WhiteSmoke
        ' afterward, so a panel taking its color from the form prints on white.
        Me.BackColor = Color.White

        If IprintAll < dtPrintAll.Rows.Count Then

            If formEmpty Then

                ' In empty mode the query returns only a blank outl_id column for the outlet, so
                ' the form is filled without that outlet's data.
                setForm_With_Overrides("SELECT '' as outl_id from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            Else

                setForm_With_Overrides("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            End If


            IprintAll += 1
        End If
        ' Example with three IDs: page one loads row 0 and sets IprintAll to 1, and 1 < 3 requests
        ' another page. The third page loads row 2, IprintAll becomes 3, and printing stops.
        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
        ' The capture happens after loading, so each page shows the outlet just loaded, drawn
        ' unscaled at offset 20,20 from the page origin.
        Dim bm As New Bitmap(Me.Panel1.ClientRectangle.Width(), Me.Panel1.ClientRectangle.Height())
        Panel1.DrawToBitmap(bm, Me.Panel1.ClientRectangle)
        e.Graphics.DrawImage(bm, 20, 20)
        bm.Dispose()


        Me.BackColor = Color.WhiteSmoke
    End Sub
    ''' <summary>
    ''' Same paging scheme as PrintDocument2_PrintPage, but each outlet is loaded through setForm
    ''' instead of setForm_With_Overrides.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Me.BackColor = Color.White


        If IprintAll < dtPrintAll.Rows.Count Then

            If formEmpty Then
                setForm("SELECT '' as outl_id from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            Else

                setForm("SELECT * from OUTL where outl_id=" & dtPrintAll.Rows(IprintAll)(0))
            End If


            IprintAll += 1
        End If

        If IprintAll = 0 And dtPrintAll.Rows.Count = 0 Then


        End If
        If IprintAll < dtPrintAll.Rows.Count Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False

        End If

        ' Captured after the row is loaded and the index advanced, so the page shows the outlet
        ' that this call loaded.
        Dim bm As New Bitmap(Me.Panel1.ClientRectangle.Width(), Me.Panel1.ClientRectangle.Height())
        Panel1.DrawToBitmap(bm, Me.Panel1.ClientRectangle)
        e.Graphics.DrawImage(bm, 20, 20)
        bm.Dispose()



        Me.BackColor = Color.WhiteSmoke

    End Sub


End Class
