Imports AirMusic

Public Class MainFormTests
    <Fact>
    Public Sub StartShowsTheSongListAndGivesThePlayerTheSavedRate()
        FreshStart()
        Saved.SpeedRate = 2.0
        Using frm As New MainForm()
            frm.Show()
            Assert.True(frm.SplitContainer1.Panel2Collapsed)
            Assert.False(frm.SplitContainer1.Panel1Collapsed)
            Assert.Equal(2.0, frm.AxWindowsMediaPlayer1.settings.rate)
        End Using
    End Sub

    <Fact>
    Public Sub SongListHoldsEveryAudioFileOfEachFolderOnce()
        Dim music As String = FreshStart()
        Dim extra As String = NewFolder()
        WriteSong(IO.Path.Combine(music, "one.wav"), "A Tagged Title Longer Than Twenty", "Artist A", "Album A")
        WriteSong(IO.Path.Combine(music, "deep", "nested", "untitled song.wav"), Nothing, Nothing, Nothing)
        WriteSong(IO.Path.Combine(extra, "three.wav"), "Third", "Artist C", "Album C")
        IO.File.WriteAllText(IO.Path.Combine(extra, "notes.txt"), "not a song")
        Saved.FilePaths.Add(extra)
        Saved.FilePaths.Add(IO.Path.Combine(extra, "missing"))
        Using frm As New MainForm()
            frm.Show()
            frm.GetMusic()
            Dim titles = Rows(frm).Select(Function(r) r.SongName.Text & " | " & r.ArtistAlbumString.Text).OrderBy(Function(t) t).ToList()
            Assert.Contains(Rows(frm), Function(r) r.SongTitle = "A Tagged Title Longer Than Twenty")
            Assert.Equal({"A Tagged Title Longe... | Artist A - Album A", "Third | Artist C - Album C", "untitled song | Unknown Artist - Unknown Album"}, titles)
        End Using
    End Sub

    <Fact>
    Public Sub ClickingAnyPartOfARowPlaysItInTheNowPlayingView()
        Dim music As String = FreshStart()
        WriteSong(IO.Path.Combine(music, "a.wav"), "First", "Artist", "Album")
        WriteSong(IO.Path.Combine(music, "b.wav"), "Second", "Artist", "Album")
        Using frm As New MainForm()
            frm.Show()
            Dim row As Song = Rows(frm).First(Function(r) r.SongTitle = "Second")
            Click(row.ArtistAlbumString)
            Assert.True(frm.SplitContainer1.Panel1Collapsed)
            Assert.False(frm.SplitContainer1.Panel2Collapsed)
            Assert.Equal("Second", frm.Label1.Text)
            Assert.Equal("Artist  -  Album", frm.Label2.Text)
            Assert.Equal(row.SongFilePath, frm.AxWindowsMediaPlayer1.URL)
            Assert.Same(row, frm.CurrentSong)
            Assert.True(frm.songart1btn.Visible)
            Assert.Equal(New Size(400, 400), frm.albumartpb.Image.Size)
            Assert.NotNull(row.PictureBox1.Image)
            Assert.All(Rows(frm).Where(Function(r) r IsNot row), Sub(r) Assert.Null(r.PictureBox1.Image))
            PumpUntil(Function() frm.Label3.Text <> "00:00")
            Assert.Equal("00:01", frm.Label3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TuneToggleGoesBackToTheListAndToTheLoadedSong()
        Dim music As String = FreshStart()
        WriteSong(IO.Path.Combine(music, "a.wav"), "First", "Artist", "Album")
        Using frm As New MainForm()
            frm.Show()
            Click(frm.tunestoggle)
            Assert.True(frm.SplitContainer1.Panel2Collapsed)
            Click(Rows(frm).Single())
            Click(frm.tunestoggle)
            Assert.True(frm.SplitContainer1.Panel2Collapsed)
            Assert.False(frm.SplitContainer1.Panel1Collapsed)
            Click(frm.tunestoggle)
            Assert.True(frm.SplitContainer1.Panel1Collapsed)
            Assert.False(frm.SplitContainer1.Panel2Collapsed)
        End Using
    End Sub
End Class
