' Stand-in for the Windows shell's COM objects (Shell32), which no machine here has. Only the
' members TaskDoctor calls; the details it knows are the Language columns of Windows Vista, 7 and 8.
Imports System.IO

Namespace Shell32

    Public Class Shell
        ''' <summary>The folder at the path, or Nothing where there is none.</summary>
        Public Function [NameSpace](folderPath As Object) As Folder
            Return If(Directory.Exists(folderPath), New Folder(folderPath), Nothing)
        End Function
    End Class

    Public Class Folder
        Private ReadOnly folderPath As String

        Friend Sub New(folderPath As String)
            Me.folderPath = folderPath
        End Sub

        ''' <summary>The item of the file in this folder, or Nothing where the file is missing.</summary>
        Public Function ParseName(name As String) As FolderItem
            Dim file As String = Path.Combine(folderPath, name)
            Return If(IO.File.Exists(file), New FolderItem With {.Path = file}, Nothing)
        End Function

        ''' <summary>The shell's detail text: the language of the file's version resource for the
        ''' Language columns (188, 171, 185), else an empty text.</summary>
        Public Function GetDetailsOf(item As Object, column As Integer) As String
            Select Case column
                Case 188, 171, 185
                    Return FileVersionInfo.GetVersionInfo(item.Path).Language
                Case Else
                    Return ""
            End Select
        End Function
    End Class

    Public Class FolderItem
        Public Property Path As String
    End Class

End Namespace
