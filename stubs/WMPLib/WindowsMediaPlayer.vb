' A stand-in for Windows Media Player's COM library (WMPLib), which can't be had here. It holds
' only the members the player calls. It makes no sound: it reads a file's length with TagLibSharp
' and runs the position on with the clock while playing.

Public Enum WMPPlayState
    wmppsUndefined = 0
    wmppsStopped = 1
    wmppsPaused = 2
    wmppsPlaying = 3
End Enum

Public Class WindowsMediaPlayer
    Public ReadOnly settings As New Settings
    Public ReadOnly controls As New Controls

    ' Opening a file stops what was playing and reads the new file's length.
    Public WriteOnly Property URL() As String
        Set(ByVal value As String)
            Dim Media As New Media(value)
            controls.stop()
            controls.Media = Media
        End Set
    End Property

    Public ReadOnly Property currentMedia() As Media
        Get
            Return controls.Media
        End Get
    End Property

    Public ReadOnly Property playState() As WMPPlayState
        Get
            Return controls.State
        End Get
    End Property

    Public Sub close()
        controls.stop()
        controls.Media = Nothing
    End Sub
End Class

Public Class Settings
    Public volume As Integer = 100

    ' The stand-in plays a file once and never picks another, so "loop" and "shuffle" are off
    ' whatever is set.
    Public Sub setMode(ByVal modeName As String, ByVal modeValue As Boolean)
    End Sub
End Class

Public Class Media
    Public ReadOnly duration As Double

    Public Sub New(ByVal path As String)
        Using tagFile As TagLib.File = TagLib.File.Create(path)
            duration = tagFile.Properties.Duration.TotalSeconds
        End Using
    End Sub
End Class

Public Class Controls
    Friend Media As Media
    Friend State As WMPPlayState = WMPPlayState.wmppsUndefined
    ' The position last set, and when it was set; while playing the clock adds to it.
    Private SetPosition As Double
    Private SetAt As DateTime = DateTime.Now

    Public Property currentPosition() As Double
        Get
            If State <> WMPPlayState.wmppsPlaying Then Return SetPosition
            Return Math.Min(SetPosition + (DateTime.Now - SetAt).TotalSeconds, Media.duration)
        End Get
        Set(ByVal value As Double)
            SetPosition = value
            SetAt = DateTime.Now
        End Set
    End Property

    Public ReadOnly Property currentPositionString() As String
        Get
            Dim seconds As Integer = Int(currentPosition)
            Return (seconds \ 60).ToString & ":" & (seconds Mod 60).ToString("00")
        End Get
    End Property

    Public Sub play()
        If Media Is Nothing Or State = WMPPlayState.wmppsPlaying Then Exit Sub
        SetAt = DateTime.Now
        State = WMPPlayState.wmppsPlaying
    End Sub

    Public Sub pause()
        If State <> WMPPlayState.wmppsPlaying Then Exit Sub
        currentPosition = currentPosition
        State = WMPPlayState.wmppsPaused
    End Sub

    Public Sub [stop]()
        currentPosition = 0
        State = WMPPlayState.wmppsStopped
    End Sub
End Class
