Partial Class AboutBox_TorriLin

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format(System.Globalization.CultureInfo.CurrentCulture, "Version {0}", My.Application.Info.Version.ToString())
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        ' Every label reads from the assembly attributes at load time.
        Me.TextBoxDescription.Text = My.Application.Info.Description

    End Sub
End Class
