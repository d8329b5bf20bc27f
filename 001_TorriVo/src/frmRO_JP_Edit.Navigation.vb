' Lets the user step the store attribute form to the previous or next outlet by OUTL_ID, and
' translate the comment box from Japanese to English. Both step buttons load one neighbouring OUTL
' row, update the shared myOutlID and the header, then call Fill_Form and Set_Error_Mesages.
' Double-clicking TextBox73 sends its text to a translator service client and then to a web
' request, and shows both results together.
Imports BCGbd.BD
Imports QuabeRo.Translations

Partial Public Class frmRO_JP_Edit
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox

    Const BingAppId As String = "YOUR_BING_APP_ID"

    Private Sub butDORVANEXPrevious_Click(sender As System.Object, e As System.EventArgs) Handles butDORVANEXPrevious.Click
        ' Fetches the nearest lower OUTL_ID; at the first store no row comes back and the form
        ' stays unchanged.
        Dim dtDORVANEX As DataTable = QueryView("SELECT * from OUTL Where OUTL_ID< " + myOutlID.ToString + " order by OUTL_ID desc limit 1 ;")
        If dtDORVANEX.Rows.Count > 0 Then
            myOutlID = dtDORVANEX.Rows(0)("OUTL_ID")
        Else
            Exit Sub
        End If
        Form_Header.Text = "STORE ATRIBUTES - " & myOutlID.ToString
        ' The new row is in place before Fill_Form and Set_Error_Mesages run, so both work on the
        ' newly chosen store.
        dt = dtDORVANEX
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
    End Sub

    Private Sub butDORVANEXNext_Click(sender As System.Object, e As System.EventArgs) Handles butDORVANEXNext.Click
        ' Mirrors the Previous handler with the nearest higher OUTL_ID, so the last store leaves
        ' the form unchanged.
        Dim dtDORVANEX As DataTable = QueryView("SELECT * from OUTL Where OUTL_ID> " + myOutlID.ToString + " order by OUTL_ID asc limit 1 ;")
        If dtDORVANEX.Rows.Count > 0 Then
            myOutlID = dtDORVANEX.Rows(0)("OUTL_ID")
        Else
            Exit Sub
        End If
        Form_Header.Text = "STORE ATRIBUTES - " & myOutlID.ToString
        dt = dtDORVANEX
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
    End Sub

    Private Sub TextBox73_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles TextBox73.MouseDoubleClick
        'translate comment
        Dim wc As New System.Net.WebClient
        Dim netCred As System.Net.ICredentials = New System.Net.NetworkCredential
        Dim mySource As String = "ja"
        Dim myDestination As String = "en"
        Dim myTranslation_Bing As String = ""
        Dim myTranslation_Google As String = ""
        Dim globalConf As TorriVo.TranslatorService1.LanguageServiceClient = Nothing

        Try
            netCred = System.Net.CredentialCache.DefaultCredentials
            wc.Proxy.Credentials = netCred

            ' The client is created inside Try so that Finally can abort it whether Translate
            ' succeeds or fails.
            globalConf = New TorriVo.TranslatorService1.LanguageServiceClient

            myTranslation_Bing = globalConf.Translate(BingAppId, TextBox73.Text, mySource, myDestination)
            globalConf.Close()


        Catch ex As Exception
            ' Shows the exception message followed by the declaring type and method name.
            MessageBox.Show(String.Format("{0}{1}{2}.{3}", ex.Message, vbCrLf, System.Reflection.MethodInfo.GetCurrentMethod.ReflectedType, System.Reflection.MethodInfo.GetCurrentMethod.Name), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Abort runs even after a successful Close.
            If globalConf IsNot Nothing Then
                globalConf.Abort()
            End If
            If wc IsNot Nothing Then
                wc.Dispose()
                wc = Nothing
            End If
        End Try

        ' Runs after the Bing attempt whether or not it failed; on an error the Bing text stays
        ' empty.
        myTranslation_Google = WRequest("http://translate.google.com/", "POST", TextBox73.Text)

        ' Style 64 is the information icon.
        MsgBox("Bing: " & vbNewLine & myTranslation_Bing & vbNewLine & vbNewLine & "Google: " & vbNewLine & myTranslation_Google, 64, "Comments translation:")

    End Sub

End Class
