''' <summary>
''' Gives a borderless parent form a custom title bar and frame: the control fills the form, removes
''' its border and copies its icon and title. Pressing the title panel or label starts a move that
''' shifts the form by the pointer's offset from the press point, tracked by bit and p2. Hovering an
''' edge or corner control sets resizeDir and the cursor; a left press there records the edge code,
''' pointer and bounds, which Frame_MouseMove uses to recompute the bounds until release. The
''' picture buttons swap pressed and released images and close, minimize or toggle maximize the
''' form.
''' </summary>
Public Class DORVANEXFormSkin

    'Introduzco clases para poder mover los formularios sin borde de windows
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' 1 while a title-bar move is in progress, 0 otherwise; set by the press and cleared by the
    ''' release on the title panel or label.
    ''' </summary>
    Dim bit As Integer
    ''' <summary>
    ''' Hit-test code of the edge being resized, or 0 when no resize is active; Frame_MouseMove does
    ''' nothing while it is 0.
    ''' </summary>
    Dim moveBit As Integer
    ''' <summary>
    ''' Written by both the move press (form location) and the resize press (pointer screen
    ''' position), but only the resize path reads it.
    ''' </summary>
    Dim p1 As Point
    ''' <summary>
    ''' Pointer position at a move press, in the pressed control's own coordinates.
    ''' </summary>
    Dim p2 As Point

    Const BorderWidth As Integer = 6
    Private _resizeDir As ResizeDirection = ResizeDirection.None

    ''' <summary>
    ''' These hit-test values only tag which edge a resize drags; Frame_MouseMove compares moveBit
    ''' against them.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTBOTTOMLEFT As Integer = 16
    Const HTBOTTOMRIGHT As Integer = 17
    Const HTCAPTION As Integer = 2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12
    Const HTTOPLEFT As Integer = 13
    Const HTTOPRIGHT As Integer = 14

    ''' <summary>
    ''' Edge or corner under the pointer; None means a press starts no resize.
    ''' </summary>
    Public Enum ResizeDirection As Integer
        None
        Left
        TopLeft
        Top
        TopRight
        Right
        BottomRight
        Bottom
        BottomLeft
    End Enum


    ''' <summary>
    ''' Each button shows its pressed image on mouse down and its normal image on mouse up; the
    ''' Click handlers below do the actual work.
    ''' </summary>
    Private Sub PictureBox5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pbParentMax1.MouseDown
        pbParentMax1.Image = My.Resources.maxdn
    End Sub

    Private Sub PictureBox5_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pbParentMax1.MouseUp
        pbParentMax1.Image = My.Resources.maxup
    End Sub

    Private Sub PictureBox6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pbParentMinimaze.MouseDown
        pbParentMinimaze.Image = My.Resources.mindn1
    End Sub

    Private Sub PictureBox6_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pbParentMinimaze.MouseUp
        pbParentMinimaze.Image = My.Resources.minup1
    End Sub

    Private Sub PictureBox8_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pbParentExit.MouseDown
        pbParentExit.Image = My.Resources.closedn1
    End Sub

    Private Sub PictureBox8_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pbParentExit.MouseUp
        pbParentExit.Image = My.Resources.closeup1
    End Sub

    Private Sub UserControl1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' With the border gone, this control's panels are the only frame. Pixels of the grey given
        ' as TransparencyKey become see-through.
        ParentForm.FormBorderStyle = FormBorderStyle.None
        Me.Dock = DockStyle.Fill
        ParentForm.TransparencyKey = Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        ' The title is copied once here; DORVANEXTextChanged must be called to pick up later
        ' changes to the form's Text.
        pbParent7.Image = ParentForm.Icon.ToBitmap
        lblParenTextTitle.Text = ParentForm.Text
    End Sub

    Private Sub UserControl1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Runs on every paint, keeping the skin behind any other controls placed on the form.
        Me.SendToBack()
    End Sub

    Private Sub PictureBox8_Click(sender As System.Object, e As System.EventArgs) Handles pbParentExit.Click
        ParentForm.Close()
    End Sub

    Private Sub PictureBox6_Click(sender As System.Object, e As System.EventArgs) Handles pbParentMinimaze.Click
        ParentForm.WindowState = FormWindowState.Minimized
    End Sub
    'Metodos para poder mover los formularios
    Private Sub Panel5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PanelParent5.MouseDown
        bit = 1
        p1 = ParentForm.Location
        p2 = e.Location
    End Sub

    Private Sub Panel5_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PanelParent5.MouseMove
        If bit = 1 Then
            ' The panel moves with the form, so e.Location stays relative to the panel. Adding its
            ' offset from the press point keeps that point under the pointer. Example: pressed at
            ' (10,5), next reported at (14,3), so the form moves by (4,-2).
            ParentForm.Location += e.Location - p2
        End If
    End Sub

    Private Sub Panel5_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PanelParent5.MouseUp
        bit = 0
    End Sub

    Private Sub Label1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblParenTextTitle.MouseMove
        If bit = 1 Then
            ParentForm.Location += e.Location - p2
        End If
    End Sub

    Private Sub Label1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblParenTextTitle.MouseDown
        bit = 1
        p1 = ParentForm.Location
        p2 = e.Location
    End Sub

    Private Sub Label1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblParenTextTitle.MouseUp
        bit = 0
    End Sub

    'metodo que captura el texto del formulario padre actualizandolo
    Public Sub DORVANEXTextChanged()
        ' Nothing updates the label automatically, so the form must call this after it changes its
        ' Text.
        lblParenTextTitle.Text = ParentForm.Text
    End Sub
    'Metodos para dimensionar los formularios, capturando 
    '------------------------------------------------------------------
    'the mouse cursor changes according to the resize direction.
    Public Property resizeDir() As ResizeDirection
        Set(ByVal value As ResizeDirection)
            ' The cursor is set on every assignment, so hovering an edge shows the resize cursor
            ' before any press.
            _resizeDir = value
            Select Case value
                Case ResizeDirection.Left, ResizeDirection.Right
                    Cursor = Cursors.SizeWE
                Case ResizeDirection.Top, ResizeDirection.Bottom
                    Cursor = Cursors.SizeNS
                Case ResizeDirection.BottomLeft, ResizeDirection.TopRight
                    Cursor = Cursors.SizeNESW
                Case ResizeDirection.BottomRight, ResizeDirection.TopLeft
                    Cursor = Cursors.SizeNWSE
                Case Else
                    Cursor = Cursors.Default
            End Select
        End Set

        Get
            Return _resizeDir
        End Get
    End Property

    Private Sub ResizeForm(ByVal direction As ResizeDirection)
        ' Stays -1 for None, so a press with no direction records nothing and no resize starts.
        Dim result As Integer = -1

        Select Case direction
            Case ResizeDirection.Left
                result = HTLEFT
            Case ResizeDirection.TopLeft
                result = HTTOPLEFT
            Case ResizeDirection.Top
                result = HTTOP
            Case ResizeDirection.TopRight
                result = HTTOPRIGHT
            Case ResizeDirection.Right
                result = HTRIGHT
            Case ResizeDirection.BottomRight
                result = HTBOTTOMRIGHT
            Case ResizeDirection.Bottom
                result = HTBOTTOM
            Case ResizeDirection.BottomLeft
                result = HTBOTTOMLEFT
        End Select

        If result <> -1 Then
            ' The edge is dragged here, not by the system's resize loop (ReleaseCapture and
            ' WM_NCLBUTTONDOWN, which not every platform has): the press keeps the frame part,
            ' the pointer's screen position and the form's bounds, and Frame_MouseMove follows
            ' the pointer until the button is released.
            moveBit = result
            p1 = Cursor.Position
            frameStart = ParentForm.Bounds
        End If

    End Sub

    ''' <summary>
    ''' Bounds at the press. Each move recomputes from these rather than from the current bounds, so
    ''' rounding never builds up.
    ''' </summary>
    Dim frameStart As Rectangle

    Private Sub Frame_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelParent2.MouseMove, PanelParent3.MouseMove, PanelParent4.MouseMove, pbParent4.MouseMove, pbParent3.MouseMove
        If moveBit = 0 Then Exit Sub
        ' Screen coordinates are used because the edge control itself moves as the form resizes,
        ' which would skew client coordinates.
        Dim dx As Integer = Cursor.Position.X - p1.X
        Dim dy As Integer = Cursor.Position.Y - p1.Y
        Dim b As Rectangle = frameStart
        ' Left edges move X and shrink Width by the same amount so the right edge stays put.
        ' Example: X=100, Width=400, dx=-20 gives X=80, Width=420. Corner codes pass two of these
        ' tests.
        If moveBit = HTLEFT Or moveBit = HTTOPLEFT Or moveBit = HTBOTTOMLEFT Then
            b.X += dx
            b.Width -= dx
        End If
        If moveBit = HTRIGHT Or moveBit = HTTOPRIGHT Or moveBit = HTBOTTOMRIGHT Then b.Width += dx
        If moveBit = HTTOP Or moveBit = HTTOPLEFT Or moveBit = HTTOPRIGHT Then
            b.Y += dy
            b.Height -= dy
        End If
        If moveBit = HTBOTTOM Or moveBit = HTBOTTOMLEFT Or moveBit = HTBOTTOMRIGHT Then b.Height += dy
        ParentForm.Bounds = b
    End Sub

    Private Sub Frame_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelParent2.MouseUp, PanelParent3.MouseUp, PanelParent4.MouseUp, pbParent4.MouseUp, pbParent3.MouseUp
        ' Ends the resize; later moves over the frame only update the hover cursor.
        moveBit = 0
    End Sub


    ''' <summary>
    ''' Starts a resize only for a left press on a form whose Tag is "sizable". It uses the
    ''' direction set by the latest hover, and the edge stays fixed in moveBit even if resizeDir
    ''' changes during the drag.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelParent2.MouseDown, PanelParent3.MouseDown, PanelParent4.MouseDown, pbParent4.MouseDown, pbParent3.MouseDown
        ' if [e.Button] is System.Windows.Forms.MouseButtons.Left and the [form.tag] is equal to "sizable" then start resizing.
        If e.Button = MouseButtons.Left And ParentForm.Tag = "sizable" Then ResizeForm(resizeDir)

    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbParent4.MouseMove 'This means the right bottom corner

        resizeDir = ResizeDirection.BottomRight 'Set the appropriate resize direction, the mouse cursor will change accordingly.

    End Sub

    ''' <summary>
    ''' Each frame control fixes its own direction: this panel is the bottom edge, pbParent3 the
    ''' bottom-left corner, PanelParent4 the right edge and PanelParent2 the left edge.
    ''' </summary>
    Private Sub PanelParent3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelParent3.MouseMove

        resizeDir = ResizeDirection.Bottom

    End Sub

    Private Sub pbParent3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbParent3.MouseMove

        resizeDir = ResizeDirection.BottomLeft

    End Sub

    Private Sub PanelParent4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelParent4.MouseMove

        resizeDir = ResizeDirection.Right

    End Sub

    Private Sub PanelParent2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelParent2.MouseMove

        resizeDir = ResizeDirection.Left

    End Sub

    ''' <summary>
    ''' Moving onto these controls, or the title panel, resets the direction so the cursor returns
    ''' to default.
    ''' </summary>
    Private Sub pbParent2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbParent2.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    Private Sub Panel5_MouseMove2(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelParent5.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    Private Sub pbParent1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbParent1.MouseMove
        resizeDir = ResizeDirection.None
    End Sub
    ''' <summary>
    ''' True after this control has maximized the form; only the maximize button click toggles it.
    ''' </summary>
    Dim maxi As Boolean = False

    Private Sub pbParentMax_Click(sender As System.Object, e As System.EventArgs) Handles pbParentMax1.Click
        ' Each click flips between normal and maximized, based on maxi rather than on the form's
        ' current WindowState.
        If maxi = True Then
            ParentForm.WindowState = FormWindowState.Normal
            maxi = False
        Else
            ParentForm.WindowState = FormWindowState.Maximized
            maxi = True
        End If
    End Sub
End Class
