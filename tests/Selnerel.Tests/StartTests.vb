Imports Xunit
Imports Forms = Selnerel.My.MyProject

Public Class StartTests

    <Fact>
    Public Sub StartShowsWizardWhenServerRefuses()
        Using d As New Dialogs()
            Forms.Forms.Installer.Show()
            Assert.True(Forms.Forms.Install.Visible)
            Assert.Equal(0, Forms.Forms.Install.TabControl1.SelectedIndex)
            Assert.Empty(d.Messages)
        End Using
    End Sub

End Class
