''' <summary>
''' About dialog that fills its labels, logo and description box from the application's assembly
''' info when it loads. It also lets the user close it, open the vendor site, or open a history text
''' file kept beside the executable. Two Load handlers respond to the same form Load event and fill
''' separate sets of controls from the same info. The description box also reports working-set
''' memory and the full name of every loaded assembly.
''' </summary>
Public Class AboutBox_TorriLin

    Private Sub AboutBox_TorriLin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Label_Title.Text = My.Application.Info.Title
        Label_Author.Text = My.Application.Info.CompanyName
        Label_version.Text = "Version: " & My.Application.Info.Version.ToString
        Label_c.Text = My.Application.Info.Copyright
        LinkLabel_Site.Text = "Visit vendor.example"
        Me.Text = "About " & My.Application.Info.Title
        PictureBox_Logo.Image = My.Resources.Portfolio256
        ' WorkingSet is in bytes and is divided twice by 1024 to give megabytes, rounded to two
        ' decimals; for example, 52,428,800 bytes shows as 50MB.
        RichTextBox_Descr.Text = My.Application.Info.Description & vbCrLf & "Memory used: " & Math.Round(My.Application.Info.WorkingSet / 1024 / 1024, 2) & "MB" & vbCrLf & vbCrLf & _
            "Warning: This computer program is protected by copyright law and international treaties. Unauthorized reproduction or distribution of this program, or any portion of it, may result in severe civil and criminal penalties, and will be prosecuted to the maximum extent possible under the law." & vbCrLf & vbCrLf & "Assemlies loaded:"
        Dim u As String = ""
        ' Each assembly name is prefixed with a line break, so every entry lands on its own line
        ' under the heading.
        For Each ma As System.Reflection.Assembly In My.Application.Info.LoadedAssemblies
            u = u & vbCrLf & ma.FullName
        Next
        RichTextBox_Descr.Text &= u
    End Sub

    Private Sub LinkLabel_Site_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_Site.LinkClicked
        Process.Start("http://vendor.example")
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Me.Close()
    End Sub

    Private Sub Button_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Info.Click
        ' The existence check means the button does nothing when the file is absent. When it is
        ' present, the shell opens it with its associated program.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\History.txt") Then
            Process.Start(My.Application.Info.DirectoryPath & "\History.txt")
        End If
    End Sub

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format(System.Globalization.CultureInfo.CurrentCulture, "Version {0}", My.Application.Info.Version.ToString())
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description

    End Sub
End Class
