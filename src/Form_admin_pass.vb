Imports System.Security.Principal
Imports System.Windows.Forms
Imports System.DirectoryServices.AccountManagement
Imports Microsoft.Win32.TaskScheduler

Public Class Form_admin_pass

    Private Sub Form_admin_pass_load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim user As WindowsIdentity
        Dim admin As WindowsPrincipal

        'get current user's list
        user = WindowsIdentity.GetCurrent
        admin = New WindowsPrincipal(user)

        For Each i As String In [Enum].GetNames(GetType(WellKnownSidType))

            ' The SID is built without a domain, so the types that need one (such as the Account*
            ' types and LogonIdsSid) throw and are passed over.
            Try
                If GroupPrincipal.FindByIdentity(New PrincipalContext(ContextType.Machine), IdentityType.Sid, New SecurityIdentifier(CType([Enum].Parse(GetType(WellKnownSidType), i), WellKnownSidType), Nothing).ToString) IsNot Nothing Then
                    ' Only names that resolve to a local machine group are listed. They are expanded
                    ' into their members below.
                    ComboBox_SelectUser.Items.Add(GroupPrincipal.FindByIdentity(New PrincipalContext(ContextType.Machine), IdentityType.Sid, New SecurityIdentifier(CType([Enum].Parse(GetType(WellKnownSidType), i), WellKnownSidType), Nothing).ToString).Name)
                End If
            Catch ex As ArgumentException
            End Try

        Next

        ' The upper bound is read once, so users added inside this loop are never treated as
        ' groups themselves.
        For usercount As Integer = 0 To ComboBox_SelectUser.Items.Count - 1

            Dim pc = New PrincipalContext(ContextType.Machine, System.Environment.MachineName)
            Dim GP As GroupPrincipal
            Dim members As PrincipalCollection
            Dim user2 As Principal
            ' loop through the groups found above, return their users.
            GP = GroupPrincipal.FindByIdentity(pc, ComboBox_SelectUser.Items.Item(usercount).ToString)

            If GP IsNot Nothing Then
                members = GP.Members

                For Each user2 In members

                    ' Only user members are offered; nested groups and computer accounts are
                    ' skipped.
                    If TypeOf user2 Is UserPrincipal Then
                        ' No duplicate check is made, so a user in several groups appears once per
                        ' group.
                        ComboBox_SelectUser.Items.Add(user2.Name)
                    End If

                Next

            End If

        Next

        ' Index 0 exists only when a group was found above.
        If ComboBox_SelectUser.Items.Count > 0 Then ComboBox_SelectUser.SelectedIndex = 0
        ComboBox_SelectUser.Sorted = True

    End Sub

End Class
