' Holds application-wide state and helpers shared across forms: login and selection fields, photo
' loading, path checks, a message-pumping delay and small value helpers. Photo loading and
' Web_Exist both branch on whether a path is an http address or a file path. Web_Exist relies on
' Delay to give its WebBrowser time to load a page before reading it. Key_Num reads PhotoListName
' and Model without receiving them as arguments, so both must be set before it is called.
Imports System.IO
Imports System.Net
Partial Module Util_Functions
    Public ApplicationEmpresaUser As String = "None"
    Public ApplicationUserPassword As String = ""
    Public whereSubmarket As String = ""
    Public UserID As Integer = 0
    Public APP_ID As Integer = 2


    ''' <summary>
    ''' Win32 call that moves and resizes the window with the given handle; a nonzero bRepaint asks
    ''' the window to redraw.
    ''' </summary>
    Declare Function MoveWindow Lib "user32" (ByVal hwnd As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal bRepaint As Integer) As Integer
    Public SelectecTacticID As Integer = 0
    Public fX_coord As Double
    Public fY_coord As Double

    Public loadBoundryFlag As Boolean = False
    Public gServer As Integer = 0
    Public MIWDIR As String
    Public Pdir As String
    Public PdirE As String

    Public tbTranslation As New DataTable

    Public Edit_Poly As Boolean

    Private AppPath As String
    Private szSelect_string As String
    Public Function LoadWebImageToPictureBox1(ByRef pb As PictureBox, ByVal ImageURL As String) As Boolean
        ' The branch is chosen by the global Photos_Dir, not by ImageURL itself; a Photos_Dir
        ' shorter than four characters makes Substring throw, and the function returns False.
        Try

            '   The photos server is either a LAN path or an http web-site address

            If Photos_Dir.Substring(0, 4).ToUpper = "HTTP" Then

                Dim imageStream As MemoryStream
                Dim imgUrl As String = Trim(ImageURL)

                Dim wClient As New WebClient

                '   Because the server path is an http web-site address we should use the webClient to download

                imageStream = New MemoryStream(wClient.DownloadData(imgUrl))

                pb.Image = Image.FromStream(imageStream)

                Return True
            Else

                '   Because the server Photo path is a physical Lan path we should use Picturebox path property to load 

                Dim oldImage As Image = pb.Image
                ' Reading the file into memory, instead of loading from its path, leaves the file
                ' unlocked; the previous image is disposed only after the new one is assigned, so
                ' the box never shows a disposed image.
                pb.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(ImageURL)))
                If oldImage IsNot Nothing Then oldImage.Dispose()
                Return True
            End If

        Catch ex As Exception

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Clamps score into 10..599 in place, because it is ByRef, and also returns it boxed; 5
    ''' becomes 10, 700 becomes 599 and 250 is unchanged.
    ''' </summary>
    Public Function limit_Var_Range(ByRef score As Double) As Object
        If score < 10 Then
            score = 10
        ElseIf score > 599 Then
            score = 599
        End If
        Return score
    End Function


    Public Function Web_Exist(ByVal dir As String) As Boolean
        Dim exist_flag As Boolean
        ' A path in a folder (Photos_Dir on the LAN) is looked up on disk; the browser's page
        ' answers for web addresses.
        If Not dir.ToUpper.StartsWith("HTTP") Then Return IO.File.Exists(dir)
        Try
            Using browser As New WebBrowser
            Dim componentEnumerator As mshtml.IHTMLDocument2
            browser.Url = New Uri(dir)
            ' Pumps messages for roughly three seconds so the browser can navigate before its
            ' document is read; page text containing 404 anywhere, or any load error, gives False.
            Delay(3)
            componentEnumerator = browser.Document.DomDocument
            If componentEnumerator.body.innerHTML.Contains("404") Then
                Return False
            Else
                exist_flag = True
            End If
            End Using
        Catch ex As Exception
            exist_flag = False
            Return False
        End Try

        Return exist_flag
    End Function
    Public Sub Delay(ByVal dblSecs As Double) 'Delay section 

        Dim dblWaitTil As Date
        Now.AddSeconds(1.1574074074074073E-05)
        dblWaitTil = Now.AddSeconds(1.1574074074074073E-05).AddSeconds(dblSecs)

        ' DoEvents keeps the UI handling messages while waiting, so other event handlers can run
        ' during the delay.
        Do Until Now > dblWaitTil
            Application.DoEvents()

        Loop

    End Sub
    ''' <summary>
    ''' True for any non-null form reference, even one already closed.
    ''' </summary>
    Public Function IsLoaded(ByVal strFrmName As Form) As Boolean

        If strFrmName Is Nothing Then
            IsLoaded = False
        Else
            IsLoaded = True
        End If

    End Function

    Sub cmdkill(ByVal filename As String)
        ' Kill accepts wildcards, so a name with * or ? deletes every matching file, and it raises
        ' an error when nothing matches.
        Kill(filename)
    End Sub
    Public Function Key_Num(ByVal Marca As String) As Integer

        Dim k As Integer = 0
        Dim m As Integer = 0

        ' Returns the index of the first entry equal to the upper-cased brand plus ".BMP", so
        ' entries must already be upper case. Otherwise it returns the last index of the model's
        ' default image, or 0; for example, Marca "abc", Model "CLSUPER" and list {SUPER.BMP,
        ' X.BMP} give 0.
        For k = 0 To PhotoListName.Length - 1

            If (NZ(Marca, "DORVANEX").ToString & ".BMP").ToUpper = PhotoListName(k) Then
                Return k

            Else

                If Model = "LAGAS" Or Model = "NAGAS" Then
                    If "SIN MARCA.BMP" = PhotoListName(k) Then
                        m = k
                    End If

                ElseIf Model = "CLSUPER" Or Model = "JPCST" Then

                    If "SUPER.BMP" = PhotoListName(k) Then
                        m = k
                    End If
                End If

            End If

        Next k
        Return m

    End Function




    Public Function Isnothing(ByVal S As Object, ByVal Def As Object) As Object
        ' Under VB comparison rules an empty string or a numeric zero also equals Nothing, so
        ' those values are replaced by Def too.
        If S = Nothing Then Return Def Else Return S
    End Function
End Module
