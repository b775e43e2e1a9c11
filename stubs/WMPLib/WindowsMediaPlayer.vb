' Stand-in for Windows Media Player's control (WMPLib), which needs COM and Windows. No sound comes
' out: the player keeps its URL, volume and mute, and a play on a URL whose file exists reports
' playing until stop. Only the members that the program calls are here.
Namespace Global.WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsReady = 10
    End Enum

    Public Class WindowsMediaPlayer

        Public Property URL As String = ""
        Friend statePlay As WMPPlayState = WMPPlayState.wmppsUndefined
        Public ReadOnly Property settings As New WMPSettings
        Public ReadOnly Property controls As WMPControls

        Public Sub New()
            controls = New WMPControls(Me)
        End Sub

        Public ReadOnly Property playState As WMPPlayState
            Get
                Return statePlay
            End Get
        End Property

    End Class

    Public Class WMPSettings
        Public Property volume As Integer = 50
        Public Property mute As Boolean
    End Class

    Public Class WMPControls

        Private ReadOnly wmpPlayer As WindowsMediaPlayer

        Friend Sub New(ByVal player As WindowsMediaPlayer)
            wmpPlayer = player
        End Sub

        Public Sub play()
            If wmpPlayer.URL <> "" AndAlso IO.File.Exists(wmpPlayer.URL) Then wmpPlayer.statePlay = WMPPlayState.wmppsPlaying
        End Sub

        Public Sub [stop]()
            wmpPlayer.statePlay = WMPPlayState.wmppsStopped
        End Sub

    End Class

End Namespace
