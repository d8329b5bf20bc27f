' Clicking Button1 sends the text of TextBox1 through BingTranslate, which calls the
' TranslatorService1 client and writes the result into TextBox2, while btnClose closes the form. A
' failure inside BingTranslate is shown in a message box and yields vbNullString, so TextBox2 is
' set to empty text rather than keeping the previous result.
Imports System.Net
Public Class LanguageTranslator
    ''' <summary>
    ''' Passed as the first argument of each Translate call.
    ''' </summary>
    Private Const BingAppId As String = "YOUR_BING_APP_ID"

    Private Function BingTranslate(Input As String, FromLanguage As String, ToLanguage As String) As String
        Dim wc As WebClient = New WebClient()
        Dim creds As ICredentials = New NetworkCredential()

        Dim BingSourceLanguage = "ja"
        Dim BingTargetLanguage = "en"
        Dim bingservice As TranslatorService1.LanguageServiceClient = Nothing
        Try

            ' Sets the proxy of wc to the current user's default credentials.
            creds = CredentialCache.DefaultCredentials
            wc.Proxy.Credentials = creds

            bingservice = New TranslatorService1.LanguageServiceClient()

            ' The language codes sent are the ja and en locals, not the method's FromLanguage and
            ' ToLanguage arguments.
            Dim translatedText As String = bingservice.Translate(BingAppId, Input, BingSourceLanguage, BingTargetLanguage)
            Return translatedText
        Catch ex As Exception
            ' The message ends with the type and method name, e.g.
            ' "TorriVo.LanguageTranslator.BingTranslate".
            MessageBox.Show(String.Format("{0}{1}{2}.{3}", ex.Message, vbCrLf, System.Reflection.MethodBase.GetCurrentMethod().ReflectedType, System.Reflection.MethodBase.GetCurrentMethod().Name), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return vbNullString
        Finally
            If (Not (wc) Is Nothing) Then
                wc.Dispose()
                wc = Nothing
            End If
            If bingservice IsNot Nothing Then
                Try
                    ' Close can throw when the channel is faulted. Abort then releases the channel
                    ' without a graceful shutdown.
                    bingservice.Close()
                Catch
                    bingservice.Abort()
                End Try
            End If
        End Try
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' BingTranslate catches its own errors, so this Catch only sees failures outside that
            ' method, such as setting TextBox2.Text.
            TextBox2.Text = BingTranslate(TextBox1.Text, "ja", "en")
        Catch ex As Exception
            MessageBox.Show(String.Format("{0}{1}{2}.{3}", ex.Message, vbCrLf, System.Reflection.MethodBase.GetCurrentMethod().ReflectedType, System.Reflection.MethodBase.GetCurrentMethod().Name), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(String.Format("{0}{1}{2}.{3}", ex.Message, vbCrLf, System.Reflection.MethodBase.GetCurrentMethod().ReflectedType, System.Reflection.MethodBase.GetCurrentMethod().Name), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
