Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets a fresh copy of the sample task store (stubs/sample/Tasks), the sample groups,
''' settings that point at this machine, and answers for the dialogs that it opens.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected Shared ReadOnly Repo As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    ''' <summary>The sample files of stubs/make-files.sh, made once for the whole run.</summary>
    Protected Shared ReadOnly Files As New Lazy(Of String)(AddressOf MakeFiles)
    Protected ReadOnly Temp As String = Path.Combine(Path.GetTempPath(), "taskdoctor-test-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly Store As String = Path.Combine(Temp, "Tasks")
    ''' <summary>The texts of the message boxes that were answered.</summary>
    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly opened As New List(Of Form)
    Private ReadOnly pending As New Queue(Of Action(Of Form))
    Private timer As Timer

    Protected Sub New()
        FileIO.FileSystem.CopyDirectory(Path.Combine(Repo, "stubs", "sample", "Tasks"), Store)
        Environment.SetEnvironmentVariable("TASKDOCTOR_TASKS", Store)
        Environment.SetEnvironmentVariable("TASKDOCTOR_GROUPS", Path.Combine(Repo, "stubs", "sample", "groups.txt"))
        Settings("UpdateAddress") = New Uri(Path.Combine(Repo, "stubs", "version.txt")).AbsoluteUri
        Settings("VTApiKey") = ""
    End Sub

    Friend Shared ReadOnly Property Settings As TaskDoctor.My.MySettings
        Get
            Return TaskDoctor.My.MySettings.Default
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        timer?.Dispose()
        opened.ForEach(Sub(f) f.Dispose())
        Directory.Delete(Temp, True)
    End Sub

    ''' <summary>A main window, created and shown as the program does it.</summary>
    Protected Function NewMain() As TaskDoctor.Form_Main
        Dim form As New TaskDoctor.Form_Main
        opened.Add(form)
        Answer()
        form.Show()
        Return form
    End Function

    Protected Sub ClearStore()
        Directory.Delete(Store, True)
        Directory.CreateDirectory(Store)
    End Sub

    ''' <summary>Writes a task into the store's root folder that runs the file.</summary>
    Protected Sub AddTask(name As String, file As String)
        IO.File.WriteAllText(Path.Combine(Store, name), "<Task xmlns=""http://schemas.microsoft.com/windows/2004/02/mit/task""><RegistrationInfo><Author>test</Author></RegistrationInfo>" &
            "<Actions><Exec><Command>" & file.Replace("/", "\") & "</Command></Exec></Actions></Task>")
    End Sub

    Private Shared Function MakeFiles() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "taskdoctor-test-files")
        Dim info As New ProcessStartInfo("bash", String.Join(" ", {Path.Combine(Repo, "stubs", "make-files.sh"), folder, GetType(TaskDoctor.Form_Main).Assembly.Location}.Select(Function(a) """" & a & """"))) With {.UseShellExecute = False}
        Process.Start(info).WaitForExit()
        Return folder
    End Function

    ''' <summary>Clicks Scan now and waits until the list is filled.</summary>
    Protected Sub Scan(form As TaskDoctor.Form_Main)
        form.Button_Scan.PerformClick()
        WaitFor(Function() form.ListView_Main.Items.Count > 0)
    End Sub

    Protected Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim deadline As DateTime = DateTime.Now.AddSeconds(30)
        While Not condition() AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.True(condition(), "timed out")
    End Sub

    Protected Shared Function Row(form As TaskDoctor.Form_Main, name As String) As ListViewItem
        Return form.ListView_Main.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(i) i.Text = name)
    End Function

    Protected Shared Sub SelectRows(form As TaskDoctor.Form_Main, ParamArray names As String())
        For Each item As ListViewItem In form.ListView_Main.Items
            item.Selected = names.Contains(item.Text)
        Next
    End Sub

    ''' <summary>Answers the modal dialogs that open from now on, one answer each, in order, from a
    ''' timer that runs inside their modal loops. A dialog with no answer left, or left open after its
    ''' answer, is closed and noted.</summary>
    Protected Sub Answer(ParamArray answers As Action(Of Form)())
        answers.ToList().ForEach(AddressOf pending.Enqueue)
        If timer IsNot Nothing Then Return
        Dim seen As New List(Of Form)
        timer = New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each stuck As Form In seen.Where(Function(f) f.Visible).ToArray()
                                       Messages.Add("Dialog left open: " & stuck.Text)
                                       stuck.Close()
                                   Next
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f))
                                   If dialog Is Nothing Then Return
                                   seen.Add(dialog)
                                   If pending.Count > 0 Then
                                       pending.Dequeue()(dialog)
                                   Else
                                       Messages.Add("Unexpected dialog: " & dialog.Text)
                                       dialog.Close()
                                   End If
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Keeps the message box's text and clicks its button of that text.</summary>
    Protected Function Click(button As String) As Action(Of Form)
        Return Sub(dialog)
                   Messages.Add(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog))
                   Press(dialog, button)
               End Sub
    End Function

    ''' <summary>Types the text into the dialog's first text box and clicks OK.</summary>
    Protected Shared Function Type(text As String) As Action(Of Form)
        Return Sub(dialog)
                   AllControls(dialog).OfType(Of TextBox)().First().Text = text
                   Press(dialog, "OK")
               End Sub
    End Function

    Protected Shared Sub Press(dialog As Form, button As String)
        AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
    End Sub

    Protected Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

End Class
