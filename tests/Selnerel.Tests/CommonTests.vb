Imports Xunit
Imports Com = Selnerel.Common

''' <summary>
''' Checks that EncryptString output comes back unchanged through DecryptString with the same key,
''' and that DecryptString throws on plain text or on another key.
''' </summary>
Public Class CommonTests

    <Fact>
    Public Sub EncryptedTextDecryptsWithTheSameKeyOnly()
        Dim secret As String = Com.EncryptString("HKEY_LOCAL_MACHINE,Software***1" & vbCrLf, "backup")
        Assert.Equal("HKEY_LOCAL_MACHINE,Software***1" & vbCrLf, Com.DecryptString(secret, "backup"))
        Assert.ThrowsAny(Of Exception)(Function() Com.DecryptString("not encrypted", "backup"))
        Assert.ThrowsAny(Of Exception)(Function() Com.DecryptString(secret, "other"))
    End Sub

End Class
