''' <summary>
''' Checks the Update menu item against a version file written into Temp and given as a file URI.
''' CheckFromMenu queues a click on the named button before the blocking menu click, so the box text
''' lands in Messages.
''' </summary>
Public Class UpdateTests
    Inherits UiTest

    Private Sub CheckFromMenu(address As String, button As String)
        Settings("UpdateAddress") = address
        Using form As New TaskDoctor.Form_Main
            Answer(Click(button))
            form.ToolStripMenuItem_Upd.PerformClick()
        End Using
    End Sub

    Private Function VersionFile(version As String) As String
        Dim file As String = Path.Combine(Temp, "version.txt")
        IO.File.WriteAllText(file, version & vbLf)
        Return New Uri(file).AbsoluteUri
    End Function

    <Fact>
    Public Sub ANewerVersionIsOfferedForDownload()
        CheckFromMenu(VersionFile("1.2.0.0"), "No")
        Assert.Equal(1, Messages.Count)
        Assert.Contains("newer version of TaskDoctor (1.2.0.0)", Messages(0))
    End Sub

    <Fact>
    Public Sub TheSameVersionIsUpToDate()
        CheckFromMenu(VersionFile("1.0.0.0"), "OK")
        Assert.Contains("up to date", Messages.Single())
    End Sub

    <Fact>
    Public Sub AnAddressThatAnswersNothingCouldNotBeChecked()
        ' A connection to port 1 on loopback normally fails, which leads to this message.
        CheckFromMenu("http://127.0.0.1:1/version.txt", "OK")
        Assert.Contains("Could not check for updates", Messages.Single())
    End Sub

End Class
