''' <summary>
''' Tachikaze's start: a hidden form that stays resident. It holds the installer's folder and the
''' protect timer, and runs the registry clean-up when the custom setting Reg is 1.
''' </summary>
Public Class MonitorForm
    Public installPath As String

    Private Sub MonitorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        installPath = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Path")
        If Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Reg") = "1" Then
            RegClean.delete()
        End If
    End Sub
End Class
