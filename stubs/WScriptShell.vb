''' <summary>
''' Stand-in for the Windows Script Host shell object (CreateObject("WScript.Shell")): only
''' CreateShortcut. A shortcut's Save writes a small text file at its path, one property a line.
''' </summary>
<System.Runtime.InteropServices.ProgId("WScript.Shell")> _
Public Class WScriptShell
    Public Function CreateShortcut(ByVal path As String) As WshShortcut
        Return New WshShortcut(path)
    End Function
End Class

Public Class WshShortcut
    Public ReadOnly FullName As String
    Public TargetPath As String = ""
    Public IconLocation As String = ""
    Public WorkingDirectory As String = ""

    Public Sub New(ByVal path As String)
        FullName = path
    End Sub

    Public Sub Save()
        System.IO.File.WriteAllText(FullName, "TargetPath=" & TargetPath & vbCrLf & "IconLocation=" & IconLocation & vbCrLf & "WorkingDirectory=" & WorkingDirectory & vbCrLf)
    End Sub
End Class
