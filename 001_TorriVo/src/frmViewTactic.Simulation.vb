' Builds and displays the tactic results grid, then offers ways to copy, capture, export and print
' it. Button1_Click clears the grid and routes to Simulacion, Populate_Shares or Populate_NEB
' according to the selected radio button. It then sizes the form to the rows loaded and translates
' the headers. Simulacion picks the tactic name and calls Populate_Simulacion, which merges two
' queries into one DataTable and styles its columns by fixed position. The capture, clipboard,
' Excel and print handlers all read whatever DataGridView1 currently holds, so they only make
' sense after a populate call.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6  'Se baja de NUGET: Install-Package Microsoft.VisualBasic.PowerPacks.Vs
Imports QuabeRo
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class frmViewTactic
    Inherits frmParent

    Sub ShowTacticForm(ByVal tacticaID As Integer)
        ' Only stores the ID in loadTacticID; nothing here loads or shows data from it.
        loadTacticID = tacticaID
    End Sub
    ''' <summary>
    ''' Clears the selection checkbox first so the rebuilt grid starts unselected.
    ''' </summary>
    Sub Simulacion()
        If chbSelect.Checked Then
            chbSelect.Checked = False
        End If

        ' A run started from the processing screen shows Archivo_Source in the combo and title.
        ' The flag is reset so later runs fall back to the combo's own text.
        If Called_From_ProcessTactic Then
            Me.Text = "Tactic Results: " & Archivo_Source
            cboTactic.Text = Archivo_Source
            Called_From_ProcessTactic = False
        Else
            Me.Text = "Tactic Results: " & cboTactic.Text
        End If
        With Me

            ' The grid is only rebuilt when a tactic name is present; otherwise the grid and form
            ' keep their current contents.
            If .cboTactic.Text <> "" And Not IsDBNull(.cboTactic.Text) Then
                Populate_Simulacion(.cboTactic.SelectedValue, .cboProduct.SelectedValue)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Loads the tactic's station rows from VVSR_TAC, appends base-station rows from VVSR, sorts by
    ''' absolute difference and formats DataGridView1. Later column styling depends on the exact
    ''' column order of the first SELECT.
    ''' </summary>
    Sub Populate_Simulacion(ByVal mytacticid As Integer, ByVal prodID As Integer)
        Dim sql As String
        Dim r As Integer

        Dim mult_usdollar As Double = 1
        If US_DOLLAR.Checked = True Then
            mult_usdollar = 1
        End If
        ' The multiplier is spliced into the SQL as text, so the database evaluates it. "1/365"
        ' turns annual volumes into daily ones, e.g. Loc_Vol 36500 becomes Round(100,0) = 100.
        Dim mult_DailyVol As String = "1"
        If Daily_Vol.Checked = True Then
            mult_DailyVol = "1/365"
        End If
        Dim mult As String = mult_DailyVol

        Dim dt As New DataTable
        Dim prodStr As String = ""
        ' The combined product choice, or the model value tested here, takes products 1 and 2
        ' together; any other choice filters on the single prodID.
        If cboProduct.Text = "GASOLINE & DIESEL" Or QuabeRo.Utilitarios.Model = "JPCST" Then
            prodStr = "VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2"
        Else
            prodStr = "VVSR_TAC.Ref_Prod=" & prodID
        End If
        Dim field As String = ""
        ' Chooses which LK lookup group translates TYPE_OF_OPERATION: one group for that model,
        ' otherwise one of two groups by Version1. The left join keeps stations with no matching
        ' lookup, and their 'T Oper' comes back null.
        If QuabeRo.Utilitarios.Model = "JPCST" Then field = "OPTYP" Else If QuabeRo.Utilitarios.Version1 > 1 Then field = "TYPE_OF_OPERATION1" Else field = "TYPE_OF_OPERATION2"
        ' The % column is Diff as a percent of Survey_Vol and is forced to 100 when Survey_Vol is
        ' 0. For example, Diff -50 with Survey_Vol 200 gives -25. The WHERE drops base-type ("B")
        ' rows whose Diff is 0. Rows come back by Tac_Type descending, then largest absolute Diff,
        ' but the view sort set later takes over for display.
        sql = "SELECT VVSR_TAC.OUTL_ID As STORE, VVSR_TAC.BR_Name as Brand, VVSR_TAC.OUTL_NAME as Name,  LK." & Language & " as 'T Oper', " & _
                "TAC_DESCRIPTION.Abbrev as S, PRODS.Abreviacion AS Prod,  " & _
                "Round(VVSR_TAC.LOC_Vol*" & mult & ",0) as `Loc Vol`,  " & _
                "Round(VVSR_TAC.FL_VOL*" & mult & ",0) as `Fac Vol`, " & _
                "Round(VVSR_TAC.BRD_VOL*" & mult & ",0) as `Brand Vol`, " & _
                "Round(VVSR_TAC.PRICE_VOL*" & mult & ",0) as `Price Vol`, " & _
                "Round(VVSR_TAC.OPER_VOL*" & mult & ",0) as `Oper Vol`,  " & _
                "Round(VVSR_TAC.CALC_AFT_CIERRE*" & mult & ",0) as `Calc Vol`, " & _
                "Round(VVSR_TAC.Diff*" & mult & ",0) as Diff,  " & _
                "if(VVSR_TAC.Survey_Vol=0,100, Round((VVSR_TAC.Diff/VVSR_TAC.Survey_Vol)*100,0)) as `%`,  " & _
                "VVSR_TAC.DMD_SCR as `DMD SCR`, VVSR_TAC.TRAFFIC_SCR as `Traffic SCR`, VVSR_TAC.FAC_SCR as `FAC SCR`,  " & _
                "VVSR_TAC.BA_SCR as `BA Scr`, round(VVSR_TAC.BC_SCR,2) as `BC SCR`,  " & _
                "VVSR_TAC.PRICE_SCR as `Price SCR`, VVSR_TAC.MERCH_SCR as `Merch SCR`, Round(VVSR_TAC.AREA_SCR,0) as `AREA SCR`,  " & _
                "Round(VVSR_TAC.Oper_SCR,0)  as `OPER SCR`,  if(round(VVSR_TAC.Diff,0)<0,round(VVSR_TAC.Diff,0)*-1, Round(VVSR_TAC.Diff,0)) As ABS_Delta " & _
                "FROM (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) INNER JOIN TAC_DESCRIPTION ON VVSR_TAC.Tac_Type = TAC_DESCRIPTION.Code  " & _
                "left join LK on (LK.LK_GRP_NAME ='" & field & "' and LK.BASE_CODE=VVSR_TAC.TYPE_OF_OPERATION)  Where (((TAC_DESCRIPTION.Abbrev<>""B"") or (Diff <>0)) and (" & prodStr & ")) " & _
                "AND VVSR_TAC.TACTIC_ID=" & mytacticid & " " & _
                "ORDER BY VVSR_TAC.Tac_Type DESC , abs(VVSR_TAC.Diff) DESC;"

        dt = BCGbd.BD.queryDataTable(sql)


        'ADD BASE TO DATA GRID
        Dim dt_base As New DataTable
        ' Base stations are merged in for every product value except 5. This query filters on
        ' prodID alone, even when the first query used products 1 and 2.
        If cboProduct.SelectedValue <> 5 Then
            sql = "SELECT OUTL_TAC.Tac_Type, VVSR.*, ""B"" as S , VVSR_TAC.Diff " & _
                "FROM (OUTL_TAC INNER JOIN VVSR ON OUTL_TAC.OUTL_ID = VVSR.OUTL_ID)  " & _
                "INNER JOIN VVSR_TAC ON (VVSR.Ref_Prod = VVSR_TAC.Ref_Prod) AND (OUTL_TAC.OUTL_ID = VVSR_TAC.OUTL_ID) AND (OUTL_TAC.TACTIC_ID = VVSR_TAC.TACTIC_ID) " & _
                "Where  OUTL_TAC.Tac_Type=1 and VVSR.Ref_Prod=" & prodID & _
                " AND VVSR_TAC.TACTIC_ID=" & mytacticid & "" & _
                " ;"
            dt_base = BCGbd.BD.queryDataTable(sql)

            'ADD BASE STATION ROWS TO DATA GRID
            If dt_base.Rows.Count > 0 Then
                ' Each base row is copied into dt under the display column names and marked "RB"
                ' in S. Diff and % are left empty, so the Diff colour loop reads them as 0 and
                ' paints them black.
                For r = 0 To dt_base.Rows.Count - 1
                    Dim newRow As DataRow = dt.NewRow
                    Dim kRow As DataRow = dt_base.Rows(r)
                    newRow("STORE") = kRow("OUTL_ID")
                    newRow("Brand") = kRow("BR_Name")
                    newRow("S") = "RB" 'S ATTRIBUTE
                    newRow("PROD") = Nombre_Productos(kRow("Ref_Prod"))
                    newRow("Name") = kRow("OUTL_Name")
                    newRow("Loc Vol") = kRow("Loc_Vol")
                    newRow("Fac Vol") = kRow("FL_Vol")
                    newRow("Brand Vol") = kRow("BRD_Vol")
                    newRow("Price Vol") = kRow("PRICE_Vol")
                    newRow("Oper Vol") = kRow("OPER_Vol")
                    newRow("Calc Vol") = kRow("CALC_Vol")
                    ' VVSR volumes arrive unscaled, so the daily division is done here rather than
                    ' in SQL. Null cells are skipped because CDbl would fail on DBNull.
                    If Daily_Vol.Checked = True Then
                        For Each volCol As String In New String() {"Loc Vol", "Fac Vol", "Brand Vol", "Price Vol", "Oper Vol", "Calc Vol"}
                            If Not IsDBNull(newRow(volCol)) Then newRow(volCol) = Math.Round(CDbl(newRow(volCol)) / 365, 0)
                        Next
                    End If
                    ' NZ turns a null Diff into 0 before the absolute value is taken. A Diff of
                    ' -12.6 gives 13 in ABS_Delta.
                    newRow("ABS_Delta") = IIf(NZ(kRow("Diff"), 0) < 0, Math.Round(NZ(kRow("Diff"), 0), 0) * -1, Math.Round(NZ(kRow("Diff"), 0), 0))
                    newRow("DMD SCR") = kRow("DMD_Scr")
                    newRow("TRAFFIC SCR") = kRow("Traffic_Scr")
                    newRow("MERCH SCR") = kRow("Merch_Scr")
                    newRow("OPER SCR") = Math.Round(kRow("Oper_Scr"), 0)
                    newRow("AREA SCR") = Math.Round(kRow("Area_Scr"), 0)
                    newRow("PRICE SCR") = kRow("Price_Scr")
                    newRow("BA SCR") = kRow("BA_Scr")
                    newRow("BC SCR") = Math.Round(kRow("BC_Scr"), 2)
                    newRow("FAC SCR") = kRow("Fac_Scr")
                    dt.Rows.Add(newRow)
                Next
            End If
        End If

        ' The view sorts by largest absolute difference, with STORE breaking ties. This
        ' interleaves the appended base rows with the queried rows; the DataSource binds to this
        ' sorted DefaultView.
        Dim pri As String = "ABS_Delta Desc, STORE"
        Dim sec As String = ""
        Dim format As String = "{0} {1}"
        dt.DefaultView.Sort = String.Format(format, pri, sec)

        With DataGridView1
            .Columns.Clear()
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False
            .AutoGenerateColumns = True
            .DataSource = dt
            .BorderStyle = BorderStyle.None 'Removes Border line @ upper left border
            .CellBorderStyle = DataGridViewCellBorderStyle.SingleVertical
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .EnableHeadersVisualStyles = False
            .ReadOnly = True
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False

            ' Enabled before styling and colouring to cut flicker while the many per-cell styles
            ' are applied.
            SetDoubleBuffered(DataGridView1)

            ' Turns off per-column autosizing so the fixed widths set below are kept rather than
            ' overridden by Fill.
            For Each col As DataGridViewColumn In DataGridView1.Columns
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            Next

            'Start Add new Column
            Dim tableLogoColumn As New DataGridViewImageColumn
            ' A single image is set on the column, so every row shows the same logo. Logos_Dir
            ' must end with a path separator for the concatenation to resolve.
            myBmp = Image.FromFile(Logos_Dir & "INDEPENDIENTE.BMP")
            tableLogoColumn.Image = myBmp
            tableLogoColumn.HeaderText = "BRAND"
            tableLogoColumn.Name = "LOGOBRAND"
            Dim columnCount As Integer = DataGridView1.Columns.Count
            ' Inserting at position 0 shifts every bound column right by one. From here on, index
            ' 1 is STORE, 7–12 are the volume columns, 13 is Diff and 15–23 are the score columns.
            DataGridView1.Columns.Insert(0, tableLogoColumn)

            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue
            .MultiSelect = True
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .AllowUserToOrderColumns = True
            .AllowUserToDeleteRows = False
            .AllowUserToAddRows = False
            .ScrollBars = ScrollBars.Both
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersHeight = 35
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(0).Width = 45 '"LOGO"
            .Columns(3).Width = 125 'Outlet NAME
            .Columns(5).Width = 30 'S
            .Columns(6).Width = 60 'PROD
            .Columns(7).Width = 60 'Local Prod Vol
            .Columns(12).Width = 60 'Actual Volume
            .Columns(10).Width = 60 'Price Vol
            Dim a As Integer
            Dim rowIndex As Integer

            ' Index 13 is Diff only while the logo column sits at 0 and the SELECT order is
            ' unchanged.
            a = 13 'Diff column
            For rowIndex = 0 To .RowCount - 1
                If NZ(.Item(a, rowIndex).Value, 0) < 0 Then
                    .Item(a, rowIndex).Style.ForeColor = Color.Red
                Else
                    .Item(a, rowIndex).Style.ForeColor = Color.Black
                End If
            Next

            .EnableHeadersVisualStyles = False


            ' Header colours pair each volume column (7–12) with its matching score column
            ' (15–23), e.g. Loc Vol and DMD/Traffic SCR share MediumSeaGreen.
            .Columns(7).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            .Columns(7).DefaultCellStyle.Format = "#,###"
            .Columns(8).HeaderCell.Style.BackColor = Color.Yellow
            .Columns(8).DefaultCellStyle.Format = "#,###"
            .Columns(9).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(9).DefaultCellStyle.Format = "#,###"
            .Columns(10).HeaderCell.Style.BackColor = Color.Orange
            .Columns(10).DefaultCellStyle.Format = "#,###"
            .Columns(10).ToolTipText = "PRICE Volume"
            .Columns(11).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(11).DefaultCellStyle.Format = "#,###"
            .Columns(11).ToolTipText = "Oper Volume"
            .Columns(12).HeaderCell.Style.BackColor = Color.Black
            .Columns(12).HeaderCell.Style.ForeColor = Color.White
            .Columns(12).DefaultCellStyle.Format = "#,###"
            .Columns(12).ToolTipText = "Actual Volume"
            .Columns(13).DefaultCellStyle.Format = "#,###"

            .Columns(15).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            .Columns(15).ToolTipText = "Demand or Residential Suppor"
            .Columns(16).HeaderCell.Style.BackColor = Color.MediumSeaGreen
            .Columns(16).ToolTipText = "TRAFFIC"
            .Columns(17).HeaderCell.Style.BackColor = Color.Yellow
            .Columns(17).ToolTipText = "FACILITIES"
            .Columns(18).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(18).ToolTipText = "BRAND PRESENCE"
            .Columns(19).HeaderCell.Style.BackColor = Color.LightSalmon
            .Columns(19).ToolTipText = "BRAND CONCEPT"
            .Columns(19).DefaultCellStyle.Format = "0.00"
            .Columns(20).HeaderCell.Style.BackColor = Color.Orange
            .Columns(20).ToolTipText = "PRICE"
            .Columns(21).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(21).ToolTipText = "MERCHANDISING PRACTICES"
            .Columns(22).HeaderCell.Style.BackColor = Color.LightBlue
            .Columns(22).ToolTipText = "AREA SCORE"
            .Columns(23).HeaderCell.Style.BackColor = Color.Black
            .Columns(23).HeaderCell.Style.ForeColor = Color.White
            .Columns(23).ToolTipText = "OPERATIONS or INTANGIBLES"

            'This code will set Visible to false to some columns to allow reports macto read the active window colummns
            .Columns("ABS_Delta").Visible = False

            ' Headers are translated from each column's Name, so bound columns use their SQL alias
            ' and the logo column uses "LOGOBRAND".
            For c = 0 To .ColumnCount - 1
                .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
            Next
            .EndEdit()
            .Refresh()
            .Parent.Refresh()

        End With


        ' Copies then always carry header text, which the copy handlers rely on.
        DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridView1.ShowCellToolTips = True 'Not supported with Virtual Mode
    End Sub
    Public Shared Sub SetDoubleBuffered(control As Control)
        ' DoubleBuffered is a protected property of Control, so it is set by reflection with
        ' NonPublic and SetProperty binding.
        GetType(Control).InvokeMember("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.SetProperty, Nothing, control, New Object() {True})
    End Sub
    ''' <summary>
    ''' Alternates default_color between WhiteSmoke and the grid background on each call. If
    ''' default_color is neither, no branch runs and the function returns an empty Color without
    ''' changing it.
    ''' </summary>
    Function Change_Color() As Color
        If default_color = Color.WhiteSmoke Then
            default_color = DataGridView1.BackgroundColor
            Change_Color = DataGridView1.BackgroundColor
        ElseIf default_color = DataGridView1.BackgroundColor Then
            default_color = Color.WhiteSmoke
            Change_Color = Color.WhiteSmoke
        End If
    End Function

    Private Sub CopyPasteButtom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Copies only when at least one cell is selected, so an empty selection never clears the
        ' clipboard.
        If Me.DataGridView1.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            Try
                ' Add the selection to the clipboard.
                Clipboard.SetDataObject(Me.DataGridView1.GetClipboardContent())

            Catch ex As System.Runtime.InteropServices.ExternalException
                ' ExternalException is raised when another process holds the clipboard open.
                MsgBox("The Clipboard could not be accessed. Please try again.")
            End Try
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTactic.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ' Unbinding before clearing rows is required; Rows.Clear fails while the grid is
        ' data-bound.
        Me.DataGridView1.DataSource = Nothing
        Me.DataGridView1.Rows.Clear()
        If rbVols_Vars.Checked Then
            Simulacion()
        ElseIf rbShares.Checked Then
            Populate_Shares(Me.cboTactic.SelectedValue)
        ElseIf Me.rbNEB.Checked Then
            Populate_NEB(Me.cboTactic.SelectedValue)
        End If

        ' For one specific company value, the tactic ID is appended to the title for
        ' identification.
        If ApplicationEmpresaUser = "DORVANEX" Then
            Me.Text = Me.Text & "   TactID: " & cboTactic.SelectedValue
        End If

        Dim myCantRows As Integer = IIf(DataGridView1.RowCount > 35, 35, DataGridView1.RowCount)
        ' Form height tracks the row count but stops growing at 35 rows. With 22-pixel rows and a
        ' 35-pixel header, 10 rows give 10*22+35+98 = 353. Forty rows cap at 85+35+35*22 = 890.
        Me.Height = IIf(DataGridView1.RowCount > 35, 85 + DataGridView1.ColumnHeadersHeight + (35 * DataGridView1.RowTemplate.Height), (DataGridView1.RowCount * DataGridView1.RowTemplate.Height) + DataGridView1.ColumnHeadersHeight + 98)
        With Me.DataGridView1
            .EndEdit()
            .Refresh()
            .Parent.Refresh()
            ' Headers are translated again because Populate_Shares and Populate_NEB may bind their
            ' own columns.
            For c = 0 To .ColumnCount - 1
                .Columns(c).HeaderText = Translated_Str(.Columns(c).Name)
            Next
        End With

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Selects every cell so GetClipboardContent returns the whole grid with headers.
        Me.DataGridView1.SelectAll()
        Try
            ' Add the selection to the clipboard.
            Clipboard.SetDataObject(Me.DataGridView1.GetClipboardContent())

        Catch ex As System.Runtime.InteropServices.ExternalException
            MsgBox("The Clipboard could not be accessed. Please try again.")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the form's client area into formImage, starting 50 pixels down the source and drawn 5
    ''' pixels left. The bitmap is 53 pixels narrower and 95 shorter than the form.
    ''' </summary>
    Private Sub GetFormImageNoTitle()
        ' Create graphic of form.  
        Dim formGraphics As Graphics = Me.CreateGraphics()
        With Me.Size
            formImage = New Bitmap(.Width - 53, .Height - 95, formGraphics)
        End With

        Dim formGraphics2 As Graphics = Graphics.FromImage(formImage)
        Dim dc1 As IntPtr = formGraphics.GetHdc
        Dim dc2 As IntPtr = formGraphics2.GetHdc

        Dim m_displayWidth As Integer
        Dim m_displayHeight As Integer
        Dim bordesWidth As Integer
        Dim bordesHeight As Integer

        m_displayWidth = Me.Width
        m_displayHeight = Me.Height
        bordesWidth = m_displayWidth - Me.ClientRectangle.Width
        bordesHeight = m_displayHeight - Me.ClientRectangle.Height
        Dim dd As Integer = bordesWidth \ 2
        Dim ss As Integer = bordesHeight - dd
        BitBlt(dc2, -5, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height, dc1, 0, 50, SRCCOPY)
        ' Both device contexts are released before their Graphics objects are disposed; GetHdc
        ' locks the Graphics until ReleaseHdc.
        formGraphics.ReleaseHdc(dc1)
        formGraphics2.ReleaseHdc(dc2)
        formGraphics2.Dispose()
        formGraphics.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim oExcel As Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet
        Dim misValue As Object = System.Reflection.Missing.Value

        'Start Excel and get Application object.
        oExcel = New Excel.Application()

        'Get a new workbook.
        oBook = oExcel.Workbooks.Add(misValue)
        oSheet = oBook.Sheets("sheet1")
        ' Skips the trailing new-row placeholder when the grid has one; with AllowUserToAddRows
        ' off, NewRowIndex is -1 and every row is exported. Headers are not written, and values go
        ' in as text.
        For i = 0 To DataGridView1.RowCount - If(DataGridView1.NewRowIndex >= 0, 2, 1)
            For j = 0 To DataGridView1.ColumnCount - 1
                oSheet.Cells(i + 1, j + 1) = Convert.ToString(DataGridView1.Item(j, i).Value)

            Next
        Next
        ' Saves to a fixed path whose folder must already exist, or SaveAs throws.
        oSheet.SaveAs("C:\DORVANEX\DORVANEX.xlsx")
        oBook.Close()

        'Release object references.
        oExcel.Quit()
        releaseObject(oExcel)
        releaseObject(oBook)
        releaseObject(oSheet)

        MsgBox("You can find the file C:\DORVANEX\DORVANEX.xlsx")
    End Sub
    Private Sub releaseObject(ByVal obj As Object)
        Try
            ' Decrements the COM reference count; the forced GC.Collect then finalizes any
            ' remaining wrappers.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Scrollbars are hidden so they do not appear in the captured image. The one-pixel height
        ' change forces a relayout and repaint before capture.
        DataGridView1.ScrollBars = Windows.Forms.ScrollBars.None
        Me.Height = Me.Height + 1
        Me.Refresh()
        Me.Activate()
        ' The capture copies on-screen pixels, so activating the form first keeps other windows
        ' out of the image.
        Dim formImage As Bitmap = CaptureControl(DataGridView1)
        Clipboard.Clear()
        Clipboard.SetImage(formImage)
        ' Only the vertical scrollbar is restored after the capture, whereas Populate_Simulacion
        ' sets both.
        DataGridView1.ScrollBars = Windows.Forms.ScrollBars.Vertical


        Me.Height = Me.Height - 1
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Copies the control's on-screen pixels. Parts that are covered or off screen come out as
    ''' whatever is shown there. Where the system has no gdi32 (Mono), the control draws itself
    ''' into the bitmap.
    ''' </summary>
    Function CaptureControl(ByVal c As Control) As Bitmap
        Dim bmp As New Bitmap(c.Width - 0, c.Height)
        Try
            Using gr As Graphics = c.CreateGraphics()
                Using grBmp = Graphics.FromImage(bmp)
                    Dim dc1 As IntPtr = gr.GetHdc()
                    ' Each device context is released in its own Finally, so a failed BitBlt never
                    ' leaves a Graphics locked before the Using blocks dispose it.
                    Try
                        Dim dc2 As IntPtr = grBmp.GetHdc()
                        Try
                            BitBlt(dc2, 0, 0, c.Width, c.Height, dc1, 0, 0, SRCCOPY)
                        Finally
                            grBmp.ReleaseHdc(dc2)
                        End Try
                    Finally
                        gr.ReleaseHdc(dc1)
                    End Try
                End Using
            End Using
        Catch ex As Exception When TypeOf ex Is EntryPointNotFoundException Or TypeOf ex Is DllNotFoundException
            c.DrawToBitmap(bmp, New Rectangle(0, 0, c.Width, c.Height))
        End Try
        Return bmp
    End Function

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        ' Printing reads whatever DataGridView1 currently shows, so the output matches the last
        ' Button1 run.
        Print_DataGridView(DataGridView1)
        Me.Cursor = Cursors.Default
    End Sub
End Class
