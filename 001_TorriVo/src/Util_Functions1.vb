' Shared helpers and application-wide state for the forms. The image loader picks web download or
' local file by the photos-directory prefix and swaps the result into a PictureBox. The page
' checker navigates a hidden browser and relies on Delay pumping messages while it waits. Key_Num
' maps a brand to an index in PhotoListName with a per-model fallback, and REFRES_TACTIC_TREE
' reloads the tree of an open Ejecutar_Estrategia form.
Imports System.Runtime.InteropServices
Imports System.IO
Imports TorriVo.Utilities1

Module Util_Functions1


    Public fX_coord As Double
    Public fY_coord As Double

    Public Declare Function MoveWindow Lib "user32" (ByVal hwnd As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal bRepaint As Integer) As Integer

    Public ApplicationEmpresaUser As String = "None"   'OjO
    Public ApplicationUserPassword As String = ""

    Public whereSubmarket As String = ""
    Public APP_ID As Integer = 2
    Public SelectecTacticID As Integer = 0
    Public MIWDIR As String
    Public Pdir As String
    Public PdirE As String
    Public loadBoundryFlag As Boolean = False 'Flag to communicate when to load the boundary polygons. Default = false
    Public Edit_Poly As Boolean
    Private AppPath As String
    Private szSelect_string As String
    Public tbTranslation As New DataTable
    Public Function LoadWebImageToPictureBox1(ByRef pb As PictureBox, ByVal ImageURL As String) As Boolean

        Try

            ' The branch depends on MainModule.Photos_Dir, not on ImageURL; a Photos_Dir shorter
            ' than four characters makes Substring throw, which is caught and returns False.
            If MainModule.Photos_Dir.Substring(0, 4).ToUpper() = "HTTP" Then
                Dim url As String
                Dim webClient As System.Net.WebClient
                Dim imageStream As System.IO.MemoryStream

                ' get path where web image is and load
                url = Trim(ImageURL)
                webClient = New System.Net.WebClient()
                imageStream = New System.IO.MemoryStream(webClient.DownloadData(url))

                ' display web image in picture box
                pb.Image = System.Drawing.Bitmap.FromStream(imageStream)
                Return True
            Else
                Using fs As New System.IO.FileStream(ImageURL, FileMode.Open, FileAccess.Read)
                    Using img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                        Dim oldImage As System.Drawing.Image = pb.Image
                        ' Copying into a new Bitmap detaches the image from the file stream, so
                        ' the file is released when the Using blocks end.
                        pb.Image = New System.Drawing.Bitmap(img)
                        ' The previous image is disposed only after the new one is assigned, so
                        ' the box never shows a disposed image.
                        If oldImage IsNot Nothing Then oldImage.Dispose()
                    End Using
                End Using
                Return True
            End If
        Catch ex As Exception
            Return False

        End Try
    End Function
    Public Function Web_Exist(ByVal dir As String) As Boolean
        Try
            Using webControl As New System.Windows.Forms.WebBrowser()
            webControl.Url = New Uri(dir)

            ' Delay calls DoEvents, which lets the browser load the page during the wait.
            Delay(3)


            Dim doc As mshtml.IHTMLDocument2 = CType(webControl.Document.DomDocument, mshtml.IHTMLDocument2)

            ' Any page whose body HTML contains the text 404 counts as missing, as does any
            ' exception.
            If doc.body.innerHTML.Contains("404") Then
                Return False
            End If

            Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
    Sub Delay(ByVal dblSecs As Double)
        Const OneSec = 1.0# / (60.0# * 24.0# * 60.0#)
        Dim dblWaitTil As Date
        Now.AddSeconds(OneSec)
        dblWaitTil = Now() _
            .AddSeconds(OneSec).AddSeconds(dblSecs)

        ' Busy-waits while pumping UI messages; Delay(3) returns once Now passes the start time
        ' plus just over three seconds.
        Do Until Now > dblWaitTil
            Application.DoEvents()
        Loop

    End Sub
    ''' <summary>
    ''' Only tests for a non-Nothing reference; it does not check whether the form is open.
    ''' </summary>
    Public Function IsLoaded(ByVal strFrmName As Form) As Boolean

        If strFrmName Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Sub cmdkill(ByVal filename As String)
        Kill(filename)

    End Sub

    Public Function Key_Num(ByVal Marca As String) As Integer

        Dim im As Integer = 0
        Dim Def_Mar As Integer = 0
        ' An exact match returns at once, while the fallback index keeps the last matching default
        ' photo seen; with no match at all the result is 0.
        For im = 0 To PhotoListName.Length - 1
            If (NZ(Marca, "DORVANEX").ToString & ".BMP").ToUpper = PhotoListName(im) Then
                Return im
            End If
            If QuabeRo.Utilitarios.Model = "LAGAS" Or QuabeRo.Utilitarios.Model = "NAGAS" Then
                If "SIN MARCA.BMP" = PhotoListName(im) Or "WHITE FLAG.BMP" = PhotoListName(im) Then
                    Def_Mar = im
                End If

            ElseIf QuabeRo.Utilitarios.Model = "CLSUPER" Or QuabeRo.Utilitarios.Model = "JPCST" Then
                If "SUPER.BMP" = PhotoListName(im) Then
                    Def_Mar = im
                End If
            End If
        Next
        Return Def_Mar

    End Function

    Public Sub REFRES_TACTIC_TREE()
        Dim Frms As Integer
        ' Only the first form found with this name, scanning from the end of OpenForms, is
        ' reloaded, and nothing happens if none is open.
        For Frms = My.Application.OpenForms.Count - 1 To 0 Step -1
            If My.Application.OpenForms(Frms).Name = "Ejecutar_Estrategia" Then
                Dim REF_FRM As Ejecutar_Estrategia = CType(My.Application.OpenForms(Frms), Ejecutar_Estrategia)
                REF_FRM.Load_Tree("TACTIC_DATE") 'Recargar tree
                Exit For
            End If

        Next
    End Sub

    Public Function Isnothing(ByVal S As Object, ByVal Def As Object) As Object
        ' With late-bound comparison, values VB treats as equal to Nothing, such as zero, also
        ' yield Def.
        If S = Nothing Then
            Isnothing = Def
        Else
            Isnothing = S
        End If
    End Function


End Module
