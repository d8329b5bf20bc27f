' Shows up to seven photos of one outlet, fetched from Photos_Dir under names built from
' nSubjectNum, a letter A to G and a .JPG or .jpg extension. Load checks for photo A, shows it at
' once and starts Timer1. The first tick then probes B to G, stores each path it finds, shows or
' hides the matching toolbar button, and stops the timer. Toolbar buttons reload a stored path
' into PictureBox1. Double-clicking the picture opens a PNG copy in Paint, and Button1 copies the
' picture to the clipboard. nSubjectNum must be set, through iniID or directly, before Load runs,
' since every path is built from it.
Option Explicit On
Imports System.IO
Public Class frmPhotos
    ''' <summary>
    ''' picA to PicG each hold the path found for one letter, and stay Nothing when neither spelling
    ''' exists.
    ''' </summary>
    Dim picA As String
    Dim picB As String
    Dim picC As String
    Dim picD As String
    Dim picE As String
    Dim picF As String
    Dim PicG As String
    Public imgOriginal As Image

    ''' <summary>
    ''' The outlet whose photos are shown. The viewer reads nSubjectNum, which the older callers
    ''' set before Show.
    ''' </summary>
    Public Sub iniID(ByVal ID As Integer)
        nSubjectNum = ID
    End Sub

    Private Sub MyPhotos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = "OUTLET PHOTOS: "
        ' The upper-case extension is tried first and the lower-case one only if that fails. For
        ' subject 42 the checks are Photos_Dir & "42A.JPG", then Photos_Dir & "42A.jpg".
        If Web_Exist(Photos_Dir & nSubjectNum & "A.JPG") Then
            LoadWebImageToPictureBox1(PictureBox1, Photos_Dir & nSubjectNum & "A.JPG")
            picA = Photos_Dir & nSubjectNum & "A.JPG"
        ElseIf Web_Exist(Photos_Dir & nSubjectNum & "A.jpg") Then
            LoadWebImageToPictureBox1(PictureBox1, Photos_Dir & nSubjectNum & "A.jpg")
            picA = Photos_Dir & nSubjectNum & "A.jpg"
        Else
            ' With no photo A, picA stays Nothing, and hiding the button keeps it from being
            ' clicked.
            ToolStripButton1.Visible = False
        End If

        ' The checks for B to G wait for the timer tick, so Load can return with photo A shown
        ' before up to twelve more Web_Exist calls run on the UI thread.
        Timer1.Start()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        LoadWebImageToPictureBox1(PictureBox1, picA)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        LoadWebImageToPictureBox1(PictureBox1, picB)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        LoadWebImageToPictureBox1(PictureBox1, picC)
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        LoadWebImageToPictureBox1(PictureBox1, picD)
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        LoadWebImageToPictureBox1(PictureBox1, picE)
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadWebImageToPictureBox1(PictureBox1, picF)
    End Sub
    ''' <summary>
    ''' DoubleClick is also handled, so a double-click reloads photo G.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click, _
                ToolStripButton7.DoubleClick
        LoadWebImageToPictureBox1(PictureBox1, PicG)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Focus()
        ' Each letter from B to G repeats the same two-step check used for A and sets both the
        ' stored path and the button's visibility.
        If Web_Exist(Photos_Dir & nSubjectNum & "B.JPG") Then
            ToolStripButton2.Visible = True
            picB = Photos_Dir & nSubjectNum & "B.JPG"
        ElseIf Web_Exist(Photos_Dir & nSubjectNum & "B.jpg") Then
            ToolStripButton2.Visible = True
            picB = Photos_Dir & nSubjectNum & "B.jpg"
        Else
            ToolStripButton2.Visible = False
        End If
        If Web_Exist(Photos_Dir & nSubjectNum & "C.JPG") Then
            ToolStripButton3.Visible = True
            picC = Photos_Dir & nSubjectNum & "C.JPG"
        ElseIf Web_Exist(Photos_Dir & nSubjectNum & "C.jpg") Then
            ToolStripButton3.Visible = True
            picC = Photos_Dir & nSubjectNum & "C.jpg"
        Else
            ToolStripButton3.Visible = False
        End If

        If Web_Exist(Photos_Dir & nSubjectNum & "D.JPG") Then
            ToolStripButton4.Visible = True
            picD = Photos_Dir & nSubjectNum & "D.JPG"
        ElseIf Web_Exist(Photos_Dir & nSubjectNum & "D.jpg") Then
            picD = Photos_Dir & nSubjectNum & "D.jpg"
            ToolStripButton4.Visible = True
        Else
            ' A hidden button leaves picD as Nothing, but a hidden button cannot be clicked to
            ' load it.
            ToolStripButton4.Visible = False
        End If

        If Web_Exist(Photos_Dir & nSubjectNum & "E.JPG") Then
            ToolStripButton5.Visible = True
            picE = Photos_Dir & nSubjectNum & "E.JPG"
        ElseIf Web_Exist(Photos_Dir & nSubjectNum & "E.jpg") Then
            ToolStripButton5.Visible = True
            picE = Photos_Dir & nSubjectNum & "E.jpg"
        Else
            ToolStripButton5.Visible = False
        End If
        If Web_Exist(Photos_Dir & nSubjectNum & "F.JPG") Then
            ToolStripButton6.Visible = True
            picF = Photos_Dir & nSubjectNum & "F.JPG"
        ElseIf Web_Exist(Photos_Dir & nSubjectNum & "F.jpg") Then
            ToolStripButton6.Visible = True
            picF = Photos_Dir & nSubjectNum & "F.jpg"
        Else
            ToolStripButton6.Visible = False
        End If
        If Web_Exist(Photos_Dir & nSubjectNum & "G.JPG") Then
            ToolStripButton7.Visible = True
            PicG = Photos_Dir & nSubjectNum & "G.JPG"
        ElseIf Web_Exist(Photos_Dir & nSubjectNum & "G.jpg") Then
            ToolStripButton7.Visible = True
            PicG = Photos_Dir & nSubjectNum & "G.jpg"
        Else
            ToolStripButton7.Visible = False
        End If
        ' The timer is stopped at the end of the first tick, so the probe runs only once per load
        ' instead of repeating at every interval.
        Timer1.Stop()
    End Sub

    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        If PictureBox1.Image IsNot Nothing Then
            ' GetTempFileName creates an empty .tmp file, and Save then overwrites it with PNG
            ' data while the .tmp name is kept.
            Dim tempFile As String = Path.GetTempFileName()
            PictureBox1.Image.Save(tempFile, System.Drawing.Imaging.ImageFormat.Png)
            ' Paint is started with the temp path as its argument, and the form does not wait for
            ' Paint to exit.
            Dim paint As Process = System.Diagnostics.Process.Start("mspaint.exe", tempFile)
        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The clipboard is cleared first, so when no image is shown it ends up empty rather than
        ' keeping its earlier content.
        Clipboard.Clear()
        If PictureBox1.Image IsNot Nothing Then
            Clipboard.SetImage(PictureBox1.Image)
        End If
    End Sub
End Class
