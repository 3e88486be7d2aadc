Public Class MainForm
    Public CurrentFilePath As String
    Public CurrentSong As Song
    ' Where the window stood before it went full screen.
    Private windowedBounds As Rectangle

    Private Shared ReadOnly AudioExtensions() As String = {".mp3", ".m4a", ".wma", ".wav", ".flac"}

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AxWindowsMediaPlayer1.settings.rate = My.Settings.SpeedRate
        SplitContainer1.Panel2.BackgroundImage = Settings.GetBackground()
        AddHandler SplitContainer1.Panel2.Resize, AddressOf PositionButtons
        GetMusic()
    End Sub

    ''' <summary>
    ''' With OpenLast on, asks whether to reopen the song that was loaded when AirMusic last closed.
    ''' </summary>
    Private Sub MainForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not My.Settings.OpenLast Then Exit Sub
        For Each row As Song In FlowLayoutPanel1.Controls
            If row.SongFilePath = My.Settings.LastSong Then
                If MsgBox("Reopen your last song, " & row.SongTitle & "?", MsgBoxStyle.YesNo, "AirMusic") = MsgBoxResult.Yes Then
                    row.MySongClick(False)
                End If
                Exit For
            End If
        Next
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As System.Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.LastSong = CurrentFilePath
    End Sub

    ''' <summary>
    ''' Rebuilds the song list from every audio file in the Music folder and in each saved folder,
    ''' subfolders included. A folder that does not exist adds nothing.
    ''' </summary>
    Public Sub GetMusic()
        Dim folders As New List(Of String) From {Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)}
        folders.AddRange(My.Settings.FilePaths.Cast(Of String)())
        FlowLayoutPanel1.SuspendLayout()
        FlowLayoutPanel1.Controls.Clear()
        For Each folder As String In folders
            If IO.Directory.Exists(folder) Then
                For Each file As String In IO.Directory.GetFiles(folder, "*", IO.SearchOption.AllDirectories)
                    If AudioExtensions.Contains(IO.Path.GetExtension(file).ToLower()) Then
                        Dim row As New Song(FlowLayoutPanel1, Me, file)
                        FlowLayoutPanel1.Controls.Add(row)
                        row.ResizeMe()
                    End If
                Next
            End If
        Next
        FlowLayoutPanel1.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Lays out the art, the labels and the buttons of the now-playing view for its current size.
    ''' </summary>
    Public Sub PositionButtons()
        Dim view As Control = SplitContainer1.Panel2
        albumartpb.Location = New Point((view.Width - albumartpb.Width) \ 2, Math.Max(10, (view.Height - 540) \ 2))
        Label1.SetBounds(10, albumartpb.Bottom + 10, view.Width - 20, Label1.Height)
        Label2.SetBounds(10, Label1.Bottom, view.Width - 20, Label2.Height)
        Label3.SetBounds(10, Label2.Bottom, view.Width - 20, Label3.Height)
        songart1btn.Location = New Point(view.Width - songart1btn.Width - 10, view.Height - songart1btn.Height - 10)
        fullscreenbtn.Location = New Point(10, view.Height - fullscreenbtn.Height - 10)
    End Sub

    Private Sub tunestoggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tunestoggle.Click
        If Not SplitContainer1.Panel2Collapsed Then
            SplitContainer1.Panel1Collapsed = False
            SplitContainer1.Panel2Collapsed = True
            tunestoggle.Image = My.Resources.playing_gif
        ElseIf CurrentSong IsNot Nothing Then
            SplitContainer1.Panel1Collapsed = True
            SplitContainer1.Panel2Collapsed = False
            tunestoggle.Image = My.Resources.list_gray
            PositionButtons()
        End If
    End Sub

    Private Sub settingsbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles settingsbtn.Click
        Using dialog As New Settings(Me)
            dialog.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' With usewmpfs the player goes full screen; otherwise the window does, without a border, and the
    ''' same control brings it back.
    ''' </summary>
    Private Sub fullscreenbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fullscreenbtn.Click
        If My.Settings.usewmpfs Then
            AxWindowsMediaPlayer1.fullScreen = True
        ElseIf FormBorderStyle = FormBorderStyle.None Then
            FormBorderStyle = FormBorderStyle.Sizable
            Bounds = windowedBounds
            Panel1.Visible = True
        Else
            windowedBounds = Bounds
            Panel1.Visible = False
            FormBorderStyle = FormBorderStyle.None
            Bounds = Screen.FromControl(Me).Bounds
        End If
    End Sub

    Private Sub songart1btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles songart1btn.Click
        Dim downloader As New ArtDownloader(Me)
        downloader.Show(Me)
        downloader.GetArtworkFromSong(CurrentSong)
    End Sub

    Private Sub allartbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allartbtn.Click
        Dim downloader As New ArtDownloader(Me)
        downloader.Show(Me)
        downloader.GetAllArtwork()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If CurrentSong IsNot Nothing Then
            Label3.Text = AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString
        End If
    End Sub

    Public Shared Function imageToByteArray(ByVal image As Image) As Byte()
        Using stream As New IO.MemoryStream()
            image.Save(stream, Imaging.ImageFormat.Png)
            Return stream.ToArray()
        End Using
    End Function

    Public Shared Function ResizeImage(ByVal image As Image, ByVal size As Size, Optional ByVal preserveAspectRatio As Boolean = True) As Image
        Dim width As Integer = size.Width, height As Integer = size.Height
        If preserveAspectRatio Then
            Dim scale As Double = Math.Min(size.Width / image.Width, size.Height / image.Height)
            width = CInt(image.Width * scale)
            height = CInt(image.Height * scale)
        End If
        Dim result As New Bitmap(width, height)
        Using g As Graphics = Graphics.FromImage(result)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(image, 0, 0, width, height)
        End Using
        Return result
    End Function
End Class
