''' <summary>
''' Fills the product-name and version labels from the application's assembly information when the
''' dialog loads, and closes the dialog when OK is clicked.
''' </summary>
Public NotInheritable Class AboutBox关于

    Private Sub AboutBox关于_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The name and version come from the assembly information.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version)
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
