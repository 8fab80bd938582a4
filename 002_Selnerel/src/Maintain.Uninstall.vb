' Uninstalls the product and puts the machine back the way it was, all from one form method. It
' first stops the running programs, then deletes desktop shortcuts, the uninstall registry entry,
' and Start-menu and startup shortcuts. Next it restores programs and removes files from the
' install folder. Finally it replays the rows of Form_Master.Master into the registry, advancing
' ProgressBar and the status text, and re-enables two services. Most steps sit in their own Try
' blocks with empty handlers, so a failed step is skipped quietly and the next one still runs.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Microsoft.Win32
Imports System.Management
Imports System.ServiceProcess
Partial Public Class Maintain
    Inherits System.Windows.Forms.Form

#Region "アンイストール"
    ''' <summary>
    ''' Declared with no type, so it is an Object. The check below treats an unset value as not
    ''' True, so macclear only runs after clr has been set to True somewhere else.
    ''' </summary>
    Private clr
    Private Sub uninstall()
        ' Both conditions are tested, because And does not short-circuit. macclear is skipped for
        ' a build whose ProductName is "ForceUninstall", whatever clr holds.
        If ProductName <> "ForceUninstall" And clr = True Then
            macclear()
        End If

        ' These shared Installer fields are set first because the file and folder deletes further
        ' down build their paths from installPath.
        Installer.installPath = My.Application.Info.DirectoryPath
        Installer.info = Common.getPCInfo()

        ' Stopping the processes is the only step that aborts the uninstall. If it fails, the
        ' files and registry are left untouched.
        Try
            killProcessByName("Selnerel")
            killProcessByName("Tachikaze")
        Catch ex As Exception
            MsgBox("プロセスが停止できなかった為、アンインストールに失敗しました")
            ' Application.Exit returns to the caller, so the Return below is what actually stops
            ' the rest of uninstall from running.
            Application.Exit()
            Return
        End Try

        ' These two calls run before the registry loop near the end, which reads its rows from
        ' Form_Master.Master.
        loadCustomSetting()
        Mod_Master.setMaster()

        Dim desktopPath As String = Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
        Try
            ' The three deletes share one Try. If one of them throws, the ones after it in this
            ' block are skipped.
            File.Delete(desktopPath & "\SELNEREL-TUNE.lnk")
            File.Delete(desktopPath & "\SELNEREL-TUNE アカウント情報.lnk")
            File.Delete(desktopPath & "\SELNEREL-TUNEユーザー登録.lnk")
        Catch ex As Exception

        End Try
        Try
            ' The same shortcut is deleted again in its own Try, so it is still removed if an
            ' earlier delete in the block above threw.
            File.Delete(desktopPath & "\SELNEREL-TUNEユーザー登録.lnk")
        Catch ex As Exception
        End Try

        Try
            ' Each product name gets its own Try, so one locked or inaccessible shortcut does not
            ' stop the others from being deleted.
            File.Delete(desktopPath & "\WestBB快適Windows.lnk")
        Catch ex As Exception

        End Try
        Try
            File.Delete(desktopPath & "\サクサク名人.lnk")
            File.Delete(desktopPath & "\サクサク名人 アカウント情報.lnk")
        Catch ex As Exception

        End Try

        Try
            File.Delete(desktopPath & "\ShiestBooster.lnk")
            File.Delete(desktopPath & "\ShiestBooster アカウント情報.lnk")
        Catch ex As Exception

        End Try

        Try
            File.Delete(desktopPath & "\快速.lnk")
            File.Delete(desktopPath & "\快速 アカウント情報.lnk")
        Catch ex As Exception

        End Try

        Try
            File.Delete(desktopPath & "\smile express.lnk")
            File.Delete(desktopPath & "\smile express アカウント情報.lnk")
        Catch ex As Exception

        End Try

        Try
            File.Delete(desktopPath & "\高速タキザワくん.lnk")
            File.Delete(desktopPath & "\高速タキザワくん アカウント情報.lnk")
        Catch ex As Exception

        End Try

        Try
            File.Delete(desktopPath & "\瞬速王.lnk")
            File.Delete(desktopPath & "\瞬速王 アカウント情報.lnk")
        Catch ex As Exception

        End Try
        Try
            File.Delete(desktopPath & "\スマイルブースト.lnk")
            File.Delete(desktopPath & "\スマイルブースト アカウント情報.lnk")
        Catch ex As Exception

        End Try
        Try
            File.Delete(desktopPath & "\スマイルワクチン.lnk")
            File.Delete(desktopPath & "\スマイルワクチン アカウント情報.lnk")
        Catch ex As Exception

        End Try

        Try
            File.Delete(desktopPath & "\G-TUNE.lnk")
            File.Delete(desktopPath & "\G-TUNE アカウント情報.lnk")
        Catch ex As Exception

        End Try

        Try
            File.Delete(desktopPath & "\G-Premium.lnk")
            File.Delete(desktopPath & "\G-Premium アカウント情報.lnk")
        Catch ex As Exception

        End Try

        Try
            File.Delete(desktopPath & "\シゴトのミカタ.lnk")
            File.Delete(desktopPath & "\シゴトのミカタ アカウント情報.lnk")
        Catch ex As Exception

        End Try

        Try
            File.Delete(desktopPath & "\ＰＣクリーナー.lnk")
            File.Delete(desktopPath & "\ＰＣクリーナー アカウント情報.lnk")
        Catch ex As Exception

        End Try
        Try
            File.Delete(desktopPath & "\ネクフルチューン.lnk")
            ' The pair in this block and the next three blocks uses different names for the
            ' shortcut and the account-information link.
            File.Delete(desktopPath & "\dortevia アカウント情報.lnk")
        Catch ex As Exception

        End Try
        Try
            File.Delete(desktopPath & "\おまかせ！メンテナンス.lnk")
            File.Delete(desktopPath & "\WELVORIX-M-Tune アカウント情報.lnk")
        Catch ex As Exception

        End Try
        Try
            File.Delete(desktopPath & "\おまかせ！迷惑ソフトブロック.lnk")
            File.Delete(desktopPath & "\WELVORIX-M-Protect アカウント情報.lnk")
        Catch ex As Exception

        End Try
        Try
            File.Delete(desktopPath & "\おまかせ！総合メンテナンス.lnk")
            File.Delete(desktopPath & "\WELVORIX-M-Premium アカウント情報.lnk")
        Catch ex As Exception

        End Try

        Try
            ' Account.txt sits in the install folder rather than on the desktop. It is removed
            ' even when the install folder itself is kept.
            File.Delete(Installer.installPath & "\Account.txt")
        Catch ex As Exception

        End Try

        Try
            ' The six value deletes share one Try. The first one that throws skips the rest and
            ' shows its message to the user.
            Registry.DeleteValue("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName")
            Registry.DeleteValue("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon")
            Registry.DeleteValue("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher")
            Registry.DeleteValue("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "VersionMajor")
            Registry.DeleteValue("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "VersionMinor")
            Registry.DeleteValue("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "UninstallString")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            ' The Start-menu folder comes from the machine-wide "Common Programs" shell-folder
            ' value.
            Dim programPath As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\Selnerel"
            File.Delete(programPath & "\Selnerel.lnk")
            ' Deletes recursively, so anything else left in the Selnerel start-menu folder goes
            ' too.
            If Directory.Exists(programPath) Then
                Directory.Delete(programPath, True)
            End If
        Catch ex As Exception

        End Try

        Try
            Dim startupPath As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup")
            ' Only the Tachikaze shortcut is removed from the all-users Startup folder.
            File.Delete(startupPath & "\Tachikaze.lnk")
        Catch ex As Exception

        End Try

        Try
            ' restorePrograms is only called when the install folder still exists. It runs while
            ' the backup folder is still present, because the deletes that follow remove that
            ' folder.
            If Directory.Exists(Installer.installPath) Then
                restorePrograms()
                Try
                    ' The recursive delete has its own Try, so the file deletes below still run if
                    ' it fails.
                    Directory.Delete(Installer.installPath & "\backup", True)
                Catch ex As Exception

                End Try
                ' These deletes share the outer Try. If one of them throws, the remaining files
                ' and the .ico cleanup are skipped.
                File.Delete(Installer.installPath & "\backup")
                File.Delete(Installer.installPath & "\check")
                File.Delete(Installer.installPath & "\process.conf")
                File.Delete(Installer.installPath & "\startup.conf")
                File.Delete(Installer.installPath & "\Selnerel.dll")
                File.Delete(Installer.installPath & "\software.dll")
                File.Delete(Installer.installPath & "\Backup.exe")
                File.Delete(Installer.installPath & "\Selnerel.exe")
                File.Delete(Installer.installPath & "\Tachikaze.exe")
                Try
                    ' All .ico files in the install folder are matched by pattern rather than by
                    ' name.
                    For Each o As String In Directory.GetFiles(Installer.installPath, "*.ico")
                        File.Delete(o)
                    Next
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try

        ' The Common Programs path is read again here because programPath above was scoped to its
        ' Try block.
        Dim multiPath = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")

        Try
            ' Each product folder is deleted without recursion, so it is only removed if it is
            ' empty after its shortcut goes. If a folder is not empty, Directory.Delete throws,
            ' and the remaining folder checks in this Try are skipped after the message is shown.
            If Directory.Exists(multiPath & "\MellaNor") Then
                File.Delete(multiPath & "\MellaNor\WestBB快適Windows.lnk")
                Directory.Delete(multiPath & "\MellaNor")
            End If
            If Directory.Exists(multiPath & "\サクサク名人") Then
                File.Delete(multiPath & "\サクサク名人\サクサク名人.lnk")
                Directory.Delete(multiPath & "\サクサク名人")
            End If
            If Directory.Exists(multiPath & "\ShiestBooster") Then
                File.Delete(multiPath & "\ShiestBooster\ShiestBooster.lnk")
                Directory.Delete(multiPath & "\ShiestBooster")
            End If
            If Directory.Exists(multiPath & "\快速") Then
                File.Delete(multiPath & "\快速\快速.lnk")
                Directory.Delete(multiPath & "\快速")
            End If
            If Directory.Exists(multiPath & "\smile express") Then
                File.Delete(multiPath & "\smile express\smile express.lnk")
                Directory.Delete(multiPath & "\smile express")
            End If
            If Directory.Exists(multiPath & "\高速タキザワくん") Then
                File.Delete(multiPath & "\高速タキザワくん\高速タキザワくん.lnk")
                Directory.Delete(multiPath & "\高速タキザワくん")
            End If
            If Directory.Exists(multiPath & "\瞬速王") Then
                File.Delete(multiPath & "\瞬速王\瞬速王.lnk")
                Directory.Delete(multiPath & "\瞬速王")
            End If
            If Directory.Exists(multiPath & "\RS") Then
                ' Folders that hold more than one shortcut wrap each delete in its own Try, so a
                ' missing or locked shortcut does not block the others.
                Try
                    File.Delete(multiPath & "\RS\スマイルブースト.lnk")
                Catch ex As Exception

                End Try
                Try
                    File.Delete(multiPath & "\RS\スマイルワクチン.lnk")
                Catch ex As Exception

                End Try
                Directory.Delete(multiPath & "\RS")
            End If
            If Directory.Exists(multiPath & "\dorvilio") Then
                Try
                    File.Delete(multiPath & "\dorvilio\G-TUNE.lnk")
                Catch ex As Exception

                End Try
                Try
                    File.Delete(multiPath & "\dorvilio\G-Premium.lnk")
                Catch ex As Exception

                End Try

                Directory.Delete(multiPath & "\dorvilio")
            End If
            If Directory.Exists(multiPath & "\normenix") Then
                File.Delete(multiPath & "\normenix\ＰＣクリーナー.lnk")
                Directory.Delete(multiPath & "\normenix")
            End If
            If Directory.Exists(multiPath & "\シゴトのミカタ") Then
                File.Delete(multiPath & "\シゴトのミカタ\シゴトのミカタ.lnk")
                Directory.Delete(multiPath & "\シゴトのミカタ")
            End If
            If Directory.Exists(multiPath & "\dortevia") Then
                File.Delete(multiPath & "\dortevia\ネクフルチューン.lnk")
                Directory.Delete(multiPath & "\dortevia")
            End If
            If Directory.Exists(multiPath & "\CALSAREN") Then
                Try
                    File.Delete(multiPath & "\CALSAREN\おまかせ！メンテナンス.lnk")
                Catch ex As Exception

                End Try
                Try
                    File.Delete(multiPath & "\CALSAREN\おまかせ！迷惑ソフトブロック.lnk")
                Catch ex As Exception

                End Try
                Try
                    File.Delete(multiPath & "\CALSAREN\おまかせ！総合メンテナンス.lnk")
                Catch ex As Exception

                End Try

                Directory.Delete(multiPath & "\CALSAREN")
            End If
            If Directory.Exists(multiPath & "\Selnerel") Then
                File.Delete(multiPath & "\Selnerel\Selnerel.lnk")
                Directory.Delete(multiPath & "\Selnerel")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' The progress bar counts one step per master row.
        ProgressBar.Maximum = Form_Master.Master.RowCount
        ProgressBar.Value = 0

        Dim num As Integer = 1
        Dim oldstr As String = ""

        ' Rows whose column 7 is "N/U" are not applied. For the other rows, the registry is only
        ' touched when column 7 differs from column 6. If column 7 holds "N/F", the value named by
        ' columns 2 to 4 is deleted. Otherwise, the value in column 7 is written using columns 2
        ' to 5.
        For i As Integer = 0 To Form_Master.Master.RowCount - 1
            If CStr(Form_Master.Master.Item(7, i).Value) <> "N/U" Then
                If CStr(Form_Master.Master.Item(6, i).Value) <> CStr(Form_Master.Master.Item(7, i).Value) Then
                    If CStr(Form_Master.Master.Item(7, i).Value) <> "N/F" Then
                        Registry.WriteKey(Form_Master.Master.Item(2, i).Value, Form_Master.Master.Item(3, i).Value, Form_Master.Master.Item(4, i).Value, Form_Master.Master.Item(5, i).Value, Form_Master.Master.Item(7, i).Value)
                    Else
                        Registry.DeleteValue(Form_Master.Master.Item(2, i).Value, Form_Master.Master.Item(3, i).Value, Form_Master.Master.Item(4, i).Value)
                    End If
                End If
                ' Column 6 is set to column 7 for each applied row, whether or not a write was
                ' needed, so the two columns then agree.
                Form_Master.Master.Item(6, i).Value = Form_Master.Master.Item(7, i).Value
            End If

            ' Each row waits about 33 ms, so 100 rows take at least 3.3 seconds.
            Thread.Sleep(33)

            ' Consecutive rows with the same column-1 label get a counter added to the status
            ' text. For example, rows labelled A, A, A, B give the statuses "A", "A1", "A2", "B",
            ' with the second argument set to 1, 2, 3, 4.
            Dim str As String = Form_Master.Master.Item(1, i).Value


            If str = oldstr Then
                changeStatus(str & num, i + 1)
                num += 1
            Else
                changeStatus(str, i + 1)
                num = 1
            End If
            oldstr = str

        Next

        Try
            ' Both services share one Try, so if the first call throws, the second one is not
            ' attempted.
            enableService("TCP/IP NetBIOS Helper")
            enableService("Windows Search")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        RestoreCustomTune()
        ' Once custom tuning is restored, the status is cleared and the final position is set to
        ' the row count.
        changeStatus("", Form_Master.Master.RowCount)
    End Sub

#End Region


    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
End Class
