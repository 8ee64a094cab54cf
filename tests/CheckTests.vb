Imports Mono.Security.X509

Public Class CheckTests
    Inherits UiTest

    Public Sub New()
        ' Only the tasks that each test writes with AddTask are scanned. Rows are then found by
        ' those task names.
        ClearStore()
    End Sub

    ''' <summary>Puts the sample files' root into Mono's Trust store until the result is disposed.</summary>
    Private Shared Function TrustSampleRoot() As IDisposable
        ' root.cer comes from the sample folder that make-files.sh builds once per run through the
        ' lazy Files value. It is imported into the current user's TrustedRoot store.
        Dim root As New X509Certificate(File.ReadAllBytes(Path.Combine(Files.Value, "root.cer")))
        X509StoreManager.CurrentUser.TrustedRoot.Import(root)
        ' The returned object keeps the same certificate, so Dispose removes exactly what was
        ' imported. Callers wrap it in Using so the root is removed even when a scan or an assert
        ' throws.
        Return New TrustedRoot With {.Certificate = root}
    End Function

    Private Class TrustedRoot
        Implements IDisposable
        Public Certificate As X509Certificate

        Public Sub Dispose() Implements IDisposable.Dispose
            X509StoreManager.CurrentUser.TrustedRoot.Remove(Certificate)
        End Sub
    End Class

    <Fact>
    Public Sub SignaturesColourTrustedAndUntrustedFiles()
        AddTask("Trusted", Path.Combine(Files.Value, "trusted.exe"))
        AddTask("Untrusted", Path.Combine(Files.Value, "untrusted.exe"))
        AddTask("Unsigned", Path.Combine(Files.Value, "unsigned.exe"))
        ' The copy under an upper-case name checks that the casing of the file name does not
        ' change the trusted colour. It lives in Temp, which Dispose deletes.
        File.Copy(Path.Combine(Files.Value, "trusted.exe"), Path.Combine(Temp, "TRUSTED.EXE"))
        AddTask("Upper case", Path.Combine(Temp, "TRUSTED.EXE"))
        Dim form As TaskDoctor.Form_Main = NewMain()
        form.CheckBox_Signatures.Checked = True
        ' The root is trusted only while the scan runs. The colours asserted afterwards are the
        ' ones stored on the rows at scan time.
        Using TrustSampleRoot()
            Scan(form)
        End Using
        Assert.Equal(Color.GreenYellow, Row(form, "Trusted").BackColor)
        Assert.Equal(Color.GreenYellow, Row(form, "Upper case").BackColor)
        Assert.Equal(Color.RosyBrown, Row(form, "Untrusted").BackColor)
        ' An unsigned file keeps the list's own back colour rather than getting a colour of its
        ' own.
        Assert.Equal(form.ListView_Main.BackColor, Row(form, "Unsigned").BackColor)
    End Sub

    <Fact>
    Public Sub AFileChangedAfterSigningIsNotTrusted()
        Using TrustSampleRoot()
            ' trusted.exe passing first shows that the root is in place. The later failure of
            ' changed.exe is therefore due to its content.
            Assert.True(SigCheck.AuthenticodeTools.IsTrusted(Path.Combine(Files.Value, "trusted.exe")))
            ' changed.exe still carries a signature, so IsTrusted returning False below comes from
            ' the check itself, not from a missing signature.
            Assert.True(SigCheck.CheckSigExists.alreadySigned(Path.Combine(Files.Value, "changed.exe")))
            Assert.False(SigCheck.AuthenticodeTools.IsTrusted(Path.Combine(Files.Value, "changed.exe")))
        End Using
    End Sub

    <Fact>
    Public Sub LanguagesItaliciseFilesInTheSystemsLanguage()
        AddTask("Invariant", Path.Combine(Files.Value, "language.exe"))
        AddTask("Neutral", Path.Combine(Files.Value, "unsigned.exe"))
        Dim form As TaskDoctor.Form_Main = NewMain()
        form.CheckBox_Languages.Checked = True
        Scan(form)
        Assert.True(Row(form, "Invariant").Font.Italic)
        Assert.False(Row(form, "Neutral").Font.Italic)
    End Sub

End Class
