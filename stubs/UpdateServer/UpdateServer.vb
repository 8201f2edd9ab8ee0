' Stand-in for the maker's web site, which can't be had here: a small HTTP server on this
' machine's loopback that answers every GET, asked directly or as the http_proxy, with one page.
' Usage: mono UpdateServer.exe PORT PAGEFILE

Public Module UpdateServer
    Sub Main(args As String())
        Serve(CInt(args(0)), args(1))
    End Sub

    Public Sub Serve(intPort As Integer, strPageFile As String)
        Dim listener As New TcpListener(IPAddress.Loopback, intPort)
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Do While reader.ReadLine() <> ""    'request line and headers
                Loop
                Dim bytBody As Byte() = File.ReadAllBytes(strPageFile)
                Dim bytHead As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" + vbCrLf +
                    "Content-Type: text/html; charset=utf-8" + vbCrLf +
                    "Content-Length: " + bytBody.Length.ToString() + vbCrLf +
                    "Connection: close" + vbCrLf + vbCrLf)
                stream.Write(bytHead, 0, bytHead.Length)
                stream.Write(bytBody, 0, bytBody.Length)
            End Using
        Loop
    End Sub
End Module
