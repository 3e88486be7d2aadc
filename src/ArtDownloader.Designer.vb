<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtDownloader
   Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

   'Form overrides dispose to clean up the component list.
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtDownloader))
      Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
      Me.Label1 = New System.Windows.Forms.Label
      Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
      Me.SuspendLayout()
      '
      'ProgressBar1
      '
      Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.ProgressBar1.Location = New System.Drawing.Point(13, 77)
      Me.ProgressBar1.Name = "ProgressBar1"
      Me.ProgressBar1.Size = New System.Drawing.Size(367, 23)
      Me.ProgressBar1.TabIndex = 0
      '
      'Label1
      '
      Me.Label1.Font = New System.Drawing.Font("Segoe UI Light", 10.0!)
      Me.Label1.Location = New System.Drawing.Point(13, 13)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(367, 49)
      Me.Label1.TabIndex = 1
      Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'ArtDownloader
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(392, 112)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.ProgressBar1)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.MaximizeBox = False
      Me.Name = "ArtDownloader"
      Me.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
      Me.StateCommon.Back.Color1 = System.Drawing.SystemColors.HotTrack
      Me.StateCommon.Back.Color2 = System.Drawing.SystemColors.HotTrack
      Me.StateCommon.Border.Color1 = System.Drawing.SystemColors.HotTrack
      Me.StateCommon.Border.Color2 = System.Drawing.SystemColors.HotTrack
      Me.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                  Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                  Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
      Me.StateCommon.Header.Back.Color1 = System.Drawing.SystemColors.Highlight
      Me.StateCommon.Header.Back.Color2 = System.Drawing.SystemColors.HotTrack
      Me.StateCommon.Header.Border.Color1 = System.Drawing.SystemColors.HotTrack
      Me.StateCommon.Header.Border.Color2 = System.Drawing.SystemColors.HotTrack
      Me.StateCommon.Header.Border.ColorStyle = CType(2, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
      Me.StateCommon.Header.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                  Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                  Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
      Me.StateCommon.Header.Content.LongText.Color1 = System.Drawing.Color.White
      Me.StateCommon.Header.Content.LongText.Color2 = System.Drawing.Color.White
      Me.StateCommon.Header.Content.ShortText.Color1 = System.Drawing.Color.White
      Me.StateCommon.Header.Content.ShortText.Color2 = System.Drawing.Color.White
      Me.Text = "Album Art Downloader"
      Me.ResumeLayout(False)

   End Sub
   Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
