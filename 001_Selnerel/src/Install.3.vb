Imports System.IO

Partial Public Class Install
    Inherits System.Windows.Forms.Form

    Private Sub StartInstall_Click(sender As Object, e As EventArgs)
        Try

            ' Paths below are built by appending "\" and a file name to this text as typed. For
            ' example, "C:\Tool" gives "C:\Tool\Backup.exe".
            Dim installDir As String = Me.Path.Text

            Try
                ' CreateDirectory also creates any missing parent folders.
                If Not System.IO.Directory.Exists(installDir) Then
                    System.IO.Directory.CreateDirectory(installDir)
                End If
            Catch ex As Exception
                ' End stops the whole process on the spot. Close, the outer Catch and every later
                ' step are skipped, so no web call or registry write happens when the folder
                ' cannot be created.
                MsgBox("ディレクトリの作成に失敗しました。管理者権限で実行してください")
                End
            End Try

            ' The same MAC string goes to the web call and later to updatePCName.
            Dim mac As String = Common.getPrimaryMAC(True, True)
            Dim validNum As String = ""
            Dim storeStr As String = ""

            'ショップID取得
            If Not Tel.Text = "" Then
                ' A shop ID is sought only when Tel is filled in, and the product ID picks the
                ' second argument. Two product IDs pass the combo box selection, which is Nothing
                ' when no item is selected. Product IDs not listed leave validNum empty.
                If Installer.productID = "drametec" Then
                    validNum = checkConst(Tel.Text, "74m6hk5j")
                ElseIf Installer.productID = "高速タキザワくん" Then
                    validNum = checkConst(Tel.Text, "ik6ptgfv")
                ElseIf Installer.productID = "RS" Then
                    validNum = checkConst(Tel.Text, "42tua6vf")
                ElseIf Installer.productID = "RSV" Then
                    validNum = checkConst(Tel.Text, "42tua6vf")
                ElseIf Installer.productID = "PELBETEC" Then
                    validNum = checkConst(Tel.Text, ComboParentID.SelectedItem)
                ElseIf Installer.productID = "G-Premium" Then
                    validNum = checkConst(Tel.Text, ComboParentID.SelectedItem)
                ElseIf Installer.productID = "normenix" Then
                    validNum = checkConst(Tel.Text, "4h3mp7nh")
                ElseIf Installer.productID = "SMT" Then
                    validNum = checkConst(Tel.Text, "ueu647hz")
                ElseIf Installer.productID = "SMP" Then
                    validNum = checkConst(Tel.Text, "j68arp7m")
                ElseIf Installer.productID = "WELVORIX-M-Tune" Or Installer.productID = "WELVORIX-M-Protect" Or Installer.productID = "WELVORIX-M-Premium" Then
                    validNum = checkConst(Tel.Text, "dbehah7u")
                End If
            End If

            'ショップID仮登録
            If validNum <> "" Then
                ' Provisional registration happens only with a shop ID. makePass is derived from
                ' validNum, and makeID and makePass are later sent in the notice by one branding
                ' branch.
                Installer.makeID = validNum
                Installer.makePass = getPassword(validNum)
                Installer.saveInfo()
            End If

            '販売店ID取得
            If Installer.productID = "telterel" Then
                ' storeStr is "true" for this product ID only. Every other install sends an empty
                ' string.
                storeStr = "true"
            End If

            Dim ret As String = ""
            If Installer.productID = "G-Premium" Or Installer.productID = "SMP" Or Installer.productID = "WELVORIX-M-Premium" Or Installer.productID = "高速タキザワくん" Then
                ret = WebInstaller1(Common.getLetterOrDigit(UserID.Text),
                                              Common.getLetterOrDigit(Me.License.Text),
                                              mac,
                                              MailAddress.Text,
                                              Tel.Text,
                                              ComName.Text,
                                              FName.Text,
                                              validNum,
                                              storeStr)
                ' For these four product IDs both calls always run, in this order, and ret keeps
                ' only the second result, which is what the checks below act on. The second call
                ' sends makeProtect where the first sends the License box.
                ret = WebInstaller2(Common.getLetterOrDigit(UserID.Text),
                                              Common.getLetterOrDigit(Installer.makeProtect),
                                              mac,
                                              MailAddress.Text,
                                              Tel.Text,
                                              ComName.Text,
                                              FName.Text,
                                              validNum,
                                              storeStr)
            ElseIf Installer.productID = "WELVORIX-M-Protect" Then
                ' This product ID sends IDBox2 instead of UserID as the user ID and makes only the
                ' second call.
                ret = WebInstaller2(Common.getLetterOrDigit(IDBox2.Text),
                                              Common.getLetterOrDigit(Installer.makeProtect),
                                              mac,
                                              MailAddress.Text,
                                              Tel.Text,
                                              ComName.Text,
                                              FName.Text,
                                              validNum,
                                              storeStr)
            Else
                ' TP holds text, so this is a string comparison with "2". The product ID named in
                ' the test always uses the plain call.
                If Me.TP.Text = "2" And Installer.productID <> "pritavex" Then
                    ret = WebInstaller2(Common.getLetterOrDigit(UserID.Text),
                                                  Common.getLetterOrDigit(Me.License.Text),
                                                  mac,
                                                  MailAddress.Text,
                                                  Tel.Text,
                                                  ComName.Text,
                                                  FName.Text,
                                                  validNum,
                                                  storeStr)
                Else
                    ret = WebInstaller(Common.getLetterOrDigit(UserID.Text),
                                              Common.getLetterOrDigit(Me.License.Text),
                                              mac,
                                              MailAddress.Text,
                                              Tel.Text,
                                              ComName.Text,
                                              FName.Text,
                                              validNum,
                                              storeStr)
                End If
            End If
            ' ret is the text returned by the web call chosen above. "enable" becomes "install"
            ' only when a shop ID was obtained. With an empty validNum it stays "enable" and
            ' nothing is installed.
            If ret = "enable" And validNum <> "" Then
                ret = "install"
            End If
            ' "activate" counts as "install" only for the product IDs named in these two tests.
            ' For any other product it falls through, and since it is neither "install" nor empty
            ' the window closes with no message.
            If ret = "activate" And (Installer.productID = "瞬速王" Or Installer.productID = "ガーディアン" Or Installer.productID = "normenix" Or Installer.productID = "RSV") Then
                ret = "install"
            ElseIf ret = "activate" And (Installer.productID = "SMT" Or Installer.productID = "SMP" Or Installer.productID = "PELBETEC" Or Installer.productID = "G-Premium" Or Installer.productID = "高速タキザワくん") Then
                ret = "install"
            End If


            '本登録
            If ret = "install" Then
                ' OEM is reset to 0 before any branding, and each branch below overwrites it with
                ' its own number. If the block below throws before a branch runs, 0 stays.
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "0")

                ' saveInfo runs again for every install, even when it already ran after the shop
                ' ID step.
                Installer.saveInfo()

                Cursor = Cursors.WaitCursor

                'コピー
                Try

                    ' Path is recorded before any file is copied, so it is present even if copying
                    ' fails.
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Path", "REG_SZ", installDir)

                    ' oem comes from the filtered user ID and picks both the copy path above and
                    ' the branding below.
                    Dim oem As String = checParent(Common.getLetterOrDigit(UserID.Text))
                    Dim currentPath As String = System.IO.Directory.GetCurrentDirectory()

                    ' The local copy path is taken only for these three oem values, and only when
                    ' the named subfolder exists under the process's current directory. That
                    ' directory is not necessarily the folder the installer was started from. A
                    ' failure there is shown and the install carries on.
                    If (oem = "mjrwv78e" Or oem = "nijyb3bw" Or oem = "pu54wexb") And System.IO.Directory.Exists(currentPath & "\Selnerel") Then
                        Try

                            ' Running copies are ended first because File.Copy cannot overwrite an
                            ' executable that is in use.
                            Common.killProcessByName("Selnerel")
                            Common.killProcessByName("Tachikaze")
                            ' GetFiles is not recursive: only files directly in the folder are
                            ' copied and subfolders are left out. Overwrite is True, so files
                            ' already in installDir are replaced.
                            Dim localFiles() As String = System.IO.Directory.GetFiles(currentPath & "\Selnerel")
                            For Each foundFile As String In localFiles
                                File.Copy(foundFile, installDir & "\" & System.IO.Path.GetFileName(foundFile), True)
                            Next
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    Else
                        ' ProgressBar.Value throws ArgumentOutOfRangeException outside Minimum to
                        ' Maximum, so these steps assume a range that reaches 100.
                        ProgressBar1.Value = 91
                        Common.updateFile(installDir, "Selnerel.exe")
                        ProgressBar1.Value = 92
                        Common.updateFile(installDir, "Selnerel.dll")
                        ProgressBar1.Value = 93
                        Common.updateFile(installDir, "Tachikaze.exe")
                        ProgressBar1.Value = 94
                        Common.updateFile(installDir, "startup.conf")
                        Common.updateFile(installDir, "software.dll")
                        Common.updateFile(installDir, "Backup.exe")
                    End If

                    'vbeコピー
                    If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
                        Common.updateFile(installDir, "SelnerelVision.vbe")
                        Common.updateFile(installDir, "TachikazeVision.vbe")
                        Common.updateFile(installDir, "UninstallVision.vbe")
                        Common.updateFile(installDir, "RepairVision.vbe")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntTemp", "REG_DWORD", "1")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntReg", "REG_DWORD", "1")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntPrintJob", "REG_DWORD", "1")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntOffice", "REG_DWORD", "1")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntAdobe", "REG_DWORD", "1")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntIETemp", "REG_DWORD", "1")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntFFTemp", "REG_DWORD", "1")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntGCTemp", "REG_DWORD", "1")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "RealPlayer", "REG_DWORD", "1")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "QuickTime", "REG_DWORD", "1")
                    End If
                    ' Entries under the Uninstall key are what Programs and Features lists.
                    ' DisplayName, DisplayIcon and Publisher are added per branding below, and the
                    ' uninstall command is repair.exe in installDir.
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "VersionMajor", "REG_DWORD", "8")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "VersionMinor", "REG_DWORD", "3")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "UninstallString", "REG_SZ", installDir & "\repair.exe")
                    ProgressBar1.Value = 95
                    ' The licence is stored after getLetterOrDigit filtering, the same form sent
                    ' in the web calls.
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "License", "REG_SZ", Common.getLetterOrDigit(License.Text))

                    ' WScript.Shell is late-bound. CreateShortcut, TargetPath, IconLocation and
                    ' Save are resolved only at run time, so a misspelt member compiles and fails
                    ' only when reached. This relies on Option Strict Off.
                    Dim wsh = CreateObject("Wscript.Shell")
                    ' Desktop shortcuts go to the current user's desktop only. The Programs and
                    ' Startup shortcuts go to the all-users folders read from Shell Folders.
                    Dim usrdesktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

                    ' Branches are tested in order and the first match wins. Most test oem, some
                    ' test productID and some test either, so an oem match higher up beats a
                    ' productID test further down. Moving a branch changes which branding an
                    ' install gets.
                    If oem = "i85xpswr" Then
                        ' Each branding branch repeats the same steps: copy its icon, store its
                        ' OEM number, make a desktop shortcut, make a folder under the all-users
                        ' Programs menu with the same shortcut, then set the Uninstall entry's
                        ' name, icon and publisher.
                        Common.updateFile(installDir, "nln.ico")
                        ' The OEM numbers set by these branches are 1 to 19 except 11, and the
                        ' default branch writes 0. A new branding needs a number not yet taken.
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "1")
                        Dim link = wsh.CreateShortcut(usrdesktop & "\WestBB快適Windows.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\nln.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "MellaNor"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\WestBB快適Windows.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\nln.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "WestBB快適Windows")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\nln.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf oem = "i22utc6w" Then
                        'サクサク名人
                        Common.updateFile(installDir, "sksk.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "2")

                        Dim link = wsh.CreateShortcut(usrdesktop & "\サクサク名人.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\sksk.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "サクサク名人"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\サクサク名人.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\sksk.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "サクサク名人")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\sksk.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf oem = "4gtbg4t" Then
                        'シエストブースター
                        Common.updateFile(installDir, "sb.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "3")

                        Dim link = wsh.CreateShortcut(usrdesktop & "\ShiestBooster.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\sb.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "ShiestBooster"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\ShiestBooster.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\sb.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "ShiestBooster")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\sb.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf oem = "cs8zfyg" Then
                        '快速e
                        Common.updateFile(installDir, "kaisoku.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "4")

                        Dim link = wsh.CreateShortcut(usrdesktop & "\快速.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\kaisoku.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "快速"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\快速.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\kaisoku.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "快速")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\kaisoku.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf oem = "632hf6yp" Then
                        'スマイルe
                        Common.updateFile(installDir, "se.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "5")

                        Dim link = wsh.CreateShortcut(usrdesktop & "\smile express.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\se.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "smile express"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\smile express.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\se.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "smile express")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\se.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf oem = "ik6ptgfv" Then
                        'タキザワくん
                        Common.updateFile(installDir, "kt.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "6")

                        Dim link = wsh.CreateShortcut(usrdesktop & "\高速タキザワくん.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\kt.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "高速タキザワくん"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\高速タキザワくん.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\kt.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "高速タキザワくん")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\kt.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf oem = "yats7vm" Then
                        Common.updateFile(installDir, "sso.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "7")

                        Dim link = wsh.CreateShortcut(usrdesktop & "\瞬速王.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\sso.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "瞬速王"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\瞬速王.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\sso.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "瞬速王")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\sso.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

                        '通知
                        sendNotice(Me.MailAddress.Text, Installer.makeID, Installer.makePass, Installer.makeLicense)

                        Try
                            ' File.Delete does not throw when the file is absent. The message
                            ' appears only on other failures, such as a missing folder or a locked
                            ' file, and writing is still attempted afterwards.
                            File.Delete(Installer.installPath & "\Account.txt")
                        Catch ex As Exception
                            MsgBox(Installer.installPath & "\Account.txtが削除できません")
                        End Try
                        Try
                            ' Shift_JIS keeps the file readable as plain Japanese text, and
                            ' characters it cannot encode are written as "?". Any write failure is
                            ' ignored without a message.
                            Dim sw As New System.IO.StreamWriter(Installer.installPath & "\Account.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
                            ' The raw box texts are written here, not the getLetterOrDigit forms
                            ' stored in the registry.
                            sw.Write("UserID  :" & UserID.Text & vbCrLf & "License:" & License.Text)
                            sw.Close()
                        Catch ex As Exception
                        End Try

                    ElseIf oem = "42tua6vf" Then
                        'スマイルブースト
                        Common.updateFile(installDir, "rs.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "8")

                        Dim link = wsh.CreateShortcut(usrdesktop & "\スマイルブースト.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\rs.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim cc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        ' The OEM 8 and OEM 12 branches use the same Programs folder name.
                        cc = cc & "\" & "RS"

                        If Not System.IO.Directory.Exists(cc) Then
                            System.IO.Directory.CreateDirectory(cc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(cc & "\スマイルブースト.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\rs.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "スマイルブースト")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\rs.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

                    ElseIf Installer.productID = "PELBETEC" Then
                        Common.updateFile(installDir, "gt.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "9")
                        Dim link = wsh.CreateShortcut(usrdesktop & "\PELBETEC.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\gt.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "dorvilio"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\PELBETEC.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\gt.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "iTunes", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "WinSearch", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntIECookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntFFCookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntGCCookie", "REG_DWORD", "0")

                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "PELBETEC")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\gt.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

                    ElseIf Installer.productID = "G-Premium" Then
                        Common.updateFile(installDir, "gt.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "13")
                        Dim link = wsh.CreateShortcut(usrdesktop & "\G-Premium.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\gt.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "dorvilio"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\G-Premium.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\gt.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "iTunes", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "WinSearch", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntIECookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntFFCookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntGCCookie", "REG_DWORD", "0")

                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "G-Premium")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\gt.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

                    ElseIf Installer.productID = "SMT" Then

                        'シゴトのミカタ
                        Common.updateFile(installDir, "sm.ico")
                        ' The OEM 14 and OEM 15 branches create identical shortcuts and the same
                        ' folder, and differ only in the OEM number. Their Uninstall icon is the
                        ' main executable, not the copied .ico file.
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "14")

                        Dim link = wsh.CreateShortcut(usrdesktop & "\シゴトのミカタ.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\sm.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "シゴトのミカタ"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\シゴトのミカタ.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\sm.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "シゴトのミカタ")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\Selnerel.exe")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

                    ElseIf Installer.productID = "SMP" Then

                        'シゴトのミカタ
                        Common.updateFile(installDir, "sm.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "15")

                        Dim link = wsh.CreateShortcut(usrdesktop & "\シゴトのミカタ.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\sm.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "シゴトのミカタ"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\シゴトのミカタ.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\sm.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "シゴトのミカタ")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\Selnerel.exe")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

                    ElseIf oem = "4h3mp7nh" Then

                        Common.updateFile(installDir, "rdx.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "10")

                        Dim link = wsh.CreateShortcut(usrdesktop & "\ＰＣクリーナー.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\rdx.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "normenix"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\ＰＣクリーナー.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\rdx.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "ＰＣクリーナー")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\rdx.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

                        ' This branch also turns off the history, cookie and search options.
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntIEHist", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntFFHist", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntGCHist", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntIECookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntFFCookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntGCCookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "WinSearch", "REG_DWORD", "0")
                    ElseIf oem = "pzubpbkp" Or Installer.productID = "RSV" Then
                        Common.updateFile(installDir, "sv.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "12")

                        Dim link = wsh.CreateShortcut(usrdesktop & "\スマイルワクチン.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\sv.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim cc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        cc = cc & "\" & "RS"

                        If Not System.IO.Directory.Exists(cc) Then
                            System.IO.Directory.CreateDirectory(cc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(cc & "\スマイルワクチン.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\sv.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "スマイルワクチン")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\sv.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

                    ElseIf oem = "vadps8c8" Or Installer.productID = "pritavex" Then
                        ' No icon file is copied here. Both shortcuts take the icon embedded in
                        ' the executable.
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "16")

                        Dim link = wsh.CreateShortcut(usrdesktop & "\SELNEREL-Academic.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim cc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        cc = cc & "\" & "Selnerel"

                        If Not System.IO.Directory.Exists(cc) Then
                            System.IO.Directory.CreateDirectory(cc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(cc & "\Selnerel-Academic.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "Selnerel")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\Selnerel.exe")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

                    ElseIf (Installer.productID = "WELVORIX-Product" And installProtect = False) Or Installer.productID = "WELVORIX-M-Tune" Then
                        Common.updateFile(installDir, "PCTune.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "17")
                        Dim link = wsh.CreateShortcut(usrdesktop & "\おまかせ！メンテナンス.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\PCTune.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "CALSAREN"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\おまかせ！メンテナンス.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\PCTune.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()


                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "おまかせ！メンテナンス")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\PCTune.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf (Installer.productID = "WELVORIX-Product" And installProtect = True) Or Installer.productID = "WELVORIX-M-Protect" Then
                        Common.updateFile(installDir, "PCPro.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "18")
                        Dim link = wsh.CreateShortcut(usrdesktop & "\おまかせ！迷惑ソフトブロック.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\PCPro.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "CALSAREN"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\おまかせ！迷惑ソフトブロック.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\PCPro.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "おまかせ！迷惑ソフトブロック")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\PCPro.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf Installer.productID = "WELVORIX-M-Premium" Then
                        Common.updateFile(installDir, "PCPre.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "19")
                        Dim link = wsh.CreateShortcut(usrdesktop & "\おまかせ！総合メンテナンス.lnk")
                        link.TargetPath = installDir & "\Selnerel.exe"
                        link.IconLocation = installDir & "\PCPre.ico"
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim oldcc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        oldcc = oldcc & "\" & "CALSAREN"

                        If Not System.IO.Directory.Exists(oldcc) Then
                            System.IO.Directory.CreateDirectory(oldcc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(oldcc & "\おまかせ！総合メンテナンス.lnk")
                        link2.TargetPath = installDir & "\Selnerel.exe"
                        link2.IconLocation = installDir & "\PCPre.ico"
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "おまかせ！総合メンテナンス")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\PCPre.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    Else
                        ' Default branding when nothing above matched. OEM is written as 0 again.
                        Dim link = wsh.CreateShortcut(usrdesktop & "\SELNEREL-TUNE.lnk")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "0")
                        If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
                            link.TargetPath = installDir & "\SelnerelVision.exe"
                            ' ",0" selects the first icon resource inside the file named, so the
                            ' shortcut shows the main program's icon while pointing elsewhere.
                            link.IconLocation = installDir & "\Selnerel.exe,0"
                        Else
                            link.TargetPath = installDir & "\Selnerel.exe"
                        End If
                        link.WorkingDirectory = installDir
                        link.Save()

                        Dim cc As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs")
                        cc = cc & "\" & "Selnerel"

                        If Not System.IO.Directory.Exists(cc) Then
                            System.IO.Directory.CreateDirectory(cc)
                        End If

                        'CC
                        Dim link2 As Object = wsh.CreateShortcut(cc & "\Selnerel.lnk")
                        If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
                            link2.TargetPath = installDir & "\SelnerelVision.vbe"
                            link2.IconLocation = installDir & "\Selnerel.exe,0"
                        Else
                            link2.TargetPath = installDir & "\Selnerel.exe"
                        End If
                        link2.WorkingDirectory = installDir
                        link2.Save()

                        '登録
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "Selnerel")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installDir & "\Selnerel.exe")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    End If

                    ProgressBar1.Value = 97


                    ' The Tachikaze shortcut goes in the all-users Startup folder, so it runs at
                    ' every user's logon. For the three script user IDs it points at the script,
                    ' and for every other user addTachikaze is called here.
                    Dim cml As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup")
                    Dim link3 As Object = wsh.CreateShortcut(cml & "\Tachikaze.lnk")
                    If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
                        link3.TargetPath = installDir & "\TachikazeVision.vbe"
                        link3.IconLocation = installDir & "\Tachikaze.exe,0"
                    Else
                        addTachikaze()
                    End If
                    link3.WorkingDirectory = installDir
                    link3.Save()

                    ProgressBar1.Value = 98

                    updatePCName(mac, Description.Text)
                    ProgressBar1.Value = 99
                Catch ex As Exception
                    ' Any exception in copying, registry writing or shortcut creation ends the
                    ' block where it occurs. Later steps such as the startup shortcut and
                    ' updatePCName are then skipped.
                    MsgBox("インストール中に問題が発生しました" & vbCrLf & ex.Message)
                End Try
                ' This line and the completion block below run even when the install block caught
                ' an exception, so the success message and the launch can follow a partial
                ' install.
                Cursor = Cursors.Default

                Try

                    'クリア
                    ProgressBar1.Value = 100
                    MsgBox("インストールが完了しました")
                    ' Process.Start throws if the executable is missing. The message is shown and
                    ' the window still closes.
                    System.Diagnostics.Process.Start(installDir & "\Selnerel.exe")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            ElseIf ret = "" Then
                MsgBox("インストールに失敗しました。ネットワーク環境をご確認の上、再度実行して下さい。")
            End If

            ' Reached for every ret value. Any value other than "install" or empty closes the
            ' window without telling the user anything.
            Close()
        Catch ex As Exception
            ' Catches anything outside the inner handlers, including web call failures, and ends
            ' the handler without closing the window.
            MsgBox("InstallError" + ex.Message)
        End Try
    End Sub
End Class
