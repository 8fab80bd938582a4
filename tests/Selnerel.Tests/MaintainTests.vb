Imports System.IO
Imports Xunit
Imports Forms = Selnerel.My.MyProject
Imports Reg = Selnerel.Registry
Imports Com = Selnerel.Common

''' <summary>The maintenance window on an installed program, opened as Installer opens it.</summary>
Public Class MaintainTests
    Inherits Scratch

    ''' <summary>
    ''' Both paths also serve as prefixes in the backup file, where a value name is joined straight
    ''' on with no separator.
    ''' </summary>
    Private Const Desk As String = "Control Panel\Desktop"
    Private Const Control As String = "SYSTEM\CurrentControlSet\Control"

    ''' <summary>
    ''' Each test starts from an installed state: the install path is registered, a fresh master
    ''' form is used, and Selnerel.dll is fetched into Dir. The registry and the encrypted backup
    ''' are then seeded so that current values and backed-up values differ.
    ''' </summary>
    Public Sub New()
        Reg.WriteKey("HKEY_LOCAL_MACHINE", Settings, "Path", "REG_SZ", Dir)
        Forms.Forms.Form_Master = Nothing ' a new, empty master
        Forms.Forms.Installer.installPath = Dir
        Com.updateFile(Dir, "Selnerel.dll")
        ' The tune-up changed one value and made another; the backup holds what was there before.
        Reg.WriteKey("HKEY_CURRENT_USER", Desk, "MenuShowDelay", "REG_SZ", "0")
        Reg.WriteKey("HKEY_LOCAL_MACHINE", Control, "WaitToKillServiceTimeout", "REG_SZ", "2000")
        ' Each backup line reads as "key path + value name***old value" and ends in CRLF. "N/F"
        ' marks a value that did not exist before, which is the same text Reg.ReadKey gives for a
        ' missing value.
        Com.saveFile(Dir, "backup", Com.EncryptString(Desk & "MenuShowDelay***400" & vbCrLf & Control & "WaitToKillServiceTimeout***N/F" & vbCrLf, "backup"))
    End Sub

    <Fact>
    Public Sub RepairFetchesFilesAndRemakesShortcuts()
        Using d As New Dialogs()
            Forms.Forms.Maintain.Show()
            ' Button2 is the repair button. One completion message is expected, and the program
            ' files and shortcuts must be back.
            Forms.Forms.Maintain.Button2.PerformClick()
            Assert.Equal({"ファイル修復が完了しました"}, d.Messages)
            Assert.True(New FileInfo(Dir & "/Tachikaze.exe").Length > 0)
            Assert.True(File.Exists(Dir & "/Selnerel.exe"))
            Assert.Contains("TargetPath=" & Dir & "\Selnerel.exe", File.ReadAllText(Desktop & "/SELNEREL-TUNE.lnk"))
            Assert.True(File.Exists(Dir & "/Programs/Selnerel/Selnerel.lnk"))
        End Using
    End Sub

    <Fact>
    Public Sub SetMasterTakesBackupBeforeCurrentValue()
        Using New Dialogs()
            Selnerel.Mod_Master.setMaster()
            ' Rows are keyed by the value name in column 4. Column 6 holds the current registry
            ' value and column 7 holds the value taken from the backup.
            Dim rows = Forms.Forms.Form_Master.Master.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells(4).Value), Function(r) r)
            Assert.Equal({"MenuShowDelay", "WaitToKillServiceTimeout", "VisualFXSetting"}, rows.Keys)
            Assert.Equal("0", rows("MenuShowDelay").Cells(6).Value)
            Assert.Equal("400", rows("MenuShowDelay").Cells(7).Value)
            Assert.Equal("N/F", rows("WaitToKillServiceTimeout").Cells(7).Value)
            ' VisualFXSetting is absent from both the backup and the registry, so its backup
            ' column also shows "N/F".
            Assert.Equal("N/F", rows("VisualFXSetting").Cells(7).Value)
        End Using
    End Sub

    ''' <summary>
    ''' The case false deletes the backup outright, and the case true replaces it with text that
    ''' cannot be decrypted. In both cases setMaster is expected to use the current value "0" as the
    ''' backup value and to write a new backup holding it.
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub SetMasterWithoutReadableBackupKeepsCurrentValues(unreadable As Boolean)
        File.Delete(Dir & "/backup")
        If unreadable Then File.WriteAllText(Dir & "/backup", "broken")
        Directory.CreateDirectory("/WindowsUpdate") ' Program Files\WindowsUpdate, where a copy goes
        Try
            Using New Dialogs()
                Selnerel.Mod_Master.setMaster()
                Dim row = Forms.Forms.Form_Master.Master.Rows(0)
                Assert.Equal("0", row.Cells(7).Value)
                Assert.Contains(Desk & "MenuShowDelay***0", Com.DecryptString(Com.loadFile(Dir, "backup"), "backup"))
            End Using
        Finally
            ' Finally removes the folder even when an assertion fails, so other tests never find
            ' it there.
            Directory.Delete("/WindowsUpdate", True)
        End Try
    End Sub

    <Fact>
    Public Sub SetMasterWorksOutMemoryAndPagefileValues()
        ' This test writes its own two-row master, a CSV header followed by one row per value,
        ' encrypted over the Selnerel.dll the constructor fetched.
        Com.saveFile(Dir, "Selnerel.dll", Com.EncryptString("ID,Name,Area,Path,Key,Type,XP" & vbCrLf &
            "1,Lock,HKEY_LOCAL_MACHINE," & Control & ",IoPageLockLimit,REG_DWORD,*002" & vbCrLf &
            "2,Page,HKEY_LOCAL_MACHINE," & Control & ",PagingFiles,REG_MULTI_SZ,*006" & vbCrLf, "MASTER_KEY_PLACEHOLDER"))
        Forms.Forms.Installer.info.MemorySize = 200
        Forms.Forms.Installer.info.FreeSpace = 3
        Using New Dialogs()
            Selnerel.Mod_Master.setMaster()
            Dim rows = Forms.Forms.Form_Master.Master.Rows
            ' With MemorySize 200 and FreeSpace 3, column 8 is expected to hold "65536" for
            ' IoPageLockLimit and "C:\pagefile.sys 2048 2048" for PagingFiles.
            Assert.Equal("65536", rows(0).Cells(8).Value)
            Assert.Equal("C:\pagefile.sys 2048 2048", rows(1).Cells(8).Value)
        End Using
    End Sub

    <Fact>
    Public Sub CustomSettingShowsJavasOwnInitialState()
        ' The Adobe initial value "1" should show as a checked box. The Java initial value "0"
        ' should show as unchecked, even where Java's current state might differ.
        Reg.WriteKey("HKEY_LOCAL_MACHINE", "Software\Adobe\Adobe ARM\1.0\ARM", "initiCheckReader", "REG_DWORD", "1")
        Reg.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "initEnableJavaUpdate", "REG_DWORD", "0")
        Forms.Forms.Installer.info.OSText = "10"
        Forms.Forms.Maintain.loadCustomSetting()
        Assert.True(Forms.Forms.Form_Custom.DefAdobeReader.Checked)
        Assert.False(Forms.Forms.Form_Custom.DefJava.Checked)
    End Sub

    ''' <summary>
    ''' The test seeds every file, shortcut and uninstall-registry entry that an install leaves. The
    ''' uninstall itself runs in a child process because it ends its process, and RunChild starts it
    ''' from a copy of the test program placed in Dir.
    ''' </summary>
    <Fact>
    Public Sub UninstallRemovesProgramAndPutsBackRegistry()
        For Each name As String In {"Selnerel.exe", "Tachikaze.exe", "startup.conf", "sb.ico"}
            Com.updateFile(Dir, name)
        Next
        File.WriteAllText(Dir & "/Account.txt", "UserID  :u1")
        File.WriteAllText(Desktop & "/SELNEREL-TUNE.lnk", "")
        File.WriteAllText(Desktop & "/SELNEREL-TUNE アカウント情報.lnk", "")
        Directory.CreateDirectory(Dir & "/Programs/Selnerel")
        File.WriteAllText(Dir & "/Programs/Selnerel/Selnerel.lnk", "")
        File.WriteAllText(Dir & "/Startup/Tachikaze.lnk", "")
        Reg.WriteKey("HKEY_LOCAL_MACHINE", Uninstall, "DisplayName", "REG_SZ", "Selnerel")
        For Each name As String In {"DisplayIcon", "Publisher", "VersionMajor", "VersionMinor", "UninstallString"}
            Reg.WriteKey("HKEY_LOCAL_MACHINE", Uninstall, name, "REG_SZ", "x")
        Next

        Dim said As String = Dialogs.RunChild(Dir, "uninstall")

        Assert.Matches("アンインストールを開始します(.|\n)*アンインストールが完了しました", said)
        For Each f As String In {"Selnerel.exe", "Tachikaze.exe", "startup.conf", "Selnerel.dll", "sb.ico", "Account.txt", "Programs/Selnerel", "Startup/Tachikaze.lnk"}
            ' Each entry is checked both as a file and as a folder, since Programs/Selnerel is a
            ' folder. Selnerel.dll comes from the constructor.
            Assert.False(File.Exists(Dir & "/" & f) Or Directory.Exists(Dir & "/" & f), f)
        Next
        Assert.False(File.Exists(Desktop & "/SELNEREL-TUNE.lnk"))
        Assert.Equal("N/F", Reg.ReadKey("HKEY_LOCAL_MACHINE", Uninstall, "DisplayName"))
        ' The registry is put back from the backup: MenuShowDelay returns to "400", while
        ' WaitToKillServiceTimeout, recorded as "N/F", is removed instead of being set.
        Assert.Equal("400", Reg.ReadKey("HKEY_CURRENT_USER", Desk, "MenuShowDelay"))
        Assert.Equal("N/F", Reg.ReadKey("HKEY_LOCAL_MACHINE", Control, "WaitToKillServiceTimeout"))
    End Sub

End Class
