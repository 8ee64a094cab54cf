' Stand-in for Windows' Task Scheduler service, which no machine here has (the TaskScheduler
' package only wraps it through COM). Only the members TaskDoctor calls are here. Its store is a
' folder tree on disk, as the service keeps it: a folder per task folder and one file per task in
' Task Scheduler's task XML. The root is $TASKDOCTOR_TASKS, by default <CommonApplicationData>/Tasks.
Imports System.IO
Imports System.Xml
Imports System.Xml.Linq

Namespace Microsoft.Win32.TaskScheduler

    Public Enum TaskState
        Unknown
        Disabled
        Queued
        Ready
        Running
    End Enum

    Public Enum TaskActionType
        Execute
        ComHandler
    End Enum

    Public Enum TaskCreation
        Create = 2
    End Enum

    Public Enum TaskLogonType
        S4U = 2
    End Enum

    Public Class TaskService
        Friend Shared ReadOnly Separator As String = Path.DirectorySeparatorChar
        Friend ReadOnly Root As String

        Public Sub New()
            Root = Environment.GetEnvironmentVariable("TASKDOCTOR_TASKS")
            If String.IsNullOrEmpty(Root) Then Root = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Tasks")
            Directory.CreateDirectory(Root)
        End Sub

        Public ReadOnly Property RootFolder As TaskFolder
            Get
                Return GetFolder(Separator)
            End Get
        End Property

        Public Function GetFolder(folderPath As String) As TaskFolder
            Return New TaskFolder(Me, folderPath)
        End Function

        Public Function GetTask(taskPath As String) As Task
            Return If(File.Exists(FileOf(taskPath)), New Task(Me, taskPath), Nothing)
        End Function

        Public Function NewTaskFromFile(xmlFile As String) As TaskDefinition
            Return New TaskDefinition(XDocument.Load(xmlFile))
        End Function

        ''' <summary>Where a task or folder path ("\Vendor\Update") lies in the store.</summary>
        Friend Function FileOf(storePath As String) As String
            Return Path.Combine(Root, storePath.TrimStart(Separator))
        End Function

        Friend Shared Function Child(folderPath As String, name As String) As String
            Return folderPath.TrimEnd(Separator) & Separator & name
        End Function
    End Class

    Public Class TaskFolder
        Private ReadOnly service As TaskService

        Friend Sub New(service As TaskService, folderPath As String)
            Me.service = service
            Me.Path = folderPath
        End Sub

        Public ReadOnly Property Path As String

        Public ReadOnly Property Tasks As List(Of Task)
            Get
                Return Directory.GetFiles(service.FileOf(Path)).OrderBy(Function(f) f).Select(Function(f) New Task(service, TaskService.Child(Path, IO.Path.GetFileName(f)))).ToList()
            End Get
        End Property

        Public ReadOnly Property SubFolders As List(Of TaskFolder)
            Get
                Return Directory.GetDirectories(service.FileOf(Path)).OrderBy(Function(d) d).Select(Function(d) New TaskFolder(service, TaskService.Child(Path, IO.Path.GetFileName(d)))).ToList()
            End Get
        End Property

        Public Sub DeleteTask(name As String)
            ' A task that does not exist is passed over silently, since File.Delete does not throw
            ' for a missing file, whereas the package's DeleteTask throws by default.
            IO.File.Delete(service.FileOf(TaskService.Child(Path, name)))
        End Sub

        ''' <summary>
        ''' The password and sddl are ignored, and the definition's XML is saved as given, without
        ''' the validation the service applies when a task is registered.
        ''' </summary>
        Public Function RegisterTaskDefinition(taskPath As String, definition As TaskDefinition, createType As TaskCreation, userId As String, password As String, logonType As TaskLogonType, sddl As String) As Task
            Dim fullPath As String = TaskService.Child(Path, taskPath)
            Dim file As String = service.FileOf(fullPath)
            If createType = TaskCreation.Create AndAlso IO.File.Exists(file) Then Throw New IOException("Cannot create a file when that file already exists.")
            definition.SetText(userId, "Principals", "Principal", "UserId")
            definition.SetText(logonType.ToString(), "Principals", "Principal", "LogonType")
            definition.Xml.Save(file)
            Return New Task(service, fullPath)
        End Function
    End Class

    Public Class Task
        Private Const LastRunAttribute As String = "LastRunTime"

        Friend Sub New(service As TaskService, taskPath As String)
            TaskService = service
            Path = taskPath
        End Sub

        Public ReadOnly Property TaskService As TaskService
        Public ReadOnly Property Path As String

        Public ReadOnly Property Name As String
            Get
                Return IO.Path.GetFileName(Path)
            End Get
        End Property

        ''' <summary>Read from the store at each call, so that every change made since is seen.</summary>
        Public ReadOnly Property Definition As TaskDefinition
            Get
                Return New TaskDefinition(XDocument.Load(TaskService.FileOf(Path)))
            End Get
        End Property

        Public Property Enabled As Boolean
            Get
                Return Definition.Enabled
            End Get
            Set(value As Boolean)
                Dim changed As TaskDefinition = Definition
                changed.Enabled = value
                Save(changed)
            End Set
        End Property

        Public ReadOnly Property State As TaskState
            Get
                ' Only Ready or Disabled come out here, while the service also reports Running,
                ' Queued and Unknown.
                Return If(Enabled, TaskState.Ready, TaskState.Disabled)
            End Get
        End Property

        Public ReadOnly Property LastRunTime As DateTime
            Get
                ' The last run is kept as an attribute on the stored XML's root element, which the
                ' task schema does not define, and Export strips it again.
                Dim ran As XAttribute = Definition.Xml.Root.Attribute(LastRunAttribute)
                Return If(ran Is Nothing, DateTime.MinValue, XmlConvert.ToDateTime(ran.Value, XmlDateTimeSerializationMode.Local))
            End Get
        End Property

        ''' <summary>Records the run; the stand-in starts no program.</summary>
        Public Sub Run()
            ' Unlike the package's Run, which takes parameters and returns a RunningTask, this
            ' returns nothing.
            Dim ran As TaskDefinition = Definition
            ran.Xml.Root.SetAttributeValue(LastRunAttribute, XmlConvert.ToString(DateTime.Now, XmlDateTimeSerializationMode.Local))
            Save(ran)
        End Sub

        Public Sub Export(outputFile As String)
            Dim exported As XDocument = Definition.Xml
            exported.Root.SetAttributeValue(LastRunAttribute, Nothing)
            exported.Save(outputFile)
        End Sub

        Friend Sub Save(changed As TaskDefinition)
            changed.Xml.Save(TaskService.FileOf(Path))
        End Sub
    End Class

    Public Class TaskDefinition
        Friend Shared ReadOnly TaskNamespace As XNamespace = "http://schemas.microsoft.com/windows/2004/02/mit/task"
        Friend ReadOnly Xml As XDocument

        Friend Sub New(xml As XDocument)
            Me.Xml = xml
        End Sub

        Public ReadOnly Property RegistrationInfo As New TaskRegistrationInfo(Me)

        Public ReadOnly Property Actions As List(Of Action)
            Get
                Return Xml.Root.Element(TaskNamespace + "Actions").Elements().Select(Function(a) New Action(a)).ToList()
            End Get
        End Property

        Friend Property Enabled As Boolean
            Get
                Return GetText("Settings", "Enabled") <> "false"
            End Get
            Set(value As Boolean)
                SetText(XmlConvert.ToString(value), "Settings", "Enabled")
            End Set
        End Property

        ''' <summary>The text of the element at the path below the task, or Nothing.</summary>
        Friend Function GetText(ParamArray names As String()) As String
            Dim element As XElement = Xml.Root
            For Each name As String In names
                If element IsNot Nothing Then element = element.Element(TaskNamespace + name)
            Next
            Return If(element Is Nothing, Nothing, element.Value)
        End Function

        Friend Sub SetText(value As String, ParamArray names As String())
            Dim element As XElement = Xml.Root
            For Each name As String In names
                If element.Element(TaskNamespace + name) Is Nothing Then element.Add(New XElement(TaskNamespace + name))
                element = element.Element(TaskNamespace + name)
            Next
            element.Value = value
        End Sub
    End Class

    Public Class TaskRegistrationInfo
        Private ReadOnly definition As TaskDefinition

        Friend Sub New(definition As TaskDefinition)
            Me.definition = definition
        End Sub

        Public ReadOnly Property Author As String
            Get
                Return definition.GetText("RegistrationInfo", "Author")
            End Get
        End Property

        Public ReadOnly Property Source As String
            Get
                Return definition.GetText("RegistrationInfo", "Source")
            End Get
        End Property

        Public Property Description As String
            Get
                Return definition.GetText("RegistrationInfo", "Description")
            End Get
            Set(value As String)
                definition.SetText(value, "RegistrationInfo", "Description")
            End Set
        End Property
    End Class

    Public Class Action
        Private ReadOnly element As XElement

        Friend Sub New(element As XElement)
            Me.element = element
        End Sub

        Public ReadOnly Property ActionType As TaskActionType
            Get
                ' Every action element other than Exec reads as ComHandler, including the schema's
                ' SendEmail and ShowMessage actions, which the package tells apart.
                Return If(element.Name.LocalName = "Exec", TaskActionType.Execute, TaskActionType.ComHandler)
            End Get
        End Property

        Friend Property Command As String
            Get
                Return element.Element(TaskDefinition.TaskNamespace + "Command")?.Value
            End Get
            Set(value As String)
                element.SetElementValue(TaskDefinition.TaskNamespace + "Command", value)
            End Set
        End Property

        ''' <summary>The command and its arguments, as """C:\Tools\app.exe"" /q".</summary>
        Public Overrides Function ToString() As String
            Return (Command & " " & element.Element(TaskDefinition.TaskNamespace + "Arguments")?.Value).Trim()
        End Function
    End Class

End Namespace
