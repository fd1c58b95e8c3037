''' <summary>
''' Stand-in for the gscore10 audio player, which can't be had here. It plays nothing: audioPlay
''' only opens the named file, so a missing file throws as it would for the real player.
''' </summary>
Public Class audio
    Private Playing As Boolean

    Public Property audioFile As String = ""

    Public Sub audioPlay()
        ' Level files leave a leading space before the name.
        System.IO.File.OpenRead(audioFile.Trim()).Close()
        Playing = True
    End Sub

    Public Sub audioPause()
        Playing = False
    End Sub

    Public Sub audioResume()
        Playing = True
    End Sub
End Class
