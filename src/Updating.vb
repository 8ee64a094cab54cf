''' <summary>
''' Checks the vendor's update address (My.Settings.UpdateAddress), which holds the newest version
''' number, against the running version.
''' </summary>
Module Updating

    Private Const DownloadPage As String = "http://vendor.example/download"

    ''' <summary>
    ''' Started on a thread at start-up with False and called from Help > Check for Updates with
    ''' True. Only a check asked for from the menu says that there is nothing new or that it
    ''' could not check.
    ''' </summary>
    Public Sub CheckForUpdates(ByVal asked As Object)
        Dim newest As Version
        Try
            Using client As New Net.WebClient
                newest = New Version(client.DownloadString(My.Settings.UpdateAddress).Trim())
            End Using
        Catch ex As Exception
            If asked Then MsgBox("Could not check for updates. Error: " & ex.Message, MsgBoxStyle.Exclamation, "Check for Updates")
            Return
        End Try

        If newest > My.Application.Info.Version Then
            If MsgBox("A newer version of TaskDoctor (" & newest.ToString & ") is available. Do you want to open the download page?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Check for Updates") = MsgBoxResult.Yes Then
                Try
                    Process.Start(DownloadPage)
                Catch ex As Exception
                    MsgBox("Please open " & DownloadPage & " to download it.", MsgBoxStyle.Information, "Check for Updates")
                End Try
            End If
        ElseIf asked Then
            MsgBox("TaskDoctor is up to date (version " & My.Application.Info.Version.ToString & ").", MsgBoxStyle.Information, "Check for Updates")
        End If
    End Sub

End Module
