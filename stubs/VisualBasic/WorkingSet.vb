' Stand-in for the Visual Basic run-time's AssemblyInfo.WorkingSet, which is 0 under Mono (its
' Environment.WorkingSet is 0): My.Application.Info answers the process's working set instead.
' Compiled into TaskDoctor (src/TaskDoctor.vbproj), since My.Application is the program's own.
Namespace My

    Partial Friend Class MyApplication
        Private workingSetInfo As WorkingSetAssemblyInfo

        Public Shadows ReadOnly Property Info() As WorkingSetAssemblyInfo
            Get
                If workingSetInfo Is Nothing Then workingSetInfo = New WorkingSetAssemblyInfo(GetType(MyApplication).Assembly)
                Return workingSetInfo
            End Get
        End Property
    End Class

    Friend Class WorkingSetAssemblyInfo
        Inherits Global.Microsoft.VisualBasic.ApplicationServices.AssemblyInfo

        Public Sub New(ByVal currentAssembly As Global.System.Reflection.Assembly)
            MyBase.New(currentAssembly)
        End Sub

        Public Shadows ReadOnly Property WorkingSet() As Long
            Get
                Return Global.System.Diagnostics.Process.GetCurrentProcess().WorkingSet64
            End Get
        End Property
    End Class

End Namespace
