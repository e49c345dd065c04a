' webstub: a stand-in web server for tests and trial runs of dortanix.
' It stands in for the program's update server (http://203.0.113.10:8011/softupdate/sfvsion.htm,
' .../softupdate/regblack.htm) and the draw-data site (http://zst.cjcp.com.cn/...), which can't
' be had here. It serves the files of a folder by URL path, whatever host the URL names:
'   GET http://host:port/a/b.htm (proxied)  or  GET /a/b.htm   ->  FOLDER/a/b.htm
' The query string is dropped; a missing file or a path with ".." gets 404. It ships no pages.
' Run:  mono stubs/webstub/bin/Debug/net48/webstub.exe PORT FOLDER
' and point the program at it with  http_proxy=http://127.0.0.1:PORT  (Mono honours it).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module WebStub

    Private root As String

    Sub Main(args As String())
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: webstub.exe PORT FOLDER")
            Environment.Exit(2)
        End If
        Dim port As Integer = Integer.Parse(args(0))
        root = Path.GetFullPath(args(1))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Try
                Serve(client)
            Catch ex As Exception
                Console.Error.WriteLine("error: " & ex.Message)
            Finally
                client.Close()
            End Try
        Loop
    End Sub

    Private Sub Serve(client As TcpClient)
        Dim stream As NetworkStream = client.GetStream()
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim requestLine As String = reader.ReadLine()
        If requestLine Is Nothing Then Return
        Dim header As String = reader.ReadLine()
        Do While header IsNot Nothing AndAlso header <> ""
            header = reader.ReadLine()
        Loop

        Dim parts As String() = requestLine.Split(" "c)
        Dim target As String = If(parts.Length > 1, parts(1), "/")
        Dim q As Integer = target.IndexOf("?"c)
        If q >= 0 Then target = target.Substring(0, q)
        Dim scheme As Integer = target.IndexOf("://")
        If scheme >= 0 Then
            Dim slash As Integer = target.IndexOf("/"c, scheme + 3)
            target = If(slash >= 0, target.Substring(slash), "/")
        End If
        Dim relPath As String = Uri.UnescapeDataString(target).TrimStart("/"c)

        Dim file As String = Path.Combine(root, relPath.Replace("/"c, Path.DirectorySeparatorChar))
        Dim status As String = "200 OK"
        Dim body As Byte()
        If relPath = "" OrElse relPath.Contains("..") OrElse Not System.IO.File.Exists(file) Then
            status = "404 Not Found"
            body = Encoding.UTF8.GetBytes("<html><body>404 Not Found</body></html>")
        Else
            body = System.IO.File.ReadAllBytes(file)
        End If
        Console.WriteLine(status.Substring(0, 3) & " " & requestLine)

        Dim head As String = "HTTP/1.1 " & status & vbCrLf &
            "Content-Type: text/html; charset=utf-8" & vbCrLf &
            "Content-Length: " & body.Length & vbCrLf &
            "Connection: close" & vbCrLf & vbCrLf
        Dim headBytes As Byte() = Encoding.ASCII.GetBytes(head)
        stream.Write(headBytes, 0, headBytes.Length)
        If parts(0) <> "HEAD" Then stream.Write(body, 0, body.Length)
        stream.Flush()
    End Sub

End Module
