<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Song
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SongName = New System.Windows.Forms.Label()
        Me.ArtistAlbumString = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.AlbumArtwork = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlbumArtwork, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SongName
        '
        Me.SongName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SongName.BackColor = System.Drawing.Color.Transparent
        Me.SongName.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SongName.ForeColor = System.Drawing.Color.White
        Me.SongName.Location = New System.Drawing.Point(71, 5)
        Me.SongName.Margin = New System.Windows.Forms.Padding(5)
        Me.SongName.Name = "SongName"
        Me.SongName.Size = New System.Drawing.Size(252, 26)
        Me.SongName.TabIndex = 1
        Me.SongName.Text = "Song Name"
        Me.SongName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ArtistAlbumString
        '
        Me.ArtistAlbumString.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ArtistAlbumString.BackColor = System.Drawing.Color.Transparent
        Me.ArtistAlbumString.Font = New System.Drawing.Font("Segoe UI Light", 9.5!)
        Me.ArtistAlbumString.ForeColor = System.Drawing.Color.White
        Me.ArtistAlbumString.Location = New System.Drawing.Point(71, 30)
        Me.ArtistAlbumString.Margin = New System.Windows.Forms.Padding(5)
        Me.ArtistAlbumString.Name = "ArtistAlbumString"
        Me.ArtistAlbumString.Size = New System.Drawing.Size(252, 25)
        Me.ArtistAlbumString.TabIndex = 1
        Me.ArtistAlbumString.Text = "Artist - Album"
        Me.ArtistAlbumString.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Location = New System.Drawing.Point(265, 5)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(58, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'AlbumArtwork
        '
        Me.AlbumArtwork.Image = Global.AirMusic.My.Resources.Resources.default_album_cover2
        Me.AlbumArtwork.Location = New System.Drawing.Point(5, 5)
        Me.AlbumArtwork.Margin = New System.Windows.Forms.Padding(5)
        Me.AlbumArtwork.Name = "AlbumArtwork"
        Me.AlbumArtwork.Size = New System.Drawing.Size(58, 50)
        Me.AlbumArtwork.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.AlbumArtwork.TabIndex = 0
        Me.AlbumArtwork.TabStop = False
        '
        'Song
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ArtistAlbumString)
        Me.Controls.Add(Me.SongName)
        Me.Controls.Add(Me.AlbumArtwork)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Song"
        Me.Size = New System.Drawing.Size(330, 64)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlbumArtwork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AlbumArtwork As System.Windows.Forms.PictureBox
    Friend WithEvents SongName As System.Windows.Forms.Label
    Friend WithEvents ArtistAlbumString As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
