' Stand-in for AxWMPLib.AxWindowsMediaPlayer, the Windows Media Player ActiveX control, which needs COM
' and Windows. It plays no sound: it keeps the URL, rate and fullScreen that are set, and counts the
' position up from play() at rate times real time, back to 00:00 on stop() or a new URL.
Namespace Global.AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control

        Public ReadOnly Property Ctlcontrols As PlayerControls
        Public ReadOnly Property settings As PlayerSettings
        Public Property fullScreen As Boolean

        Private myurl As String = ""
        Private myrate As Double = 1
        ' Seconds of the song played before the clock last started.
        Private played As Double
        Private ReadOnly clock As New Stopwatch

        Public Sub New()
            Ctlcontrols = New PlayerControls(Me)
            settings = New PlayerSettings(Me)
        End Sub

        Public Property URL As String
            Get
                Return myurl
            End Get
            Set(ByVal value As String)
                myurl = value
                [Stop]()
            End Set
        End Property

        Friend ReadOnly Property Position As Double
            Get
                Return played + clock.Elapsed.TotalSeconds * myrate
            End Get
        End Property

        Friend Property Rate As Double
            Get
                Return myrate
            End Get
            Set(ByVal value As Double)
                played = Position
                If clock.IsRunning Then clock.Restart()
                myrate = value
            End Set
        End Property

        Friend Sub Play()
            clock.Start()
        End Sub

        Friend Sub [Stop]()
            clock.Reset()
            played = 0
        End Sub
    End Class

    Public Class PlayerControls
        Private ReadOnly player As AxWindowsMediaPlayer

        Friend Sub New(ByVal owner As AxWindowsMediaPlayer)
            player = owner
        End Sub

        Public Sub play()
            player.Play()
        End Sub

        Public Sub [stop]()
            player.Stop()
        End Sub

        Public ReadOnly Property currentPositionString As String
            Get
                Dim seconds As Integer = CInt(Math.Floor(player.Position))
                Return (seconds \ 60).ToString("00") & ":" & (seconds Mod 60).ToString("00")
            End Get
        End Property
    End Class

    Public Class PlayerSettings
        Private ReadOnly player As AxWindowsMediaPlayer

        Friend Sub New(ByVal owner As AxWindowsMediaPlayer)
            player = owner
        End Sub

        Public Property rate As Double
            Get
                Return player.Rate
            End Get
            Set(ByVal value As Double)
                player.Rate = value
            End Set
        End Property
    End Class

End Namespace
