Imports Xunit
Imports Reg = Selnerel.Registry

''' <summary>
''' These tests call the Registry wrapper directly under HKEY_CURRENT_USER and need no scratch
''' folder. Each test deletes the keys it made, starting from the leaf.
''' </summary>
Public Class RegistryTests
    Private Const Key As String = "Software\SelnerelTest"

    <Fact>
    Public Sub WriteCreatesKeyAndReadGivesText()
        ' WriteKey creates the missing keys A and B on the way down.
        Reg.WriteKey("HKEY_CURRENT_USER", Key & "\A\B", "Count", "REG_DWORD", "42")
        Reg.WriteKey("HKEY_CURRENT_USER", Key & "\A\B", "Name", "REG_SZ", "松風")
        Assert.Equal("42", Reg.ReadKey("HKEY_CURRENT_USER", Key & "\A\B", "Count"))
        Assert.Equal("REG_DWORD", Reg.ReadType("HKEY_CURRENT_USER", Key & "\A\B", "Count"))
        Assert.Equal("松風", Reg.ReadKey("HKEY_CURRENT_USER", Key & "\A\B", "Name"))
        Assert.Equal("REG_SZ", Reg.ReadType("HKEY_CURRENT_USER", Key & "\A\B", "Name"))
        Assert.Equal("B", Reg.GetSubKeyNames("HKEY_CURRENT_USER", Key & "\A").Single(), ignoreCase:=True)
        ' DeleteKey throws while A still has the subkey B, so B has to be deleted before A.
        Assert.Throws(Of InvalidOperationException)(Sub() Reg.DeleteKey("HKEY_CURRENT_USER", Key, "A")) ' removes one key, never a tree
        Reg.DeleteKey("HKEY_CURRENT_USER", Key & "\A", "B")
        Reg.DeleteKey("HKEY_CURRENT_USER", Key, "A")
        ' After deletion, GetSubKeyNames gives Nothing for the missing key, not an empty array.
        Assert.Null(Reg.GetSubKeyNames("HKEY_CURRENT_USER", Key & "\A"))
    End Sub

    <Fact>
    Public Sub MissingValueOrKeyIsNotFound()
        Reg.WriteKey("HKEY_CURRENT_USER", Key & "\C", "Here", "REG_SZ", "x")
        ' A missing value and a missing key both read as "N/F". An empty value name on a key that
        ' has no default value reads as "N/V".
        Assert.Equal("N/F", Reg.ReadKey("HKEY_CURRENT_USER", Key & "\C", "Gone"))
        Assert.Equal("N/F", Reg.ReadKey("HKEY_CURRENT_USER", Key & "\Missing", "Here"))
        Assert.Equal("N/V", Reg.ReadKey("HKEY_CURRENT_USER", Key & "\C", ""))
        Assert.Null(Reg.GetSubKeyNames("HKEY_CURRENT_USER", Key & "\Missing"))
        Assert.Null(Reg.GetSubValueNames("HKEY_CURRENT_USER", Key & "\Missing"))
        Reg.DeleteValue("HKEY_CURRENT_USER", Key & "\C", "Here")
        Assert.Equal("N/F", Reg.ReadKey("HKEY_CURRENT_USER", Key & "\C", "Here"))
        Reg.DeleteKey("HKEY_CURRENT_USER", Key, "C")
    End Sub

End Class
