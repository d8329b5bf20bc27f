''' <summary>
''' Changes the password of the signed-in user. The program's start reads ApplicationUserPassword
''' from the settings (User_Password); this form checks the current password against it, saves
''' the new one there and sets the global, so the inactivity check asks for the new one at once.
''' </summary>
Public Class frmChangePassword
    Private myUserId As Integer

    Public Sub setUserId(ByVal id As Integer)
        myUserId = id
    End Sub

    Private Sub frmChangePassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Translated_Str(Me.Text)
        Call endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txtOldPassword.Text <> ApplicationUserPassword Then
            MsgBox(Translated_Str("Wrong password"))
            Exit Sub
        End If
        If txtNewPassword.Text <> txtConfirmPassword.Text Then
            MsgBox(Translated_Str("The new password and its confirmation differ"))
            Exit Sub
        End If

        My.Settings.User_Password = txtNewPassword.Text
        My.Settings.Save()
        ApplicationUserPassword = txtNewPassword.Text

        MsgBox(Translated_Str("Password changed"))
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
