' Lets the user edit persisted playback settings: the open-last and usewmpfs flags, a list of
' music folders, the playback speed and the background image. The Load handler fills the controls
' from My.Settings, and the FormClosed handler writes them back through SaveSettings, which then
' refreshes the owning MainForm's music, background and player rate. The speed and background
' handlers write My.Settings as soon as the user picks a value, so SaveSettings reads those values
' instead of control state. GetBackground is shared, so the main form can resolve the stored
' background name without an instance of this form.
Imports System

Public Class Settings
    ''' <summary>
    ''' Main form that SaveSettings updates; it is dereferenced on every save, so the constructor
    ''' must receive a real form.
    ''' </summary>
    Public myfrm As MainForm
    Public Sub New(ByVal frm As MainForm)
        InitializeComponent()
        myfrm = frm
    End Sub
    Private Sub Settings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveSettings()
    End Sub
    Public Sub SaveSettings()
        My.Settings.OpenLast = CheckBox1.Checked
        My.Settings.usewmpfs = CheckBox2.Checked
        ' The folder list is rebuilt from the ListBox each time. The My Music folder is left out
        ' because LoadSettings always inserts it, and repeated entries are skipped.
        My.Settings.FilePaths.Clear()
        For Each Item In ListBox1.Items
            If Not Item.ToString = System.Environment.GetFolderPath(Environment.SpecialFolder.MyMusic) And Not My.Settings.FilePaths.Contains(Item.ToString) Then
                My.Settings.FilePaths.Add(Item.ToString)
                My.Settings.Save()
            End If
        Next
        My.Settings.Save()
        ' The main form is refreshed only after the settings have been saved.
        myfrm.GetMusic()
        myfrm.SplitContainer1.Panel2.BackgroundImage = GetBackground()
        myfrm.AxWindowsMediaPlayer1.settings.rate = My.Settings.SpeedRate

    End Sub
    Public Sub LoadSettings()
        CheckBox1.Checked = My.Settings.OpenLast
        CheckBox2.Checked = My.Settings.usewmpfs
        PictureBox1.Image = GetBackground()
        ' My Music is always the first entry, whatever the stored list holds.
        ListBox1.Items.Add(System.Environment.GetFolderPath(Environment.SpecialFolder.MyMusic))
        For Each Item In My.Settings.FilePaths
            If Not ListBox1.Items.Contains(Item.ToString) Then
                ListBox1.Items.Add(Item)
            End If
        Next

        ' Mirrors the table in TrackBar1_Scroll in reverse. For example, a SpeedRate of 2.0 gives
        ' trackbar position 3 and the label "200%". Any rate outside these seven values leaves the
        ' trackbar and label as the designer set them.
        Select Case My.Settings.SpeedRate
            Case 0.25
                Label3.Text = "25%"
                TrackBar1.Value = 0
            Case 0.5
                Label3.Text = "50%"
                TrackBar1.Value = 1
            Case 1.0
                Label3.Text = "100%"
                TrackBar1.Value = 2
            Case 2.0
                Label3.Text = "200%"
                TrackBar1.Value = 3
            Case 3.0
                Label3.Text = "300%"
                TrackBar1.Value = 4
            Case 4.0
                Label3.Text = "400%"
                TrackBar1.Value = 5
            Case 5.0
                Label3.Text = "500%"
                TrackBar1.Value = 6
        End Select
    End Sub

    ''' <summary>
    ''' The comparison is case-insensitive. For example, "WMP2" selects wmp_background2, and any
    ''' unrecognised name falls back to the earth image.
    ''' </summary>
    Public Shared Function GetBackground() As Image
        Dim Ret As System.Drawing.Image
        Select Case My.Settings.background.ToLower
            Case "earth"
                Ret = My.Resources.planetearthinspacehires
            Case "wmp1"
                Ret = My.Resources.wmp_background
            Case "wmp2"
                Ret = My.Resources.wmp_background2
            Case "wmp3"
                Ret = My.Resources.wmp_background3
            Case "gray"
                Ret = My.Resources.gray_background
            Case Else
                Ret = My.Resources.planetearthinspacehires

        End Select
        Return Ret
    End Function
    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub
    Private Sub ExButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExButton2.Click
        Dim FBD As New FolderBrowserDialog()
        FBD.ShowNewFolderButton = True
        ' A folder is added only if the dialog was not cancelled and the path is not My Music. A
        ' folder already in the list can be added again here, but SaveSettings drops the
        ' duplicate.
        If Not FBD.ShowDialog = Windows.Forms.DialogResult.Cancel And Not FBD.SelectedPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyMusic) Then
            ListBox1.Items.Add(FBD.SelectedPath)
        End If
    End Sub

    Private Sub ExButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExButton1.Click
        ' My Music is the default entry that LoadSettings always re-adds, so removing it is
        ' refused.
        If ListBox1.SelectedItem = System.Environment.GetFolderPath(Environment.SpecialFolder.MyMusic) Then
            MsgBox("You cannot remove the default location!")
            Exit Sub
        End If
        Dim results As MsgBoxResult = MsgBox("Really remove folder?", MsgBoxStyle.YesNo)
        If results = MsgBoxResult.Yes Then
            ListBox1.Items.Remove(ListBox1.SelectedItem)
        End If
    End Sub

    Private Sub ExButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExButton3.Click
        Me.Close()
    End Sub

    Private Sub TrackBar1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.LostFocus
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Positions 0 to 6 map to the rates 0.25 to 5.0. The rate is saved at once but reaches the
    ''' player only when SaveSettings runs on close.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        Select Case TrackBar1.Value
            Case 0
                Label3.Text = "25%"
                My.Settings.SpeedRate = 0.25
            Case 1
                Label3.Text = "50%"
                My.Settings.SpeedRate = 0.5
            Case 2
                Label3.Text = "100%"
                My.Settings.SpeedRate = 1.0
            Case 3
                Label3.Text = "200%"
                My.Settings.SpeedRate = 2.0
            Case 4
                Label3.Text = "300%"
                My.Settings.SpeedRate = 3.0
            Case 5
                Label3.Text = "400%"
                My.Settings.SpeedRate = 4.0
            Case 6
                Label3.Text = "500%"
                My.Settings.SpeedRate = 5.0
        End Select
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The stored names must match the cases in GetBackground. These handlers do not call Save, so
    ''' the choice is persisted when SaveSettings runs on close.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        PictureBox1.Image = My.Resources.planetearthinspacehires
        My.Settings.background = "earth"
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        PictureBox1.Image = My.Resources.wmp_background
        My.Settings.background = "wmp1"
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        PictureBox1.Image = My.Resources.wmp_background2
        My.Settings.background = "wmp2"
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        PictureBox1.Image = My.Resources.wmp_background3
        My.Settings.background = "wmp3"
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        PictureBox1.Image = My.Resources.gray_background
        My.Settings.background = "gray"
    End Sub
End Class
