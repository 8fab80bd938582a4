' Creates the desktop and Start-menu shortcuts for an installed copy of Selnerel.exe and records
' which branded variant was installed. makeShortCut checks a fixed list of parent codes first and
' then, further down, Installer.productID values, and the first test that matches decides
' everything written. Each branch stores an OEM number under the program's HKEY_LOCAL_MACHINE key
' and saves two shortcuts to the executable in Installer.installPath: one on the desktop and one
' in a subfolder of the all-users Start menu Programs folder. Every branch except the default one
' also sets the display name of the Uninstall\Selnerel entry. Installer.installPath, and
' Installer.productID for the later branches, must already be set when this runs, because every
' path and several of the tests read them.
Imports System.ComponentModel
Imports System.IO
Imports System.Management
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports System.Security.AccessControl
Imports System.Security.Principal

Partial Public Class Maintain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks one branding branch and writes its shortcuts and registry values. The ElseIf chain
    ''' runs top to bottom, so the order of the tests is a rule in itself. For example, parent
    ''' "42tua6vf" with productID "G-TUNE" stops at the OEM 8 branch and never reaches the productID
    ''' test. A parent that matches no code, such as an empty string, with productID "SMT" falls
    ''' through to the OEM 14 branch. If neither value matches anything, the final Else records OEM
    ''' 0.
    ''' </summary>
    Private Sub makeShortCut(ByVal parent As String)

        ' Declared without a type, so this is an Object and every call on it is bound at run time.
        ' This compiles only with Option Strict Off, and a misspelled member shows up as a
        ' run-time error, not a compile error.
        Dim WSS
        ' The Windows Script Host shell object provides CreateShortcut. That call returns a
        ' shortcut object in memory, and no .lnk file exists on disk until its Save method runs.
        WSS = CreateObject("Wscript.Shell")
        ' One variable holds both shortcuts in each branch. Each CreateShortcut call replaces the
        ' object, so TargetPath, IconLocation and WorkingDirectory must be set again before the
        ' second Save.
        Dim SC
        ' This is the desktop of the user running the installer. The Start-menu folder below comes
        ' from the machine-wide Shell Folders value, so only the desktop shortcut is tied to one
        ' user.
        Dim desk As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        ' OEM 1 branch. The branches for OEM 1 to 7 write only DisplayName under the Uninstall
        ' key, not DisplayIcon or Publisher.
        If parent = "i85xpswr" Then
            ' Runs with the install folder and the icon file name before either shortcut refers to
            ' that icon path through IconLocation.
            updateFile(Installer.installPath, "nln.ico")
            ' The OEM number identifies the branch taken. Across the chain the values run from 1
            ' to 19, with 0 for the default branch.
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "1")
            ' The .lnk file name is also the label the shell shows under the desktop icon.
            SC = WSS.CreateShortcut(desk & "\WestBB快適Windows.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\nln.ico"
            ' The working directory makes relative paths opened by the program resolve against the
            ' install folder, not wherever the shortcut was launched from.
            SC.WorkingDirectory = Installer.installPath
            ' Writes the desktop .lnk. Everything set on SC before this call exists only in
            ' memory.
            SC.Save()

            ' The Common Programs value under Shell Folders holds the all-users Start menu
            ' Programs path. The branch's own subfolder name is added to it by plain string
            ' concatenation.
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\MellaNor"
            ' Directory.CreateDirectory also succeeds when the folder already exists, so this test
            ' only skips a call that would do nothing.
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            ' A fresh shortcut object, so all three properties are set again, with the same values
            ' as the desktop shortcut.
            SC = WSS.CreateShortcut(path & "\WestBB快適Windows.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\nln.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            ' DisplayName in the Uninstall\Selnerel key is the name Windows shows in its list of
            ' installed programs. Every branch writes to the same key name, so whichever branch
            ' ran last sets the listed name.
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "WestBB快適Windows")

        ElseIf parent = "i22utc6w" Then
            ' OEM 2 branch. It has the same shape as OEM 1, with its own icon, shortcut name and
            ' Start-menu folder.
            updateFile(Installer.installPath, "sksk.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "2")
            SC = WSS.CreateShortcut(desk & "\サクサク名人.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sksk.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()

            ' In this branch the Start-menu folder has the same name as the shortcut inside it.
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\サクサク名人"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\サクサク名人.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sksk.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "サクサク名人")

        ElseIf parent = "4gtbg4t" Then

            ' OEM 3 branch, with the same sequence of icon file, desktop shortcut, Start-menu
            ' shortcut and display name.
            updateFile(Installer.installPath, "sb.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "3")
            SC = WSS.CreateShortcut(desk & "\ShiestBooster.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sb.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()

            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\ShiestBooster"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\ShiestBooster.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sb.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "ShiestBooster")

        ElseIf parent = "cs8zfyg" Then
            ' OEM 4 branch. For example, parent "cs8zfyg" lands here and records 4.
            updateFile(Installer.installPath, "kaisoku.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "4")
            SC = WSS.CreateShortcut(desk & "\快速.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\kaisoku.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()

            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\快速"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\快速.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\kaisoku.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "快速")

        ElseIf parent = "632hf6yp" Then
            ' OEM 5 branch. The shortcut and folder names contain a space, which file and folder
            ' names allow.
            updateFile(Installer.installPath, "se.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "5")
            SC = WSS.CreateShortcut(desk & "\smile express.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\se.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()

            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\smile express"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\smile express.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\se.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "smile express")

        ElseIf parent = "ik6ptgfv" Then
            ' OEM 6 branch, with the same steps as the branches above.
            updateFile(Installer.installPath, "kt.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "6")
            SC = WSS.CreateShortcut(desk & "\高速タキザワくん.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\kt.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()

            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\高速タキザワくん"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\高速タキザワくん.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\kt.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "高速タキザワくん")

        ElseIf parent = "yats7vm" Then
            ' OEM 7 branch, the last of the branches that set only DisplayName under the Uninstall
            ' key.
            updateFile(Installer.installPath, "sso.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "7")
            SC = WSS.CreateShortcut(desk & "\瞬速王.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sso.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\瞬速王"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\瞬速王.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sso.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "瞬速王")

        ElseIf parent = "yats7vm" Then
            updateFile(Installer.installPath, "sso.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "7")
            SC = WSS.CreateShortcut(desk & "\瞬速王.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sso.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\瞬速王"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\瞬速王.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sso.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "瞬速王")

        ElseIf parent = "42tua6vf" Then
            ' OEM 8 branch. It is the first one that also writes DisplayIcon and Publisher, and
            ' every later branch does the same except the final Else.
            updateFile(Installer.installPath, "rs.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "8")
            SC = WSS.CreateShortcut(desk & "\スマイルブースト.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\rs.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            ' The Start-menu folder is RS, not the shortcut name. The OEM 12 branch uses the same
            ' folder with a differently named shortcut, so the two files can sit side by side in
            ' it.
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\RS"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\スマイルブースト.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\rs.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "スマイルブースト")
            ' DisplayIcon points at the branch's .ico file, so the installed-programs list shows
            ' the same icon as the shortcuts.
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Installer.installPath & "\rs.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

        ElseIf Installer.productID = "G-TUNE" Then
            ' From this branch on, most tests read Installer.productID, not parent. A productID
            ' branch is reached only when parent matched none of the codes tested above it. OEM 9
            ' is recorded here.
            updateFile(Installer.installPath, "gt.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "9")
            SC = WSS.CreateShortcut(desk & "\G-TUNE.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\gt.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()

            ' The dorvilio folder is shared by the OEM 9 and OEM 13 branches, and both use gt.ico.
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\dorvilio"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            ' Desktop and Start-menu shortcuts have the same file name in this branch.
            SC = WSS.CreateShortcut(path & "\G-TUNE.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\gt.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "G-TUNE")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Installer.installPath & "\gt.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

        ElseIf Installer.productID = "G-Premium" Then

            ' OEM 13 branch. It differs from the OEM 9 branch only in the OEM number and the
            ' shortcut and display names.
            updateFile(Installer.installPath, "gt.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "13")
            SC = WSS.CreateShortcut(desk & "\G-Premium.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\gt.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\dorvilio"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\G-Premium.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\gt.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "G-Premium")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Installer.installPath & "\gt.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

        ElseIf Installer.productID = "SMT" Then
            ' OEM 14 branch, chosen by productID alone.
            updateFile(Installer.installPath, "sm.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "14")
            SC = WSS.CreateShortcut(desk & "\シゴトのミカタ.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sm.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\シゴトのミカタ"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\シゴトのミカタ.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sm.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "シゴトのミカタ")
            ' Unlike its icon file, DisplayIcon here points at Selnerel.exe, so the
            ' installed-programs list uses the icon embedded in the executable, not sm.ico.
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Installer.installPath & "\Selnerel.exe")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

        ElseIf Installer.productID = "SMP" Then
            ' OEM 15 branch. Apart from the OEM number it writes exactly what the OEM 14 branch
            ' writes, so that registry value is the only trace of which productID was used.
            updateFile(Installer.installPath, "sm.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "15")
            SC = WSS.CreateShortcut(desk & "\シゴトのミカタ.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sm.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\シゴトのミカタ"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\シゴトのミカタ.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sm.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()

            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "シゴトのミカタ")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Installer.installPath & "\Selnerel.exe")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

        ElseIf parent = "4h3mp7nh" Then
            ' OEM 10 branch. This parent-code test comes after several productID tests, so a
            ' productID that matched above, such as "SMT", wins even when parent equals this code.
            updateFile(Installer.installPath, "rdx.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "10")
            SC = WSS.CreateShortcut(desk & "\ＰＣクリーナー.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\rdx.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\normenix"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\ＰＣクリーナー.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\rdx.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            ' DisplayName, DisplayIcon and Publisher follow the same pattern as the other later
            ' branches, with this branch's icon.
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "ＰＣクリーナー")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Installer.installPath & "\rdx.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

            ' This branch alone sets these seven values under the program's key, each to 0.
            ' Installs through other branches leave them as they were.
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntIEHist", "REG_DWORD", "0")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntFFHist", "REG_DWORD", "0")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntGCHist", "REG_DWORD", "0")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntIECookie", "REG_DWORD", "0")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntFFCookie", "REG_DWORD", "0")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "mntGCCookie", "REG_DWORD", "0")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "WinSearch", "REG_DWORD", "0")

        ElseIf parent = "pzubpbkp" Or Installer.productID = "RSV" Then
            ' OEM 12 branch, reached by its parent code or by productID "RSV". VB's Or evaluates
            ' both sides, which costs only a second string comparison here.
            updateFile(Installer.installPath, "sv.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "12")
            SC = WSS.CreateShortcut(desk & "\スマイルワクチン.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sv.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            ' Same RS folder as the OEM 8 branch. If both variants were installed on one machine,
            ' both shortcuts would end up in it.
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\RS"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\スマイルワクチン.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\sv.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "スマイルワクチン")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Installer.installPath & "\sv.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

        ElseIf parent = "e5ptz26d" Or Installer.productID = "Necfru" Then
            ' This branch is reached by the parent code, or by productID Necfru when no earlier
            ' test matched. The Start-menu folder is dortevia.
            updateFile(Installer.installPath, "nf.ico")
            ' OEM 11 branch. Like the OEM 12 branch above, either its parent code or its productID
            ' selects it.
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "11")
            SC = WSS.CreateShortcut(desk & "\ネクフルチューン.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\nf.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\dortevia"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\ネクフルチューン.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\nf.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            ' Here the listed name matches the Start-menu folder, not the shortcut's file name.
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "dortevia")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Installer.installPath & "\nf.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

        ElseIf parent = "vadps8c8" Or Installer.productID = "pritavex" Then
            ' No icon is copied and IconLocation is not set, so both shortcuts show the icon
            ' embedded in Selnerel.exe.
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "16")
            ' OEM 16 desktop shortcut. Because no IconLocation is set, the shell takes the icon
            ' from TargetPath.
            SC = WSS.CreateShortcut(desk & "\SELNEREL-Academic.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\Selnerel"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            ' The desktop name is upper case while this one is mixed case. This shortcut goes into
            ' the Selnerel folder, which the default branch also uses.
            SC = WSS.CreateShortcut(path & "\Selnerel-Academic.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            ' With no .ico in this branch, DisplayIcon names the executable, which matches what
            ' the shortcuts show.
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "Selnerel")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Installer.installPath & "\Selnerel.exe")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

        ElseIf Installer.productID = "JPCS-Trial" Then
            ' OEM 19 branch, chosen by productID alone.
            updateFile(Installer.installPath, "PCPre.ico")
            ' The same OEM number 19 is written by the branch two tests below, and that branch
            ' writes identical values throughout. After install, the registry does not show which
            ' of the two productIDs was used.
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "19")
            SC = WSS.CreateShortcut(desk & "\おまかせ！総合メンテナンス.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\PCPre.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            ' The CALSAREN Start-menu folder is shared by the OEM 17 and OEM 19 branches, whose
            ' shortcut names differ.
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\CALSAREN"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\おまかせ！総合メンテナンス.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\PCPre.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "おまかせ！総合メンテナンス")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Installer.installPath & "\PCPre.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

        ElseIf Installer.productID = "JPCS-Product" Or Installer.productID = "JPCS-M-Tune" Then
            ' Two productIDs share this branch, so both record OEM 17 and get identical shortcuts.
            updateFile(Installer.installPath, "PCTune.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "17")
            SC = WSS.CreateShortcut(desk & "\おまかせ！メンテナンス.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\PCTune.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\CALSAREN"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\おまかせ！メンテナンス.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\PCTune.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "おまかせ！メンテナンス")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Installer.installPath & "\PCTune.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

        ElseIf Installer.productID = "JPCS-M-Premium" Then
            ' Writes the same icon, OEM number, shortcut names and uninstall values as the OEM 19
            ' branch above.
            updateFile(Installer.installPath, "PCPre.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "19")
            SC = WSS.CreateShortcut(desk & "\おまかせ！総合メンテナンス.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\PCPre.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\CALSAREN"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            SC = WSS.CreateShortcut(path & "\おまかせ！総合メンテナンス.lnk")
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.IconLocation = Installer.installPath & "\PCPre.ico"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "おまかせ！総合メンテナンス")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", Installer.installPath & "\PCPre.ico")
            WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

        Else
            ' Default branch, reached when parent matches no code and productID matches none of
            ' the listed values, for example when both are empty. The shortcut object is created
            ' before the OEM value is written. That order makes no difference, because nothing
            ' reaches disk before Save.
            SC = WSS.CreateShortcut(desk & "\SELNEREL-TUNE.lnk")
            ' OEM 0 marks the default variant.
            WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "0")
            ' No IconLocation is set, so both shortcuts show the executable's own icon.
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
            ' This Selnerel folder is the same one the OEM 16 branch uses.
            Dim path As String = ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\Selnerel"
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
            ' The Start-menu name is Selnerel.lnk, which differs from the desktop name
            ' SELNEREL-TUNE.lnk. Any code that removes these shortcuts must look for both names.
            SC = WSS.CreateShortcut(path & "\Selnerel.lnk")
            ' No Uninstall values are written in this branch. DisplayName, DisplayIcon and
            ' Publisher keep whatever the key already holds, for example from an earlier install
            ' through another branch.
            SC.TargetPath = Installer.installPath & "\Selnerel.exe"
            SC.WorkingDirectory = Installer.installPath
            SC.Save()
        End If

    End Sub

End Class
