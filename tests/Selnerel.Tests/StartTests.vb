Imports Xunit
Imports Forms = Selnerel.My.MyProject

''' <summary>
''' These tests check how the program starts: in this process when it reaches the wizard, and in a
''' child process when a renamed exe or a cancelled question ends the process.
''' </summary>
Public Class StartTests
    Inherits Scratch

    <Fact>
    Public Sub StartShowsWizardWhenServerRefuses()
        Using d As New Dialogs()
            ' Showing Installer runs its start in this process. With the server refusing, the test
            ' expects the wizard on its first page and no message box at all.
            Forms.Forms.Installer.Show()
            Assert.True(Forms.Forms.Install.Visible)
            Assert.Equal(0, Forms.Forms.Install.TabControl1.SelectedIndex)
            Assert.Empty(d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ExeNamedForAProductStartsItsAutomaticInstall()
        ' Program's "start" branch renames the copied Installer.exe to InstallerGOM.exe before
        ' running it. The test expects that exe name to lead to the automatic install, which ends
        ' in the error message and never shows the wizard.
        Dim said As String = Dialogs.RunChild(Dir, "start", Dir & "/InstallerGOM.exe")
        Assert.Contains("インストール中にエラーが発生しました", said)
        Assert.DoesNotContain("wizard shown: True", said)
    End Sub

    <Fact>
    Public Sub CancelOnTheTrialWarningEndsTheStart()
        ' On Unix the backslashes and colon are ordinary characters, so this makes one folder
        ' literally named "C:\Program Files\toshiba\AVApplication" inside Dir. The child runs with
        ' Dir as its working folder, so that relative path resolves to this folder.
        Process.Start("mkdir", "-p """ & Dir & "/C:\Program Files\toshiba\AVApplication""").WaitForExit()
        Dim said As String = Dialogs.RunChild(Dir, "start", Dir & "/InstallerJPCS-Trial.exe", "cancel")
        Assert.StartsWith("AVApplicationが動かなくなるケースが報告されています。", said)
        ' The extra "cancel" argument makes Dialogs answer Cancel. The output must therefore end
        ' with the continue question, then the wizard flag False, each followed by the LF that
        ' Console.WriteLine writes.
        Assert.EndsWith("インストールを続行しますか？" & vbLf & "wizard shown: False" & vbLf, said)
    End Sub

End Class
