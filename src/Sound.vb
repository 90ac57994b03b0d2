Module Sound

    ''' <summary>
    ''' Loads the .wav file here, so a missing or unreadable file throws to the caller, then
    ''' plays it without waiting for the end.
    ''' </summary>
    Sub PlayWaveFile(ByVal File As String)
        Dim player As New System.Media.SoundPlayer(File)
        player.Load()
        player.Play()
    End Sub

End Module
