''' <summary>
''' Drives the task actions of the main window against the copied sample store: scanning, filtering,
''' enable, disable, run, edit, delete, export, import and add. Each action test scans, selects rows
''' with SelectRows, clicks a menu item and then usually scans again. The rescan reads the store
''' anew, so the result is checked there and not only on the row. Dialog answers are queued with
''' Answer before the click, because PerformClick blocks inside the modal dialog until the timer
''' answers it.
''' </summary>
Public Class TaskJobTests
    Inherits UiTest

    ''' <summary>
    ''' The char is widened to a one-character string, which group headers start with.
    ''' </summary>
    Private ReadOnly Separator As String = Path.DirectorySeparatorChar

    <Fact>
    Public Sub ScanListsEveryTaskGroupedByFolder()
        Dim form As TaskDoctor.Form_Main = NewMain()
        form.CheckBox_Groups.Checked = True
        Scan(form)
        ' The sample store holds eight tasks across the root and its subfolders.
        Assert.Equal(8, form.ListView_Main.Items.Count)
        Dim cleanup As ListViewItem = Row(form, "Cleanup")
        ' Cleanup has never run, so its Last run is Date.MinValue formatted by CStr in the current
        ' culture. "-" fills the VirusTotal column when that check is off.
        Assert.Equal({"Cleanup", "Disabled", CStr(Date.MinValue), "-", "Removes old log files"}, cleanup.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
        Assert.Equal("Ready", Row(form, "Update").SubItems(1).Text)
        Assert.Equal(Separator & "Vendor", cleanup.Group.Header)
        Assert.Equal(Separator & "Microsoft", Row(form, "Disk Cleanup").Group.Header)
        ' Tasks in the store's root folder get no group. Subfolder tasks get the separator
        ' followed by the folder name.
        Assert.Null(Row(form, "Nightly Backup").Group)
        Assert.True(form.ListView_Main.ShowGroups)
    End Sub

    <Fact>
    Public Sub IgnoreMicrosoftTasksLeavesThemOut()
        Dim form As TaskDoctor.Form_Main = NewMain()
        form.CheckBox_MS.Checked = True
        Scan(form)
        ' The count is 8 sample tasks minus the 2 Microsoft ones.
        Assert.Equal(6, form.ListView_Main.Items.Count)
        Assert.Null(Row(form, "Defender Scan"))
        Assert.Null(Row(form, "Disk Cleanup"))
    End Sub

    <Fact>
    Public Sub EnableStaysAfterARescan()
        Dim form As TaskDoctor.Form_Main = NewMain()
        Scan(form)
        ' SelectRows selects the named rows and deselects all others, so the menu acts on exactly
        ' these.
        SelectRows(form, "Cleanup")
        form.ToolStripMenuItem_Enable.PerformClick()
        Assert.Equal("Ready", Row(form, "Cleanup").SubItems(1).Text)
        Scan(form)
        Assert.Equal("Ready", Row(form, "Cleanup").SubItems(1).Text)

        ' Ctrl+E in the list is Enable's shortcut, not Exit's: the window stays open.
        Dim key As Message = Message.Create(form.ListView_Main.Handle, &H100, New IntPtr(Keys.E), IntPtr.Zero)
        ' ProcessCmdKey is protected, so it is invoked through reflection on the list with
        ' Control+E as the key data.
        GetType(Control).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.ListView_Main, {key, Keys.Control Or Keys.E})
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub DisableStaysAfterARescan()
        Dim form As TaskDoctor.Form_Main = NewMain()
        Scan(form)
        SelectRows(form, "Update")
        form.ToolStripMenuItem_Disable.PerformClick()
        Assert.Equal("Disabled", Row(form, "Update").SubItems(1).Text)
        Scan(form)
        Assert.Equal("Disabled", Row(form, "Update").SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub RunNowShowsANewLastRunAfterARescan()
        Dim form As TaskDoctor.Form_Main = NewMain()
        Scan(form)
        SelectRows(form, "Repair")
        form.ToolStripMenuItem_Run.PerformClick()
        Scan(form)
        ' Only the date part is compared, so the time that Run now sets does not matter.
        Assert.Equal(Date.Today, CDate(Row(form, "Repair").SubItems(2).Text).Date)
    End Sub

    <Fact>
    Public Sub EditChangesTheDescription()
        Dim form As TaskDoctor.Form_Main = NewMain()
        Scan(form)
        SelectRows(form, "Repair")
        Answer(Type("Repairs everything"))
        form.ToolStripMenuItem_Edit.PerformClick()
        Scan(form)
        Assert.Equal("Repairs everything", Row(form, "Repair").SubItems(4).Text)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTasksOfTheRootAndOfASubFolder()
        Dim form As TaskDoctor.Form_Main = NewMain()
        Scan(form)
        SelectRows(form, "Nightly Backup", "Update")
        form.ToolStripMenuItem_Del.PerformClick()
        ' The list may shrink after the click returns. WaitFor polls for 8 minus 2 rows, for up to
        ' 30 seconds.
        WaitFor(Function() form.ListView_Main.Items.Count = 6)
        Assert.Null(Row(form, "Update"))
        Assert.False(File.Exists(Path.Combine(Store, "Nightly Backup")))
        ' A root task is a file directly in Store, and a subfolder task is a file under its
        ' folder. The untouched Cleanup beside Update must remain.
        Assert.False(File.Exists(Path.Combine(Store, "Vendor", "Update")))
        Assert.True(File.Exists(Path.Combine(Store, "Vendor", "Cleanup")))
    End Sub

    <Fact>
    Public Sub ExportWritesAFilePerSelectedTask()
        Dim form As TaskDoctor.Form_Main = NewMain()
        Scan(form)
        SelectRows(form, "Update", "Disk Cleanup")
        Answer(Sub(dialog)
                   Dim tree As Control = AllControls(dialog).First(Function(c) c.GetType().Name = "FolderBrowserTreeView")
                   ' The tree control's private parentDialog field leads back to the
                   ' FolderBrowserDialog. Its SelectedPath is set to Temp before OK is pressed, so
                   ' the export writes there.
                   CType(tree.GetType().GetField("parentDialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(tree), FolderBrowserDialog).SelectedPath = Temp
                   Press(dialog, "OK")
               End Sub)
        form.ToolStripMenuItem_Export.PerformClick()
        Assert.Contains("trusted.exe", File.ReadAllText(Path.Combine(Temp, "Update.xml")))
        Assert.Contains("cleanmgr.exe", File.ReadAllText(Path.Combine(Temp, "Disk Cleanup.xml")))
    End Sub

    <Fact>
    Public Sub ImportRegistersEachFileInTheRootFolderForTheChosenUser()
        File.Copy(Path.Combine(Store, "Vendor", "Update"), Path.Combine(Temp, "Alpha.xml"))
        File.Copy(Path.Combine(Store, "Nightly Backup"), Path.Combine(Temp, "Beta.xml"))
        Dim form As TaskDoctor.Form_Main = NewMain()
        ' The same answer is queued twice after the file answer. Answers go to dialogs in the
        ' order they open, and a dialog with no answer left is closed and noted in Messages.
        Dim chooseBob As Action(Of Form) = Sub(dialog)
                                               Dim credentials As TaskDoctor.Form_admin_pass = dialog
                                               credentials.ComboBox_SelectUser.SelectedItem = "bob"
                                               credentials.TextBox_pass.Text = "secret"
                                               credentials.Button_ok.PerformClick()
                                           End Sub
        Answer(Sub(dialog)
                   ' Both paths, each in quotes and separated by a space, go into the editable
                   ' combo box of the open-file dialog to pick two files at once.
                   AllControls(dialog).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = """" & Path.Combine(Temp, "Alpha.xml") & """ """ & Path.Combine(Temp, "Beta.xml") & """"
                   Press(dialog, "Open")
               End Sub, chooseBob, chooseBob)
        form.ToolStripMenuItem_Import.PerformClick()
        Scan(form)
        Assert.Null(Row(form, "Alpha").Group)
        Assert.Equal("Backs up the documents every night", Row(form, "Beta").SubItems(4).Text)
        ' The imported Alpha task is stored in the root folder without an extension and records
        ' the chosen user.
        Assert.Contains("<UserId>bob</UserId>", File.ReadAllText(Path.Combine(Store, "Alpha")))
    End Sub

    <Fact>
    Public Sub AddShowsItsMessage()
        Dim form As TaskDoctor.Form_Main = NewMain()
        Answer(Click("OK"))
        form.ToolStripMenuItem_Add.PerformClick()
        ' Click records the box's private msgbox_text, so Messages holds exactly this one text.
        Assert.Equal({"Not possible to add new tasks yet."}, Messages)
    End Sub

    <Fact>
    Public Sub ImportDialogListsTheLocalGroupsAndTheirUsers()
        Using credentials As New TaskDoctor.Form_admin_pass
            credentials.Show()
            Assert.Equal({"Administrators", "alice", "alice", "bob", "root", "Users"}, credentials.ComboBox_SelectUser.Items.Cast(Of String)())
        End Using
        ' The group list now points at a file that does not exist in Temp. The dialog must still
        ' open, with an empty list.
        Environment.SetEnvironmentVariable("TASKDOCTOR_GROUPS", Path.Combine(Temp, "no-groups.txt"))
        Using credentials As New TaskDoctor.Form_admin_pass
            credentials.Show()
            Assert.True(credentials.Visible)
            Assert.Empty(credentials.ComboBox_SelectUser.Items)
        End Using
    End Sub

End Class
