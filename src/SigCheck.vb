Imports Mono.Security.Authenticode

Namespace SigCheck

    Public Class CheckSigExists
        ''' <summary>
        ''' Whether the .exe or .dll carries an Authenticode signature, valid or not.
        ''' </summary>
        Public Shared Function alreadySigned(ByVal file As String) As Boolean
            Return New AuthenticodeDeformatter(file).Signature IsNot Nothing
        End Function
    End Class

    Public Class AuthenticodeTools
        ''' <summary>
        ''' Whether the file's signature verifies: its bytes still match what was signed and its
        ''' signer chains to a root the machine trusts. IsTrusted alone stays True for a file
        ''' changed after signing, so its Reason (0 when all is well) is checked too.
        ''' </summary>
        Public Shared Function IsTrusted(ByVal file As String) As Boolean
            Dim signature As New AuthenticodeDeformatter(file)
            Return signature.IsTrusted() AndAlso signature.Reason = 0
        End Function
    End Class

End Namespace
