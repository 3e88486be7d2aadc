''' <summary>
''' Form that shows progress while album artwork is fetched for all songs or for one. allart walks
''' the main form's FlowLayoutPanel1 as Songs, skipping those whose image.png already exists, then
''' closes and refocuses the main form; the constructor supplies that form.
''' </summary>
Public Class ArtDownloader
   Public myfrm As MainForm
   Sub New(ByVal frm As MainForm)

      ' This call is required by the designer.
      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.
      myfrm = frm
   End Sub

   Sub GetAllArtwork()
      allart()
   End Sub

   Private Sub allart()


      ' With an empty panel the loop never runs, so the form stays open.
      Dim totalnum As Integer = myfrm.FlowLayoutPanel1.Controls.Count
      ProgressBar1.Maximum = totalnum
      Dim indexnum As Integer = 0
      For Each sng As Song In myfrm.FlowLayoutPanel1.Controls
         indexnum += 1
         Try
            ProgressBar1.Value = indexnum
            Label1.Text = "Downloading..." + sng.SongName.Text
            Refresh()
            Invalidate()
            ProgressBar1.Invalidate()
            ' Cached path, e.g. StartupPath\artwork\Artist\Album\image.png.
            If Not IO.File.Exists(Application.StartupPath + "\artwork\" + sng.SongArtist + "\" + sng.SongAlbum + "\image.png") Then
               sng.GetAlbumArtwork()
            End If
         Catch ex As Exception
         End Try
         ' With three songs, the third pass closes the form.
         If indexnum >= totalnum Then
            Label1.Text = "Complete!"
            myfrm.Focus()
            Me.Close()
         End If
      Next sng

   End Sub


   Public Sub GetArtworkFromSong(ByVal sng As Song)
      ' Maximum of 2 gives steps 1 and 2 around the single fetch.
      ProgressBar1.Value = 0
      ProgressBar1.Maximum = 2
      ProgressBar1.Value = 1
      sng.GetAlbumArtwork()
      ProgressBar1.Value = 2
      Label1.Text = "Complete!"
      myfrm.Focus()
      Me.Close()
   End Sub

   Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
      allart()
   End Sub


End Class
