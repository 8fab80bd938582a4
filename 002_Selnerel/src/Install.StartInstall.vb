Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Management

Partial Public Class Install
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole installation when the start button is clicked. It prepares the target folder,
    ''' derives an ID and password from the telephone field for many product IDs, and asks an online
    ''' check, chosen by product ID, whether the install may go ahead. Once that answer has become
    ''' "install", it copies files, writes settings and uninstall values under HKLM, creates branded
    ''' shortcuts and startup entries, records PC details and starts the installed program. State is
    ''' shared through Installer members (productID, makeID, makePass, makeProtect, makeLicense,
    ''' installPath) and the form's boxes, which are read again at several points rather than
    ''' captured once. Order matters in three places: makeID and makePass are filled before
    ''' saveInfo, the server answer is normalised before the install test, and getParent runs before
    ''' its result picks both the file source and the branding.
    ''' </summary>
    Private Sub StartInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartInstall.Click
        ' The outer Try covers everything, including the online checks. The final Me.Close sits
        ' inside it, so an exception thrown before that line shows the "InstallError" message and
        ' leaves the form open with its field values.
        Try
            ' hspID is passed to every online check whether or not it is filled. Its emptiness
            ' also decides whether makeID, makePass and saveInfo are touched, and whether an
            ' "enable" answer can become "install".
            Dim hspID As String
            Dim macAddress As String
            Dim Path As String
            ' The local Path shadows the form's Path control and System.IO.Path, which is why the
            ' control is reached through Me. and the Path class is written out in full further
            ' down.
            Path = Me.Path.Text
            ' An existing folder is reused as it is, so files left there by an earlier install
            ' stay until something overwrites them. Only a missing folder is created.
            If System.IO.Directory.Exists(Path) = False Then
                Try
                    ' CreateDirectory also builds any missing parent folders in the same call, so
                    ' a nested path typed into the Path box needs no extra step.
                    System.IO.Directory.CreateDirectory(Path)
                Catch ex As Exception
                    ' End stops the whole process at once. No later step runs, and the form is not
                    ' closed normally.
                    MsgBox("ディレクトリの作成に失敗しました。管理者権限で実行してください")
                    End
                End Try
            End If
            ' The MAC address is read once and used for both the online check and the PC details
            ' recorded at the end.
            macAddress = Common.getPrimaryMAC(True, True)
            ' Both strings start empty so that every online check below receives a string, even
            ' when no branch assigns one.
            hspID = ""
            Dim accountInfo As String
            accountInfo = ""
            ' With an empty Tel field, hspID stays empty. That skips saveInfo below, leaves makeID
            ' and makePass unchanged, and prevents the "enable" to "install" promotion.
            If Tel.Text <> "" Then
                ' Each branch hands checkConst the typed telephone number plus a fixed second
                ' string picked by product ID. A product ID that matches no branch leaves hspID
                ' empty even when a number was typed.
                If Installer.productID = "drametec" Then
                    hspID = checkConst(Tel.Text, "74m6hk5j")
                ElseIf Installer.productID = "高速タキザワくん" Then
                    ' The second argument here is the same string that the branding chain further
                    ' down compares against parent to select the OEM 6 branding.
                    hspID = checkConst(Tel.Text, "ik6ptgfv")
                ElseIf Installer.productID = "ixmefen" Then
                    hspID = checkConst(Tel.Text, "ximyfss")
                ElseIf Installer.productID = "RS" Then
                    ' This branch and the next pass identical arguments, so two product IDs feed
                    ' checkConst the same input for the same telephone number. The string is also
                    ' the parent code that selects the OEM 8 branding below.
                    hspID = checkConst(Tel.Text, "42tua6vf")
                ElseIf Installer.productID = "RSV" Then
                    hspID = checkConst(Tel.Text, "42tua6vf")
                ElseIf Installer.productID = "PELBETEC" Then
                    ' These two products take the second argument from the combo box selection
                    ' instead of a fixed string, so the user's choice there changes the resulting
                    ' hspID.
                    hspID = checkConst(Tel.Text, ComboParentID.SelectedItem)
                ElseIf Installer.productID = "G-Premium" Then
                    ' SelectedItem is Nothing while no entry is chosen, so what checkConst
                    ' receives for these two product IDs depends on the combo box state at click
                    ' time.
                    hspID = checkConst(Tel.Text, ComboParentID.SelectedItem)
                ElseIf Installer.productID = "Peace" Then
                    hspID = checkConst(Tel.Text, "2px57tx")
                ElseIf Installer.productID = "JES" Then
                    hspID = checkConst(Tel.Text, "68egdt6r")
                ElseIf Installer.productID = "normenix" Then
                    ' This second argument is also the parent code that selects the OEM 10
                    ' branding further down.
                    hspID = checkConst(Tel.Text, "4h3mp7nh")
                ElseIf Installer.productID = "SMT" Then
                    hspID = checkConst(Tel.Text, "ueu647hz")
                ElseIf Installer.productID = "SMP" Then
                    hspID = checkConst(Tel.Text, "j68arp7m")
                ElseIf Installer.productID = "WELVORIX-M-Tune" Or Installer.productID = "WELVORIX-M-Protect" Or Installer.productID = "WELVORIX-M-Premium" Then
                    ' All three product IDs on the condition above share this branch and its
                    ' second argument. Or evaluates every comparison, which costs nothing here
                    ' because each one is a plain string test.
                    hspID = checkConst(Tel.Text, "dbehah7u")
                End If
            End If
            ' makeID and makePass must be set before saveInfo, which is called with no arguments.
            If hspID <> "" Then
                Installer.makeID = hspID
                ' makePass is derived from the same hspID as makeID, so the pair stays matched for
                ' saveInfo here and for the sendNotice call in one branding branch below.
                Installer.makePass = getPassword(hspID)
                ' This call runs before the online check, so it has already happened even if the
                ' check later refuses the install. The install block calls saveInfo again.
                Installer.saveInfo()
            End If
            ' Only this product sends "true" as accountInfo; every other product sends an empty
            ' string.
            If Installer.productID = "telterel" Then accountInfo = "true"
            ' enable receives the online answer. The code reacts to four values: "install"
            ' installs, "enable" and "activate" can be turned into "install" under the conditions
            ' below, and an empty string shows the network message. Any other answer closes the
            ' form with no message.
            Dim enable As String
            enable = ""
            ' These product IDs run two checks in a row. Both calls get the same MAC address,
            ' contact fields, hspID and accountInfo. The second call differs by sending
            ' makeProtect, filtered by getLetterOrDigit, in place of the typed licence.
            If Installer.productID = "G-Premium" Or Installer.productID = "SMP" Or Installer.productID = "WELVORIX-M-Premium" Or Installer.productID = "高速タキザワくん" Or Installer.productID = "ixmefen" Or Installer.productID = "Peace" Or Installer.productID = "JES" Then
                enable = WebInstallerTune(Common.getLetterOrDigit(UserID.Text), Common.getLetterOrDigit(License.Text), macAddress, MailAddress.Text, Tel.Text, ComName.Text, FName.Text, hspID, accountInfo)
                ' This call replaces the result of the call above, so for these products only the
                ' second online check decides whether installation goes ahead.
                enable = WebInstallerProtect(Common.getLetterOrDigit(UserID.Text), Common.getLetterOrDigit(Installer.makeProtect), macAddress, MailAddress.Text, Tel.Text, ComName.Text, FName.Text, hspID, accountInfo)
            ElseIf Installer.productID = "WELVORIX-M-Protect" Then
                ' This product ID takes its user ID from IDBox2 rather than UserID. Later steps,
                ' such as getParent and the special-ID shortcut tests, still read UserID, so the
                ' online check and the install itself can work from different IDs.
                enable = WebInstallerProtect(Common.getLetterOrDigit(IDBox2.Text), Common.getLetterOrDigit(Installer.makeProtect), macAddress, MailAddress.Text, Tel.Text, ComName.Text, FName.Text, hspID, accountInfo)
            ElseIf TP.Text = "2" And Installer.productID <> "pritavex" Then
                ' This is reached only when TP.Text is exactly "2" and the product ID is not the
                ' excluded one. The excluded product ID falls to WebInstaller below and later
                ' matches the OEM 16 branding. The typed licence is sent here, not makeProtect.
                enable = WebInstallerProtect(Common.getLetterOrDigit(UserID.Text), Common.getLetterOrDigit(License.Text), macAddress, MailAddress.Text, Tel.Text, ComName.Text, FName.Text, hspID, accountInfo)
            Else
                ' Every case not caught above, including an empty product ID, uses the plain check
                ' with the typed user ID and licence.
                enable = WebInstaller(Common.getLetterOrDigit(UserID.Text), Common.getLetterOrDigit(License.Text), macAddress, MailAddress.Text, Tel.Text, ComName.Text, FName.Text, hspID, accountInfo)
            End If
            ' Only "install" lets installation proceed. A plain "enable" is promoted only when a
            ' telephone-derived hspID exists, so an empty Tel field cannot reach the install path
            ' this way.
            If enable = "enable" And hspID <> "" Then
                ' For example, take a product ID that is in neither "activate" list and has a
                ' telephone number entered: the answer "enable" reaches the install block. With
                ' the Tel box empty, the same answer stays "enable" and the form closes without
                ' any message.
                enable = "install"
            End If
            ' For these products, "activate" from the server also counts as success. For any other
            ' product it stays "activate" and falls through to the Close at the end with no
            ' message.
            If enable = "activate" And (Installer.productID = "瞬速王" Or Installer.productID = "ガーディアン" Or Installer.productID = "normenix" Or Installer.productID = "RSV") Then
                ' "enable" is handled before these tests and "activate" only here, so an answer
                ' becomes "install" through at most one route. Adding a product ID to either list
                ' gives the same effect, letting "activate" count as success for it.
                enable = "install"
            Else
                If enable = "activate" And (Installer.productID = "SMT" Or Installer.productID = "SMP" Or Installer.productID = "PELBETEC" Or Installer.productID = "G-Premium" Or Installer.productID = "高速タキザワくん" Or Installer.productID = "ixmefen" Or Installer.productID = "Peace" Or Installer.productID = "JES") Then
                    enable = "install"
                End If
            End If
            ' Everything in this block writes under HKEY_LOCAL_MACHINE and into all-users Start
            ' Menu and startup folders. Such writes normally need administrator rights, which the
            ' folder-creation message above also asks for.
            If enable = "install" Then
                ' OEM is written as 0 here so the value exists even if a later step fails. The
                ' branding branch below overwrites it.
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "0")
                ' saveInfo is called a second time, now after the online check has passed, whether
                ' or not it already ran for an hspID above.
                Installer.saveInfo()
                ' The cursor returns to the default only on the success path. The error path
                ' closes the form instead.
                Me.Cursor = Cursors.WaitCursor
                ' Any exception from here on skips all remaining registry, shortcut and startup
                ' steps. After the message, execution continues to the completion message and
                ' launches the program.
                Try
                    ' The install path is recorded before any file is fetched. The key therefore
                    ' already points at the folder even if a later step fails and the handler
                    ' skips the rest.
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Path", "REG_SZ", Path)
                    Dim parent As String
                    ' The parent code is looked up from the same letter-or-digit filtered UserID
                    ' that was sent online. It drives both the file source above and the branding
                    ' chain below.
                    parent = getParent(Common.getLetterOrDigit(UserID.Text))
                    ' FilePath, file and files are used only by the local-copy branch below.
                    Dim FilePath As String
                    Dim file As String
                    Dim files() As String
                    ' FilePath is the process working directory, not the install target held in
                    ' Path.
                    FilePath = System.IO.Directory.GetCurrentDirectory()
                    ' For these three parent codes, the files come from a Selnerel folder beside
                    ' the current working directory instead of through updateFile. The check uses
                    ' GetCurrentDirectory, so it depends on where the installer was started from,
                    ' not on where its executable lives.
                    If (parent = "mjrwv78e" Or parent = "nijyb3bw" Or parent = "pu54wexb") And System.IO.Directory.Exists(FilePath + "\Selnerel") Then
                        Try
                            ' Both programs are stopped first so that files they hold open can be
                            ' overwritten by the copy below.
                            Common.killProcessByName("Selnerel")
                            Common.killProcessByName("Tachikaze")
                            ' GetFiles lists only the files directly inside that folder, so
                            ' subfolders and their contents are not copied.
                            files = System.IO.Directory.GetFiles(FilePath + "\Selnerel")
                            For Each file In files
                                ' Overwrite is True, so a reinstall replaces existing files. A
                                ' failure partway through leaves the files copied so far in place;
                                ' it is shown and the install then continues.
                                System.IO.File.Copy(file, Path + "\" + System.IO.Path.GetFileName(file), True)
                            Next
                        Catch ex As Exception
                            ' Only the message is shown. Execution carries on to the registry and
                            ' shortcut steps with whatever files were copied.
                            MsgBox(ex.Message)
                        End Try
                    Else
                        ' The progress bar starts this stage at 91 and climbs in fixed steps to
                        ' 99. It reaches 100 only in the completion block below.
                        ProgressBar1.Value = 91
                        ' updateFile gets the install folder and a bare file name each time, so
                        ' every fetched file lands directly in that folder. The main executable,
                        ' its library and the companion executable come first, each followed by a
                        ' progress step.
                        Common.updateFile(Path, "Selnerel.exe")
                        ProgressBar1.Value = 92
                        Common.updateFile(Path, "Selnerel.dll")
                        ProgressBar1.Value = 93
                        Common.updateFile(Path, "Tachikaze.exe")
                        ProgressBar1.Value = 94
                        ' The last three files share progress value 94. The bar moves next to 95,
                        ' after the uninstall values are written. On the local-copy path, none of
                        ' the values from 91 to 94 are set at all.
                        Common.updateFile(Path, "startup.conf")
                        Common.updateFile(Path, "software.dll")
                        Common.updateFile(Path, "Backup.exe")
                    End If
                    ' The same three user IDs are tested again when the desktop, start-menu and
                    ' startup shortcuts are made. All four lists must stay identical, or these
                    ' users get the extra files and settings without matching shortcuts, or the
                    ' reverse.
                    If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
                        ' These comparisons use the raw UserID text, while getParent received the
                        ' getLetterOrDigit result. An ID typed with extra characters can therefore
                        ' still yield a parent code yet miss this list.
                        Common.updateFile(Path, "SelnerelVision.vbe")
                        Common.updateFile(Path, "TachikazeVision.vbe")
                        Common.updateFile(Path, "UninstallVision.vbe")
                        Common.updateFile(Path, "RepairVision.vbe")
                        ' These maintenance flags are set on only for the three user IDs above.
                        ' All other installs leave them unset here.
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
                    ' These values go under the Windows Uninstall key, which is what the
                    ' installed-programs list reads. UninstallString points at repair.exe in the
                    ' install folder.
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "VersionMajor", "REG_DWORD", "8")
                    ' Major 8 and minor 3 are written as two separate DWORDs. They are the only
                    ' version data this handler writes.
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "VersionMinor", "REG_DWORD", "3")
                    ' UninstallString is tied to the folder chosen in this run. Installing to a
                    ' different folder later replaces it with the new location.
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "UninstallString", "REG_SZ", Path + "\repair.exe")
                    ProgressBar1.Value = 95
                    ' The licence is stored with the same getLetterOrDigit filtering used for the
                    ' online check, so the stored value matches what was sent.
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "License", "REG_SZ", Common.getLetterOrDigit(License.Text))
                    ' Both are declared without a type, so they are Object and every member call
                    ' on them is resolved at run time. A misspelt member name therefore compiles
                    ' and fails only when reached, landing in the handler below.
                    Dim wsh, sc
                    ' lnkPath holds the desktop folder for every branch. lnkPath2 is recomputed
                    ' inside each branch because the start-menu subfolder name differs.
                    Dim lnkPath As String
                    Dim lnkPath2 As String
                    ' Shortcuts are made through the Wscript.Shell COM object with late binding.
                    ' sc is reused for every shortcut, and each .lnk file is written only when
                    ' Save is called.
                    wsh = CreateObject("Wscript.Shell")
                    ' DesktopDirectory is the current user's desktop, unlike the all-users folders
                    ' read from HKLM below. The desktop shortcut therefore appears only for the
                    ' account that ran the installer.
                    lnkPath = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    ' This chain picks exactly one branding, and the first match wins. Branches
                    ' that test parent come before most that test productID, so a reseller's
                    ' parent code overrides the product's own branding. Reordering the branches
                    ' changes which branding a customer gets. Each branch writes its own OEM
                    ' number, icon, desktop and start-menu shortcuts, and the uninstall
                    ' DisplayName, DisplayIcon and Publisher.
                    If parent = "i85xpswr" Then
                        ' Each branded branch fetches its icon before creating shortcuts, so
                        ' IconLocation points at a file that updateFile has just placed in the
                        ' install folder.
                        Common.updateFile(Path, "nln.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "1")
                        sc = wsh.CreateShortcut(lnkPath & "\WestBB快適Windows.lnk")
                        ' TargetPath, IconLocation and WorkingDirectory are all built from the
                        ' local Path. Moving the install folder later leaves these shortcuts
                        ' pointing at the old location.
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\nln.ico"
                        sc.WorkingDirectory = Path
                        ' Nothing reaches disk until Save. A shortcut object whose properties were
                        ' set but never saved leaves no file.
                        sc.Save()
                        ' Common Programs under HKLM Shell Folders is the all-users Start Menu
                        ' Programs folder. The branded subfolder is created if it does not exist
                        ' yet.
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\MellaNor"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        ' CreateShortcut returns a fresh object for the new path, so every
                        ' property is set again rather than carried over from the desktop
                        ' shortcut.
                        sc = wsh.CreateShortcut(lnkPath2 & "\WestBB快適Windows.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\nln.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        ' The uninstall key name is fixed. These values therefore replace whatever
                        ' an earlier install with a different branding left there.
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "WestBB快適Windows")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\nln.ico")
                        ' Every branch writes the same Publisher string. Only DisplayName and
                        ' DisplayIcon vary between brandings.
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf parent = "i22utc6w" Then
                        Common.updateFile(Path, "sksk.ico")
                        ' OEM numbers identify the branding, not its place in the chain. This
                        ' branch writes 2, the next writes 20, and the one after writes 3.
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "2")
                        sc = wsh.CreateShortcut(lnkPath & "\サクサク名人.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\sksk.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\サクサク名人"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\サクサク名人.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\sksk.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "サクサク名人")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\sksk.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf parent = "xafs6rk" Then
                        Common.updateFile(Path, "jp.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "20")
                        sc = wsh.CreateShortcut(lnkPath & "\zenvezo.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\jp.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\zenvezo"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\zenvezo.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\jp.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "zenvezo")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\jp.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf parent = "4gtbg4t" Then
                        Common.updateFile(Path, "sb.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "3")
                        sc = wsh.CreateShortcut(lnkPath & "\ShiestBooster.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\sb.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\ShiestBooster"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\ShiestBooster.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\sb.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "ShiestBooster")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\sb.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf parent = "cs8zfyg" Then
                        Common.updateFile(Path, "kaisoku.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "4")
                        sc = wsh.CreateShortcut(lnkPath & "\快速.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\kaisoku.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\快速"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\快速.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\kaisoku.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "快速")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\kaisoku.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf parent = "632hf6yp" Then
                        Common.updateFile(Path, "se.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "5")
                        sc = wsh.CreateShortcut(lnkPath & "\smile express.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\se.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\smile express"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\smile express.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\se.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "smile express")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\se.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf parent = "ik6ptgfv" Or Installer.productID = "SyravanPro" Then
                        ' This is reached when the parent code matches, or when the product ID on
                        ' the condition matches and none of the six parent codes above did. The
                        ' parent string is the one passed to checkConst for one of the product IDs
                        ' near the top.
                        Common.updateFile(Path, "kt.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "6")
                        sc = wsh.CreateShortcut(lnkPath & "\高速タキザワくん.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\kt.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\高速タキザワくん"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\高速タキザワくん.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\kt.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "高速タキザワくん")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\kt.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf parent = "yats7vm" Then
                        Common.updateFile(Path, "sso.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "7")
                        sc = wsh.CreateShortcut(lnkPath & "\瞬速王.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\sso.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\瞬速王"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\瞬速王.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\sso.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "瞬速王")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\sso.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                        ' Only this branding sends a notice and rewrites Account.txt, and it runs
                        ' before the file is deleted and rewritten.
                        sendNotice(MailAddress.Text, Installer.makeID, Installer.makePass, Installer.makeLicense)
                        ' sendNotice has already run with makeID and makePass. These hold the
                        ' hspID-derived values only when a telephone-derived ID existed; otherwise
                        ' they are whatever Installer held when this handler started.
                        Try
                            ' The old file is deleted first. If the delete fails, the path is
                            ' shown and the rewrite is still attempted.
                            System.IO.File.Delete(Installer.installPath + "\Account.txt")
                        Catch ex As Exception
                            ' File.Delete does not throw when the file is simply absent. This
                            ' message therefore appears only for real failures, such as a missing
                            ' folder or a locked or read-only file.
                            MsgBox(Installer.installPath + "\Account.txtが削除できません")
                        End Try
                        Try
                            ' Installer.installPath is used here, not the local Path read from the
                            ' form. Account.txt goes wherever that member points, even if the two
                            ' differ.
                            Dim FILE_NAME As String = Installer.installPath + "\Account.txt"
                            ' Shift_JIS encoding, and False means the file is overwritten rather
                            ' than appended to. The result is two CRLF-separated lines, "UserID
                            ' :" followed by the ID and "License:" followed by the licence as
                            ' typed. Write failures are ignored without any message.
                            Dim sw As New System.IO.StreamWriter(FILE_NAME, False, System.Text.Encoding.GetEncoding("shift_jis"))
                            ' Both fields are written exactly as typed, unlike the registry
                            ' License value, which is filtered by getLetterOrDigit. For example, a
                            ' licence typed with spaces keeps them in this file.
                            sw.Write("UserID  :" + UserID.Text + vbCr + vbLf + "License:" + License.Text)
                            ' Close flushes the buffered text to disk. A failure at either the
                            ' write or the close is swallowed by the empty handler below.
                            sw.Close()
                        Catch ex As Exception
                        End Try

                    ElseIf parent = "42tua6vf" Then
                        ' This parent string is the second argument that checkConst received for
                        ' two product IDs near the top.
                        Common.updateFile(Path, "rs.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "8")
                        sc = wsh.CreateShortcut(lnkPath & "\スマイルブースト.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\rs.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        ' The RS branding and the branch with OEM 12 both use the same "RS"
                        ' start-menu folder, so both sets of shortcuts can share it.
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\RS"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\スマイルブースト.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\rs.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "スマイルブースト")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\rs.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf Installer.productID = "PELBETEC" Then
                        ' This branch and the next are chosen by product ID, so they apply only
                        ' when none of the parent codes above matched. Both fetch the same icon
                        ' and use the same start-menu subfolder. They differ only in OEM number
                        ' and shortcut name.
                        Common.updateFile(Path, "gt.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "9")
                        sc = wsh.CreateShortcut(lnkPath & "\PELBETEC.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\gt.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\dorvilio"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\PELBETEC.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\gt.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        ' These maintenance flags are written as 0 for this branding only. Other
                        ' brandings leave them as they are.
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "iTunes", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "WinSearch", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntIECookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntFFCookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntGCCookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "PELBETEC")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\gt.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf Installer.productID = "G-Premium" Then
                        Common.updateFile(Path, "gt.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "13")
                        sc = wsh.CreateShortcut(lnkPath & "\G-Premium.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\gt.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\dorvilio"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\G-Premium.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\gt.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        ' The same five values as in the previous branch are set to 0.
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "iTunes", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "WinSearch", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntIECookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntFFCookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntGCCookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "G-Premium")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\gt.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf Installer.productID = "SMT" Then
                        ' This branch and the next differ only in OEM number, 14 and 15. They
                        ' create identically named shortcuts in the same subfolder, so each
                        ' install overwrites the other's shortcut.
                        Common.updateFile(Path, "sm.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "14")
                        sc = wsh.CreateShortcut(lnkPath & "\シゴトのミカタ.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\sm.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\シゴトのミカタ"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\シゴトのミカタ.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\sm.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "シゴトのミカタ")
                        ' Here DisplayIcon names the executable, not the icon file fetched at the
                        ' start of this branch.
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\Selnerel.exe")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf Installer.productID = "SMP" Then
                        Common.updateFile(Path, "sm.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "15")
                        sc = wsh.CreateShortcut(lnkPath & "\シゴトのミカタ.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\sm.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\シゴトのミカタ"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\シゴトのミカタ.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\sm.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "シゴトのミカタ")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\Selnerel.exe")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf parent = "4h3mp7nh" Then
                        ' This parent code is the checkConst argument for another product ID near
                        ' the top. Because this branch sits after the product-ID branches, a
                        ' customer whose product ID matched one of those gets that branding, even
                        ' with this parent code.
                        Common.updateFile(Path, "rdx.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "10")
                        sc = wsh.CreateShortcut(lnkPath & "\ＰＣクリーナー.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\rdx.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        ' This branding also turns the history, cookie and search maintenance
                        ' flags off at install time.
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\normenix"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\ＰＣクリーナー.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\rdx.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "ＰＣクリーナー")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\rdx.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntIEHist", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntFFHist", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntGCHist", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntIECookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntFFCookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntGCCookie", "REG_DWORD", "0")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "WinSearch", "REG_DWORD", "0")
                    ElseIf parent = "pzubpbkp" Or Installer.productID = "RSV" Then
                        ' This is reached by the parent code or by the product ID alone. That
                        ' product ID also counts "activate" as success above, so it can arrive
                        ' here with that answer.
                        Common.updateFile(Path, "sv.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "12")
                        sc = wsh.CreateShortcut(lnkPath & "\スマイルワクチン.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\sv.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\RS"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\スマイルワクチン.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\sv.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "スマイルワクチン")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\sv.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf parent = "vadps8c8" Or Installer.productID = "pritavex" Then
                        ' No icon file is fetched and IconLocation is never set, so these
                        ' shortcuts show the executable's own icon. This is the branding for the
                        ' product ID excluded from the TP.Text test near the top.
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "16")
                        sc = wsh.CreateShortcut(lnkPath & "\SELNEREL-Academic.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\Selnerel"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\Selnerel-Academic.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "Selnerel")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\Selnerel.exe")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf Installer.productID = "WELVORIX-Product" And installProtect = False Or Installer.productID = "WELVORIX-M-Tune" Then
                        ' And binds tighter than Or. The condition therefore reads as the combined
                        ' product ID with installProtect False, or the other product ID on its
                        ' own. installProtect is read at this point, after the online checks have
                        ' run.
                        Common.updateFile(Path, "PCTune.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "17")
                        sc = wsh.CreateShortcut(lnkPath & "\おまかせ！メンテナンス.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\PCTune.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\CALSAREN"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\おまかせ！メンテナンス.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\PCTune.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "おまかせ！メンテナンス")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\PCTune.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf Installer.productID = "WELVORIX-Product" And installProtect = True Or Installer.productID = "WELVORIX-M-Protect" Then
                        ' This mirrors the previous condition with installProtect True, so the two
                        ' branches split the combined product ID by that flag. This branch, the
                        ' one before and the one after all share one start-menu subfolder.
                        Common.updateFile(Path, "PCPro.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "18")
                        sc = wsh.CreateShortcut(lnkPath & "\おまかせ！迷惑ソフトブロック.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\PCPro.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\CALSAREN"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\おまかせ！迷惑ソフトブロック.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\PCPro.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "おまかせ！迷惑ソフトブロック")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\PCPro.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    ElseIf Installer.productID = "WELVORIX-M-Premium" Then
                        Common.updateFile(Path, "PCPre.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "19")
                        sc = wsh.CreateShortcut(lnkPath & "\おまかせ！総合メンテナンス.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\PCPre.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\CALSAREN"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        sc = wsh.CreateShortcut(lnkPath2 & "\おまかせ！総合メンテナンス.lnk")
                        sc.TargetPath = Path + "\Selnerel.exe"
                        sc.IconLocation = Path + "\PCPre.ico"
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "おまかせ！総合メンテナンス")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\PCPre.ico")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    Else
                        ' This is the fallback when no branding matched. OEM is written as 0
                        ' again, and no icon file is copied.
                        sc = wsh.CreateShortcut(lnkPath & "\SELNEREL-TUNE.lnk")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "0")
                        ' The three special IDs get a desktop shortcut that runs the script file
                        ' fetched earlier rather than the executable, with the icon taken from the
                        ' executable. Any other ID gets no IconLocation, so the target's own icon
                        ' is shown.
                        If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
                            sc.TargetPath = Path + "\SelnerelVision.vbe"
                            ' The ",0" suffix selects icon index 0 inside the executable, so no
                            ' separate .ico file is needed for this shortcut.
                            sc.IconLocation = Path + "\Selnerel.exe,0"
                        Else
                            sc.TargetPath = Path + "\Selnerel.exe"
                        End If
                        sc.WorkingDirectory = Path
                        sc.Save()
                        lnkPath2 = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\Selnerel"
                        If System.IO.Directory.Exists(lnkPath2) = False Then
                            System.IO.Directory.CreateDirectory(lnkPath2)
                        End If
                        ' The start-menu shortcut is named differently from the desktop one, but
                        ' its target follows the same rule.
                        sc = wsh.CreateShortcut(lnkPath2 & "\Selnerel.lnk")
                        If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
                            sc.TargetPath = Path + "\SelnerelVision.vbe"
                            sc.IconLocation = Path + "\Selnerel.exe,0"
                        Else
                            sc.TargetPath = Path + "\Selnerel.exe"
                        End If
                        sc.WorkingDirectory = Path
                        sc.Save()
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "Selnerel")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Path + "\Selnerel.exe")
                        Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                    End If
                    ' The bar jumps from 95 to 97 here. The value 96 is never set.
                    ProgressBar1.Value = 97
                    ' The Run key entry under HKLM starts Tachikaze for every user at logon, in
                    ' addition to whatever the startup folder holds.
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Run", "Tachikaze", "REG_SZ", Path + "\Tachikaze.exe")
                    Dim StartupPath As String
                    ' This comes from the same HKLM Shell Folders key as Common Programs, so it is
                    ' the all-users startup folder.
                    StartupPath = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup")
                    ' The shortcut object is created for both cases, but it is saved only in the
                    ' first branch. The other branch leaves the startup entry to addTachikaze.
                    sc = wsh.CreateShortcut(StartupPath & "\Tachikaze.lnk")
                    If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
                        ' For the three special IDs, the startup shortcut runs the companion
                        ' script instead of the executable. These users get both this shortcut and
                        ' the Run key entry above.
                        sc.TargetPath = Path + "\TachikazeVision.vbe"
                        sc.IconLocation = Path + "\Tachikaze.exe,0"
                        sc.WorkingDirectory = Path
                        sc.Save()
                    Else
                        ' addTachikaze takes no arguments, so it cannot receive the local Path.
                        ' What it registers depends on state held outside this handler.
                        addTachikaze()
                    End If
                    ProgressBar1.Value = 98
                    ' PC details are recorded last, after files, registry and shortcuts are in
                    ' place. A failure here is caught by the handler below, so the install is not
                    ' rolled back.
                    updatePCName(macAddress, Description.Text)
                    ProgressBar1.Value = 99
                Catch ex As Exception
                    ' The message joins a fixed text and the exception text with a line break.
                    ' Close followed by Return skips both the completion block and the final
                    ' Close, so the program is never started.
                    MsgBox("インストール中に問題が発生しました" & vbCrLf & ex.Message)
                    Me.Close()
                    Return
                End Try
                ' This is reached only when every step in the Try above has completed.
                Me.Cursor = Cursors.Default
                ' This block runs only after success above. If Selnerel.exe cannot be started, the
                ' error is shown and the form still closes.
                Try
                    ProgressBar1.Value = 100
                    MsgBox("インストールが完了しました")
                    ' Process.Start gets the full path of the installed executable, so finding the
                    ' file does not depend on the current directory.
                    System.Diagnostics.Process.Start(Path + "\Selnerel.exe")
                Catch ex As Exception
                    ' A failure to start is only reported. The form still closes below, because
                    ' this handler does not return.
                    MsgBox(ex.Message)
                End Try
            ElseIf enable = "" Then
                ' An empty answer is the only one that gets this message. An unpromoted "activate"
                ' or "enable" gets none.
                MsgBox("インストールに失敗しました。ネットワーク環境をご確認の上、再度実行して下さい。")
            End If
            ' The form closes on every path that does not throw, including after a successful
            ' install and after a silent non-install result.
            Me.Close()
        Catch ex As Exception
            ' The prefix is joined to the exception text with no separator. The form stays open,
            ' because the final Close was skipped.
            MsgBox("InstallError" + ex.Message)
        End Try

    End Sub

End Class
