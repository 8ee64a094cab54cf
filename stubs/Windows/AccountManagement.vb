' Stand-in for System.DirectoryServices.AccountManagement, which Debian's Mono lacks (the NuGet
' package works on Windows only). It reads the machine's local groups from the plain file named by
' $TASKDOCTOR_GROUPS, one group a line: name;SID;user,user,...
Imports System.IO

Namespace System.DirectoryServices.AccountManagement

    Public Enum ContextType
        Machine
    End Enum

    Public Enum IdentityType
        Sid = 4
    End Enum

    Public Class PrincipalContext
        Public Sub New(contextType As ContextType)
        End Sub

        Public Sub New(contextType As ContextType, name As String)
        End Sub
    End Class

    Public Class Principal
        Public Property Name As String
    End Class

    Public Class UserPrincipal
        Inherits Principal
    End Class

    Public Class PrincipalCollection
        Inherits ObjectModel.Collection(Of Principal)
    End Class

    Public Class GroupPrincipal
        Inherits Principal

        Private sid As String
        Public ReadOnly Property Members As New PrincipalCollection

        ''' <summary>The group whose SID is identityValue, or Nothing.</summary>
        Public Shared Function FindByIdentity(context As PrincipalContext, identityType As IdentityType, identityValue As String) As GroupPrincipal
            Return LocalGroups().FirstOrDefault(Function(g) g.sid = identityValue)
        End Function

        ''' <summary>The group whose name or SID is identityValue, or Nothing.</summary>
        Public Shared Function FindByIdentity(context As PrincipalContext, identityValue As String) As GroupPrincipal
            Return LocalGroups().FirstOrDefault(Function(g) g.Name = identityValue OrElse g.sid = identityValue)
        End Function

        Private Shared Function LocalGroups() As IEnumerable(Of GroupPrincipal)
            Dim file As String = Environment.GetEnvironmentVariable("TASKDOCTOR_GROUPS")
            If String.IsNullOrEmpty(file) OrElse Not IO.File.Exists(file) Then Return New GroupPrincipal() {}
            Return IO.File.ReadAllLines(file).Where(Function(line) line.Contains(";")).Select(AddressOf ParseGroup)
        End Function

        Private Shared Function ParseGroup(line As String) As GroupPrincipal
            Dim fields As String() = line.Split(";"c)
            Dim group As New GroupPrincipal With {.Name = fields(0).Trim(), .sid = fields(1).Trim()}
            For Each user As String In fields(2).Split(","c).Where(Function(u) u.Trim() <> "")
                group.Members.Add(New UserPrincipal With {.Name = user.Trim()})
            Next
            Return group
        End Function
    End Class

End Namespace
