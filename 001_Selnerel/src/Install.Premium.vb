Imports System.IO
Imports System.Management
Imports System.Net
Imports Selnerel.Common
Imports System.Text
Imports System.Runtime.InteropServices

Partial Public Class Install
    Inherits System.Windows.Forms.Form

    Public Sub addTachikaze()
        Try
            Dim objWMIService = CreateObject("WbemScripting.SWbemLocator").ConnectServer
            Dim objServices = objWMIService.ExecQuery("Select * From Win32_Service Where Caption='Schedule'")
            For Each objService In objServices
                objService.ChangeStartMode("Automatic")
                objService.StartService()
            Next
        Catch ex As Exception

        End Try
        Dim proc1 As New Process()
        proc1.StartInfo.FileName = "c:\Windows\System32\schtasks.exe"
        proc1.StartInfo.UseShellExecute = False
        proc1.StartInfo.RedirectStandardOutput = True
        proc1.StartInfo.RedirectStandardInput = False
        proc1.StartInfo.CreateNoWindow = True
        proc1.StartInfo.Arguments = " /query /tn Tachikaze /nh"
        proc1.Start()

        Dim queryOutput = proc1.StandardOutput.ReadToEnd()
        proc1.WaitForExit()
        proc1.Close()

        If queryOutput.IndexOf("Tachikaze") < 0 Then
            Dim proc2 As New Process()
            proc2.StartInfo.FileName = "c:\Windows\System32\schtasks.exe"
            proc2.StartInfo.UseShellExecute = False
            proc2.StartInfo.RedirectStandardOutput = True
            proc2.StartInfo.RedirectStandardInput = False
            proc2.StartInfo.CreateNoWindow = True
            proc2.StartInfo.Arguments = " /create /sc ONLOGON /tn Tachikaze /tr """ + GetShortPath(Path.Text) + "\Tachikaze.exe"" /rl highest"
            proc2.Start()

            proc2.WaitForExit()
            proc2.Close()
        End If
    End Sub
    Public Sub addDAO()
        Dim proc3 As New Process()
        proc3.StartInfo.FileName = "c:\Windows\System32\regsvr32.exe"
        proc3.StartInfo.UseShellExecute = False
        proc3.StartInfo.RedirectStandardOutput = True
        proc3.StartInfo.RedirectStandardInput = False
        proc3.StartInfo.CreateNoWindow = True
        proc3.StartInfo.Arguments = GetShortPath("C:\Program Files\Common Files\Microsoft Shared\DAO\DAO360.DLL")
        proc3.Start()

        Dim regOutput = proc3.StandardOutput.ReadToEnd()
        proc3.WaitForExit()
        proc3.Close()
    End Sub

    Public Shared Function GetShortPath(ByVal longPath As String) As String
        Dim retVal As Integer
        Dim shortPath As New StringBuilder(1024 - 1)

        retVal = GetShortPathName(longPath, shortPath, shortPath.Capacity)

        If retVal = 0 Then
            Throw New Exception("短いファイル名の取得に失敗しました。")
        End If

        Return shortPath.ToString()
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim programdir As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\Selnerel"

            Try
                If Not Directory.Exists(programdir) Then
                    Directory.CreateDirectory(programdir)
                End If
            Catch ex As Exception
                MsgBox("ディレクトリの作成に失敗しました。管理者権限で実行してください")
                End
            End Try


            Dim MAC As String = getPrimaryMAC(True, True)
            Dim tuneResult As String = WebInstallerTune(getLetterOrDigit(LicUser.Text), getLetterOrDigit(LicTune.Text), MAC, "", "", "", "", "", "")
            Dim protectResult As String = WebInstallerProtect(getLetterOrDigit(LicUser.Text), getLetterOrDigit(LicProtect.Text), MAC, "", "", "", "", "", "")
            If tuneResult = "install" And protectResult = "install" Then
                Cursor = Cursors.WaitCursor

                Try
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Path", "REG_SZ", programdir)
                    Dim parent As String = getParent(getLetterOrDigit(UserID.Text))
                    ProgressBar1.Value = 91
                    updateFile(programdir, "Selnerel.exe")
                    ProgressBar1.Value = 92
                    updateFile(programdir, "Selnerel.dll")
                    ProgressBar1.Value = 93
                    updateFile(programdir, "Tachikaze.exe")
                    ProgressBar1.Value = 94
                    updateFile(programdir, "startup.conf")
                    updateFile(programdir, "software.dll")
                    updateFile(programdir, "Backup.exe")

                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "VersionMajor", "REG_DWORD", "8")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "VersionMinor", "REG_DWORD", "3")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "UninstallString", "REG_SZ", programdir + "\repair.exe")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "License", "REG_SZ", getLetterOrDigit(License.Text))
                    ProgressBar1.Value = 95

                    Dim shellApp = CreateObject("Wscript.Shell")
                    Dim desktopdir As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

                    If Installer.productID = "JPCS-Premium" Then
                        updateFile(programdir, "PCPre.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "19")

                        Dim shortcut1 = shellApp.CreateShortcut(desktopdir + "\おまかせ！総合メンテナンス.lnk")
                        shortcut1.TargetPath = (programdir + "\Selnerel.exe")
                        shortcut1.IconLocation = (programdir + "\PCPre.ico")
                        shortcut1.WorkingDirectory = (programdir)
                        shortcut1.Save()

                        Dim common_programs As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\エグザンプルサポート"
                        If Not Directory.Exists(common_programs) Then
                            Directory.CreateDirectory(common_programs)
                        End If
                        Dim shortcut2 = shellApp.CreateShortcut(common_programs + "\おまかせ！総合メンテナンス.lnk")

                        shortcut2.TargetPath = (programdir + "\Selnerel.exe")
                        shortcut2.IconLocation = (programdir + "\PCPre.ico")
                        shortcut2.WorkingDirectory = (programdir)
                        shortcut2.Save()

                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "おまかせ！総合メンテナンス")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", programdir + "\PCPre.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    Else
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "0")

                        Dim shortcut1 = shellApp.CreateShortcut(desktopdir + "\SELNEREL-TUNE.lnk")
                        shortcut1.TargetPath = (programdir + "\Selnerel.exe")
                        shortcut1.WorkingDirectory = (programdir)
                        shortcut1.Save()

                        Dim common_programs As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\Selnerel"
                        If Not Directory.Exists(common_programs) Then
                            Directory.CreateDirectory(common_programs)
                        End If
                        Dim shortcut2 = shellApp.CreateShortcut(common_programs + "\Selnerel.lnk")
                        shortcut2.TargetPath = (programdir + "\Selnerel.exe")
                        shortcut2.WorkingDirectory = (programdir)
                        shortcut2.Save()

                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "Selnerel")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", programdir + "\Selnerel.exe")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

                    End If
                    ProgressBar1.Value = 97

                    Dim common_startup As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup")
                    Dim shortcut3 = shellApp.CreateShortcut(common_startup + "\Tachikaze.lnk")
                    shortcut3.TargetPath = (programdir + "\Tachikaze.exe")
                    shortcut3.WorkingDirectory = (programdir)
                    shortcut3.Save()

                    addTachikaze()
                    ProgressBar1.Value = 98

                    updatePCName(MAC, Description.Text)
                    ProgressBar1.Value = 99
                Catch ex As Exception
                    MsgBox("インストール中に問題が発生しました" + vbCrLf + ex.Message)
                    Close()
                    Return
                End Try
                Cursor = Cursors.Default
                Try
                    ProgressBar1.Value = 100
                    MsgBox("インストールが完了しました")
                    Process.Start(programdir + "\Selnerel.exe")

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                MsgBox("インストールに失敗しました。ネットワーク環境をご確認の上、再度実行して下さい。")
            End If
            Close()
        Catch ex As Exception
            MsgBox("InstallError" & ex.Message)
        End Try

    End Sub

    Public Function getPassword(ByVal id As String) As String
        Dim ret As String = ""

        Dim req As HttpWebRequest = Nothing
        Dim res As HttpWebResponse = Nothing
        Try
            req = DirectCast(WebRequest.Create("https://app-server.example/app/getPassword.php?id=" & Uri.EscapeDataString(id)), HttpWebRequest)
            req.Timeout = 600000
            If Not Installer.proxy Then
                req.Proxy = Nothing
            End If
            res = DirectCast(req.GetResponse(), HttpWebResponse)
            ret = getContents(res.GetResponseStream())
        Catch ex As Exception

        End Try

        Return ret
    End Function

    Private Sub ComboParentName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboParentName.SelectedIndexChanged
        ComboParentID.SelectedIndex = ComboParentName.SelectedIndex
    End Sub
End Class
