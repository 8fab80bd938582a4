Imports Forms = Selnerel.My.MyProject

''' <summary>
''' Runs, in a child process, a step of the program that ends the process (End,
''' Application.Exit), as the program itself would reach it behind the licence check.
''' </summary>
Module Program
    Sub Main(args As String())
        ' start NEWPATH [cancel]: the program's start from its copy, Installer.exe renamed to NEWPATH,
        ' its questions answered with Cancel when asked.
        If args(0) = "start" Then
            IO.File.Move(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Installer.exe"), args(1))
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, Function(s, e) If(e.Name.StartsWith("Installer,"), Reflection.Assembly.LoadFrom(args(1)), Nothing)
        End If
        Run(args)
    End Sub

    Private Sub Run(args As String())
        Using d As New Dialogs()
            Select Case args(0)
                Case "autoInstall" ' installPath, answer of the licence server
                    Forms.Forms.Installer.installPath = args(1)
                    Forms.Forms.Installer.autoInstall(args(2))
                Case "uninstall" ' Maintain's uninstall button, run from the install folder
                    Forms.Forms.Maintain.Show()
                    Forms.Forms.Maintain.Button3.PerformClick()
                Case "start"
                    If args.Length > 2 Then d.Answer = DialogResult.Cancel
                    Try
                        Forms.Forms.Installer.Show()
                    Catch ex As ObjectDisposedException ' Application.Exit while loading
                    End Try
                    Console.WriteLine("wizard shown: " & Forms.Forms.Install.Visible)
            End Select
        End Using
    End Sub
End Module
