' Copies values from a template DataRow into the form's controls and translates a text box's
' Japanese content to English through two online services. getDataTemplate handles one control per
' call; each control's Tag names the row column it reads, and the control's type decides how the
' value is written. The translation handler calls Bing first, then Google, and shows both results
' together.
Option Explicit On

Imports System.Net

Imports BCGbd
Imports QuabeRo

Partial Public Class frmRO_JP
    Inherits TorriVo.frmParent

    ''' <summary>
    ''' Application id passed as the first argument of the Bing Translate call below.
    ''' </summary>
    Private Const BingAppId As String = "YOUR_BING_APP_ID"

    ''' <summary>
    ''' Reads the column named by the control's Tag and writes it according to the control's type;
    ''' controls of other types are left untouched.
    ''' </summary>
    Public Sub getDataTemplate(ByVal cntl As Control, ByVal Dr_template As DataRow)

        Try
            ' This test comes before the plain ComboBox test, so a ComboDORVANEX never reaches
            ' that branch.
            If TypeOf (cntl) Is ComboDORVANEX Then
                combo = CType(cntl, ComboDORVANEX)
                ' A DBNull column becomes 0, so SelectedValue is set to the string "0".
                combo.SelectedValue = CStr(IIf(IsDBNull(Dr_template(combo.Tag)), 0, Dr_template(combo.Tag)))
            ElseIf TypeOf (cntl) Is System.Windows.Forms.ComboBox Then
                comboBox_ = CType(cntl, System.Windows.Forms.ComboBox)
                comboBox_.Text = NZ(Dr_template(comboBox_.Tag), 0)
            ElseIf TypeOf (cntl) Is TextBox Then
                ' A Tag of just "#" or empty skips the text box.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                        ' Tag "#Qty" reads column "Qty"; any non-null value, even an empty string,
                        ' overwrites the text.
                        If Not IsDBNull(Dr_template(Microsoft.VisualBasic.Right(cntl.Tag, Microsoft.VisualBasic.Len(cntl.Tag) - 1))) Then cntl.Text = Dr_template(Microsoft.VisualBasic.Right(cntl.Tag, Microsoft.VisualBasic.Len(cntl.Tag) - 1))
                    Else
                        Dim cmp As Boolean = Not IsDBNull(Dr_template(cntl.Tag))
                        ' A blank or whitespace-only value keeps the text box's current text.
                        If cmp And (NZ(Dr_template(cntl.Tag), "").ToString.Trim.Length <> 0) Then
                            cntl.Text = Dr_template(cntl.Tag)
                        End If
                    End If
                End If
            ElseIf TypeOf (cntl) Is CheckBox Then
                myCheckbox = CType(cntl, CheckBox)
                ' Only a value equal to 1 checks the box; every other value unchecks it.
                If NZ(Dr_template(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            ElseIf TypeOf (cntl) Is RadioButton Then
                myRadioButton = CType(cntl, RadioButton)
                If myRadioButton.Tag <> "" Then
                    'preguntar por todo los tag q tengan asterisco
                    If myRadioButton.Tag.ToString().Substring(0, 1) = "*" Then
                        ' Starred tags leave the button as it is and never read the row.
                        Exit Sub
                    End If
                    If NZ(Dr_template(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' A missing column raises here; the tag is appended to the message and the method
            ' returns, so the caller can go on with other controls.
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub

    Private Sub TextBox73_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)


        Dim wc As WebClient = New WebClient
        Dim loginCredentials As ICredentials = New NetworkCredential

        Dim fromlanguage As String = "ja"
        Dim tolanguage As String = "en"

        Dim translatedText As String = ""
        Dim translatedText_1 As String = ""

        Try
            loginCredentials = CredentialCache.DefaultCredentials
            wc.Proxy.Credentials = loginCredentials
            Dim client As New TranslatorService1.LanguageServiceClient()
            Try
                translatedText = client.Translate(BingAppId, TextBox73.Text, fromlanguage, tolanguage)
                ' Close on success; on failure Abort ends the channel without a graceful close,
                ' and the rethrow reaches the outer handler.
                client.Close()
            Catch
                client.Abort()
                Throw
            End Try
        Catch ex As Exception
            ' Shows the error with the declaring type and method name.
            MessageBox.Show(String.Format("{0}{1}{2}.{3}", ex.Message, vbCrLf, System.Reflection.MethodBase.GetCurrentMethod().ReflectedType, System.Reflection.MethodBase.GetCurrentMethod().Name), "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            If Not (wc Is Nothing) Then
                wc.Dispose()
                wc = Nothing
            End If
        End Try

        ' Runs even when the Bing call failed, in which case its text stays empty.
        translatedText_1 = WRequest("http://translate.google.com/", "POST", TextBox73.Text)
        MsgBox("Bing: " & vbNewLine & translatedText & vbNewLine & vbNewLine & "Google: " & vbNewLine & translatedText_1, MsgBoxStyle.Information, "Comments translation:")


    End Sub

End Class
