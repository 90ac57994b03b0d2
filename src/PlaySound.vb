''' <summary>
''' Plays wave files through Sound.PlayWaveFile and swallows any exception: Ding plays
''' GlobalSettings.SoundFile, or ding.wav in the startup folder when that setting is empty; Playthis
''' plays any given path.
''' </summary>
Module PlaySound

    Public soundFile As String

    Public Sub Ding()

        Try
            soundFile = GlobalSettings.SoundFile
            If soundFile = "" Then
                soundFile = Application.StartupPath() & "\ding.wav"
            End If

            Sound.PlayWaveFile(soundFile)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Playthis(ByVal File As String)

        Try
            Sound.PlayWaveFile(File)
        Catch ex As Exception
        End Try
    End Sub


End Module
