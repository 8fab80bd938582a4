Imports System.IO
Imports System.Text

''' <summary>
''' Helpers that Tachikaze and Selnerel share: Selnerel compiles this same file beside its own part
''' of the module (002_Selnerel/src/Common.vb).
''' </summary>
Partial Public Module Common

    Public Sub saveFile(ByVal dir As String, ByVal name As String, ByVal data As String)
        File.WriteAllText(dir & "\" & name, data, Encoding.UTF8)
    End Sub

    Public Function loadFile(ByVal dir As String, ByVal name As String) As String
        Return File.ReadAllText(dir & "\" & name, Encoding.UTF8)
    End Function

    Public Sub deleteFile(ByVal dir As String, ByVal name As String)
        File.Delete(dir & "\" & name)
    End Sub

    ''' <summary>Pass the process name without ".exe".</summary>
    Public Sub killProcessByName(ByVal name As String)
        For Each p As Process In Process.GetProcessesByName(name)
            Try
                p.Kill()
                p.WaitForExit()
            Catch ex As Exception
            End Try
        Next
    End Sub

End Module
