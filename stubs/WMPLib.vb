' Stand-in for WMPLib (the Windows Media Player control, a Windows service that can't be had
' here). Only the members that SoldeZo's music player calls: it plays no sound and raises no events.
Namespace WMPLib

    Public Enum WMPPlayState
        wmppsStopped = 1
    End Enum

    Public Class IWMPControls
        Public Sub play()
        End Sub
        Public Sub [stop]()
        End Sub
    End Class

    Public Class WindowsMediaPlayer
        Public Event MediaError(pMediaObject As Object)
        Public Event PlayStateChange(NewState As Integer)
        Public Property URL As String = ""
        Public ReadOnly Property controls As New IWMPControls
    End Class

    Public Class WindowsMediaPlayerClass
        Inherits WindowsMediaPlayer
    End Class

End Namespace
