Imports System.IO
Imports Xunit
Imports Forms = Selnerel.My.MyProject
Imports Reg = Selnerel.Registry

''' <summary>The start-up manager and the custom-tuning dialog, as the tune-up program opens them.</summary>
Public Class DialogTests
    Inherits Scratch

    Private Const Run As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    Private Const Parked As String = "Software\Microsoft\Shared Tools\MSConfig\startupreg"

    Public Sub New()
        Forms.Forms.Form_Startup = Nothing
        Forms.Forms.Installer.installPath = Dir
        Selnerel.Common.updateFile(Dir, "startup.conf")
        For Each name As String In {"iTunesHelper", "MyTool"}
            File.WriteAllText(Dir & "/" & name & ".exe", "")
            Try
                Reg.DeleteKey("HKEY_LOCAL_MACHINE", Parked, name) ' left by an earlier test
            Catch ex As Exception
            End Try
        Next
        For Each hive As String In {"HKEY_LOCAL_MACHINE", "HKEY_CURRENT_USER"}
            For Each name As String In If(Reg.GetSubValueNames(hive, Run), {}).Where(Function(n) n.ToLower() = "ituneshelper" Or n.ToLower() = "mytool")
                Reg.DeleteValue(hive, Run, name)
            Next
        Next
        Reg.WriteKey("HKEY_LOCAL_MACHINE", Run, "iTunesHelper", "REG_SZ", Dir & "\iTunesHelper.exe")
        Reg.WriteKey("HKEY_CURRENT_USER", Run, "MyTool", "REG_SZ", Dir & "\MyTool.exe")
    End Sub

    Private Function Row(name As String) As DataGridViewRow
        Return Forms.Forms.Form_Startup.StartUpList.Rows.Cast(Of DataGridViewRow).SingleOrDefault(Function(r) String.Equals(CStr(r.Cells(9).Value), name, StringComparison.OrdinalIgnoreCase)) ' Mono keeps key names in lower case
    End Function

    ''' <summary>A Run value, its name matched in any case: Mono gives back parked names in lower case.</summary>
    Private Function RunValue(hive As String, name As String) As String
        Dim found = Reg.GetSubValueNames(hive, Run).FirstOrDefault(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
        Return If(found Is Nothing, "N/F", Reg.ReadKey(hive, Run, found))
    End Function

    Private Sub Apply(name As String, enabled As Boolean)
        Row(name).Cells(0).Value = enabled
        Forms.Forms.Form_Startup.StartFix2.PerformClick()
    End Sub

    <Fact>
    Public Sub ListShowsRunEntriesWithTheirNotes()
        Forms.Forms.Form_Startup.setStartUpList()
        Assert.Equal("True", Row("iTunesHelper").Cells(0).Value)
        Assert.Equal(False, Row("iTunesHelper").Cells(1).Value)
        Assert.Equal("起動が速くなります", Row("iTunesHelper").Cells(4).Value)
        Assert.Equal("L", Row("iTunesHelper").Cells(8).Value)
        Assert.Equal(True, Row("MyTool").Cells(1).Value)
        Assert.Equal("C", Row("MyTool").Cells(8).Value)
    End Sub

    <Fact>
    Public Sub UntickingParksAnEntryAndTickingBringsItBack()
        Forms.Forms.Form_Startup.setStartUpList()
        Forms.Forms.Form_Startup.Show()
        Apply("iTunesHelper", False)
        Apply("MyTool", False)
        Assert.Equal("N/F", RunValue("HKEY_LOCAL_MACHINE", "iTunesHelper"))
        Assert.Equal("N/F", RunValue("HKEY_CURRENT_USER", "MyTool"))
        Assert.Equal("HKLM", Reg.ReadKey("HKEY_LOCAL_MACHINE", Parked & "\iTunesHelper", "hkey"))
        Assert.Equal("False", Row("iTunesHelper").Cells(0).Value)

        Apply("iTunesHelper", True)
        Apply("MyTool", True)
        Assert.Equal(Dir & "\iTunesHelper.exe", RunValue("HKEY_LOCAL_MACHINE", "iTunesHelper"))
        Assert.Equal(Dir & "\MyTool.exe", RunValue("HKEY_CURRENT_USER", "MyTool"))
        Assert.Null(Reg.GetSubKeyNames("HKEY_LOCAL_MACHINE", Parked & "\iTunesHelper"))
        Assert.Equal("True", Row("iTunesHelper").Cells(0).Value)
        Forms.Forms.Form_Startup = Nothing
    End Sub

    <Fact>
    Public Sub CustomSubmitWritesFlagsAndAsksServices()
        Using New Dialogs()
            Dim custom = Forms.Forms.Form_Custom
            custom.Show()
            For Each box As CheckBox In {custom.CheckTune, custom.CheckReg, custom.CheckiTune, custom.CheckQuick, custom.CheckReal, custom.CheckWMP, custom.CheckMnt}
                box.Checked = box Is custom.CheckReg Or box Is custom.CheckiTune Or box Is custom.CheckWMP
            Next
            custom.Submit.PerformClick()
            Assert.Equal("1", Reg.ReadKey("HKEY_LOCAL_MACHINE", Settings, "Reg"))
            Assert.Equal("0", Reg.ReadKey("HKEY_LOCAL_MACHINE", Settings, "Tune"))
            Assert.Equal("1", Reg.ReadKey("HKEY_LOCAL_MACHINE", Settings, "iTunes"))
            Assert.Equal("N/F", RunValue("HKEY_LOCAL_MACHINE", "iTunesHelper"))
            Dim services = Selnerel.SWbemLocator.Services
            Assert.Equal("Disabled", services("Bonjour サービス").StartMode)
            Assert.Equal("Stopped", services("Windows Media Player Network Sharing Service").State)
            Assert.Equal("Manual", services("WMDM PMSP Service").StartMode)
        End Using
    End Sub

End Class
