Imports Forms = Selnerel.My.MyProject

''' <summary>Runs, in a child process, a step of the program that ends the process with End.</summary>
Module Program
    Sub Main(args As String())
        Using New Dialogs()
            Select Case args(0)
                Case "autoInstall" ' installPath, answer of the licence server
                    Forms.Forms.Installer.installPath = args(1)
                    Forms.Forms.Installer.autoInstall(args(2))
            End Select
        End Using
    End Sub
End Module
