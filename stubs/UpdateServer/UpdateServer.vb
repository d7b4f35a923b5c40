' Stand-in for the update server that the updater asks, which can't be had here. It listens on
' 127.0.0.1 only: a request whose path ends in get_last_app is answered with the address of the
' one app file it serves, and that address serves the file.
' Usage: UpdateServer.exe PORT FILE
Imports System.IO
Imports System.Net

Module UpdateServer
    Sub Main(args As String())
        Dim port As Integer = CInt(args(0))
        Dim file As String = Path.GetFullPath(args(1))
        Dim root As String = "http://127.0.0.1:" & port & "/"
        Dim fileAddress As String = root & Path.GetFileName(file)

        Dim listener As New HttpListener()
        listener.Prefixes.Add(root)
        listener.Start()
        Console.WriteLine("Serving " & fileAddress & " on " & root)

        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim asked As String = context.Request.Url.AbsolutePath
            Dim body As Byte()
            If asked.EndsWith("/get_last_app") Then
                body = Text.Encoding.UTF8.GetBytes(fileAddress)
            ElseIf asked = "/" & Path.GetFileName(file) Then
                body = IO.File.ReadAllBytes(file)
            Else
                context.Response.StatusCode = 404
                body = New Byte() {}
            End If
            Console.WriteLine(context.Request.HttpMethod & " " & asked & " -> " & context.Response.StatusCode)
            context.Response.ContentLength64 = body.Length
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub
End Module
