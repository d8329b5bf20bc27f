''' <summary>
''' The program's about box: product, version, copyright and company from the assembly, with
''' the market that is open. endLoadFormShowDialog styles it but leaves its texts untranslated,
''' and a market switch leaves it open.
''' </summary>
Public Class DORVANEXAboutBox

    Private Sub DORVANEXAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
        LabelCopyright.Text = My.Application.Info.Copyright
        LabelCompanyName.Text = My.Application.Info.CompanyName
        TextBoxDescription.Text = My.Application.Info.Description & vbCrLf & "Market: " & Market_Name & vbCrLf & "Model: " & Model
        Call endLoadFormShowDialog(Me, DorvanexStyle1, components)
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
