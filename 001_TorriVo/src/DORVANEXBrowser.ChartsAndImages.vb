' The partial form runs menu commands. One command rebuilds BA_CALC_TB and fills it with brand
' scores for Ref_Prod 1 and 2, computed mostly in SQL. Others open analysis and editing forms. The
' photo-map path runs in order: EmpezarToolStripMenuItem stores a zoom in newPhotoNivel and calls
' the page's PhotoMapState. Then getScreenBoundsMapa, the IMapControlInteractable entry point,
' reads that zoom, centres the map cell by cell over an area, captures the browser control and
' stitches the captures with the Join helpers into JPEG files. newPhotoNivel is the only state
' shared between the two steps, so the zoom prompt must come first.
Imports TorriVo.MISAVEL.WebControlInWinforms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.Odbc
Imports BCGbd.BD

Partial Public Class DORVANEXBrowser
    Inherits Form
    Implements IMapControlInteractable


    ''' <summary>
    ''' Rebuilds BA_CALC_TB from scratch on each run, then runs the scoring query once per Ref_Prod
    ''' and inserts one row per returned group. The insert writes only nine columns, so BC_SCR,
    ''' Mkt_Tot_Vol and Mkt_N_Sites stay NULL.
    ''' </summary>
    Private Sub CalculateBAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalculateBAToolStripMenuItem.Click

        Dim k As Int32 = 1

        ' The drop must come before the CREATE ... IF NOT EXISTS. Without it, the old table and
        ' its rows would survive, and each run would append another row per Ref_Prod.
        QueryDelete("Drop TABLE  IF EXISTS `BA_CALC_TB`;")

        QueryUpdate("CREATE TABLE  IF NOT EXISTS`BA_CALC_TB` (  `BR_NAME` VARCHAR(50) NULL DEFAULT NULL,  `Ref_Prod` INT(11) NULL DEFAULT NULL,  `Total_Vol` DOUBLE NULL DEFAULT NULL,  `Avg_Vol` DOUBLE NULL DEFAULT NULL,  `N_Sites` INT(11) NULL DEFAULT NULL,  `MS` DOUBLE NULL DEFAULT NULL,  `OS` DOUBLE NULL DEFAULT NULL,  `Mkt_Efft` DOUBLE NULL DEFAULT NULL,  `BA_SCR` DOUBLE NULL DEFAULT NULL,  `BC_SCR` DECIMAL(28,3) NULL DEFAULT NULL,  `Mkt_Tot_Vol` INT(11) NULL DEFAULT NULL,  `Mkt_N_Sites` INT(11) NULL DEFAULT NULL,  INDEX `BR_NAME` (`BR_NAME`),  INDEX `Ref_Prod` (`Ref_Prod`))  ENGINE = InnoDB  DEFAULT CHARACTER SET = utf8 ROW_FORMAT=DEFAULT")

        For k = 1 To 2
            ' Market totals come from subqueries on VVSR with Survey_Vol>0, while brand rows come
            ' from VVSR_TAC with CALC_Vol>0 and TACTIC_ID 1. The filter is on a single BR_NAME, so
            ' each pass yields zero or one row, and zero rows inserts nothing. Mkt_Eff is 16 ×
            ' (volume share ÷ site share), capped at 32. For example, 30% of volume on 20% of
            ' sites gives 16 × 1.5 = 24. ba is 8.5 × √(10 × Mkt_Shr + 10) + Mkt_Eff, so Mkt_Shr 30
            ' gives 8.5 × √310 ≈ 149.7, plus 24 ≈ 173.7. brd_con is the mean volume ratio minus
            ' two standard errors, and the standard error divides the sum of squared deviations
            ' over the sites (VAR_POP × Count) by Count − 1. The 0.0 AS ba_scr column exists only so
            ' the row has a slot to write the score into.
            Dim SQL As String = "SELECT BR_NAME, Sum(Survey_Vol/(Fac_Scr/100)) AS sunstr, Sum(Survey_Vol/(select avg(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")) )  AS brat,  Count(OUTL_ID) as NSites, Sum(Survey_Vol) As BVol, 100*Sum(Survey_Vol)/(select Sum(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")) As Mkt_Shr,  100*Count(OUTL_ID)/(select Count(Outl_ID) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")) As Out_Shr, if(16*(Sum(Survey_Vol)/(select Sum(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")) ) /  (Count(OUTL_ID)/(select Count(Outl_ID) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")))>32, 32, 16*(Sum(Survey_Vol)/(select Sum(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")))  / ( Count(OUTL_ID)/(select Count(Outl_ID) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & "))))  As Mkt_Eff, Round(Sum(Survey_Vol)/Count(OUTL_ID)) As mvol, Sum(Survey_Vol/(select avg(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & "))) /Count(OUTL_ID) as avgrat, Sum(Survey_Vol/(Fac_Scr/100))/Count(OUTL_ID) As avgstr, POW(Survey_Vol-(Sum(Survey_Vol)/Count(OUTL_ID)),2) as svol, POW((Survey_Vol/(select avg(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")))-(Sum(Survey_Vol/(select avg(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & "))) /Count(OUTL_ID)),2) As raterr, POW((Survey_Vol/(Fac_Scr/100))-(Sum(Survey_Vol/(Fac_Scr/100))/Count(OUTL_ID)),2) As stdstr, POW(VAR_POP(Survey_Vol)*Count(OUTL_ID),0.5)/POW((Count(OUTL_ID)-1),0.5)/POW(Count(OUTL_ID),0.5)As svol, POW(VAR_POP(Survey_Vol/(select avg(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")))*Count(OUTL_ID),0.5)/POW((Count(OUTL_ID)-1),0.5)/POW(Count(OUTL_ID),0.5)As raterr, POW(VAR_POP(Survey_Vol/(Fac_Scr/100))*Count(OUTL_ID),0.5)/POW((Count(OUTL_ID)-1),0.5)/POW(Count(OUTL_ID),0.5) As stderr, Sum(Survey_Vol/(select avg(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & "))) /Count(OUTL_ID) -  (2 *POW(VAR_POP(Survey_Vol/(select avg(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")))*Count(OUTL_ID),0.5)/POW((Count(OUTL_ID)-1),0.5)/POW(Count(OUTL_ID),0.5)) as brd_con,  8.5 * (pow((10 * 100*Sum(Survey_Vol)/(select Sum(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & "))) + 10, .5)) + if(16*(Sum(Survey_Vol)/(select Sum(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")) ) /  (Count(OUTL_ID)/(select Count(Outl_ID) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")))>32, 32, 16*(Sum(Survey_Vol)/(select Sum(Survey_Vol) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")))  / ( Count(OUTL_ID)/(select Count(Outl_ID) from VVSR where Survey_Vol>0 and (Ref_Prod=" & k & ")))) As ba, 0.0 As ba_scr  FROM(VVSR_TAC) WHERE(CALC_Vol > 0 And Ref_Prod = " & k & ") And (TACTIC_ID= 1) And (BR_NAME=""TERPEL"") Group By BR_NAME;"
            ' An empty result skips the inner loop, so that Ref_Prod gets no row in BA_CALC_TB.
            Dim dt As DataTable = queryDataTable(SQL)
            For Each row As DataRow In dt.Rows
                ' With a single site, the standard error divides by Count − 1 = 0, so brd_con has
                ' no usable value. The rounded ba is stored as the score instead.
                If row("NSites") = 1 Then
                    ' Str formats doubles with a period whatever the culture, which keeps the SQL
                    ' literal valid. Mkt_Eff / 16 stores the plain share ratio, so 24 becomes 1.5.
                    ' Math.Round to 0 digits rounds halves to even, so 173.7 becomes 174.
                    ExecuteQuerytAlter(("INSERT INTO BA_CALC_TB ( Ref_Prod, BR_NAME, Total_Vol, Avg_Vol, N_Sites, MS, OS, Mkt_Efft, BA_SCR ) Values (" & k & ", """ & row("BR_NAME") & """, " & Str(row("BVol")) & ", " & row("MVol") & ", " & row("NSites") & ", " & Str(row("Mkt_Shr")) & ", " & Str(row("Out_Shr")) & ", " & Str(row("Mkt_Eff") / 16) & ", " & Math.Round(row("ba"), 0) & ");"))
                Else
                    ' Writes into the 0.0 ba_scr slot of the DataTable row. For example, brd_con
                    ' 0.9 and ba 173.7 give 20 × 0.9 + 80 × 1.737 = 18 + 138.96 = 156.96, stored
                    ' as 157.
                    row("ba_scr") = 20 * row("brd_con") + 80 * (row("ba") / 100)
                    ExecuteQuerytAlter(("INSERT INTO BA_CALC_TB ( Ref_Prod, BR_NAME, Total_Vol, Avg_Vol, N_Sites, MS, OS, Mkt_Efft, BA_SCR ) Values (" & k & ", """ & row("BR_NAME") & """, " & Str(row("BVol")) & ", " & row("MVol") & ", " & row("NSites") & ", " & Str(row("Mkt_Shr")) & ", " & Str(row("Out_Shr")) & ", " & Str(row("Mkt_Eff") / 16) & ", " & Math.Round(row("ba_scr"), 0) & ");"))
                End If
            Next

        Next

        MsgBox("BA Calculation Process completed...")

    End Sub


    ''' <summary>
    ''' Keeps the entered zoom (default "14") in newPhotoNivel, where getScreenBoundsMapa later
    ''' reads it as the capture zoom. Then calls PhotoMapState with mode 1 and that zoom.
    ''' </summary>
    Private Sub EmpezarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmpezarToolStripMenuItem.Click
        newPhotoNivel = InputBox("Nivel de Zoom", "Zoom", "14")

        webBrowser.Document.InvokeScript("PhotoMapState", New Object() {1, newPhotoNivel, Nothing})
    End Sub

    ''' <summary>
    ''' The first four bounds give the area to cover. The second four give the span of one screen,
    ''' which sets the step between capture centres. The method captures one row of cells across the
    ''' top, then walks rows from north to south and columns from west to east. Each row is stitched
    ''' horizontally into Imageyz, and rows are stacked vertically into Imagexyz. When a vertical
    ''' join fails, the stack so far is saved and a new stack starts.
    ''' </summary>
    Sub getScreenBoundsMapa(southWestLat As Single, southWestLng As Single, northEastLat As Single, northEastLng As Single, southWestLat1 As Single, southWestLng1 As Single, northEastLat1 As Single, northEastLng1 As Single) Implements IMapControlInteractable.getScreenBoundsMapa
        ' Reads the zoom before PhotoMapState is reset, so the value from the prompt handler is
        ' the one used.
        Dim zoom As Int32 = newPhotoNivel
        webBrowser.Document.InvokeScript("PhotoMapState", New Object() {0, Nothing})
        Dim imagen1 As MsgBoxResult = MsgBox("you want to continue? ", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo)

        ' The default button is No, so only an explicit Yes (any non-No result) starts the
        ' capture.
        If imagen1 <> MsgBoxResult.No Then



            Dim Delta As Object()
            ReDim Delta(3)


            Dim stepLng As Single = 0.16
            Dim stepLat As Single = 0.067

            ' The step is the size of the second box. Absolute values are taken below, so the
            ' order of its corners does not matter.
            stepLng = northEastLng1 - southWestLng1
            stepLat = northEastLat1 - southWestLat1

            If stepLng < 0 Then stepLng *= -1
            If stepLat < 0 Then stepLat *= -1

            Dim stepRowsF1 As Single = 2.6

            ' Adding 0.5 before CInt pushes most fractional counts upward. For example, a span of
            ' 0.5 with step 0.16 gives 3.125 + 0.5 = 3.625, which becomes 4 columns. A span of 0.2
            ' with step 0.067 gives 2.985 + 0.5 = 3.485, which becomes 3 rows.
            Dim stepRows As Integer = CInt((northEastLat - southWestLat) / stepLat + 0.5)
            Dim stepCols As Integer = CInt((northEastLng - southWestLng) / stepLng + 0.5)

            If stepRows < 0 Then stepRows *= -1
            If stepCols < 0 Then stepCols *= -1


            zoomMap(zoom)

            Dim rimg As PictureBox = New PictureBox

            Dim latitud As Single = northEastLat
            Dim contav As Int32 = 1
            Dim contah As Int32 = 1

            ' The first column centre sits half a step east of the south-west longitude, so the
            ' first capture's left edge lines up with the area's west edge.
            Dim longitud As Single = southWestLng + 1 * (stepLng / 2)


            Dim Imagexyz As Bitmap
            Dim Imageyz As Bitmap
            Dim ImageAbajo As Bitmap

            For columns1 As Integer = 1 To stepCols
                If columns1 > 1 Then longitud += stepLng

                webBrowser.Document.InvokeScript("CenterMap", New Object() {latitud - (stepLat / 2), longitud,
                                                                            zoom})
                ' Pauses through Delay(6) and activates the form before each CaptureControl call,
                ' so the capture follows the CenterMap call made just before.
                Delay(6)
                Activate()
                Dim screenABAJO As Bitmap = CaptureControl(webBrowser)

                If columns1 = 1 Then
                    Imageyz = screenABAJO
                Else
                    ' On success, the helper returns the joined strip through the ByRef
                    ' ImageAbajo. On failure, the method leaves at once, which also skips
                    ' getScreenBoundsMapaFinish.
                    If JoinImagesHorizontaltest1(ImageAbajo, Imageyz, screenABAJO) Then
                        Imageyz = ImageAbajo
                    Else
                        MsgBox("imagen muy ancha.. intente de nuevo")
                        Exit Sub
                    End If
                End If

            Next

            If ImageAbajo IsNot Nothing Then
                ImageAbajo.Dispose()
                ImageAbajo = Nothing
            End If

            ' Resets to the centre of the top-left cell for the full grid pass.
            latitud = northEastLat - 1 * (stepLat / 2)
            longitud = southWestLng + 1 * (stepLng / 2)
            ' One row more than the rounded count is captured. For example, 3 rows become 4 passes
            ' going south.
            stepRows += 1

            Dim ImageJoined As Bitmap = Nothing

            For derp As Integer = 1 To stepRows
                If derp > 1 Then
                    latitud -= stepLat
                End If
                For columns As Integer = 1 To stepCols
                    If columns > 1 Then
                        longitud += stepLng
                    Else
                        ' Each row restarts at the western column centre, because longitud keeps
                        ' growing within a row.
                        longitud = southWestLng + 1 * (stepLng / 2)
                    End If

                    webBrowser.Document.InvokeScript("CenterMap", New Object() {latitud, longitud,
                                                                                zoom})
                    Delay(6)
                    Activate()

                    Dim ImagexyAbajo As Bitmap = CaptureControl(webBrowser)


                    If columns = 1 Then
                        Imageyz = ImagexyAbajo
                    Else
                        ' On failure, JoinImagesHorizontal1 shows a message and returns Imageyz
                        ' unchanged, so the row simply stops growing.
                        Imageyz = JoinImagesHorizontal1(Imageyz, ImagexyAbajo)
                    End If
                Next
                'ARMA VERTICAL
                If derp > 1 Then

                    ' A failed vertical join, such as one whose bitmap is too large to allocate,
                    ' saves the stack so far as prueba plus contav. It then starts a new stack
                    ' with the current row, so a tall area can end up in several numbered files.
                    If JoinImagesVert1(ImageJoined, Imagexyz, Imageyz) Then
                        Imagexyz = ImageJoined
                    Else
                        rimg.Image = Imagexyz
                        rimg.Image.Save(My.Settings.SettingPermissFolder & "prueba" & contav & ".jpg",
                           System.Drawing.Imaging.ImageFormat.Jpeg)
                        contav += 1
                        Imagexyz = Imageyz
                    End If

                Else
                    ' The first row has nothing above it, so it starts the vertical stack.
                    Imagexyz = Imageyz
                End If
            Next

            rimg.Image = Imagexyz
            ' Saves the last stack under the current contav number, then opens the file with the
            ' system's default handler for .jpg.
            If Imagexyz IsNot Nothing Then
                rimg.Image.Save(My.Settings.SettingPermissFolder & "prueba" & contav & ".jpg",
                           System.Drawing.Imaging.ImageFormat.Jpeg)
                Process.Start(My.Settings.SettingPermissFolder & "prueba" & contav & ".jpg")
            End If

            ' Tells the page the capture has finished. This happens only on the paths that reach
            ' the end of the method.
            webBrowser.Document.InvokeScript("getScreenBoundsMapaFinish")
            MsgBox("finished")
        End If
    End Sub

    ''' <summary>
    ''' The output width is the sum of both widths and the height is the taller of the two. Image2
    ''' starts at x = Image1.Width, so two 800×600 captures give 1600×600. Uncovered pixels keep the
    ''' new bitmap's initial value. On any exception it returns False and leaves ImageMain
    ''' untouched.
    ''' </summary>
    Public Function JoinImagesHorizontaltest1(ByRef ImageMain As Bitmap, ByVal Image1 As Bitmap, ByVal Image2 As Bitmap) As Boolean
        Try
            Dim new_size As Integer = Image1.Width + Image2.Width
            Dim new_Height As Integer = Math.Max(Image1.Height, Image2.Height)
            Dim joinedImages As Bitmap = New Bitmap(new_size, new_Height)
            Dim g As Graphics = Graphics.FromImage(joinedImages)
            g.DrawImage(Image1, New Point(0, 0))
            g.DrawImage(Image2, New Point(Image1.Width, 0))

            ' Releases the drawing surface. The joined bitmap itself is handed to the caller.
            g.Dispose()
            g = Nothing

            ImageMain = joinedImages
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Stacks Image2 below Image1: width is the wider of the two, height is the sum. Two 1600×600
    ''' strips give 1600×1200. On failure, ImageMain is set to Image1 and the method returns False.
    ''' </summary>
    Public Function JoinImagesVert1(ByRef ImageMain As Bitmap, ByVal Image1 As Bitmap, ByVal Image2 As Bitmap) As Boolean
        Try
            Dim new_Width As Integer = Math.Max(Image1.Width, Image2.Width)
            Dim new_Height As Integer = Image1.Height + Image2.Height
            Dim joinedImages As Bitmap = New Bitmap(new_Width, new_Height)
            Dim g As Graphics = Graphics.FromImage(joinedImages)
            g.DrawImage(Image1, New Point(0, 0))
            g.DrawImage(Image2, New Point(0, Image1.Height))
            g.Dispose()
            g = Nothing
            ImageMain = joinedImages
            Return True
        Catch ex As Exception
            ImageMain = Image1
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the joined bitmap instead of a flag. On error it shows a message and returns Image1,
    ''' so callers always receive a bitmap.
    ''' </summary>
    Public Function JoinImagesHorizontal1(ByVal Image1 As Bitmap, ByVal Image2 As Bitmap) As Bitmap
        Try

            Dim new_size As Integer = Image1.Width + Image2.Width
            Dim new_Height As Integer = Math.Max(Image1.Height, Image2.Height)

            Dim joinedImages As Bitmap = New Bitmap(new_size, new_Height)
            Dim g As Graphics = Graphics.FromImage(joinedImages)
            g.DrawImage(Image1, New Point(0, 0))
            g.DrawImage(Image2, New Point(Image1.Width, 0))

            g.Dispose()
            g = Nothing

            Return joinedImages

        Catch ex As Exception
            MsgBox("cayo")
            Return Image1
        End Try

    End Function

    ''' <summary>
    ''' Same logic as JoinImagesHorizontal1: it returns the side-by-side bitmap, or Image1 after a
    ''' message.
    ''' </summary>
    Public Function JoinImagesHorizontal(ByVal Image1 As Bitmap, ByVal Image2 As Bitmap) As Bitmap
        Try

            Dim new_size As Integer = Image1.Width + Image2.Width
            Dim new_Height As Integer = Math.Max(Image1.Height, Image2.Height)

            Dim joinedImages As Bitmap = New Bitmap(new_size, new_Height)
            Dim g As Graphics = Graphics.FromImage(joinedImages)
            g.DrawImage(Image1, New Point(0, 0))
            g.DrawImage(Image2, New Point(Image1.Width, 0))

            g.Dispose()
            g = Nothing

            Return joinedImages

        Catch ex As Exception
            MsgBox("cayo")
            Return Image1
        End Try

    End Function


    ''' <summary>
    ''' Same logic as JoinImagesHorizontaltest1: it reports success as a Boolean and leaves
    ''' ImageMain unchanged on failure.
    ''' </summary>
    Public Function JoinImagesHorizontaltest(ByRef ImageMain As Bitmap, ByVal Image1 As Bitmap, ByVal Image2 As Bitmap) As Boolean
        Try
            Dim new_size As Integer = Image1.Width + Image2.Width
            Dim new_Height As Integer = Math.Max(Image1.Height, Image2.Height)
            Dim joinedImages As Bitmap = New Bitmap(new_size, new_Height)
            Dim g As Graphics = Graphics.FromImage(joinedImages)
            g.DrawImage(Image1, New Point(0, 0))
            g.DrawImage(Image2, New Point(Image1.Width, 0))

            g.Dispose()
            g = Nothing

            ImageMain = joinedImages
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same logic as JoinImagesVert1, including setting ImageMain to Image1 when the join fails.
    ''' </summary>
    Public Function JoinImagesVert(ByRef ImageMain As Bitmap, ByVal Image1 As Bitmap, ByVal Image2 As Bitmap) As Boolean
        Try
            Dim new_Width As Integer = Math.Max(Image1.Width, Image2.Width)
            Dim new_Height As Integer = Image1.Height + Image2.Height
            Dim joinedImages As Bitmap = New Bitmap(new_Width, new_Height)
            Dim g As Graphics = Graphics.FromImage(joinedImages)
            g.DrawImage(Image1, New Point(0, 0))
            g.DrawImage(Image2, New Point(0, Image1.Height))
            g.Dispose()
            g = Nothing
            ImageMain = joinedImages
            Return True
        Catch ex As Exception
            ImageMain = Image1
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Both menu items only ask the page to start the photo-map mode through startPhotoMap.
    ''' </summary>
    Private Sub ArmarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArmarToolStripMenuItem.Click, ArmarImagenDelMapaToolStripMenuItem.Click
        webBrowser.Document.InvokeScript("startPhotoMap")
    End Sub

    ''' <summary>
    ''' Opens the layers form without blocking the map form.
    ''' </summary>
    Private Sub LAyersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LAyersToolStripMenuItem.Click
        Dim aa As New frmKMLlayers1
        aa.Show()

    End Sub

    ''' <summary>
    ''' Loads the given id into the traffic form before showing it modally, so the form opens on
    ''' that record.
    ''' </summary>
    Public Sub Edit_Flujos(id As Int32) Implements IMapControlInteractable.Edit_Flujos
        Dim aa As New frmTraffic()
        aa.editFlujo(id)
        aa.ShowDialog()
    End Sub

    ''' <summary>
    ''' Blocks the map form until the visualization form closes.
    ''' </summary>
    Private Sub DataVisualizationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DataVisualizationToolStripMenuItem.Click
        Dim thread1 As Form1DataVisualization
        thread1 = New Form1DataVisualization
        thread1.ShowDialog()
    End Sub


    ''' <summary>
    ''' Opens the chart form without blocking the map form.
    ''' </summary>
    Private Sub BubbleChartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BubbleChartToolStripMenuItem.Click
        Dim BubbleChart As FormSyncfusion
        BubbleChart = New FormSyncfusion
        BubbleChart.Show()
    End Sub

    Private Sub OnePagerColombiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnePagerColombiaToolStripMenuItem.Click
        ' Uses the icon combo's SelectedIndex, which is -1 when nothing is selected, to look up
        ' the id passed to iniID before the form is shown.
        Dim MYID As Integer = OUTL_ID(ComboIconOUTL.SelectedIndex)
        Dim frm2 As New frmOnePAGER
        frm2.iniID(MYID)
        frm2.Show()

    End Sub

    ''' <summary>
    ''' Opens the trend form without blocking the map form.
    ''' </summary>
    Private Sub TrendToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TrendToolStripMenuItem.Click
        Dim frm As New frmTrend
        frm.Show()
    End Sub

    ''' <summary>
    ''' Opens the quad-analysis form without blocking the map form.
    ''' </summary>
    Private Sub QuadAnalysisByTMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuadAnalysisByTMToolStripMenuItem.Click
        Dim frm As New frmQuadTM
        frm.Show()
    End Sub

    ''' <summary>
    ''' Shows the settings editor modally, so the map form waits until editing ends.
    ''' </summary>
    Private Sub MKTSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MKTSettingsToolStripMenuItem.Click
        Dim frm As New frmEditMKTsettings
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the test form modally.
    ''' </summary>
    Private Sub CRTestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CRTestToolStripMenuItem.Click
        Dim frm As New frmCRtest
        frm.ShowDialog()
    End Sub
End Class
