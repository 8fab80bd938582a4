Imports System.IO
Imports System.Reflection
Imports Xunit
Imports Reg = Selnerel.Registry
Imports Forms = Tachikaze.My.MyProject

''' <summary>Tachikaze's start, its registry clean-up and its warning dialog.</summary>
Public Class TachikazeTests
    Inherits Scratch

    Private Const AppPaths As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths"
    Private Const Apps As String = "AppEvents\Schemes\Apps"

    ''' <summary>
    ''' MonitorForm is set to Nothing so the next access builds a new form and runs its start again.
    ''' The App Paths entry gone.exe points to a missing folder, while kept.exe lists existing
    ''' folders separated by semicolons.
    ''' </summary>
    Public Sub New()
        Forms.Forms.MonitorForm = Nothing
        Reg.WriteKey("HKEY_LOCAL_MACHINE", Settings, "Path", "REG_SZ", Dir)
        File.WriteAllText(Dir & "/kept.exe", "")
        Reg.WriteKey("HKEY_LOCAL_MACHINE", AppPaths & "\gone.exe", "Path", "REG_SZ", Dir & "/nowhere")
        Reg.WriteKey("HKEY_LOCAL_MACHINE", AppPaths & "\kept.exe", "Path", "REG_SZ", Dir & ";" & Dir & "\bin;")
        Reg.WriteKey("HKEY_CURRENT_USER", Apps, "", "REG_SZ", "Apps")
        Reg.WriteKey("HKEY_CURRENT_USER", Apps & "\Named", "", "REG_SZ", "Named")
        Reg.WriteKey("HKEY_CURRENT_USER", Apps & "\Empty\.Default", "", "REG_SZ", "x")
        ' OldApp is created through Microsoft.Win32 directly so that it has no values at all,
        ' which WriteKey cannot produce because it always writes a value.
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Apps & "\OldApp").Close()
    End Sub

    Private Function Report() As String
        ' All *.ger files in Dir are joined together. Each report line reads area
        ' letter###type###hive###key###value name###, followed by a last field.
        Return String.Join("", Directory.GetFiles(Dir, "*.ger").Select(Function(f) File.ReadAllText(f)))
    End Function

    <Fact>
    Public Sub StartWithRegOneReportsAndDeletesDanglingEntries()
        Reg.WriteKey("HKEY_LOCAL_MACHINE", Settings, "Reg", "REG_DWORD", "1")
        Forms.Forms.MonitorForm.Show()
        ' With Reg at 1, the App Paths entry for gone.exe is reported under area B and then
        ' deleted. The semicolon list for kept.exe is left alone.
        Assert.Contains("B###REG_SZ###HKEY_LOCAL_MACHINE###" & AppPaths & "\gone.exe###Path###", Report())
        Assert.Equal("N/F", Reg.ReadKey("HKEY_LOCAL_MACHINE", AppPaths & "\gone.exe", "Path"))
        Assert.Equal(Dir & ";" & Dir & "\bin;", Reg.ReadKey("HKEY_LOCAL_MACHINE", AppPaths & "\kept.exe", "Path"))
        Assert.Null(Reg.GetSubKeyNames("HKEY_CURRENT_USER", Apps & "\OldApp"))
        Assert.Equal("x", Reg.ReadKey("HKEY_CURRENT_USER", Apps & "\Empty\.Default", "")) ' flagged, but not empty
        Assert.Equal("Named", Reg.ReadKey("HKEY_CURRENT_USER", Apps & "\Named", ""))
    End Sub

    <Fact>
    Public Sub StartWithRegZeroLeavesRegistryAlone()
        Reg.WriteKey("HKEY_LOCAL_MACHINE", Settings, "Reg", "REG_DWORD", "0")
        Forms.Forms.MonitorForm.Show()
        ' With Reg at 0, the install path is still read from the registry, but nothing is reported
        ' and nothing is deleted.
        Assert.Equal(Dir, Forms.Forms.MonitorForm.installPath)
        Assert.Empty(Report())
        Assert.Equal(Dir & "/nowhere", Reg.ReadKey("HKEY_LOCAL_MACHINE", AppPaths & "\gone.exe", "Path"))
    End Sub

    <Fact>
    Public Sub StartDeletesNothingWhenTheReportCannotBeSaved()
        ' Path now points to a folder that does not exist, so the report cannot be written, and
        ' the registry must then stay untouched.
        Reg.WriteKey("HKEY_LOCAL_MACHINE", Settings, "Path", "REG_SZ", Dir & "/moved")
        Reg.WriteKey("HKEY_LOCAL_MACHINE", Settings, "Reg", "REG_DWORD", "1")
        Forms.Forms.MonitorForm.Show()
        Assert.Equal(Dir & "/nowhere", Reg.ReadKey("HKEY_LOCAL_MACHINE", AppPaths & "\gone.exe", "Path"))
    End Sub

    <Fact>
    Public Sub CleanFindsMissingTargetsInEachArea()
        ' The test seeds a gone and kept pair in each area. A kept entry names a file that exists
        ' in Dir.
        Dim gone As String = Dir & "\gone.exe", kept As String = Dir & "\kept.exe"
        Reg.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\Help", "gone.hlp", "REG_SZ", gone)
        Reg.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\Help", "kept.hlp", "REG_SZ", kept)
        Environment.SetEnvironmentVariable("KEPT_DIR", Dir)
        Environment.SetEnvironmentVariable("KEPT_EXE", "kept.exe")
        ' The REG_EXPAND_SZ value expands through the two environment variables to Dir\kept.exe,
        ' so it must count as present and must not be reported.
        Reg.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\Help", "kept2.hlp", "REG_EXPAND_SZ", "%KEPT_DIR%\%KEPT_EXE%")
        Dim fw As String = "SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy\StandardProfile\AuthorizedApplications\list"
        Reg.WriteKey("HKEY_LOCAL_MACHINE", fw, gone, "REG_SZ", gone & ":*:Enabled:Gone")
        Reg.WriteKey("HKEY_LOCAL_MACHINE", fw, kept, "REG_SZ", kept & ":*:Enabled:Kept 1.0 app")
        Reg.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\SharedDlls", gone, "REG_DWORD", "1")
        Reg.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\SharedDlls", kept, "REG_DWORD", "1")
        Reg.WriteKey("HKEY_CURRENT_USER", "Software\Microsoft\Windows\ShellNoRoam\MUICache", gone, "REG_SZ", "Gone")
        Reg.WriteKey("HKEY_CURRENT_USER", "Software\Microsoft\Windows\ShellNoRoam\MUICache", kept, "REG_SZ", "Kept")
        Dim patches As String = "Software\Microsoft\Windows\CurrentVersion\Installer\UserData\S-1-5-18\Patches"
        Reg.WriteKey("HKEY_LOCAL_MACHINE", patches & "\1", "LocalPackage", "REG_SZ", gone)
        Reg.WriteKey("HKEY_LOCAL_MACHINE", patches & "\2", "LocalPackage", "REG_SZ", kept)
        Forms.Forms.MonitorForm.installPath = Dir

        Tachikaze.RegClean.clean()

        ' The report is split into CRLF lines, and each line loses its last "###" field, so the
        ' assertions compare everything up to the value name.
        Dim found As String() = Report().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Substring(0, l.LastIndexOf("###"))).ToArray()
        Assert.Contains("F###REG_SZ###HKEY_LOCAL_MACHINE###SOFTWARE\Microsoft\Windows\Help###gone.hlp", found)
        Assert.Contains("G###REG_SZ###HKEY_LOCAL_MACHINE###" & fw & "###" & gone, found)
        Assert.Contains("I###REG_DWORD###HKEY_LOCAL_MACHINE###SOFTWARE\Microsoft\Windows\CurrentVersion\SharedDlls###" & gone, found)
        Assert.Contains("J###REG_SZ###HKEY_CURRENT_USER###Software\Microsoft\Windows\ShellNoRoam\MUICache###" & gone, found)
        Assert.Contains("Q###REG_SZ###HKEY_LOCAL_MACHINE###" & patches & "\1###LocalPackage", found)
        Assert.Contains("Y###N/F###HKEY_CURRENT_USER###" & Apps & "###empty", found) ' Mono keeps key names in lower case
        ' No line may mention a kept entry, the second patch package, or the Named sound key.
        Assert.DoesNotContain(found, Function(l) l.Contains("kept") Or l.EndsWith("\2###LocalPackage") Or l.EndsWith("Named"))
    End Sub

    Private Shared Sub Raise(form As Form, handler As String, ParamArray args As Object())
        ' This looks up a non-public instance event handler by name and invokes it with the given
        ' sender and event args.
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
    End Sub

    <Fact>
    Public Sub WarningUninstallDeletesTheProgram()
        Dim program As String = Dir & "/bad.exe"
        File.WriteAllText(program, "")
        Using d As New Dialogs(), warning As New Tachikaze.WarningForm()
            warning.PathName.Text = program
            warning.Show()
            ' Label4's click handler is invoked with PathName holding the file. The test expects
            ' the file to be deleted and exactly one confirmation message.
            Raise(warning, "Label4_Click", warning.Label4, EventArgs.Empty)
            Assert.False(File.Exists(program))
            Assert.Equal({"該当ソフトを削除しました"}, d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub WarningCloseRestartsProtectTimerAndDragMovesIt()
        Using d As New Dialogs(), warning As New Tachikaze.WarningForm()
            warning.Show()
            warning.Location = New Point(100, 100)
            ' The drag starts with the mouse pressed at (20, 20) on the title panel.
            Raise(warning, "PanelTitle_MouseDown", warning.PanelTitle, New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0))
            ' Moving with the left button to (35, 50) is an offset of (15, 30), so the form moves
            ' from (100, 100) to (115, 130).
            Raise(warning, "PanelTitle_MouseMove", warning.PanelTitle, New MouseEventArgs(MouseButtons.Left, 0, 35, 50, 0))
            Raise(warning, "PanelTitle_MouseUp", warning.PanelTitle, New MouseEventArgs(MouseButtons.Left, 0, 35, 50, 0))
            ' After MouseUp, a move with no button held at (90, 90) must leave the form where it
            ' is.
            Raise(warning, "PanelTitle_MouseMove", warning.PanelTitle, New MouseEventArgs(MouseButtons.None, 0, 90, 90, 0))
            Assert.Equal(New Point(115, 130), warning.Location)
            ' The close click is expected to hide the warning and turn the monitor's ProtectTimer
            ' back on at 60000 ms.
            Raise(warning, "Close_Click", warning.PanelClose, EventArgs.Empty)
            Assert.False(warning.Visible)
            Assert.True(Forms.Forms.MonitorForm.ProtectTimer.Enabled)
            Assert.Equal(60000, Forms.Forms.MonitorForm.ProtectTimer.Interval)
        End Using
    End Sub

End Class
