Imports System.IO
Imports System.Net

''' <summary>
''' Stand-in for the licence web server that the installer asks (selnerel-tune.example,
''' auth.example, license.example, service.example, app-server.example...). It knows no machine and
''' no licence, so it refuses every licence request: getLicense*.php answers "error", every other
''' /app/ page an empty body. It also serves, under /download/, the files of a folder: what the
''' installer's updateFile fetches.
''' Usage: LicenseServer.exe DOWNLOAD_FOLDER [PREFIX], PREFIX being http://*:80/ by default.
''' </summary>
Module LicenseServer

    Sub Main(ByVal args As String())
        Dim folder As String = args(0)
        Dim listener As New HttpListener()
        listener.Prefixes.Add(If(args.Length > 1, args(1), "http://*:80/"))
        listener.Start()
        Console.WriteLine("licence stand-in listening, serving " & folder)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim path As String = context.Request.Url.AbsolutePath
            Dim body As Byte() = New Byte() {}
            Try
                If path.StartsWith("/download/") Then
                    Dim file As String = IO.Path.Combine(folder, IO.Path.GetFileName(Uri.UnescapeDataString(path)))
                    If IO.File.Exists(file) Then
                        body = IO.File.ReadAllBytes(file)
                    Else
                        context.Response.StatusCode = 404
                    End If
                ElseIf path.StartsWith("/app/getLicense") Then
                    body = Text.Encoding.UTF8.GetBytes("error")
                End If
                Console.WriteLine(context.Response.StatusCode & " " & context.Request.Url.PathAndQuery)
                context.Response.OutputStream.Write(body, 0, body.Length)
                context.Response.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        Loop
    End Sub

End Module
