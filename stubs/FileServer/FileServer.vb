' Stand-in for the theme server (themes.example) and the module server (modules.example), which
' can't be had here. Mono's WebClient reaches it through http_proxy, so each request line names the
' whole address, as in "GET http://themes.example/db/pelmetro/themes/bg_core.png HTTP/1.1". It
' answers with the file ROOT/<host>/<path>, or 404 when there is none.
' Usage: FileServer.exe PORT ROOT
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module FileServer

    Sub Main(ByVal args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Answer(client.GetStream(), args(1))
                Catch ex As Exception
                    Console.Error.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    Sub Answer(ByVal stream As NetworkStream, ByVal root As String)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim request As String = reader.ReadLine()
        ' The headers end at the first empty line.
        Do While reader.ReadLine() <> ""
        Loop
        Dim url As New Uri(request.Split(" "c)(1))
        Dim file As String = Path.Combine(root, url.Host & Uri.UnescapeDataString(url.AbsolutePath))
        Dim body As Byte() = New Byte() {}
        Dim status As String = "404 Not Found"
        If IO.File.Exists(file) Then
            body = IO.File.ReadAllBytes(file)
            status = "200 OK"
        End If
        Console.WriteLine(request & " -> " & status)
        Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
    End Sub

End Module
