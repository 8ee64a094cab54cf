' Drives the main window, which lists the scheduled tasks from the shared TaskService grouped by
' folder and lets the user run, enable, disable, delete, edit, export and import them. A scan
' first counts tasks recursively to size the progress bar. It then walks the folder tree again,
' and for each task ActOnTask builds a row whose Tag holds the Task itself, which the menu
' handlers later read through late binding. Depending on the option boxes, a row may be skipped as
' a Microsoft task, coloured by its executable's signature, italicised by a shell detail string,
' or sent to VirusTotal, whose result fills the fourth column. Scans start on a worker thread but
' marshal straight back to the UI thread, so the enumeration, signature checks and VirusTotal
' calls all run there.
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports Microsoft.Win32.TaskScheduler

Partial Public Class Form_Main

    ''' <summary>
    ''' Shared by scanning, editing, enabling and importing; its RootFolder is where both recursive
    ''' walks start and where imported tasks are registered.
    ''' </summary>
    Public ts As New Microsoft.Win32.TaskScheduler.TaskService
    ''' <summary>
    ''' -1 matches no column, so the first header click always starts in ascending order.
    ''' </summary>
    Dim sortColumn As Integer = -1
    Dim dontShowMS As Boolean = False
    ''' <summary>
    ''' Accumulated by countAllTasks before each scan; EnumAllTasks copies it to the progress bar
    ''' maximum and then zeroes it, so the next scan's count starts fresh.
    ''' </summary>
    Dim totalTasks As Integer = 0
    Dim fileids As String()

    ''' <summary>
    ''' These delegates let the methods of the same names re-run themselves on the UI thread through
    ''' BeginInvoke or Invoke when called from another thread.
    ''' </summary>
    Private Delegate Sub EnumAllTasksDelegate()
    Private Delegate Sub GetResultsDelegate()
    Private Delegate Sub EditItemDelegate()
    Private Delegate Sub UseVTDelegate()

    <MTAThread()> _
    Private Sub Form_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Initialization - called on form load

        'insert table headings into ListView
        ListView_Main.Columns.Add("Task Name", 200, HorizontalAlignment.Left)
        ' Column order matters: subitems are later addressed by index, with Status at 1 and
        ' VirusTotal Result at 3, so ActOnTask adds its subitems in this same order.
        ListView_Main.Columns.Add("Status", 80, HorizontalAlignment.Center)
        ListView_Main.Columns.Add("Last run", 150, HorizontalAlignment.Left)
        ListView_Main.Columns.Add("VirusTotal Result", 140, HorizontalAlignment.Center)
        ListView_Main.Columns.Add("Description", 450, HorizontalAlignment.Left)

        'show full row select
        ListView_Main.FullRowSelect = True

        'set small icon list
        ListView_Main.SmallImageList = ImageList_ListView

        'set view as details
        ComboBox_Sort.SelectedItem = "No Sorting"
        ' Setting these selections raises the combo boxes' SelectedIndexChanged handlers, which
        ' apply no sorting and the Details view.
        ComboBox_View.SelectedItem = "Details"

        ' Request the Function to run in a separate thread
        Dim m_objchildThread As New Threading.Thread(AddressOf Updating.CheckForUpdates)
        ' The update check runs on its own thread so loading is not held up; the update menu item
        ' calls the same method with True on the UI thread.
        m_objchildThread.Start(False)

    End Sub

    ''' <summary>
    ''' Asks the Windows shell for one detail column of a file, chosen by which version substring
    ''' the OS version string contains. If none matches, or the file is not found in its folder,
    ''' "Not Found" comes back, and any exception gives "Error". LangCheck compares the result with
    ''' the installed UI culture name.
    ''' </summary>
    Function ReadExtendedAttributes(ByVal FileFullPath As String)
        Try
            Dim sFile As String = FileFullPath.Substring(FileFullPath.LastIndexOf("\") + 1)
            ' A path with no backslash, including the empty path left by a non-Execute task, makes
            ' LastIndexOf return -1, so this Substring(0, -1) throws and the function returns
            ' "Error".
            Dim sPath As String = FileFullPath.Substring(0, FileFullPath.LastIndexOf("\"))
            Dim sout As String = "Not Found"
            Dim objShell As New Shell32.Shell
            Dim objFolder As Shell32.Folder = objShell.NameSpace(sPath)
            Dim objFolder_Item As Shell32.FolderItem = objFolder.ParseName(sFile)
            If Not objFolder_Item Is Nothing Then
                ' The checks run in this order and the first match wins; the column numbers are
                ' passed to GetDetailsOf as they stand.
                If Environment.OSVersion.VersionString.Contains("6.2") = True Then
                    sout = objFolder.GetDetailsOf(objFolder_Item, 188)
                ElseIf Environment.OSVersion.VersionString.Contains("6.1") = True Then
                    sout = objFolder.GetDetailsOf(objFolder_Item, 171)
                ElseIf Environment.OSVersion.VersionString.Contains("6.0") = True Then
                    sout = objFolder.GetDetailsOf(objFolder_Item, 185)
                End If
            End If
            objFolder_Item = Nothing
            objFolder = Nothing
            objShell = Nothing
            Return sout
        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    ''' <summary>
    ''' Clicking a new column sorts it ascending; clicking the same column again flips between
    ''' ascending and descending. A new ListViewItemComparer for the clicked column and the
    ''' resulting order is then kept as the sorter.
    ''' </summary>
    Private Sub ListView_Main_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView_Main.ColumnClick

        ' Determine whether the column is the same as the last column clicked
        If e.Column <> sortColumn Then
            ' Set the sort column to the new column
            sortColumn = e.Column
            ' Set the sort order to ascending by default
            ListView_Main.Sorting = System.Windows.Forms.SortOrder.Ascending
        Else
            ' Determine what the last sort order was and change it
            If ListView_Main.Sorting = System.Windows.Forms.SortOrder.Ascending Then
                ListView_Main.Sorting = System.Windows.Forms.SortOrder.Descending
            Else
                ListView_Main.Sorting = System.Windows.Forms.SortOrder.Ascending
            End If
        End If

        ' Call the sort method to manually sort
        ListView_Main.Sort()

        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object to retain the sorting order
        ListView_Main.ListViewItemSorter = New ListViewItemComparer(e.Column, ListView_Main.Sorting)

    End Sub

    ''' <summary>
    ''' Runs the whole scan on the UI thread. A call from the worker thread started by Button_Scan
    ''' only posts itself back with BeginInvoke and returns, while the delete handler calls it on
    ''' the UI thread and it runs inline. Counting comes first so the progress bar maximum is known
    ''' before EnumFolderTasks increments it once per task.
    ''' </summary>
    Private Sub EnumAllTasks()
        If (Me.InvokeRequired) Then
            Me.BeginInvoke(New EnumAllTasksDelegate(AddressOf EnumAllTasks))
        Else
            'set wait mouse cursor
            Me.Cursor = Cursors.WaitCursor

            'reset and show progress bar
            ToolStripProgressBar_Progress.Value = 0
            ToolStripProgressBar_Progress.Visible = True

            'set working status
            ToolStripStatusLabel_Status.Text = "Scanning..."
            ToolStripStatusLabel_Status.Image = My.Resources.StatusFlagBlue16

            'disable scan button
            Button_Scan.Enabled = False

            'count tasks
            countAllTasks(ts.RootFolder)
            ' The count includes tasks that ActOnTask will skip, which matches EnumFolderTasks
            ' incrementing the bar for every task whether shown or not.
            ToolStripProgressBar_Progress.Maximum = totalTasks
            ToolStripProgressBar_Progress.Minimum = 0
            totalTasks = 0

            ' The icons of the last scan go with its items.
            ImageList_ListView.Images.Clear()

            'check tasks
            EnumFolderTasks(ts.RootFolder)
            ' Grouping is applied only after all rows exist, following the Groups box.
            ListView_Main.ShowGroups = CheckBox_Groups.Checked

            'empty status
            ToolStripStatusLabel_Status.Text = "Ready"
            ToolStripStatusLabel_Status.Image = My.Resources.OK16

            ' reset and hide progress bar
            ToolStripProgressBar_Progress.Visible = False

            'enable scan button
            Button_Scan.Enabled = True

            'return arrow cursor
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Walks depth-first, handling the folder's own tasks before each subfolder. A group keyed by
    ''' the subfolder's path is added before recursing so ActOnTask can find it through
    ''' Groups(fld.Path). The root folder gets no group, so rows for its tasks have no group set.
    ''' </summary>
    Private Sub EnumFolderTasks(ByVal fld As Microsoft.Win32.TaskScheduler.TaskFolder)
        'reads all tasks in a given folder
        For Each t As Microsoft.Win32.TaskScheduler.Task In fld.Tasks
            ActOnTask(t, fld)
            ToolStripProgressBar_Progress.Increment(1)
        Next
        For Each sfld As Microsoft.Win32.TaskScheduler.TaskFolder In fld.SubFolders
            Dim i As New ListViewGroup With {.Name = sfld.Path, .Header = sfld.Path}
            If Not ListView_Main.Groups.Contains(i) Then ListView_Main.Groups.Add(i)
            EnumFolderTasks(sfld)
        Next
    End Sub

    ''' <summary>
    ''' Adds the folder's task count to totalTasks and recurses, so the caller must zero totalTasks
    ''' beforehand. For example, a root with 3 tasks and one subfolder with 2 gives 5.
    ''' </summary>
    Private Sub countAllTasks(ByVal fld As Microsoft.Win32.TaskScheduler.TaskFolder)
        'counts all tasks in a given folder for use in progress bar
        totalTasks = totalTasks + fld.Tasks.Count
        For Each sfld As Microsoft.Win32.TaskScheduler.TaskFolder In fld.SubFolders
            countAllTasks(sfld)
        Next
    End Sub

    ''' <summary>
    ''' Builds one ListView row for a task unless the Microsoft filter drops it, then applies the
    ''' optional signature, language and VirusTotal checks. file stays "" when the first action is
    ''' not an Execute action, so those checks then see an empty path.
    ''' </summary>
    Private Sub ActOnTask(ByVal t As Microsoft.Win32.TaskScheduler.Task, ByVal fld As Microsoft.Win32.TaskScheduler.TaskFolder)

        'run checks for available tasks ...

        If CheckBox_MS.Checked = True Then

            ' A missing Author, or a missing Source when the Author names no Microsoft, throws here.
            ' The exception is swallowed, and the task falls through to the path check.
            Try
                ' Drops tasks whose author or source contains "Microsoft", compared
                ' case-sensitively.
                If t.Definition.RegistrationInfo.Author.Contains("Microsoft") OrElse t.Definition.RegistrationInfo.Source.Contains("Microsoft") Then
                    Exit Sub
                End If
            Catch ex As Exception

            End Try

            Try
                ' Also drops tasks whose path contains either substring, again case-sensitively;
                ' Or evaluates both Contains calls.
                If t.Path.Contains("Microsoft") Or t.Path.Contains("OfficeSoftwareProtectionPlatform") Then
                    Exit Sub
                End If
            Catch ex As Exception

            End Try

        End If

        ' Exclusion list here: Add any applicable path with Case Sensitive String.Contains

        Dim currentListViewItem As New ListViewItem
        ' Tag holds the Task object, and the menu handlers read Path, Name, Enabled, Run and the
        ' rest from it through late binding.
        currentListViewItem.Text = t.Name                           'the name of the task
        currentListViewItem.Group = ListView_Main.Groups(fld.Path)  'the folder of the task
        currentListViewItem.Tag = t                                 'the task itself
        Dim file As String = ""

        'get the executable of the task
        If t.Definition.Actions(0).ActionType = TaskActionType.Execute Then

            'get (unformatted) executable path and filename
            Dim exe As String = t.Definition.Actions(0).ToString    'converts task to string
            ' Quotes are removed and everything from the first "/" on is dropped, so
            ' "C:\Tools\app.exe" /q becomes C:\Tools\app.exe followed by a space.
            exe = exe.Replace("""", "")                             'remove ""
            If exe.Contains("/") Then exe = exe.Split("/")(0)       'removes parameters

            'add dirs to system environments
            exe = exe.Replace("%windir%", System.Environment.GetEnvironmentVariable("windir"))
            ' These replacements are case-sensitive, so a variable written as %WINDIR% is left
            ' unexpanded.
            exe = exe.Replace("%SystemRoot%", System.Environment.GetEnvironmentVariable("SystemRoot"))
            exe = exe.Replace("%ProgramFiles%", System.Environment.GetEnvironmentVariable("ProgramFiles"))

            'cut anything after executable
            Dim position As Integer = exe.IndexOf(".exe", StringComparison.OrdinalIgnoreCase)
            ' For "C:\Tools\app.exe /q" the index is 12, giving 16 and cutting to
            ' "C:\Tools\app.exe". A path without ".exe", such as a batch file's, is kept whole.
            position = position + 4
            exe = If(position >= 4, exe.Substring(0, position), exe.Trim())

            'if environment directory is omitted, add system directory
            If exe.Chars(1) <> ":" Then exe = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System) & "\" & exe

            ' By this point a path that did not start with a drive letter and colon has been
            ' prefixed with the system folder, so notepad.exe becomes the system folder's
            ' notepad.exe.
            file = exe

            Try
                ' The icon is keyed by task name and the row refers to it by that key; a file with
                ' no extractable icon throws here, and the row simply has no image.
                ImageList_ListView.Images.Add(t.Name, Icon.ExtractAssociatedIcon(exe))
                currentListViewItem.ImageKey = t.Name
            Catch ex As Exception

            End Try

        End If

        'create subitems
        currentListViewItem.UseItemStyleForSubItems = False

        ' The row holds these subitem objects themselves, so text set later, such as col3's, still
        ' shows in the row after it has been added.
        Dim col As New ListViewItem.ListViewSubItem     'status subitem
        Dim col1 As New ListViewItem.ListViewSubItem    'date subitem
        Dim col2 As New ListViewItem.ListViewSubItem    'description subitem
        Dim col3 As New ListViewItem.ListViewSubItem     'vt scan subitem

        'status subitem
        col.Name = "Status"
        ' A state outside these five leaves the status text empty.
        Select Case t.State
            Case TaskState.Disabled
                col.Text = "Disabled"
                col.ForeColor = Color.DarkGray
            Case TaskState.Queued
                col.Text = "Queued"
                col.ForeColor = Color.Goldenrod
            Case TaskState.Ready
                col.Text = "Ready"
                col.ForeColor = Color.DarkGreen
            Case TaskState.Running
                col.Text = "Running"
                col.ForeColor = Color.Green
            Case TaskState.Unknown
                col.Text = "Unknown"
                col.ForeColor = Color.BlueViolet
        End Select

        col1.Name = "Last run"
        col1.Text = t.LastRunTime
        col2.Name = "Description"
        col2.Text = t.Definition.RegistrationInfo.Description

        'add subitems
        currentListViewItem.SubItems.Add(col)
        currentListViewItem.SubItems.Add(col1)
        currentListViewItem.SubItems.Add(col3)
        currentListViewItem.SubItems.Add(col2)

        ListView_Main.Items.Add(currentListViewItem)

        Dim signature As Int32

        If CheckBox_Signatures.Checked = True Then

            ' CheckForSig returns 1 for signed and trusted (green-yellow), 2 for signed but not
            ' trusted (rosy brown), -1 for unsigned, 3 for anything not a .dll or .exe (including
            ' the empty path) and 0 on an exception; only 1 and 2 change the row colour.
            signature = CheckForSig(file)

            ' if file is signed and signature is valid, highlight relevant task
            If signature = 1 Then
                ListView_Main.Items.Item(currentListViewItem.Index).BackColor = Color.GreenYellow
            ElseIf signature = 2 Then
                ListView_Main.Items.Item(currentListViewItem.Index).BackColor = Color.RosyBrown
            End If

        End If

        If CheckBox_Languages.Checked = True Then
            ' A row is shown in italics when its file's shell detail string equals the installed
            ' UI culture's display name.
            If LangCheck(file) = True Then
                ListView_Main.Items.Item(currentListViewItem.Index).Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Italic)
            End If
        End If

        col3.Text = "-"

        ' VirusTotal runs only with the box ticked and a saved key; CheckBox_MS_CheckedChanged
        ' allows that box only while Microsoft tasks are hidden.
        If CheckBox_VT.Checked = True AndAlso My.Settings.VTApiKey.Length > 0 Then

            col3.Name = "VirusTotal Result"

            Try
                ' The green-yellow back colour set for a trusted signature is the signal to skip
                ' uploading. With signature checks off, that colour is never set, so every
                ' existing file is uploaded.
                If ListView_Main.Items.Item(currentListViewItem.Index).BackColor <> Color.GreenYellow Then

                    'if file is not signed (or no signature check required), send to VT
                    If System.IO.File.Exists(file) = True Then
                        col3.Text = "Uploading..."
                        ' This call already runs on the UI thread, so UseVT works inline and the
                        ' scan waits for the upload and the report before moving on to the next
                        ' task.
                        UseVT(file, currentListViewItem)    'sends file to VT for analysis and returns file id
                    Else
                        col3.Text = "File not found"
                    End If

                Else

                    col3.Text = "Has a valid signature - no need to scan"
                    currentListViewItem.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Underline)
                    currentListViewItem.ForeColor = Color.DarkGreen

                End If

            Catch ex As Exception
                col3.Text = "Error during scan"
                MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message))
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Uploads the file through a new VirusTotal_Scan built with the saved key, shows progress in
    ''' subitem 3 and passes the returned ID to GetResults. Any failure is shown in a message box
    ''' and leaves the subitem's last text in place.
    ''' </summary>
    Private Sub UseVT(ByVal file As String, ByVal ListViewItem As ListViewItem)
        If (Me.InvokeRequired) Then
            Me.BeginInvoke(New UseVTDelegate(Sub() UseVT(file, ListViewItem)))
        Else
            ' Use VirusTotal

            Try
                Dim VN As New VirusTotal_Scan(My.Settings.VTApiKey)
                Dim fID As String

                ' File upload operation - Scan and get Scan ID

                ListViewItem.SubItems.Item(3).Text = "Scanning..."
                fID = VN.ScanFile(file)
                ListViewItem.SubItems.Item(3).Text = "Getting results..."

                GetResults(fID, ListViewItem)

            Catch ex As Exception

                MsgBox("Unable to scan " & file & ". Error: " & ex.Message)

            End Try
        End If


    End Sub

    ''' <summary>
    ''' Fetches the report lines for fileID and counts those that are non-empty after removing
    ''' spaces, "}" and "http" and that do not split into exactly three parts on "-", then subtracts
    ''' one. For example, lines "a", "b", "x-y-z" and "" give 2, then 1, so the cell reads "Reported
    ''' as infected by 1 antivirus engines" on dark red. A count of 0 marks the row green-yellow
    ''' with "No infection", and -1 leaves the colours unchanged.
    ''' </summary>
    Private Sub GetResults(ByVal fileID As String, ByVal ListViewItem As ListViewItem)
        If (Me.InvokeRequired) Then
            Me.BeginInvoke(New GetResultsDelegate(Sub() GetResults(fileID, ListViewItem)))
        Else
            Dim VN As New VirusTotal_Scan(My.Settings.VTApiKey)
            Dim Report As String() = VN.GetResults(fileID)
            Dim s_report As String
            Dim count As Integer = 0

            For Each s_report In Report
                s_report = s_report.Replace(" ", "").Replace("}", "").Replace("http", "")
                If s_report <> "" And s_report.Split("-").Length <> 3 Then count = count + 1
            Next

            count = count - 1

            ListViewItem.SubItems.Item(3).Text = "Reported as infected by " & count & " antivirus engines"

            If count >= 1 Then
                ListViewItem.SubItems.Item(3).BackColor = Color.DarkRed
            End If

            If count = 0 Then
                ListViewItem.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Underline)
                ListViewItem.ForeColor = Color.DarkGreen
                ListViewItem.SubItems.Item(3).Text = "No infection"
                ListViewItem.BackColor = Color.GreenYellow
            End If

        End If
    End Sub

    ''' <summary>
    ''' The extension is lowercased first, so APP.EXE is checked too. Whether a signature exists is
    ''' tested before whether it is trusted.
    ''' </summary>
    Private Function CheckForSig(ByVal file As String) As Int32

        Try

            Dim ext As String = Path.GetExtension(file).ToLowerInvariant()

            If ext = ".dll" Or ext = ".exe" Then

                If SigCheck.CheckSigExists.alreadySigned(file) = True Then

                    If SigCheck.AuthenticodeTools.IsTrusted(file) = True Then
                        Return 1
                    Else
                        Return 2
                    End If

                Else
                    Return -1
                End If

            Else
                Return 3
            End If

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' True only when the shell detail string for the file exactly equals the installed UI
    ''' culture's display name.
    ''' </summary>
    Private Function LangCheck(ByVal fullfile As String) As Boolean

        If ReadExtendedAttributes(fullfile) = System.Globalization.CultureInfo.InstalledUICulture.DisplayName Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub ToolStripMenuItem_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Edit.Click
        Try
            ' The task is fetched by the path of the Task in Tag. With nothing selected, the index
            ' throws and is silently caught below.
            Dim task As Microsoft.Win32.TaskScheduler.Task = ts.GetTask(ListView_Main.SelectedItems(0).Tag.Path)
            ' Opens the library's task editor as a modal dialog on the freshly fetched task. A
            ' UriFormatException is reported as a rights problem, and any other exception is
            ' ignored.
            Dim f As New TaskEditDialog(task, True, True)
            f.ShowDialog()

        Catch ex As UriFormatException
            MsgBox("You do not have admin rights or protected task. Error: " & ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            ' User cancelled out - no problem
        End Try

    End Sub

    ''' <summary>
    ''' Shows the Tag task's own editor for the first selected row, using Invoke, so a caller on
    ''' another thread waits until that call finishes.
    ''' </summary>
    Private Sub EditItem()
        If (Me.InvokeRequired) Then
            Me.Invoke(New EditItemDelegate(AddressOf EditItem))
        Else

            ListView_Main.SelectedItems(0).Tag.ShowEditor()
        End If
    End Sub

    Private Sub ToolStripMenuItem_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Del.Click

        ' Each selected task is deleted through its parent folder, found from the directory part
        ' of its path; the list is then cleared and rebuilt by a full rescan on the UI thread.
        For Each item As ListViewItem In ListView_Main.SelectedItems
            Dim fld As Microsoft.Win32.TaskScheduler.TaskFolder = item.Tag.TaskService.GetFolder(System.IO.Path.GetDirectoryName(item.Tag.Path))
            fld.DeleteTask(item.Tag.Name)
        Next

        ListView_Main.Items.Clear()
        EnumAllTasks()

    End Sub

    Private Sub ToolStripMenuItem_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Export.Click

        Dim fileDialog As New Microsoft.Win32.TaskScheduler.FolderBrowserDialog2()
        fileDialog.Caption = "Export to folder selection"
        fileDialog.Description = "Please select the folder where the task will be exported:"
        fileDialog.RootFolder = Environment.SpecialFolder.MyComputer
        fileDialog.ShowNewFolderButton = True
        ' Each selected task is exported to the chosen folder as its task name plus ".xml".
        If fileDialog.ShowDialog() = DialogResult.OK Then
            For Each item As ListViewItem In ListView_Main.SelectedItems
                item.Tag.Export(fileDialog.SelectedPath & "\" & item.Tag.Name & ".xml")
            Next
        End If

    End Sub

    Private Sub ToolStripMenuItem_Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Import.Click
        Dim fileDialog As New OpenFileDialog
        With fileDialog
            .AddExtension = True
            .CheckFileExists = True
            .CheckPathExists = True
            .Multiselect = True
            .Title = "Please select as many XML files as you want to import:"
            .DefaultExt = "xml"
            .Filter = "XML files (*.xml)|*.xml"
        End With

        ' Each chosen XML file is loaded as a task definition and, once the account dialog returns
        ' OK, registered in the root folder under the file name without extension for the selected
        ' account with S4U logon. An empty password is passed as Nothing. Cancelling the dialog
        ' skips that file, and errors are shown per file while the loop goes on.
        If fileDialog.ShowDialog() = DialogResult.OK Then
            For Count As Integer = 0 To fileDialog.FileNames.Count - 1
                Try
                    Dim td As Microsoft.Win32.TaskScheduler.TaskDefinition = ts.NewTaskFromFile(fileDialog.FileNames(Count))

                    Dim f As New Form_admin_pass
                    If f.ShowDialog = Windows.Forms.DialogResult.OK Then

                        If f.TextBox_pass.Text = "" Or f.TextBox_pass.Text = Nothing Then
                            ts.RootFolder.RegisterTaskDefinition(IO.Path.GetFileNameWithoutExtension(fileDialog.FileNames(Count)), td, Microsoft.Win32.TaskScheduler.TaskCreation.Create, f.ComboBox_SelectUser.SelectedItem.ToString, Nothing, Microsoft.Win32.TaskScheduler.TaskLogonType.S4U, Nothing)
                        Else
                            ts.RootFolder.RegisterTaskDefinition(IO.Path.GetFileNameWithoutExtension(fileDialog.FileNames(Count)), td, Microsoft.Win32.TaskScheduler.TaskCreation.Create, f.ComboBox_SelectUser.SelectedItem.ToString, f.TextBox_pass.Text, Microsoft.Win32.TaskScheduler.TaskLogonType.S4U, Nothing)

                        End If

                    End If

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Next Count

        End If

    End Sub

    Private Sub ToolStripMenuItem_Run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Run.Click

        For Each item As ListViewItem In ListView_Main.SelectedItems
            item.Tag.Run()
        Next

    End Sub

    Private Sub ToolStripMenuItem_Enable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Enable.Click

        ' Enable fetches the task again from ts by its path; the status cell at index 1 changes
        ' only if setting Enabled did not throw.
        For Each item As ListViewItem In ListView_Main.SelectedItems
            Try
                Dim t As Microsoft.Win32.TaskScheduler.Task
                t = ts.GetTask(item.Tag.Path)
                t.Enabled = True
                item.SubItems.Item(1).Text = "Ready"
                item.SubItems.Item(1).ForeColor = Color.DarkGreen
            Catch ex As Exception
                MsgBox("You must run this program with Administrator rights to make these changes.", MsgBoxStyle.Exclamation)
            End Try
        Next

    End Sub

    Private Sub ToolStripMenuItem_Disable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Disable.Click
        For Each item As ListViewItem In ListView_Main.SelectedItems
            Dim fld As Microsoft.Win32.TaskScheduler.TaskFolder = item.Tag.TaskService.GetFolder(System.IO.Path.GetDirectoryName(item.Tag.Path))
            Try
                ' Disable sets Enabled on the Tag task directly; the status cell changes only if
                ' that succeeds, otherwise the administrator message appears.
                item.Tag.Enabled = False
                item.SubItems.Item(1).Text = "Disabled"
                item.SubItems.Item(1).ForeColor = Color.DarkGray
            Catch ex As Exception
                MsgBox("You must run this program with Administrator rights to make these changes.", MsgBoxStyle.Exclamation)
            End Try
        Next
    End Sub

    Private Sub ToolStripMenuItem_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Add.Click
        MsgBox("Not possible to add new tasks yet.", MsgBoxStyle.Exclamation)
    End Sub

    Private Sub ComboBox_Sort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Sort.SelectedIndexChanged

        ' A header click after this toggles from whatever order was set here, and from None it
        ' goes to ascending.
        Select Case ComboBox_Sort.SelectedItem
            Case "No Sorting"
                ListView_Main.Sorting = Windows.Forms.SortOrder.None
            Case "Ascending"
                ListView_Main.Sorting = Windows.Forms.SortOrder.Ascending
            Case "Descending"
                ListView_Main.Sorting = Windows.Forms.SortOrder.Descending
        End Select

    End Sub

    Private Sub ComboBox_View_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_View.SelectedIndexChanged

        Select Case ComboBox_View.SelectedItem
            Case "List"
                ListView_Main.View = View.List
            Case "Tile"
                ListView_Main.View = View.Tile
            Case "Details"
                ListView_Main.View = View.Details
        End Select

    End Sub

    ''' <summary>
    ''' Flips both ShowGroups and the box from the Checked value seen on entry, keeping the two in
    ''' step.
    ''' </summary>
    Private Sub CheckBox_Groups_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox_Groups.Click
        If CheckBox_Groups.Checked = True Then
            ListView_Main.ShowGroups = False
            CheckBox_Groups.Checked = False
        Else
            ListView_Main.ShowGroups = True
            CheckBox_Groups.Checked = True
        End If

    End Sub

    Private Sub CheckBox_ms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_MS.Click

    End Sub

    ''' <summary>
    ''' Items are cleared here on the UI thread; the new thread only posts EnumAllTasks back to the
    ''' UI thread.
    ''' </summary>
    Private Sub Button_Scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Scan.Click
        'scan button handler
        ListView_Main.Items.Clear()
        Dim t As New System.Threading.Thread(AddressOf EnumAllTasks)
        t.Start()
    End Sub

    Private Sub BackgroundWorker_VT_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_VT.DoWork

    End Sub

    Private Sub BackgroundWorker_VT_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker_VT.ProgressChanged

        ToolStripStatusLabel_Status.Text = "Processing file..."

        ' UserState must hold at least two comma-separated fields, otherwise reading result(1)
        ' throws.
        Dim result As String() = e.UserState.ToString.Split(",")

        Dim ListViewItem As New ListViewItem
        ListViewItem.Text = result(0)
        ListViewItem.SubItems.Add(result(1))

    End Sub

    Private Sub BackgroundWorker_VT_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_VT.RunWorkerCompleted

        ToolStripStatusLabel_Status.Text = "Ready"

    End Sub

    Private Sub ToolStripMenuItem_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_About.Click
        Dim f As New AboutBox_TorriLin
        f.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem_Upd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Upd.Click
        ' The same update check as at load, here on the UI thread and passed True.
        Updating.CheckForUpdates(True)
    End Sub

    Private Sub CheckBox_VT_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_VT.CheckedChanged

        'check if an VT API key is available

        If CheckBox_VT.Checked = True Then

            ' Without a key, the user may paste one now. Declining or entering nothing unticks the
            ' box, which raises this handler again with Checked False and does nothing further;
            ' InputBox returns "" on Cancel, so Cancel also unticks it.
            If My.Settings.VTApiKey.Length < 1 Then

                'If no API key available, prompt user to enter it.

                Dim kc As MsgBoxResult = MsgBox("You must enter your VirusTotal API key in order to upload files to VirusTotal for scanning. Do you want to do this now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "VirusTotal API Key needed")

                If kc = MsgBoxResult.Yes Then

                    Dim response As String = InputBox("Please paste here your personal API key (which appears in your VirusTotal account profile) to enable VT scanning (experimental):", "Insert your personal VirusTotal API key", "")

                    If response.Length > 0 Then
                        My.Settings.VTApiKey = response
                        My.Settings.Save()
                        MsgBox("Your API key was successfully saved and VT scanning is now enabled. Please bear in mind that this type of scan is still in experimental stage." & vbCrLf & vbCrLf & "Note: An invalid API key will result in inability to scan with VT.", MsgBoxStyle.Information, "VT scan is experimental")
                    Else
                        CheckBox_VT.Checked = False

                    End If


                Else

                    CheckBox_VT.Checked = False

                End If

            End If
        End If

    End Sub

    Private Sub ToolStripMenuItem_APIKey_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_APIKey.Click

        ' The box is prefilled with the current key; an empty answer, including Cancel, keeps the
        ' saved key.
        Dim response As String = InputBox("Please paste here your personal API key (which appears in your VirusTotal account profile) to enable VT scanning (experimental):", "Insert personal VirusTotal API key", My.Settings.VTApiKey)

        If response.Length > 0 Then
            My.Settings.VTApiKey = response
            My.Settings.Save()
            MsgBox("Your key has been saved to the app settings.", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub CheckBox_MS_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_MS.CheckedChanged

        ' VirusTotal is offered only while Microsoft tasks are filtered out; unticking the filter
        ' also unticks VirusTotal.
        If CheckBox_MS.Checked = True Then
            CheckBox_VT.Enabled = True
        Else
            CheckBox_VT.Enabled = False
            CheckBox_VT.Checked = False
        End If

    End Sub
End Class
