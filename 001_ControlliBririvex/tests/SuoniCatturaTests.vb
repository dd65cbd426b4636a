''' <summary>Suoni and CatturaImmagini; in one collection with the matching tests, so that no two
''' tests share the screen at once.</summary>
<Collection("Schermo")>
Public Class SuoniCatturaTests
    <Fact>
    Public Sub SuoniSuonaEFermaUnWav()
        Dim Nome As String = Path.GetTempFileName()
        ' Two seconds of a 440 Hz tone, 16-bit mono at 22050 Hz.
        Using W As New BinaryWriter(File.Create(Nome))
            ' The 88200 data bytes are 44100 two-byte samples, and the RIFF size adds the 36
            ' header bytes that follow it.
            W.Write("RIFF".ToCharArray()) : W.Write(36 + 88200) : W.Write("WAVEfmt ".ToCharArray())
            ' The byte rate of 44100 is 22050 samples per second times the 2-byte block.
            W.Write(16) : W.Write(1S) : W.Write(1S) : W.Write(22050) : W.Write(44100) : W.Write(2S) : W.Write(16S)
            W.Write("data".ToCharArray()) : W.Write(88200)
            For I As Integer = 0 To 44099
                W.Write(CShort(8000 * Math.Sin(I * 2 * Math.PI * 440 / 22050)))
            Next
        End Using
        Dim Suono As New ControlliBririvex.Suoni With {.FileName = Nome}
        Dim Tempo As Stopwatch = Stopwatch.StartNew()
        Suono.Play()
        Threading.Thread.Sleep(200)
        Suono.Stop()
        ' The tone lasts two seconds, so an elapsed time under 1500 ms shows that Play returned
        ' without waiting for the sound to end.
        Assert.True(Tempo.ElapsedMilliseconds < 1500)
        File.Delete(Nome)
    End Sub

    ''' <summary>
    ''' The region is 80 wide and 120 high. Lato 120 gives scale 1 and an 80 by 120 file, while Lato
    ''' 60 gives scale 0.5 and 40 by 60.
    ''' </summary>
    <Theory>
    <InlineData(120, 80, 120)>
    <InlineData(60, 40, 60)>
    Public Sub CatturaImmagineSalvaLaRegioneInPng(ByVal Lato As Integer, ByVal Larghezza As Integer, ByVal Altezza As Integer)
        Dim Nome As String = Path.Combine(Path.GetTempPath(), "cattura" & Lato)
        Using F As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(40, 40), .BackColor = Color.Red}
            Dim Cattura As New ControlliBririvex.CatturaImmagini With {.Size = New Size(80, 120)}
            F.Controls.Add(Cattura)
            F.Show()
            ' Lets the form appear and paint red before the screen is copied.
            For I As Integer = 1 To 20
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Next
            Dim Punto As Point = Cattura.PointToScreen(Point.Empty)
            Cattura.CatturaImmagine(Nome, 120, 80, Lato, Punto.X, Punto.Y)
        End Using
        Using Immagine As New Bitmap(Nome & ".png")
            Assert.Equal(New Size(Larghezza, Altezza), Immagine.Size)
            ' A red centre pixel shows that the captured region is the red form.
            Assert.Equal(Color.Red.ToArgb(), Immagine.GetPixel(Larghezza \ 2, Altezza \ 2).ToArgb())
        End Using
        File.Delete(Nome & ".png")
    End Sub
End Class
