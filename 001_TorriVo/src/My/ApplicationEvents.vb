Namespace My
    ' The start: before the main window loads, it sets what DORVANEXBrowser_Load reads before
    ' setting it, and the user values that the sign-in once set, from the program's settings.
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ApplicationName = My.Application.Info.Title
            Language = My.Settings.Setting_Language
            Logos_Dir = IO.Path.Combine(My.Application.Info.DirectoryPath, My.Settings.Logos_Dir) & IO.Path.DirectorySeparatorChar

            ApplicationEmpresaUser = My.Settings.User_Empresa
            UserID = My.Settings.User_ID
            ApplicationUserPassword = My.Settings.User_Password
        End Sub

    End Class
End Namespace
