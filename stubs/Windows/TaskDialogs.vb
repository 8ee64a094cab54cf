' Stand-ins for the dialogs of the TaskScheduler package's WinForms library, which is not served:
' a plain task editor and a folder dialog over WinForms' own.
Imports System.Drawing

Namespace Microsoft.Win32.TaskScheduler

    ''' <summary>Shows the task's name and lets the user change its description, its command and
    ''' whether it is enabled; OK saves them to the store.</summary>
    Public Class TaskEditDialog
        Inherits Form

        Private ReadOnly task As Task
        Private ReadOnly registerOnAccept As Boolean
        Private ReadOnly DescriptionBox As New TextBox With {.Multiline = True, .Height = 60}
        Private ReadOnly CommandBox As New TextBox
        Private ReadOnly EnabledBox As New CheckBox With {.Text = "Enabled"}
        Private ReadOnly OkButton As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}

        ''' <summary>
        ''' The package's editor is tabbed and also covers triggers, conditions and settings. Here
        ''' only the description, the first action's command and the enabled flag can be seen and
        ''' changed.
        ''' </summary>
        Public Sub New(task As Task, editable As Boolean, registerOnAccept As Boolean)
            Me.task = task
            Me.registerOnAccept = registerOnAccept
            Dim definition As TaskDefinition = task.Definition
            Text = "Edit task " & task.Name
            DescriptionBox.Text = definition.RegistrationInfo.Description
            CommandBox.Text = definition.Actions(0).Command
            EnabledBox.Checked = definition.Enabled
            DescriptionBox.ReadOnly = Not editable
            CommandBox.ReadOnly = Not editable
            EnabledBox.Enabled = editable
            Dim layout As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(8)}
            layout.Controls.Add(New Label With {.Text = "Task: " & task.Name, .AutoSize = True})
            layout.Controls.Add(New Label With {.Text = "Description:", .AutoSize = True})
            layout.Controls.Add(DescriptionBox)
            layout.Controls.Add(New Label With {.Text = "Command:", .AutoSize = True})
            layout.Controls.Add(CommandBox)
            layout.Controls.Add(EnabledBox)
            layout.Controls.Add(OkButton)
            layout.Controls.Add(New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel})
            DescriptionBox.Width = 360
            CommandBox.Width = 360
            Controls.Add(layout)
            ClientSize = New Size(380, 300)
            AcceptButton = OkButton
        End Sub

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            If DialogResult = DialogResult.OK AndAlso registerOnAccept Then
                Dim changed As TaskDefinition = task.Definition
                changed.RegistrationInfo.Description = DescriptionBox.Text
                changed.Actions(0).Command = CommandBox.Text
                changed.Enabled = EnabledBox.Checked
                task.Save(changed)
            End If
            MyBase.OnFormClosed(e)
        End Sub
    End Class

    Public Class FolderBrowserDialog2
        Public Property Caption As String
        Public Property Description As String
        Public Property RootFolder As Environment.SpecialFolder
        Public Property ShowNewFolderButton As Boolean
        Public Property SelectedPath As String

        Public Function ShowDialog() As DialogResult
            Using dialog As New FolderBrowserDialog With {.Description = Description, .RootFolder = RootFolder, .ShowNewFolderButton = ShowNewFolderButton, .SelectedPath = SelectedPath}
                ShowDialog = dialog.ShowDialog()
                SelectedPath = dialog.SelectedPath
            End Using
        End Function
    End Class

End Namespace
