''' <summary>
''' Plays sound files from folders under the program's base directory through two Windows Media
''' Player objects, one for WAV and one for MIDI, so both can sound at once.
''' </summary>
Public Class Playsound

    Friend WMPWAV As New WMPLib.WindowsMediaPlayer
    Friend WMPMIDI As New WMPLib.WindowsMediaPlayer


    Public Sub WAV(ByVal vstrFilename As String, Optional ByVal vintType As Integer = 0)
        ' Type zero, the default, stops both players first; any other value leaves the other
        ' player running.
        If vintType = 0 Then
            WMPWAV.controls.stop()
            WMPMIDI.controls.stop()
        End If

        WMPWAV.URL = AppDomain.CurrentDomain.BaseDirectory & "WAV\" & vstrFilename & ".WAV"
        WMPWAV.controls.play()
    End Sub

    Public Sub MIDI(ByVal vstrFilename As String, Optional ByVal vintType As Integer = 0)
        If vintType = 0 Then
            WMPWAV.controls.stop()
            WMPMIDI.controls.stop()
        End If

        WMPMIDI.URL = AppDomain.CurrentDomain.BaseDirectory & "MIDI\" & vstrFilename & ".MID"
        WMPMIDI.controls.play()
    End Sub
End Class
