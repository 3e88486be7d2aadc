<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Music folders, tagged songs, clicks and message box answers for running the program in tests.
''' </summary>
Module Fixtures
    Public ReadOnly Property Saved As Global.AirMusic.My.MySettings
        Get
            Return Global.AirMusic.My.MySettings.Default
        End Get
    End Property

    Public Function NewFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "airmusic-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(path)
        Return path
    End Function

    ''' <summary>Resets the saved settings and points the Music folder at a new empty folder.</summary>
    Public Function FreshStart() As String
        Saved.Reset()
        Dim music As String = NewFolder()
        Environment.SetEnvironmentVariable("XDG_MUSIC_DIR", music)
        Return music
    End Function

    ''' <summary>Writes a short silent WAV file and tags it with TagLib; picture, if given, is embedded as a plain image.</summary>
    Public Sub WriteSong(ByVal path As String, ByVal title As String, ByVal artist As String, ByVal album As String, Optional ByVal picture As Bitmap = Nothing)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        Using w As New IO.BinaryWriter(IO.File.Create(path))
            w.Write("RIFF".ToCharArray()) : w.Write(36 + 1600)
            w.Write("WAVEfmt ".ToCharArray()) : w.Write(16) : w.Write(1S) : w.Write(1S) : w.Write(8000) : w.Write(16000) : w.Write(2S) : w.Write(16S)
            w.Write("data".ToCharArray()) : w.Write(1600) : w.Write(New Byte(1599) {})
        End Using
        Dim file As TagLib.File = TagLib.File.Create(path)
        file.Tag.Title = title
        file.Tag.Album = album
        If artist IsNot Nothing Then file.Tag.Performers = {artist}
        If picture IsNot Nothing Then
            file.Tag.Pictures = {New TagLib.Picture(New TagLib.ByteVector(Global.AirMusic.MainForm.imageToByteArray(picture)))}
        End If
        file.Save()
        file.Dispose()
    End Sub

    Public Function Plain(ByVal colour As Color, Optional ByVal size As Integer = 8) As Bitmap
        Dim image As New Bitmap(size, size)
        Using g As Graphics = Graphics.FromImage(image)
            g.Clear(colour)
        End Using
        Return image
    End Function

    ''' <summary>Raises a control's event through its protected On method, as the mouse does.</summary>
    Public Sub Raise(ByVal target As Control, ByVal onMethod As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(onMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {args})
    End Sub

    Public Sub Click(ByVal target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Answers the next message box shown on this thread with the button of that text.</summary>
    Public Sub AnswerNextMessageBox(ByVal answer As String)
        Dim poll As New Timer With {.Interval = 50}
        AddHandler poll.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    If box.GetType().Name = "MessageBoxForm" Then
                        For Each button As Button In box.Controls.OfType(Of Button)()
                            If button.Text.Replace("&", "") = answer Then
                                poll.Dispose()
                                button.PerformClick()
                                Exit Sub
                            End If
                        Next
                    End If
                Next
            End Sub
        poll.Start()
    End Sub

    Public Function Rows(ByVal frm As Global.AirMusic.MainForm) As List(Of Global.AirMusic.Song)
        Return frm.FlowLayoutPanel1.Controls.OfType(Of Global.AirMusic.Song)().ToList()
    End Function
End Module
