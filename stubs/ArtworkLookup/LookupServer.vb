' Stand-in for the album artwork lookup service that Song.GetAlbumArtwork asks, which can't be had here.
' Started as `ArtworkLookup <port> <folder>`, it listens on 127.0.0.1 and answers a request for
' /ipfal?album=<album>&artist=<artist> with the image file <folder>/<artist>/<album>.png, or 404 where
' there is none. AirMusic reaches it as its http_proxy, so the request line may hold the whole URL.
Public Module LookupServer
    Sub Main(ByVal args As String())
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Serve(listener, args(1))
    End Sub

    Public Sub Serve(ByVal listener As Net.Sockets.TcpListener, ByVal folder As String)
        Do
            Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient(), stream As Net.Sockets.NetworkStream = client.GetStream()
                Try
                    Dim reader As New IO.StreamReader(stream)
                    Dim target As String = reader.ReadLine().Split(" "c)(1)
                    Do While reader.ReadLine() <> ""
                    Loop
                    Dim image As String = ImageFor(target, folder)
                    Dim body As Byte() = If(image Is Nothing, New Byte() {}, IO.File.ReadAllBytes(image))
                    Dim head As String = If(image Is Nothing, "HTTP/1.0 404 Not Found", "HTTP/1.0 200 OK") & vbCrLf &
                        "Content-Type: image/png" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & vbCrLf
                    Dim headBytes As Byte() = Text.Encoding.ASCII.GetBytes(head)
                    stream.Write(headBytes, 0, headBytes.Length)
                    stream.Write(body, 0, body.Length)
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    ''' <summary>The image file for the album and artist that the request asks for, or Nothing.</summary>
    Private Function ImageFor(ByVal target As String, ByVal folder As String) As String
        Dim start As Integer = target.IndexOf("/ipfal?")
        If start < 0 Then Return Nothing
        Dim asked As New Dictionary(Of String, String)
        For Each pair As String In target.Substring(start + 7).Split("&"c)
            Dim parts As String() = pair.Split({"="c}, 2)
            If parts.Length = 2 Then asked(parts(0)) = Uri.UnescapeDataString(parts(1).Replace("+", " "))
        Next
        If Not asked.ContainsKey("artist") OrElse Not asked.ContainsKey("album") Then Return Nothing
        Dim image As String = IO.Path.Combine(folder, asked("artist"), asked("album") & ".png")
        Return If(IO.File.Exists(image), image, Nothing)
    End Function
End Module
