<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tunestoggle = New System.Windows.Forms.PictureBox()
        Me.settingsbtn = New System.Windows.Forms.PictureBox()
        Me.allartbtn = New AirMusic.ExButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.albumartpb = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.songart1btn = New AirMusic.ExButton()
        Me.fullscreenbtn = New AirMusic.ExButton()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.tunestoggle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.settingsbtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.albumartpb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(35, 35, 35)
        Me.Panel1.Controls.Add(Me.tunestoggle)
        Me.Panel1.Controls.Add(Me.settingsbtn)
        Me.Panel1.Controls.Add(Me.allartbtn)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(884, 44)
        Me.Panel1.TabIndex = 0
        '
        'tunestoggle
        '
        Me.tunestoggle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tunestoggle.Image = Global.AirMusic.My.Resources.Resources.playing_gif
        Me.tunestoggle.Location = New System.Drawing.Point(8, 6)
        Me.tunestoggle.Name = "tunestoggle"
        Me.tunestoggle.Size = New System.Drawing.Size(32, 32)
        Me.tunestoggle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.tunestoggle.TabIndex = 0
        Me.tunestoggle.TabStop = False
        '
        'settingsbtn
        '
        Me.settingsbtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.settingsbtn.Image = Global.AirMusic.My.Resources.Resources.cog
        Me.settingsbtn.Location = New System.Drawing.Point(48, 6)
        Me.settingsbtn.Name = "settingsbtn"
        Me.settingsbtn.Size = New System.Drawing.Size(32, 32)
        Me.settingsbtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.settingsbtn.TabIndex = 1
        Me.settingsbtn.TabStop = False
        '
        'allartbtn
        '
        Me.allartbtn.CornerRadius = 0
        Me.allartbtn.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.allartbtn.ForeColor = System.Drawing.Color.White
        Me.allartbtn.HoverBorder = System.Drawing.Color.Transparent
        Me.allartbtn.HoverColor1 = System.Drawing.SystemColors.Highlight
        Me.allartbtn.HoverColor2 = System.Drawing.SystemColors.HotTrack
        Me.allartbtn.Location = New System.Drawing.Point(90, 8)
        Me.allartbtn.MouseDownBorder = System.Drawing.Color.Transparent
        Me.allartbtn.MouseDownColor1 = System.Drawing.SystemColors.HotTrack
        Me.allartbtn.MouseDownColor2 = System.Drawing.SystemColors.HotTrack
        Me.allartbtn.Name = "allartbtn"
        Me.allartbtn.NormalBorder = System.Drawing.Color.Transparent
        Me.allartbtn.NormalColor1 = System.Drawing.SystemColors.Highlight
        Me.allartbtn.NormalColor2 = System.Drawing.SystemColors.Highlight
        Me.allartbtn.Size = New System.Drawing.Size(140, 28)
        Me.allartbtn.TabIndex = 2
        Me.allartbtn.Text = "Download All Art"
        Me.allartbtn.UserPainted = False
        Me.allartbtn.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 44)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Black
        Me.SplitContainer1.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SplitContainer1.Panel2.Controls.Add(Me.albumartpb)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.songart1btn)
        Me.SplitContainer1.Panel2.Controls.Add(Me.fullscreenbtn)
        Me.SplitContainer1.Panel2.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.SplitContainer1.Panel2Collapsed = True
        Me.SplitContainer1.Size = New System.Drawing.Size(884, 557)
        Me.SplitContainer1.SplitterDistance = 420
        Me.SplitContainer1.TabIndex = 1
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(25, 25, 25)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(884, 557)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'albumartpb
        '
        Me.albumartpb.BackColor = System.Drawing.Color.Transparent
        Me.albumartpb.Location = New System.Drawing.Point(242, 10)
        Me.albumartpb.Name = "albumartpb"
        Me.albumartpb.Size = New System.Drawing.Size(400, 400)
        Me.albumartpb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.albumartpb.TabIndex = 0
        Me.albumartpb.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Light", 20.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 420)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(864, 40)
        Me.Label1.TabIndex = 1
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Light", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(10, 460)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(864, 30)
        Me.Label2.TabIndex = 2
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(10, 490)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(864, 30)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "00:00"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'songart1btn
        '
        Me.songart1btn.CornerRadius = 0
        Me.songart1btn.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.songart1btn.ForeColor = System.Drawing.Color.White
        Me.songart1btn.HoverBorder = System.Drawing.Color.Transparent
        Me.songart1btn.HoverColor1 = System.Drawing.SystemColors.Highlight
        Me.songart1btn.HoverColor2 = System.Drawing.SystemColors.HotTrack
        Me.songart1btn.Location = New System.Drawing.Point(744, 517)
        Me.songart1btn.MouseDownBorder = System.Drawing.Color.Transparent
        Me.songart1btn.MouseDownColor1 = System.Drawing.SystemColors.HotTrack
        Me.songart1btn.MouseDownColor2 = System.Drawing.SystemColors.HotTrack
        Me.songart1btn.Name = "songart1btn"
        Me.songart1btn.NormalBorder = System.Drawing.Color.Transparent
        Me.songart1btn.NormalColor1 = System.Drawing.SystemColors.Highlight
        Me.songart1btn.NormalColor2 = System.Drawing.SystemColors.Highlight
        Me.songart1btn.Size = New System.Drawing.Size(130, 30)
        Me.songart1btn.TabIndex = 4
        Me.songart1btn.Text = "Get Album Art"
        Me.songart1btn.UserPainted = False
        Me.songart1btn.UseVisualStyleBackColor = True
        Me.songart1btn.Visible = False
        '
        'fullscreenbtn
        '
        Me.fullscreenbtn.CornerRadius = 0
        Me.fullscreenbtn.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.fullscreenbtn.ForeColor = System.Drawing.Color.White
        Me.fullscreenbtn.HoverBorder = System.Drawing.Color.Transparent
        Me.fullscreenbtn.HoverColor1 = System.Drawing.SystemColors.Highlight
        Me.fullscreenbtn.HoverColor2 = System.Drawing.SystemColors.HotTrack
        Me.fullscreenbtn.Location = New System.Drawing.Point(10, 517)
        Me.fullscreenbtn.MouseDownBorder = System.Drawing.Color.Transparent
        Me.fullscreenbtn.MouseDownColor1 = System.Drawing.SystemColors.HotTrack
        Me.fullscreenbtn.MouseDownColor2 = System.Drawing.SystemColors.HotTrack
        Me.fullscreenbtn.Name = "fullscreenbtn"
        Me.fullscreenbtn.NormalBorder = System.Drawing.Color.Transparent
        Me.fullscreenbtn.NormalColor1 = System.Drawing.SystemColors.Highlight
        Me.fullscreenbtn.NormalColor2 = System.Drawing.SystemColors.Highlight
        Me.fullscreenbtn.Size = New System.Drawing.Size(100, 30)
        Me.fullscreenbtn.TabIndex = 6
        Me.fullscreenbtn.Text = "Fullscreen"
        Me.fullscreenbtn.UserPainted = False
        Me.fullscreenbtn.UseVisualStyleBackColor = True
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(0, 0)
        Me.AxWindowsMediaPlayer1.TabIndex = 5
        Me.AxWindowsMediaPlayer1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 601)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StateCommon.Back.Color1 = System.Drawing.Color.FromArgb(25, 25, 25)
        Me.StateCommon.Back.Color2 = System.Drawing.Color.FromArgb(25, 25, 25)
        Me.Text = "AirMusic"
        Me.Panel1.ResumeLayout(False)
        CType(Me.tunestoggle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.settingsbtn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.albumartpb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tunestoggle As System.Windows.Forms.PictureBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents albumartpb As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents songart1btn As AirMusic.ExButton
    Friend WithEvents settingsbtn As System.Windows.Forms.PictureBox
    Friend WithEvents fullscreenbtn As AirMusic.ExButton
    Friend WithEvents allartbtn As AirMusic.ExButton
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
