Imports System.IO
Imports System.Net
''' <summary>
''' Each instance is one row in the song list; it reads its details from the audio file once at
''' construction, then pushes them into the main form and starts playback when clicked.
''' </summary>
Public Class Song
    Public WithEvents mypanel As FlowLayoutPanel
    Public WithEvents myfrm As MainForm

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The outer Try covers only tag and artwork loading, so the event wiring after it still runs
    ''' when the file can't be read; the row then keeps its designer text and only SongFilePath is
    ''' certain to be set.
    ''' </summary>
    Public Sub New(ByVal panel As FlowLayoutPanel, ByVal frm As MainForm, filepath As String)
        InitializeComponent()
        Try
            mypanel = panel
            myfrm = frm

            SongFilePath = filepath
            'Ok, here we got something to look into.
            'I'm going to get all the info I need with TagLib.
            'Basically I will create the song with the TL
            mytaglib = TagLib.File.Create(filepath)
            ' An empty title tag falls back to the file name without folder or extension, so
            ' "C:\Music\track01.mp3" is shown as "track01".
            SongTitle = IIf(mytaglib.Tag.Title <> "", mytaglib.Tag.Title, Path.GetFileNameWithoutExtension(filepath))
            SongName.Text = SongTitle
            SongAlbum = IIf(mytaglib.Tag.Album <> "", mytaglib.Tag.Album, "Unknown Album")
            Try
                ' IIf evaluates both branches before choosing, so Performers(0) is read even when
                ' the list is empty; this inner Catch turns that case into the same "Unknown
                ' Artist" fallback.
                SongArtist = IIf(mytaglib.Tag.Performers.Count > 0, mytaglib.Tag.Performers(0), "Unknown Artist")
            Catch ex As Exception
                SongArtist = "Unknown Artist"
            End Try
            Try
                'Set the artwork through TL and count if it exists
                If mytaglib.Tag.Pictures.Length >= 1 Then
                    Dim bin1 As Byte() = mytaglib.Tag.Pictures(0).Data.Data
                    ' GetThumbnailImage scales to exactly 100 by 100 pixels whatever the source's
                    ' aspect ratio.
                    AlbumArtwork.Image = System.Drawing.Image.FromStream(New MemoryStream(bin1)).GetThumbnailImage(100, 100, Nothing, IntPtr.Zero)
                    ' The cache write is best effort: file-system and GDI+ errors are swallowed so
                    ' the song still loads with its embedded art.
                    Try
                        Dim bin As Byte() = MainForm.imageToByteArray(AlbumArtwork.Image)
                        ' The cache path is StartupPath\artwork\<artist>\<album>\image.png; the
                        ' fallback branch, GetAlbumArtwork, SongClick and MySongClick all build it
                        ' the same way, so any change must be made in every place. CreateDirectory
                        ' also creates missing parents and does not fail when the folder exists.
                        Directory.CreateDirectory(Application.StartupPath & "\artwork\" & SongArtist & "\" & SongAlbum)
                        System.IO.File.WriteAllBytes(Application.StartupPath & "\artwork\" & SongArtist & "\" & SongAlbum & "\image.png", bin)
                    Catch ex As System.IO.IOException
                    Catch ex As Runtime.InteropServices.ExternalException
                    End Try
                Else
                    'Try to pull art from artwork folder
                    Try
                        'Check if it exists
                        If System.IO.File.Exists(Application.StartupPath & "\artwork\" & SongArtist & "\" & SongAlbum & "\image.png") Then
                            ' The bytes are read into memory first, so the Image does not keep the
                            ' cache file open.
                            AlbumArtwork.Image = System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath & "\artwork\" & SongArtist & "\" & SongAlbum & "\image.png")))
                        End If
                    Catch ex As Exception
                        ' The bundled default cover is used only when reading the cached file
                        ' fails; if no cached file exists, the picture box keeps its designer
                        ' image.
                        AlbumArtwork.Image = My.Resources.default_album_cover2
                        Console.WriteLine(ex.ToString)

                    End Try
                End If

                ' SongArtwork takes whatever the picture box now holds, and SongClick later scales
                ' that image for the main form.
                SongArtwork = AlbumArtwork.Image
            Catch ex As Exception
            End Try

            ' Shown as, for example, "Unknown Artist - Unknown Album" when both tags are empty.
            ArtistAlbumString.Text = SongArtist & " - " & SongAlbum
        Catch ex As System.IndexOutOfRangeException

        Catch ex As Exception
        End Try


        ' Child controls cover most of the row, so their mouse and click events are routed to the
        ' same handlers; otherwise hovering or clicking over the title or artwork would do
        ' nothing. Only direct children are wired.
        For Each ctl As Control In Me.Controls
            AddHandler ctl.MouseEnter, AddressOf ChangeColorHover
            AddHandler ctl.MouseDown, AddressOf ChangeColorClick
            AddHandler ctl.MouseUp, AddressOf ChangeColorUnClick
            AddHandler ctl.MouseLeave, AddressOf ChangeColorUnClick

            AddHandler ctl.Click, AddressOf SongClick
        Next
        ' Keeps the row 20 pixels narrower than the panel, so a 500-pixel panel gives a 480-pixel
        ' row.
        AddHandler mypanel.Resize, AddressOf ResizeMe
        AddHandler mypanel.SizeChanged, AddressOf ResizeMe
    End Sub

    Private Sub Song_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Resting colour; ChangeColorUnClick restores this same value.
        Me.BackColor = Color.FromArgb(25, 25, 25)
    End Sub

    ''' <summary>
    ''' Looks up artwork online by album and artist, with apostrophes removed and the values
    ''' URL-encoded. On success it shows and caches the image and refreshes the main form. Any
    ''' failure, including the 5-second timeout, leaves everything unchanged.
    ''' </summary>
    Public Sub GetAlbumArtwork()
        Try
            Dim request = DirectCast(WebRequest.Create("http://artwork-lookup.example/ipfal?album=" & WebUtility.UrlEncode(SongAlbum.Replace("'", "")) & "&artist=" & WebUtility.UrlEncode(SongArtist.Replace("'", ""))), HttpWebRequest)
            request.Timeout = 5000
            Dim response = DirectCast(request.GetResponse(), HttpWebResponse)
            ' Read the image whole and close the response, so that its connection is free for the next song.
            Dim responseStream As New MemoryStream()
            ' Image.FromStream needs its stream to stay readable while the image is used, so the
            ' body is copied to memory before the response is closed.
            response.GetResponseStream().CopyTo(responseStream)
            response.Close()
            ' Rewinding is required because CopyTo leaves the position at the end, where
            ' FromStream would find no data.
            responseStream.Position = 0
            AlbumArtwork.Image = System.Drawing.Image.FromStream(responseStream)
            SongArtwork = AlbumArtwork.Image
            Try
                Dim bin As Byte() = MainForm.imageToByteArray(AlbumArtwork.Image)
                Directory.CreateDirectory(Application.StartupPath & "\artwork\" & SongArtist & "\" & SongAlbum)
                System.IO.File.WriteAllBytes(Application.StartupPath & "\artwork\" & SongArtist & "\" & SongAlbum & "\image.png", bin)
            Catch ex As System.IO.IOException
            Catch ex As Runtime.InteropServices.ExternalException
            Catch ex As NullReferenceException
            End Try
            ' Artwork has now been found, so the button is hidden.
            myfrm.songart1btn.Visible = False
            myfrm.albumartpb.Image = SongArtwork
            myfrm.GetMusic()
        Catch ex As Exception

        End Try

    End Sub

    Public Sub ResizeMe()
        Me.Width = mypanel.Width - 20

    End Sub

    ''' <summary>
    ''' Hover is the lightest shade (50), pressed is 40 and resting is 25.
    ''' </summary>
    Public Sub ChangeColorHover() Handles Me.MouseEnter
        Me.BackColor = Color.FromArgb(50, 50, 50)
    End Sub
    Public Sub ChangeColorClick() Handles Me.MouseDown
        Me.BackColor = Color.FromArgb(40, 40, 40)
    End Sub
    Public Sub ChangeColorUnClick() Handles Me.MouseUp, Me.MouseLeave, Me.LostFocus
        Me.BackColor = Color.FromArgb(25, 25, 25)
    End Sub
    Private Sub SongName_TextChanged(sender As System.Object, e As System.EventArgs) Handles SongName.TextChanged
        ' A 25-character title becomes its first 20 characters plus "...", 23 in all; truncating
        ' that result again gives the same string, so the change is stable.
        If SongName.Text.Length > 20 Then
            SongName.Text = SongName.Text.Substring(0, 20) & "..."
        End If

    End Sub
    ''' <summary>
    ''' Backing fields for the properties below; being public, they can also be read or set
    ''' directly.
    ''' </summary>
    Public mystitle As String
    Public mysalbum As String
    Public mysartist As String
    Public mysart As System.Drawing.Image


    Public Property SongTitle() As String
        Get
            Return mystitle
        End Get
        Set(ByVal Value As String)
            mystitle = Value
        End Set
    End Property

    Public Property SongAlbum() As String
        Get
            Return mysalbum
        End Get
        Set(ByVal Value As String)
            mysalbum = Value
        End Set
    End Property
    Public Property SongArtist() As String
        Get
            Return mysartist
        End Get
        Set(ByVal Value As String)
            mysartist = Value
        End Set
    End Property

    Public Property SongArtwork() As System.Drawing.Image
        Get
            Return mysart
        End Get
        Set(ByVal Value As System.Drawing.Image)
            mysart = Value
        End Set
    End Property
    Public mypath As String

    Public Property SongFilePath() As String
        Get
            Return mypath
        End Get
        Set(ByVal Value As String)
            mypath = Value
        End Set
    End Property
    ''' <summary>
    ''' The TagLib file created in the constructor stays referenced for the row's lifetime.
    ''' </summary>
    Public mytaglib As TagLib.File
    ''' <summary>
    ''' Plays this song and makes it the current one: artwork at 400 by 400, title and artist
    ''' labels, player URL, panel layout and the artwork button, which is shown only when no cached
    ''' image exists.
    ''' </summary>
    Private Sub SongClick() Handles Me.Click
        Try
            myfrm.albumartpb.Image = MainForm.ResizeImage(SongArtwork, New Size(400, 400), True)
        Catch ex As Exception
        End Try
        myfrm.Label1.Text = SongName.Text

        myfrm.Label2.Text = SongArtist & "  -  " & SongAlbum

        Try
            myfrm.AxWindowsMediaPlayer1.URL = SongFilePath
            myfrm.AxWindowsMediaPlayer1.Ctlcontrols.play()
            myfrm.SplitContainer1.Panel1Collapsed = True
            myfrm.SplitContainer1.Panel2Collapsed = False
            myfrm.tunestoggle.Image = My.Resources.list_gray
            myfrm.CurrentFilePath = SongFilePath
            ' CurrentSong is set to this row along with the file path.
            myfrm.CurrentSong = Me
            myfrm.PositionButtons()
            If System.IO.File.Exists(Application.StartupPath & "\artwork\" & SongArtist & "\" & SongAlbum & "\image.png") Then
                myfrm.songart1btn.Visible = False

            Else
                myfrm.songart1btn.Visible = True

            End If
        Catch ex As Exception
        End Try
        ' The row gets the playing animation, and UnSelectOtherSongs then clears it from every
        ' other row.
        PictureBox1.Image = My.Resources.playing_gif
        Me.Invalidate()
        UnSelectOtherSongs()
    End Sub

    ''' <summary>
    ''' Does the same work as a click, but can be called from code. With restart True the player is
    ''' not touched and only the display is refreshed; with False playback stops and restarts from
    ''' this file. Unlike SongClick, a failure here is shown in a message box.
    ''' </summary>
    Public Sub MySongClick(restart As Boolean)

        myfrm.albumartpb.Image = MainForm.ResizeImage(SongArtwork, New Size(400, 400), True)


        myfrm.Label1.Text = SongName.Text

        myfrm.Label2.Text = SongArtist & "  -  " & SongAlbum

        Try
            ' The elapsed-time label is reset even when playback is not restarted.
            myfrm.Label3.Text = "00:00"
            If restart = False Then
                myfrm.AxWindowsMediaPlayer1.Ctlcontrols.stop()
                myfrm.AxWindowsMediaPlayer1.URL = SongFilePath
                myfrm.AxWindowsMediaPlayer1.Ctlcontrols.play()
            End If

            myfrm.SplitContainer1.Panel1Collapsed = True
            myfrm.SplitContainer1.Panel2Collapsed = False
            myfrm.tunestoggle.Image = My.Resources.list_gray
            myfrm.CurrentFilePath = SongFilePath
            myfrm.CurrentSong = Me
            myfrm.PositionButtons()
            If System.IO.File.Exists(Application.StartupPath & "\artwork\" & SongArtist & "\" & SongAlbum & "\image.png") Then
                myfrm.songart1btn.Visible = False

            Else
                myfrm.songart1btn.Visible = True

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        PictureBox1.Image = My.Resources.playing_gif
        Me.Invalidate()

        ' Refresh repaints at once, whereas Invalidate only queues a repaint.
        Me.Refresh()

        UnSelectOtherSongs()
    End Sub

    Public Sub UnSelectOtherSongs()
        ' The loop variable is typed Song, so every control in FlowLayoutPanel1 must be a Song row
        ' or the cast fails.
        For Each sng As Song In myfrm.FlowLayoutPanel1.Controls
            If sng IsNot Me Then
                sng.PictureBox1.Image = Nothing
            End If
        Next

    End Sub
End Class
