''' <summary>
''' Asks for the user name and the key and stores them under HKEY_CURRENT_USER\ApplicationName
''' (spaces as "_"), values "Username" and "Key", where DORVANEXBrowser.verify2 reads them.
''' </summary>
Public Class frmLicense

    Private Sub frmLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = ApplicationName & " - Registration"
        txtUsername.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ApplicationName.Replace(" ", "_"), "Username", "")
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & ApplicationName.Replace(" ", "_"), "Username", txtUsername.Text.Trim)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & ApplicationName.Replace(" ", "_"), "Key", txtKey.Text.Trim)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
