Imports System.Net

Public Class VirusTotalTests
    Inherits UiTest

    Private ReadOnly service As HttpListener

    Public Sub New()
        ClearStore()
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        ' Port 0 lets the system pick a free port. The probe is then stopped, and that port is
        ' handed to the stub.
        probe.Stop()
        ' The stub accepts only "test-key". Each test sets the program's key through ScanWithKey,
        ' which decides whether requests pass.
        service = VirusTotalStub.VirusTotalService.Start(port, "test-key")
        Settings("VTApiAddress") = "http://127.0.0.1:" & port & "/vtapi/v2/"
        AddTask("Eicar", Path.Combine(Files.Value, "eicar.exe"))
        AddTask("Clean", Path.Combine(Files.Value, "unsigned.exe"))
    End Sub

    ''' <summary>
    ''' NewMain has already started the answer timer, so the given answers are only queued. The
    ''' listener is stopped after the scan, before the rows are asserted.
    ''' </summary>
    Private Function ScanWithKey(key As String, ParamArray answers As Action(Of Form)()) As TaskDoctor.Form_Main
        Settings("VTApiKey") = key
        Dim form As TaskDoctor.Form_Main = NewMain()
        Answer(answers)
        form.CheckBox_MS.Checked = True
        form.CheckBox_VT.Checked = True
        Scan(form)
        service.Stop()
        Return form
    End Function

    <Fact>
    Public Sub ScanShowsHowManyEnginesFlaggedEachFile()
        AddTask("Missing", Path.Combine(Files.Value, "missing.exe"))
        ' The copy under a .cmd name has the same content and must get the same result as Eicar.
        File.Copy(Path.Combine(Files.Value, "eicar.exe"), Path.Combine(Temp, "eicar.cmd"))
        AddTask("Script", Path.Combine(Temp, "eicar.cmd"))
        Dim form As TaskDoctor.Form_Main = ScanWithKey("test-key")
        ' The stub reports 3 engines for this file.
        Assert.Equal("Reported as infected by 3 antivirus engines", Row(form, "Eicar").SubItems(3).Text)
        Assert.Equal(Color.DarkRed, Row(form, "Eicar").SubItems(3).BackColor)
        Assert.Equal("No infection", Row(form, "Clean").SubItems(3).Text)
        Assert.True(Row(form, "Clean").Font.Underline)
        Assert.Equal("File not found", Row(form, "Missing").SubItems(3).Text)
        Assert.Equal("Reported as infected by 3 antivirus engines", Row(form, "Script").SubItems(3).Text)
    End Sub

    <Fact>
    Public Sub AWrongKeyIsRefusedAndTheScanGoesOn()
        ' One refusal box is expected for each of the two tasks, and each is answered with OK.
        ' Both rows must still be listed afterwards.
        Dim form As TaskDoctor.Form_Main = ScanWithKey("wrong-key", Click("OK"), Click("OK"))
        Assert.Equal(2, Messages.Count)
        Assert.All(Messages, Sub(message) Assert.Contains("403", message))
        Assert.Equal(2, form.ListView_Main.Items.Count)
    End Sub

End Class

Public Class VirusTotalKeyTests
    Inherits UiTest

    <Fact>
    Public Sub CheckingVirusTotalWithoutAKeyAsksForOne()
        Dim form As TaskDoctor.Form_Main = NewMain()
        form.CheckBox_MS.Checked = True
        ' The answers are, in order: Yes to the prompt for a key, the key typed into the input
        ' box, and OK to the box that follows. That gives 2 Messages from this part.
        Answer(Click("Yes"), Type("my-key"), Click("OK"))
        form.CheckBox_VT.Checked = True
        Assert.Equal("my-key", Settings.VTApiKey)
        Assert.True(form.CheckBox_VT.Checked)

        form.CheckBox_VT.Checked = False
        Settings("VTApiKey") = ""
        ' An empty key leaves the box unchecked and the setting empty. Its Yes adds the third
        ' Messages entry.
        Answer(Click("Yes"), Type(""))
        form.CheckBox_VT.Checked = True
        Assert.False(form.CheckBox_VT.Checked)
        Assert.Equal("", Settings.VTApiKey)
        Assert.Equal(3, Messages.Count)
    End Sub

    <Fact>
    Public Sub TheKeyCanBeChangedFromTheToolsMenu()
        Settings("VTApiKey") = "old-key"
        Dim form As TaskDoctor.Form_Main = NewMain()
        Answer(Sub(box)
                   ' The input box must open with the current key already filled in, before the
                   ' new one is typed.
                   Assert.Equal("old-key", AllControls(box).OfType(Of TextBox)().First().Text)
                   Type("new-key")(box)
               End Sub, Click("OK"))
        form.ToolStripMenuItem_APIKey.PerformClick()
        Assert.Equal("new-key", Settings.VTApiKey)
        Assert.Contains("saved", Messages.Single())
    End Sub

End Class
