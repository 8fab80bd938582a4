''' <summary>
''' Stand-in for WMI (CreateObject("WbemScripting.SWbemLocator")), with only what the code calls:
''' ConnectServer, ExecQuery on Win32_Service by Caption, and a service's ChangeStartMode,
''' StartService and StopService. It keeps each service's start mode and state, and prints what
''' was asked, so a run can see it. A service is known from the first query that names it.
''' </summary>
<System.Runtime.InteropServices.ProgId("WbemScripting.SWbemLocator")> _
Public Class SWbemLocator
    Public Shared ReadOnly Services As New Dictionary(Of String, Win32Service)

    Public Function ConnectServer() As SWbemLocator
        Return Me
    End Function

    Public Function ExecQuery(ByVal query As String) As List(Of Win32Service)
        Dim m = System.Text.RegularExpressions.Regex.Match(query, "^Select \* From Win32_Service Where Caption='((?:[^'\\]|\\.)*)'$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        If Not m.Success Then Throw New ArgumentException("不明な問い合わせ: " & query)
        Dim caption As String = System.Text.RegularExpressions.Regex.Unescape(m.Groups(1).Value.Replace("\'", "'"))
        SyncLock Services
            If Not Services.ContainsKey(caption) Then Services(caption) = New Win32Service(caption)
            Return New List(Of Win32Service) From {Services(caption)}
        End SyncLock
    End Function
End Class

Public Class Win32Service
    Public ReadOnly Caption As String
    Public StartMode As String = "Auto"
    Public State As String = "Running"

    Public Sub New(ByVal caption As String)
        Me.Caption = caption
    End Sub

    Public Function ChangeStartMode(ByVal mode As String) As Integer
        StartMode = If(mode = "Automatic", "Auto", mode)
        Console.WriteLine("WMI: " & Caption & " start mode " & mode)
        Return 0
    End Function

    Public Function StartService() As Integer
        If StartMode = "Disabled" Then Return 2
        State = "Running"
        Console.WriteLine("WMI: " & Caption & " started")
        Return 0
    End Function

    Public Function StopService() As Integer
        State = "Stopped"
        Console.WriteLine("WMI: " & Caption & " stopped")
        Return 0
    End Function
End Class
