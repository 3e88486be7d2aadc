Imports AirMusic
Imports Images = AirMusic.My.Resources.Resources

Public Class SettingsTests
    <Fact>
    Public Sub OpenSettingsShowsWhatIsSaved()
        Dim music As String = FreshStart()
        Dim extra As String = NewFolder()
        Saved.OpenLast = True
        Saved.FilePaths.Add(extra)
        Saved.SpeedRate = 0.5
        Saved.background = "gray"
        Using frm As New MainForm()
            frm.Show()
            Dim checks As Boolean(), folders As Object(), slider As Integer, rate As String, preview As Integer
            ' The callback runs while the Settings dialog is open, so values are copied into
            ' locals and asserted only after the dialog is closed and the call returns.
            WithSettings(frm, Sub(dialog)
                                  ' OpenLast was set to True, so the first box is expected
                                  ' checked; the second box is expected unchecked.
                                  checks = {dialog.CheckBox1.Checked, dialog.CheckBox2.Checked}
                                  folders = dialog.ListBox1.Items.Cast(Of Object)().ToArray()
                                  slider = dialog.TrackBar1.Value
                                  rate = dialog.Label3.Text
                                  preview = Colour(dialog.PictureBox1.Image)
                                  dialog.Close()
                              End Sub)
            Assert.Equal({True, False}, checks)
            ' The folder from FreshStart is expected first, ahead of the saved extra folder, even
            ' though only the extra folder was added to FilePaths.
            Assert.Equal({music, extra}, folders)
            ' A rate of 0.5 is expected at slider position 1 and labelled "50%"; position 3 maps
            ' to 2.0 and "200%" in the speed test.
            Assert.Equal(1, slider)
            Assert.Equal("50%", rate)
            ' The images are compared through Colour's integer result, not by reference.
            Assert.Equal(Colour(Images.gray_background), preview)
        End Using
    End Sub

    <Fact>
    Public Sub MusicFoldersAreRemovedAndSavedAndTheListReloads()
        Dim music As String = FreshStart()
        Dim removed As String = NewFolder(), added As String = NewFolder()
        WriteSong(IO.Path.Combine(removed, "gone.wav"), "Gone", "A", "B")
        WriteSong(IO.Path.Combine(added, "new.wav"), "New", "A", "B")
        Saved.FilePaths.Add(removed)
        Using frm As New MainForm()
            frm.Show()
            Assert.Equal({"Gone"}, Rows(frm).Select(Function(r) r.SongTitle))
            Dim refusal As Text.StringBuilder = Nothing, question As Text.StringBuilder = Nothing
            WithSettings(frm, Sub(dialog)
                                  ' Index 0 holds the default music folder, so this first click is
                                  ' expected to be refused.
                                  dialog.ListBox1.SelectedIndex = 0
                                  ' The answer is armed before each click, because the message box
                                  ' would otherwise block the modal dialog.
                                  refusal = AnswerNextMessageBox("OK")
                                  dialog.ExButton1.PerformClick()
                                  dialog.ListBox1.SelectedItem = removed
                                  question = AnswerNextMessageBox("Yes")
                                  dialog.ExButton1.PerformClick()
                                  ' The same folder is added twice; the saved list checked later
                                  ' holds it once.
                                  dialog.ListBox1.Items.Add(added)
                                  dialog.ListBox1.Items.Add(added)
                                  ' After saving, the removed folder's song should drop from the
                                  ' main list and the added folder's song should appear.
                                  dialog.ExButton3.PerformClick()
                              End Sub)
            Assert.Equal("You cannot remove the default location!", refusal.ToString())
            Assert.Equal("Really remove folder?", question.ToString())
            Assert.Equal({added}, Saved.FilePaths.Cast(Of String)())
            Assert.Equal({"New"}, Rows(frm).Select(Function(r) r.SongTitle))
        End Using
    End Sub

    <Fact>
    Public Sub SpeedSliderSavesTheRateAndTheBackgroundShowsOnClosing()
        FreshStart()
        Using frm As New MainForm()
            frm.Show()
            Dim rate As String = Nothing, preview As Integer
            WithSettings(frm, Sub(dialog)
                                  dialog.TrackBar1.Value = 3
                                  ' Setting Value in code does not raise Scroll, so OnScroll is
                                  ' raised by reflection to run the rate update.
                                  Raise(dialog.TrackBar1, "OnScroll", EventArgs.Empty)
                                  rate = dialog.Label3.Text
                                  ' Picking this thumbnail sets both the preview and, once the
                                  ' dialog closes, the main form's panel background.
                                  Click(dialog.PictureBox5)
                                  preview = Colour(dialog.PictureBox1.Image)
                                  dialog.Close()
                              End Sub)
            Assert.Equal("200%", rate)
            Assert.Equal(2.0, frm.AxWindowsMediaPlayer1.settings.rate)
            Assert.Equal(Colour(Images.wmp_background3), preview)
            Assert.Equal(preview, Colour(frm.SplitContainer1.Panel2.BackgroundImage))
        End Using
        ' Reloading discards in-memory values, proving that the rate and the "wmp3" background
        ' were persisted.
        Saved.Reload()
        Assert.Equal(2.0, Saved.SpeedRate)
        Assert.Equal("wmp3", Saved.background)
        Using frm As New MainForm()
            frm.Show()
            Assert.Equal(2.0, frm.AxWindowsMediaPlayer1.settings.rate)
            Assert.Equal(Colour(Images.wmp_background3), Colour(frm.SplitContainer1.Panel2.BackgroundImage))
        End Using
    End Sub

    <Fact>
    Public Sub LastSongIsReopenedOnlyWhenAskedFor()
        Dim music As String = FreshStart()
        WriteSong(IO.Path.Combine(music, "a.wav"), "First", "A", "B")
        WriteSong(IO.Path.Combine(music, "b.wav"), "Second", "A", "B")
        Saved.OpenLast = True
        Saved.LastSong = IO.Path.Combine(music, "b.wav")
        Dim question As Text.StringBuilder = AnswerNextMessageBox("Yes")
        Using frm As New MainForm()
            frm.Show()
            ' The reopen prompt and load happen after Show returns, so messages are pumped until a
            ' song is current.
            PumpUntil(Function() frm.CurrentSong IsNot Nothing)
            Assert.Equal("Reopen your last song, Second?", question.ToString())
            Assert.Equal(Saved.LastSong, frm.AxWindowsMediaPlayer1.URL)
            ' Reopening the last song is expected to collapse the list panel, not the player
            ' panel.
            Assert.True(frm.SplitContainer1.Panel1Collapsed)
            ' Selecting another song before closing should make it the new LastSong.
            Click(Rows(frm).First(Function(r) r.SongTitle = "First"))
            frm.Close()
        End Using
        Assert.Equal(IO.Path.Combine(music, "a.wav"), Saved.LastSong)
        question = AnswerNextMessageBox("No")
        Using frm As New MainForm()
            frm.Show()
            ' Waits until the "No" answer has been given, then one more DoEvents lets any queued
            ' load run before asserting that nothing was opened.
            PumpUntil(Function() question.Length > 0)
            Application.DoEvents()
            Assert.Null(frm.CurrentSong)
            Assert.True(frm.SplitContainer1.Panel2Collapsed)
        End Using
    End Sub

    <Fact>
    Public Sub FullscreenUsesThePlayerOrTheBorderlessWindow()
        WriteSong(IO.Path.Combine(FreshStart(), "a.wav"), "First", "A", "B")
        Using frm As New MainForm()
            frm.Show()
            Click(Rows(frm).Single())
            ' The windowed bounds are captured so the second click can be checked to restore them
            ' exactly.
            Dim windowed As Rectangle = frm.Bounds
            frm.fullscreenbtn.PerformClick()
            Assert.Equal(FormBorderStyle.None, frm.FormBorderStyle)
            Assert.Equal(Screen.FromControl(frm).Bounds, frm.Bounds)
            Assert.False(frm.SplitContainer1.Panel2Collapsed)
            frm.fullscreenbtn.PerformClick()
            Assert.Equal(FormBorderStyle.Sizable, frm.FormBorderStyle)
            Assert.Equal(windowed, frm.Bounds)
            ' With usewmpfs set, the player's own full screen is used and the form keeps its
            ' sizable border.
            Saved.usewmpfs = True
            frm.fullscreenbtn.PerformClick()
            Assert.True(frm.AxWindowsMediaPlayer1.fullScreen)
            Assert.Equal(FormBorderStyle.Sizable, frm.FormBorderStyle)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsRulesForFoldersRatesAndBackgrounds()
        Dim music As String = FreshStart()
        Dim extra As String = NewFolder()
        ' The same extra folder is saved twice to check that loading shows it once.
        Saved.FilePaths.AddRange({extra, extra})
        Saved.SpeedRate = 1.5
        ' The dialog is built without being shown, so LoadSettings and SaveSettings are called
        ' directly.
        Using frm As New MainForm(), dialog As New Settings(frm)
            dialog.LoadSettings()
            Assert.Equal({music, extra}, dialog.ListBox1.Items.Cast(Of Object)())
            ' 1.5 has no slider position, so the label is expected to show "100%".
            Assert.Equal("100%", dialog.Label3.Text)
            ' Adding the default folder to the list must not store it: only the extra folder is
            ' saved, once.
            dialog.ListBox1.Items.Add(music)
            dialog.SaveSettings()
            Assert.Equal({extra}, Saved.FilePaths.Cast(Of String)())
        End Using
        ' "GRAY" is expected to match gray_background, so the background name is compared without
        ' regard to case.
        Saved.background = "GRAY"
        Assert.Equal(Colour(Images.gray_background), Colour(Settings.GetBackground()))
        ' The test expects "mars" to give the planet image.
        Saved.background = "mars"
        Assert.Equal(Colour(Images.planetearthinspacehires), Colour(Settings.GetBackground()))
    End Sub
End Class
