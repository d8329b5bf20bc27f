' Sends a translation request over HTTP and scrapes the translated text out of the HTML page that
' comes back. WRequest builds the request and, for POST, writes a form body carrying the source
' text with Japanese as the source language and English as the target. It then reads the response,
' cuts out the text between two fixed HTML markers and strips the tags. Any failure, including a
' missing marker, is returned as a message string instead of being thrown.
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.IO
Module Translations

    Public Function WRequest(ByVal URL As String, ByVal method As String, ByVal Trans_Strg As String) As String
        Dim sreader As StreamReader
        Dim responseData As String = ""
        Try

            Dim spellIntervalStart As Integer
            Dim spellIntervalEnd As Integer

            Dim requestSpell As String
            Dim requestData As String

            Dim encoding As UTF8Encoding
            Dim postDataToBytes As Byte()
            Dim postDataStatus As String
            Dim requestStream As Stream

            Dim IsoLang As String
            Dim resp As HttpWebResponse

            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(URL), HttpWebRequest)
            request.Accept = "*/*"
            request.AllowAutoRedirect = True
            request.UserAgent = "Mozilla/5.0 (Windows; U; Windows NT 6.0; en-US; rv:1.9.2.2) Gecko/20100316 Firefox/3.6.2 (.NET CLR 3.5.30729)"
            ' Timeout is in milliseconds, so a request gives up after 60 seconds.
            request.Timeout = 60000
            request.Method = method

            ' Only the POST branch sends Trans_Strg, so with any other method the text argument is
            ' ignored.
            If request.Method = "POST" Then
                request.ContentType = "application/x-www-form-urlencoded"

                encoding = New UTF8Encoding()
                IsoLang = "en"

                ' Create the data for the POST command
                postDataStatus = String.Format("js=y&prev=_t&hl=ja&ie=UTF-8&layout=1&eotf=1&text={0}+&file=&sl=ja&tl=" + IsoLang, Uri.EscapeDataString(Trans_Strg))

                ' CONVERT THIS TO a byte array
                postDataToBytes = encoding.GetBytes(postDataStatus)

                ' ContentLength has to be set before GetRequestStream is opened, and it must be
                ' the UTF-8 byte count rather than the character count, since each Japanese
                ' character takes several bytes.
                request.ContentLength = postDataToBytes.Length


                requestStream = request.GetRequestStream()
                requestStream.Write(postDataToBytes, 0, postDataToBytes.Length)
                requestStream.Close()
            End If
            resp = DirectCast(request.GetResponse(), HttpWebResponse)

            ' Get response stream.

            If resp.StatusCode = HttpStatusCode.OK Then

                sreader = New StreamReader(resp.GetResponseStream())

                responseData = sreader.ReadToEnd()

            End If
            resp.Close()

            ' If the start marker is absent, IndexOf gives -1 and Substring(-1) throws, so the
            ' Catch returns an error message; the same happens when the status was not OK and
            ' responseData stayed empty.
            spellIntervalStart = responseData.IndexOf("onmouseout=""this.style.backgroundColor='#fff'")
            requestSpell = responseData.Substring(spellIntervalStart)
            spellIntervalEnd = requestSpell.IndexOf("</span></span></div></div><div id=spell-place-holder style=""display:none""></div><div id=gt-res-tools>")
            requestData = requestSpell.Substring(0, spellIntervalEnd)
            responseData = requestData.Replace("onmouseout=""this.style.backgroundColor='#fff'"">", "")

            responseData = Regex.Replace(responseData, "<[^>]*>", "")
            responseData = Regex.Replace(responseData, "<span title=[^>]*'""", "")

        Catch ex As Exception

            ' Some error ocurred.

            responseData = "An error occurred: " + ex.Message

        End Try

        ' Callers get either the cleaned text or a string beginning "An error occurred: ", never
        ' an exception, so they must check the prefix to tell the two apart.
        Return responseData
    End Function

End Module
