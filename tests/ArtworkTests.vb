Imports AirMusic

Public Class ArtworkTests
    ' The lookup service's stand-in, serving the art in ServedArt, reached as the web proxy as AirMusic's start does.
    Private Shared ReadOnly ServedArt As String = StartLookupService()

    Private Shared Function StartLookupService() As String
        Dim folder As String = NewFolder()
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim server As New Threading.Thread(Sub() ArtworkLookup.LookupServer.Serve(listener, folder)) With {.IsBackground = True}
        server.Start()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", CType(listener.LocalEndpoint, Net.IPEndPoint).Port)
        Return folder
    End Function

    Private Shared Function Cached(ByVal artist As String, ByVal album As String) As String
        Return IO.Path.Combine(Application.StartupPath, "artwork", artist, album, "image.png")
    End Function

    Private Shared Function NewArtist() As String
        Return "Artist " & Guid.NewGuid().ToString("N")
    End Function

    <Fact>
    Public Sub EmbeddedArtShowsInItsRowAndIsCached()
        Dim artist As String = NewArtist()
        WriteSong(IO.Path.Combine(FreshStart(), "a.wav"), "Song", artist, "Album", Plain(Color.Red, 20))
        Using frm As New MainForm()
            frm.Show()
            Assert.Equal(Color.Red.ToArgb(), Colour(Rows(frm).Single().AlbumArtwork.Image))
            Assert.Equal(Color.Red.ToArgb(), Colour(Image.FromFile(Cached(artist, "Album"))))
        End Using
    End Sub

    <Fact>
    Public Sub CachedArtShowsInTheRowAndTheNowPlayingView()
        Dim artist As String = NewArtist()
        WriteSong(IO.Path.Combine(FreshStart(), "a.wav"), "Song", artist, "Album")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Cached(artist, "Album")))
        Plain(Color.Blue).Save(Cached(artist, "Album"))
        Using frm As New MainForm()
            frm.Show()
            Click(Rows(frm).Single())
            Assert.Equal(Color.Blue.ToArgb(), Colour(Rows(frm).Single().AlbumArtwork.Image))
            Assert.Equal(Color.Blue.ToArgb(), Colour(frm.albumartpb.Image))
            Assert.False(frm.songart1btn.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub DownloadingThisSongsArtCachesAndShowsIt()
        Dim artist As String = NewArtist()
        Dim music As String = FreshStart()
        WriteSong(IO.Path.Combine(music, "a.wav"), "Served", artist, "Some Album")
        WriteSong(IO.Path.Combine(music, "b.wav"), "Unserved", artist, "Other Album")
        IO.Directory.CreateDirectory(IO.Path.Combine(ServedArt, artist))
        Plain(Color.Lime).Save(IO.Path.Combine(ServedArt, artist, "Some Album.png"))
        Using frm As New MainForm()
            frm.Show()
            Click(Rows(frm).First(Function(r) r.SongTitle = "Unserved"))
            frm.songart1btn.PerformClick()
            Assert.True(frm.songart1btn.Visible)
            Assert.False(IO.File.Exists(Cached(artist, "Other Album")))
            Click(Rows(frm).First(Function(r) r.SongTitle = "Served"))
            frm.songart1btn.PerformClick()
            Assert.False(frm.songart1btn.Visible)
            Assert.Equal(Color.Lime.ToArgb(), Colour(frm.albumartpb.Image))
            Assert.Equal(Color.Lime.ToArgb(), Colour(Rows(frm).First(Function(r) r.SongTitle = "Served").AlbumArtwork.Image))
            Assert.Empty(Application.OpenForms.OfType(Of ArtDownloader)())
        End Using
    End Sub

    <Fact>
    Public Sub DownloadingAllArtLooksUpEachSongWithoutIt()
        Dim artist As String = NewArtist()
        Dim music As String = FreshStart()
        For Each album As String In {"One", "Two", "Three", "Four"}
            WriteSong(IO.Path.Combine(music, album & ".wav"), album, artist, album)
        Next
        IO.Directory.CreateDirectory(IO.Path.Combine(ServedArt, artist))
        Plain(Color.Lime).Save(IO.Path.Combine(ServedArt, artist, "One.png"))
        Plain(Color.Lime).Save(IO.Path.Combine(ServedArt, artist, "Three.png"))
        Plain(Color.Lime).Save(IO.Path.Combine(ServedArt, artist, "Four.png"))
        Using frm As New MainForm()
            frm.Show()
            frm.allartbtn.PerformClick()
            Assert.True(IO.File.Exists(Cached(artist, "One")))
            Assert.False(IO.File.Exists(Cached(artist, "Two")))
            Assert.True(IO.File.Exists(Cached(artist, "Three")))
            Assert.True(IO.File.Exists(Cached(artist, "Four")))
            Assert.Empty(Application.OpenForms.OfType(Of ArtDownloader)())
        End Using
    End Sub
End Class
