''' <summary>
''' Info: the program's title, version, company and description, from the assembly.
''' </summary>
Public NotInheritable Class AboutBox1

    ''' <summary>
    ''' Every label is read at load time from the assembly's attributes through My.Application.Info,
    ''' so the box shows whatever the project's assembly information holds.
    ''' </summary>
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Informazioni su " & My.Application.Info.Title
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = "Versione " & My.Application.Info.Version.ToString()
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
