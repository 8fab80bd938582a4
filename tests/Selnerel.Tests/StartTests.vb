Imports Xunit
Imports Forms = Selnerel.My.MyProject

Public Class StartTests
    Inherits Scratch

    <Fact>
    Public Sub StartShowsWizardWhenServerRefuses()
        Using d As New Dialogs()
            Forms.Forms.Installer.Show()
            Assert.True(Forms.Forms.Install.Visible)
            Assert.Equal(0, Forms.Forms.Install.TabControl1.SelectedIndex)
            Assert.Empty(d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ExeNamedForAProductStartsItsAutomaticInstall()
        Dim said As String = Dialogs.RunChild(Dir, "start", Dir & "/InstallerGOM.exe")
        Assert.Contains("インストール中にエラーが発生しました", said)
        Assert.DoesNotContain("wizard shown: True", said)
    End Sub

End Class
