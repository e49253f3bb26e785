''' <summary>
''' Stand-in for the update site. Serves the files of a folder by URL path over HTTP on
''' 127.0.0.1, until stopped; a missing file gets 404. A request through a proxy names the whole
''' URL, so only its path is used. Run as: UpdateSite.exe folder port
''' </summary>
Public Class UpdateSite

    Public Shared Sub Main(ByVal Args As String())
        Dim Listener As New TcpListener(IPAddress.Loopback, CInt(Args(1)))
        Listener.Start()
        Serve(Listener, Args(0))
    End Sub

    Public Shared Sub Serve(ByVal Listener As TcpListener, ByVal Root As String)
        Do
            Using Client As TcpClient = Listener.AcceptTcpClient(), Stream As NetworkStream = Client.GetStream()
                Dim Reader As New StreamReader(Stream)
                Dim Target As String = Reader.ReadLine().Split(" "c)(1)
                Do While Reader.ReadLine() <> ""
                Loop
                Dim FilePath As String = Path.Combine(Root, New Uri(New Uri("http://localhost/"), Target).AbsolutePath.TrimStart("/"c))
                Dim Body As Byte() = New Byte() {}
                Dim Status As String = "404 Not Found"
                If File.Exists(FilePath) Then
                    Body = File.ReadAllBytes(FilePath)
                    Status = "200 OK"
                End If
                Dim Head As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 " & Status & vbCrLf & "Content-Length: " & Body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                Stream.Write(Head, 0, Head.Length)
                Stream.Write(Body, 0, Body.Length)
            End Using
        Loop
    End Sub

End Class
