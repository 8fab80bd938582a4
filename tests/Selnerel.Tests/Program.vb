Imports Forms = Selnerel.My.MyProject

''' <summary>
''' Runs, in a child process, a step of the program that ends the process (End,
''' Application.Exit), as the program itself would reach it behind the licence check.
''' </summary>
Module Program
    Sub Main(args As String())
        Using New Dialogs()
            Select Case args(0)
                Case "autoInstall" ' installPath, answer of the licence server
                    Forms.Forms.Installer.installPath = args(1)
                    Forms.Forms.Installer.autoInstall(args(2))
                Case "uninstall" ' Maintain's uninstall button, run from the install folder
                    Forms.Forms.Maintain.Show()
                    Forms.Forms.Maintain.Button3.PerformClick()
            End Select
        End Using
    End Sub
End Module
