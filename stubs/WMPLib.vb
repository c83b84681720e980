' Stand-in for Windows Media Player's COM library (WMPLib), which can't be had off Windows.
' It keeps only the members that Playsound and DESCAMEND use: URL, controls.play() and
' controls.stop(). It plays nothing; it remembers the file it was given and whether it plays.
Namespace Global.WMPLib
    Public Class WindowsMediaPlayer
        Public URL As String = ""
        Public ReadOnly controls As New WMPControls
    End Class

    Public Class WMPControls
        Public Playing As Boolean

        Public Sub play()
            Playing = True
        End Sub

        Public Sub [stop]()
            Playing = False
        End Sub
    End Class
End Namespace
