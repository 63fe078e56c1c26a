' Stand-in for the converter site, a server that can't be had here (its real work needs YouTube).
' It listens on this machine, at the port given as its argument, and answers GET /redirect.php?video=ID,
' asked directly or through it as an http proxy, with a download named ID.mp4 whose bytes are made
' from ID; anything else gets 404.
Module Converter

    Sub Main(args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim request = reader.ReadLine()
                If request Is Nothing Then Continue Do
                Do While reader.ReadLine() <> ""
                Loop
                Dim parts = request.Split(" "c)
                Dim target As New Uri(New Uri("http://localhost/"), parts(1))
                Dim status = "404 Not Found"
                Dim body As Byte() = {}
                If parts(0) = "GET" AndAlso target.AbsolutePath = "/redirect.php" AndAlso target.Query.StartsWith("?video=") Then
                    Dim id = Uri.UnescapeDataString(target.Query.Substring(7))
                    status = "200 OK" & vbCrLf & "Content-Disposition: attachment; filename=""" & id & ".mp4"""
                    body = Encoding.UTF8.GetBytes("mp4 of " & id)
                End If
                Dim head = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub
End Module
