Imports System.IO
Imports System.Text
Imports Xunit
Imports Forms = Selnerel.My.MyProject
Imports Reg = Selnerel.Registry

''' <summary>What Installer does behind the licence check, with the answers the server would give.</summary>
Public Class InstallerTests
    Inherits Scratch

    <Fact>
    Public Sub AutomaticProductGetsRefusal()
        Using d As New Dialogs()
            Dim installer = Forms.Forms.Installer
            installer.factor = 1
            installer.productID = "GOM"
            installer.mainProcess()
            Assert.Equal({"インストール中にエラーが発生しました"}, d.Messages)
            Assert.False(Forms.Forms.Install.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub GTuneWithoutDealerNamesAsksForItsBootKey()
        Using New Dialogs()
            Forms.Forms.Installer.productID = "G-TUNE"
            Forms.Forms.Installer.mainProcess()
            Assert.Same(Forms.Forms.Install.TabPageBoot, Forms.Forms.Install.TabControl1.SelectedTab)
        End Using
    End Sub

    ''' <summary>
    ''' In "account" mode, saveInfo is expected to write three things: the account file, a desktop
    ''' shortcut whose name starts with pgName, and the licence in the registry. The test sets these
    ''' fields directly on the shared default Installer form.
    ''' </summary>
    <Fact>
    Public Sub SaveInfoAccountWritesAccountFileShortcutAndLicense()
        Dim installer = Forms.Forms.Installer
        installer.installPath = Dir
        installer.mode = "account"
        installer.pgName = "SELNEREL-TUNE"
        installer.makeID = "u123"
        installer.makePass = "pw"
        installer.makeLicense = "AB-12-CD"
        installer.saveInfo()
        ' The account file is read as Shift_JIS. Its three lines each end in CRLF and keep their
        ' label padding as written. The shortcut's TargetPath joins Dir and the file name with a
        ' backslash, whatever separator Dir itself uses.
        Assert.Equal("UserID  :u123" & vbCrLf & "Password  :pw" & vbCrLf & "Tune License:AB-12-CD" & vbCrLf,
                     File.ReadAllText(Dir & "/Account.txt", Encoding.GetEncoding("shift_jis")))
        Assert.Contains("TargetPath=" & Dir & "\Account.txt", File.ReadAllText(Desktop & "/SELNEREL-TUNE アカウント情報.lnk"))
        ' The registry copy of the licence has its hyphens removed, so "AB-12-CD" is stored as
        ' "AB12CD".
        Assert.Equal("AB12CD", Reg.ReadKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "License"))
        ' Disposing the default instance makes the next Forms.Installer access build a new form,
        ' so fields set here do not carry over into other tests.
        installer.Dispose()
    End Sub

    <Fact>
    Public Sub SaveInfoLicWritesLicenseOnly()
        Dim installer = Forms.Forms.Installer
        installer.installPath = Dir
        installer.mode = "lic"
        installer.makeLicense = "KEY-9"
        installer.saveInfo()
        ' In "lic" mode the file holds the single line "License :KEY-9" with no trailing CRLF. The
        ' shortcut is named from the fresh instance's pgName, and the registry again drops the
        ' hyphen, giving "KEY9".
        Assert.Equal("License :KEY-9", File.ReadAllText(Dir & "/Account.txt"))
        Assert.True(File.Exists(Desktop & "/Installer アカウント情報.lnk"))
        Assert.Equal("KEY9", Reg.ReadKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "License"))
        installer.Dispose()
    End Sub

    ''' <summary>
    ''' Each of these server answers must give exactly its one message. Dir must also stay empty of
    ''' files; the Startup folder that Scratch makes is a directory, so GetFiles does not count it.
    ''' </summary>
    <Theory>
    <InlineData("error", "インストール中にエラーが発生しました")>
    <InlineData("installed", "既に月額版がインストールされています")>
    Public Sub AutoInstallRefusalsInstallNothing(answer As String, message As String)
        Using d As New Dialogs()
            Forms.Forms.Installer.installPath = Dir
            Forms.Forms.Installer.autoInstall(answer)
            Assert.Equal({message}, d.Messages)
            Assert.Empty(Directory.GetFiles(Dir))
        End Using
    End Sub

    <Fact>
    Public Sub AutoInstallExistedFetchesTheFilesAgain()
        Using d As New Dialogs()
            Forms.Forms.Installer.installPath = Dir
            Try
                Forms.Forms.Installer.autoInstall("existed")
            Catch ex As Exception ' starting the placeholder Selnerel.exe
            End Try
            ' The "existed" answer shows the trial-history message first but still goes on to
            ' fetch the program files.
            Assert.Equal("試用版の利用履歴がありました", d.Messages.First())
            Assert.True(New FileInfo(Dir & "/Tachikaze.exe").Length > 0)
            Assert.True(File.Exists(Dir & "/startup.conf"))
        End Using
    End Sub

    <Fact>
    Public Sub AutoInstallWithLicenceInstallsUpToTheTaskScheduler()
        ' This runs in a child process, because autoInstall ends its process. The arguments are
        ' the install path and the server's answer, and the child's output holds each message text
        ' that Dialogs printed.
        Dim said As String = Dialogs.RunChild(Nothing, "autoInstall", Dir, "LIC-1")
        Assert.Equal(Dir, Reg.ReadKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Path"))
        Assert.True(New FileInfo(Dir & "/Tachikaze.exe").Length > 0)
        Assert.Contains("TargetPath=" & Dir & "\Selnerel.exe", File.ReadAllText(Desktop & "/SELNEREL-TUNE.lnk"))
        Assert.True(File.Exists(Dir & "/Programs/Selnerel/Selnerel.lnk"))
        Assert.True(File.Exists(Dir & "/Startup/Tachikaze.lnk"))
        ' The uninstall entry's DisplayName shows that the install got as far as registering
        ' itself with Windows.
        Assert.Equal("Selnerel", Reg.ReadKey("HKEY_LOCAL_MACHINE", Uninstall, "DisplayName"))
        ' schtasks.exe is not on this machine: the installer stops there with its own message.
        Assert.Contains("インストール中に問題が発生しました", said)
    End Sub

End Class
