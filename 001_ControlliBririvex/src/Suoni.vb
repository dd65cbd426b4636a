''' <summary>
''' Plays one sound file at a time. WAV files play through System.Media.SoundPlayer; other formats
''' (MP3, WMA) have no player here.
''' </summary>
Public Class Suoni
    Private Lettore As New System.Media.SoundPlayer

    Public Property FileName As String

    ''' <summary>Stops the sound playing and starts FileName, without waiting for its end.</summary>
    Public Sub Play()
        Lettore.Stop()
        Lettore.SoundLocation = FileName
        ' A file that cannot be opened plays nothing. Loaded here, its error reaches this Try and
        ' not the worker thread that Play would load it on.
        Try
            Lettore.Load()
        Catch
            Return
        End Try
        Lettore.Play()
    End Sub

    Public Sub [Stop]()
        Lettore.Stop()
    End Sub
End Class
