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
        Saved.FilePaths.Clear()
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

    ''' <summary>The colour at the centre of an image, for telling plain fills apart.</summary>
    Public Function Colour(ByVal image As Image) As Integer
        Return CType(image, Bitmap).GetPixel(image.Width \ 2, image.Height \ 2).ToArgb()
    End Function

    Public Function Plain(ByVal colour As Color, Optional ByVal size As Integer = 8) As Bitmap
        Dim image As New Bitmap(size, size)
        Using g As Graphics = Graphics.FromImage(image)
            g.Clear(colour)
        End Using
        Return image
    End Function

    ''' <summary>Raises a control's event through its protected On method, as the mouse does.</summary>
    Public Sub Raise(ByVal target As Control, ByVal onMethod As String, ByVal args As EventArgs)
        target.GetType().GetMethod(onMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {args})
    End Sub

    Public Sub Click(ByVal target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Runs act on the next open form that fits, from this thread's message loop, as in a modal dialog.</summary>
    Public Sub WhenShown(ByVal fits As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Dim poll As New Timer With {.Interval = 50}
        AddHandler poll.Tick,
            Sub()
                Dim shown As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(fits)
                If shown IsNot Nothing Then
                    poll.Dispose()
                    act(shown)
                End If
            End Sub
        poll.Start()
    End Sub

    ''' <summary>Answers the next message box with the button of that text, and keeps what it said.</summary>
    Public Function AnswerNextMessageBox(ByVal answer As String) As Text.StringBuilder
        Dim said As New Text.StringBuilder()
        WhenShown(Function(f) f.GetType().Name = "MessageBoxForm",
                  Sub(box)
                      said.Append(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                      box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = answer).PerformClick()
                  End Sub)
        Return said
    End Function

    ''' <summary>Opens Settings from the main window's cog; act runs while the dialog is open.</summary>
    Public Sub WithSettings(ByVal frm As Global.AirMusic.MainForm, ByVal act As Action(Of Global.AirMusic.Settings))
        WhenShown(Function(f) TypeOf f Is Global.AirMusic.Settings, Sub(dialog) act(CType(dialog, Global.AirMusic.Settings)))
        Click(frm.settingsbtn)
    End Sub

    Public Sub PumpUntil(ByVal done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(5)
        While Not done() AndAlso Now < until
            Application.DoEvents()
        End While
    End Sub

    Public Function Rows(ByVal frm As Global.AirMusic.MainForm) As List(Of Global.AirMusic.Song)
        Return frm.FlowLayoutPanel1.Controls.OfType(Of Global.AirMusic.Song)().ToList()
    End Function
End Module
