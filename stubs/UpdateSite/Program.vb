''' <summary>
''' Stand-in for the maker's download page, not the maker's server: a small web server on
''' 127.0.0.1 that answers a GET for any host with the file of that path from a folder (www/ beside
''' this file unless another is given), and 404 for a file it lacks. The program reaches it when
''' started with http_proxy=http://127.0.0.1:PORT, since a request through a proxy names the whole
''' address in its request line.
''' Usage: UpdateSite.exe [port] [folder]
''' </summary>
Module Program
    Sub Main(ByVal args() As String)
        Dim port = If(args.Length > 0, CInt(args(0)), 8123)
        Dim folder = IO.Path.GetFullPath(If(args.Length > 1, args(1), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www")))
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("serving " & folder & " on 127.0.0.1:" & port)
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                Dim reader As New IO.StreamReader(stream, Text.Encoding.ASCII)
                Dim request = reader.ReadLine()
                While Not String.IsNullOrEmpty(reader.ReadLine())
                End While
                Dim parts = If(request, "").Split(" "c)
                Dim file As String = Nothing
                If parts.Length >= 2 AndAlso parts(0) = "GET" Then
                    Dim path = If(parts(1).StartsWith("/"), parts(1), New Uri(parts(1)).AbsolutePath)
                    file = IO.Path.GetFullPath(IO.Path.Combine(folder, Uri.UnescapeDataString(path).TrimStart("/"c)))
                End If
                Dim found = file IsNot Nothing AndAlso file.StartsWith(folder) AndAlso IO.File.Exists(file)
                Dim body = If(found, IO.File.ReadAllBytes(file), Text.Encoding.ASCII.GetBytes("not found"))
                Console.WriteLine(request & " -> " & If(found, "200", "404"))
                Dim head = Text.Encoding.ASCII.GetBytes(If(found, "HTTP/1.0 200 OK", "HTTP/1.0 404 Not Found") & vbCrLf &
                    "Content-Type: text/html; charset=gb2312" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub
End Module
