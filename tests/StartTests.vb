''' <summary>
''' Checks the start-up window, the About box, column sorting and File &gt; Exit. The tests use the
''' sample task store that UiTest copies for each test. A column click is raised by calling
''' ListView's protected OnColumnClick through reflection. The main form comes either from the
''' project's default instance, which the test closes itself, or from NewMain, which UiTest
''' disposes.
''' </summary>
Public Class StartTests
    Inherits UiTest

    <Fact>
    Public Sub MainFormOpensWithItsFiveColumns()
        ' The project's default form instance is not added to UiTest's opened list, so it is
        ' closed by hand at the end.
        Dim form As TaskDoctor.Form_Main = TaskDoctor.My.MyProject.Forms.Form_Main
        form.Show()
        Assert.Equal({"Task Name", "Status", "Last run", "VirusTotal Result", "Description"}, form.ListView_Main.Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Text))
        Assert.Equal("Details", form.ComboBox_View.SelectedItem)
        form.Close()
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTheAssemblyInformationInBothLayouts()
        Using about As New TaskDoctor.AboutBox_TorriLin
            about.Show()
            Assert.Equal("About TaskDoctor", about.Text)
            Assert.Equal("TorriLin", about.Label_Author.Text)
            Assert.Equal("Version: 1.0.0.0", about.Label_version.Text)
            Assert.Equal("Copyright (c) 2014 TorriLin", about.Label_c.Text)
            Assert.Matches("Memory used: [1-9][0-9.]*MB", about.RichTextBox_Descr.Text)
            Assert.Contains(GetType(TaskDoctor.Form_Main).Assembly.FullName, about.RichTextBox_Descr.Text)
            Assert.Equal("TaskDoctor", about.Controls.Find("LabelProductName", True)(0).Text)
            Assert.Equal("Version 1.0.0.0", about.Controls.Find("LabelVersion", True)(0).Text)
            Assert.StartsWith("TaskDoctor lists", about.Controls.Find("TextBoxDescription", True)(0).Text)
            Assert.NotNull(CType(about.Controls.Find("LogoPictureBox", True)(0), PictureBox).Image)
        End Using
    End Sub

    <Fact>
    Public Sub ClickingAColumnTwiceSortsOneWayThenTheOther()
        Dim form As TaskDoctor.Form_Main = NewMain()
        Scan(form)
        Dim click As Reflection.MethodInfo = GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Column 4 is Description. The lambda reads it anew on each call, so it always reflects
        ' the current order.
        Dim names As Func(Of String()) = Function() form.ListView_Main.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(4).Text).ToArray()

        click.Invoke(form.ListView_Main, {New ColumnClickEventArgs(4)})
        ' The current order is compared with a culture-sorted copy of itself. The first click must
        ' sort ascending and the second descending.
        Assert.Equal(names().OrderBy(Function(n) n, StringComparer.CurrentCulture), names())
        click.Invoke(form.ListView_Main, {New ColumnClickEventArgs(4)})
        Assert.Equal(names().OrderByDescending(Function(n) n, StringComparer.CurrentCulture), names())
    End Sub

    <Fact>
    Public Sub FileExitClosesTheMainWindow()
        Dim form As TaskDoctor.Form_Main = NewMain()
        ' Only visibility is checked. The form stays in opened and is disposed in UiTest.Dispose.
        form.ToolStripMenuItem_Exit.PerformClick()
        Assert.False(form.Visible)
    End Sub

End Class
