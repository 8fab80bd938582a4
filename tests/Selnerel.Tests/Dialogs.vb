Imports System.Reflection
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the program's message boxes as a user would, keeping their texts, and closes every
''' form the test opened when it is disposed.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK
    Private WithEvents Timer As New Timer With {.Interval = 50}

    Public Sub New()
        Timer.Start()
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                Console.WriteLine(Messages.Last())
                f.DialogResult = Answer
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer.Stop()
        Application.DoEvents() ' takes the quit message that Application.Exit leaves
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Runs Program.Main with args in a child process and gives what it printed; with dir, from a
    ''' copy of this program in dir, dir being its working folder.
    ''' </summary>
    Public Shared Function RunChild(dir As String, ParamArray args As String()) As String
        Dim exe As String = Assembly.GetExecutingAssembly().Location
        If dir IsNot Nothing Then
            For Each f As String In IO.Directory.GetFiles(IO.Path.GetDirectoryName(exe))
                IO.File.Copy(f, IO.Path.Combine(dir, IO.Path.GetFileName(f)), True)
            Next
            exe = IO.Path.Combine(dir, IO.Path.GetFileName(exe))
        End If
        Dim start As New ProcessStartInfo("mono", """" & exe & """ " & String.Join(" ", args.Select(Function(a) """" & a & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = If(dir, Environment.CurrentDirectory)}
        Using p As Process = Process.Start(start)
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function
End Class
