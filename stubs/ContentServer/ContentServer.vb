' Stand-in for the content server www.tvportal.example, which can't be reached here. It answers
' GET requests on the loopback address with the file at the URL's path under a folder:
'   ContentServer.exe <port> <folder>
' The program reaches it through the http_proxy setting, so a request line carries the whole URL.

Public Module ContentServer

    Sub Main(ByVal args() As String)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Serve(listener, args(1))
    End Sub

    ''' <summary>Answers the requests of a started listener, one connection at a time.</summary>
    Public Sub Serve(ByVal listener As TcpListener, ByVal folder As String)
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Try
                    Dim reader As New StreamReader(stream, Encoding.ASCII)
                    Dim request() As String = Split(reader.ReadLine(), " ")
                    Do While reader.ReadLine() <> ""
                    Loop
                    ' An absolute URL from a proxy client, or a plain path; dot segments are removed.
                    Dim urlPath As String = New Uri(New Uri("http://localhost/"), request(1)).AbsolutePath
                    Dim fileName As String = Path.Combine(folder, Uri.UnescapeDataString(urlPath).TrimStart("/"c))
                    Dim body() As Byte = Encoding.ASCII.GetBytes("Not found")
                    Dim status As String = "404 Not Found"
                    If request(0) = "GET" AndAlso File.Exists(fileName) Then
                        body = File.ReadAllBytes(fileName)
                        status = "200 OK"
                    End If
                    Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                    stream.Write(head, 0, head.Length)
                    stream.Write(body, 0, body.Length)
                Catch ex As Exception
                    ' A client that drops or garbles its request loses only its own connection.
                End Try
            End Using
        Loop
    End Sub
End Module
