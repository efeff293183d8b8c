' Stand-in for the maker's update server: serves, on 127.0.0.1 and the port that it is given,
' the latest version number that it is given as the text of /v/xxwtt.txt (any other path: 404).
' The program reaches it with http_proxy=http://127.0.0.1:PORT, so a request names the whole
' address ("GET http://vendor.example/v/xxwtt.txt HTTP/1.1") or the path alone.
' Use: mono UpdateServer.exe PORT VERSION
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Program
    Sub Main(args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("Serving version " & args(1) & " on 127.0.0.1:" & args(0))

        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New IO.StreamReader(stream, Encoding.ASCII)
                Dim requestLine As String = reader.ReadLine()
                ' The headers end at the first empty line; a GET has no body.
                Do While reader.ReadLine() <> ""
                Loop

                Dim target As String = requestLine.Split(" "c)(1)
                If target.Contains("://") Then target = New Uri(target).AbsolutePath

                Dim status As String = "404 Not Found"
                Dim body As String = "Not Found"
                If target = "/v/xxwtt.txt" Then
                    status = "200 OK"
                    body = args(1)
                End If

                Dim response As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & _
                    "Content-Type: text/plain" & vbCrLf & _
                    "Content-Length: " & body.Length & vbCrLf & _
                    "Connection: close" & vbCrLf & vbCrLf & body)
                stream.Write(response, 0, response.Length)
            End Using
        Loop
    End Sub
End Module
