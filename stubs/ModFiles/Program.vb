' Stand-in for the mod file host (www.modfiles.example and modfiles.example), which can't be
' reached from here. It listens on 127.0.0.1 only and answers GET requests, sent through an
' HTTP proxy (full URL in the request line) or plainly (path and Host header), with the bytes
' of the file under files/ that the URL's path names; a missing file is a 404.
Public Module Program
    Private ReadOnly root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "files"))

    Public Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, Integer.Parse(args(0)), 8080)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Mod file host stand-in on 127.0.0.1:" & port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim worker As New Threading.Thread(Sub() Answer(client))
            worker.IsBackground = True
            worker.Start()
        Loop
    End Sub

    Private Sub Answer(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim requestLine() As String = (reader.ReadLine() & "").Split(" "c)
            Do While reader.ReadLine() <> ""
            Loop
            Dim target As String = If(requestLine.Length > 1, requestLine(1), "/")
            If target.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then
                Dim slash As Integer = target.IndexOf("/"c, 7)
                target = If(slash < 0, "/", target.Substring(slash))
            End If
            Dim name As String = Path.GetFullPath(Path.Combine(root, Uri.UnescapeDataString(target.TrimStart("/"c))))
            Dim body() As Byte
            Dim status As String
            If requestLine(0) = "GET" AndAlso File.Exists(name) Then
                status = "200 OK"
                body = File.ReadAllBytes(name)
            Else
                status = "404 Not Found"
                body = Encoding.ASCII.GetBytes("Not Found")
            End If
            Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(head, 0, head.Length)
            stream.Write(body, 0, body.Length)
        End Using
    End Sub
End Module
