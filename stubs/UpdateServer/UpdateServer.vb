' Stand-in for the maker's update server. It listens on 127.0.0.1 as an HTTP proxy (point the
' program at it with http_proxy=http://127.0.0.1:<port>) and answers a GET for any host with the
' file of its folder that has the URL's last name, or 404.
'   mono UpdateServer.exe [port] [folder]     (defaults: 8077, the folder of UpdateServer.exe)
Imports System.Net
Imports System.Net.Sockets

Module UpdateServer
    Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8077)
        Dim folder As String = If(args.Length > 1, args(1), AppDomain.CurrentDomain.BaseDirectory)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Serving " & folder & " on 127.0.0.1:" & port)
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Dim reader As New IO.StreamReader(stream)
                Dim request() As String = reader.ReadLine().Split(" "c)
                Do While reader.ReadLine() <> ""
                Loop
                Dim name As String = IO.Path.GetFileName(New Uri(New Uri("http://localhost"), request(1)).AbsolutePath)
                Dim file As String = IO.Path.Combine(folder, name)
                Dim body() As Byte = If(IO.File.Exists(file), IO.File.ReadAllBytes(file), Text.Encoding.ASCII.GetBytes("Not found"))
                Dim head As String = If(IO.File.Exists(file), "200 OK", "404 Not Found")
                Console.WriteLine(request(0) & " " & request(1) & " -> " & head)
                Dim header() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.0 " & head & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(header, 0, header.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub
End Module
