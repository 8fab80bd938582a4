Imports System.IO
Imports System.Management
Imports System.Net
Imports Selnerel.Common
Imports System.Text
Imports System.Runtime.InteropServices

Partial Public Class Install
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes sure a logon task named Tachikaze exists in Task Scheduler. It creates the task only
    ''' when a query for that name finds nothing, so running the installer again does not add a
    ''' second task.
    ''' </summary>
    Public Sub addTachikaze()
        ' Each service whose Caption is 'Schedule' is set to start automatically and is started
        ' now. Any WMI failure here is swallowed, and the schtasks steps still run.
        Try
            Dim objWMIService = CreateObject("WbemScripting.SWbemLocator").ConnectServer
            Dim objServices = objWMIService.ExecQuery("Select * From Win32_Service Where Caption='Schedule'")
            For Each objService In objServices
                objService.ChangeStartMode("Automatic")
                objService.StartService()
            Next
        Catch ex As Exception

        End Try
        ' schtasks runs hidden with its standard output captured. /nh drops the header line, so
        ' the task name appears in the output only when the task exists.
        Dim queryTask As New Process()
        queryTask.StartInfo.FileName = "c:\Windows\System32\schtasks.exe"
        queryTask.StartInfo.UseShellExecute = False
        queryTask.StartInfo.RedirectStandardOutput = True
        queryTask.StartInfo.RedirectStandardInput = False
        queryTask.StartInfo.CreateNoWindow = True
        queryTask.StartInfo.Arguments = " /query /tn Tachikaze /nh"
        queryTask.Start()

        ' Output is read to the end before WaitForExit, because waiting first can block once the
        ' child fills the redirected output buffer.
        Dim queryOutput = queryTask.StandardOutput.ReadToEnd()
        queryTask.WaitForExit()
        queryTask.Close()

        ' When no task of that name exists, the captured output does not contain the name and the
        ' create branch runs.
        If queryOutput.IndexOf("Tachikaze") < 0 Then
            Dim createTask As New Process()
            createTask.StartInfo.FileName = "c:\Windows\System32\schtasks.exe"
            createTask.StartInfo.UseShellExecute = False
            createTask.StartInfo.RedirectStandardOutput = True
            createTask.StartInfo.RedirectStandardInput = False
            createTask.StartInfo.CreateNoWindow = True
            ' The task runs Tachikaze.exe from the folder in Path.Text at every logon with the
            ' highest run level. GetShortPath turns the folder into its short form and throws if
            ' that fails, for example when the folder does not exist.
            createTask.StartInfo.Arguments = " /create /sc ONLOGON /tn Tachikaze /tr """ + GetShortPath(Path.Text) + "\Tachikaze.exe"" /rl highest"
            createTask.Start()

            createTask.WaitForExit()
            createTask.Close()
        End If
    End Sub
    ''' <summary>
    ''' Registers DAO360.DLL through regsvr32 in a hidden process and waits for it to finish. The
    ''' output is drained and discarded, and the exit code is not checked.
    ''' </summary>
    Public Sub addDAO()
        Dim regsvr32 As New Process()
        regsvr32.StartInfo.FileName = "c:\Windows\System32\regsvr32.exe"
        regsvr32.StartInfo.UseShellExecute = False
        regsvr32.StartInfo.RedirectStandardOutput = True
        regsvr32.StartInfo.RedirectStandardInput = False
        regsvr32.StartInfo.CreateNoWindow = True
        ' The DLL path is passed in short form so that its spaces need no quoting. GetShortPath
        ' throws when the file is not there.
        regsvr32.StartInfo.Arguments = GetShortPath("C:\Program Files\Common Files\Microsoft Shared\DAO\DAO360.DLL")
        regsvr32.Start()

        regsvr32.StandardOutput.ReadToEnd()
        regsvr32.WaitForExit()
        regsvr32.Close()
    End Sub

    ''' <summary>
    ''' Wraps the Win32 GetShortPathName call. The buffer holds 1023 characters, a zero return means
    ''' failure and raises an exception, and otherwise the buffer's text is the short path.
    ''' </summary>
    Public Shared Function GetShortPath(ByVal longPath As String) As String
        Dim retVal As Integer
        Dim shortPath As New StringBuilder(1024 - 1)

        retVal = GetShortPathName(longPath, shortPath, shortPath.Capacity)

        If retVal = 0 Then
            Throw New Exception("短いファイル名の取得に失敗しました。")
        End If

        Return shortPath.ToString()
    End Function

    ''' <summary>
    ''' Runs the whole install. It creates the program folder, checks both licences with the server,
    ''' writes registry values, downloads the files, makes shortcuts and the logon task, and moves
    ''' the progress bar from 91 to 100.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim programdir As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\Selnerel"

            ' When the folder under Program Files cannot be created, the installer shows a message
            ' and ends the process at once.
            Try
                If Not Directory.Exists(programdir) Then
                    Directory.CreateDirectory(programdir)
                End If
            Catch ex As Exception
                MsgBox("ディレクトリの作成に失敗しました。管理者権限で実行してください")
                End
            End Try


            ' The first adapter's MAC ties both licence checks and the later updatePCName call to
            ' this machine. getPrimaryMAC shows and rethrows any error, and the outer Catch then
            ' reports it.
            Dim MAC As String = getPrimaryMAC(True, True)
            Dim tuneResult As String = WebInstallerTune(getLetterOrDigit(LicUser.Text), getLetterOrDigit(LicTune.Text), MAC, "", "", "", "", "", "")
            Dim protectResult As String = WebInstallerProtect(getLetterOrDigit(LicUser.Text), getLetterOrDigit(LicProtect.Text), MAC, "", "", "", "", "", "")
            ' Install continues only when both the tune check and the protect check answer exactly
            ' "install". Any other answer shows the network message and closes the form.
            If tuneResult = "install" And protectResult = "install" Then
                Cursor = Cursors.WaitCursor

                Try
                    ' The folder written under Path is what isInstalled later reads back.
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Path", "REG_SZ", programdir)
                    Dim parent As String = getParent(getLetterOrDigit(UserID.Text))
                    ProgressBar1.Value = 91
                    ' Each updateFile downloads one file into the program folder and throws on
                    ' failure. That jumps to the Catch below and skips all remaining steps.
                    updateFile(programdir, "Selnerel.exe")
                    ProgressBar1.Value = 92
                    updateFile(programdir, "Selnerel.dll")
                    ProgressBar1.Value = 93
                    updateFile(programdir, "Tachikaze.exe")
                    ProgressBar1.Value = 94
                    updateFile(programdir, "startup.conf")
                    updateFile(programdir, "software.dll")
                    updateFile(programdir, "Backup.exe")

                    ' The uninstall entry gets version 8.3 as two DWORD values, and its uninstall
                    ' command points at repair.exe in the program folder.
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "VersionMajor", "REG_DWORD", "8")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "VersionMinor", "REG_DWORD", "3")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "UninstallString", "REG_SZ", programdir + "\repair.exe")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "License", "REG_SZ", getLetterOrDigit(License.Text))
                    ProgressBar1.Value = 95

                    Dim shellApp = CreateObject("Wscript.Shell")
                    Dim desktopdir As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

                    ' The product ID picks the branding. The premium branch downloads its own
                    ' icon, stores OEM 19 and uses its own shortcut and folder names. Every other
                    ' ID stores OEM 0 and uses the plain names. isOEM reads this OEM value back,
                    ' with "0" as its default.
                    If Installer.productID = "JPCS-Premium" Then
                        updateFile(programdir, "PCPre.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "19")

                        Dim shortcut1 = shellApp.CreateShortcut(desktopdir + "\おまかせ！総合メンテナンス.lnk")
                        shortcut1.TargetPath = (programdir + "\Selnerel.exe")
                        shortcut1.IconLocation = (programdir + "\PCPre.ico")
                        shortcut1.WorkingDirectory = (programdir)
                        shortcut1.Save()

                        ' The all-users Start menu folder is read from the Shell Folders key. The
                        ' subfolder is created there if missing, before the shortcut is saved into
                        ' it.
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

                    ' The all-users Startup shortcut and the logon task from addTachikaze both
                    ' start Tachikaze.exe at logon.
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
                    ' A failure in any step above shows its message and closes the form before the
                    ' 100 percent step. Files and registry values already written stay in place.
                    MsgBox("インストール中に問題が発生しました" + vbCrLf + ex.Message)
                    Close()
                    Return
                End Try
                Cursor = Cursors.Default
                ' The install is complete at this point, so a failure to start the program only
                ' shows its message.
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
            ' The form closes in both the success branch and the network-failure branch.
            Close()
        Catch ex As Exception
            MsgBox("InstallError" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Asks the server for the password of the given id, with the id escaped for the query string.
    ''' Any failure, including the ten-minute timeout, returns an empty string.
    ''' </summary>
    Public Function getPassword(ByVal id As String) As String
        Dim ret As String = ""

        Dim req As HttpWebRequest = Nothing
        Dim res As HttpWebResponse = Nothing
        Try
            req = DirectCast(WebRequest.Create("https://app-server.example/app/getPassword.php?id=" & Uri.EscapeDataString(id)), HttpWebRequest)
            req.Timeout = 600000
            ' When Installer.proxy is False, the request bypasses the system proxy and connects
            ' directly.
            If Not Installer.proxy Then
                req.Proxy = Nothing
            End If
            res = DirectCast(req.GetResponse(), HttpWebResponse)
            ret = getContents(res.GetResponseStream())
        Catch ex As Exception

        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Keeps the ID combo on the same index as the name combo, so both lists must be filled in the
    ''' same order.
    ''' </summary>
    Private Sub ComboParentName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboParentName.SelectedIndexChanged
        ComboParentID.SelectedIndex = ComboParentName.SelectedIndex
    End Sub
End Class
