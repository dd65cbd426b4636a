Imports CreaLibro.LibroInUsoDataSetTableAdapters

''' <summary>The reading room (FormLibro, FormLettura, FormVideo) on a small book made here.</summary>
<Collection("Schermo")>
Public Class LibroTests
    Private Shared ReadOnly Impostazioni As CreaLibro.My.MySettings = CreaLibro.My.MySettings.Default

    ''' <summary>Makes book "Prova" as the page editor leaves it and opens it as FormBiblioteca does.</summary>
    Private Shared Function ApriLibro(Optional ByVal SecondiVideo As Integer = 60) As FormLibro
        ' Cartella has no trailing separator: the database is Cartella & ".mdb", images are in
        ' Cartella, sounds in "Prova_audio", videos in "Prova_video".
        Dim Cartella As String = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "Prova"
        Directory.CreateDirectory(Cartella)
        File.Copy(Path.Combine(CreaLibro.My.MyProject.Application.Info.DirectoryPath, "ModelloLibro.mdb"), Cartella & ".mdb")
        Impostazioni.RunTimeLibroInUsoConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & Cartella & ".mdb"
        Dim Pagine As New LibroInUsoDataSet.libriDataTable()
        Pagine.AddlibriRow(1, "L'orso dorme sul tetto", Nothing, Nothing, Nothing)
        Pagine.AddlibriRow(2, "Testo non letto", Nothing, Nothing, "verso.wav")
        ' Thirty lines are enough to make the reading box scroll.
        Pagine.AddlibriRow(3, String.Join(vbCrLf, Enumerable.Range(1, 30).Select(Function(n) "riga" & n)), Nothing, Nothing, Nothing)
        Pagine.AddlibriRow(4, "La fine", Nothing, "film.avi", Nothing)
        ' Rows added to a standalone table are inserted by the adapter's Update.
        Call New libriTableAdapter().Update(Pagine)
        For Numero As Integer = 1 To 4
            Using Immagine As New Bitmap(200, 300), Disegno As Graphics = Graphics.FromImage(Immagine)
                ' Each page has its own colour: page 1 is (60, 215, 128), page 4 is (240, 95,
                ' 128).
                Disegno.Clear(Color.FromArgb(60 * Numero, 255 - 40 * Numero, 128))
                Immagine.Save(Cartella & "/" & Numero & ".jpg", Imaging.ImageFormat.Jpeg)
            End Using
        Next
        ' Half a second of silence; a 400x300 AVI at 10 frames a second, with no frames.
        Scrivi(Cartella & "_audio/verso.wav", "RIFF", 4036, "WAVEfmt ", 16, &H10001, 8000, 8000, &H80001, "data", 4000, New String(ChrW(128), 4000))
        ' The header's frame count is SecondiVideo * 10, so ApriLibro(3) declares a 3-second clip
        ' that ends on its own within the test.
        Scrivi(Cartella & "_video/film.avi", "RIFF", 92, "AVI LIST", 68, "hdrlavih", 56, 100000, 0, 0, 0, SecondiVideo * 10,
               0, 0, 0, 400, 300, 0, 0, 0, 0, "LIST", 4, "movi")
        ' The book in use and its page count are what CreaXML writes into the XML the book form
        ' reads.
        Impostazioni.LibroInUso = "Prova"
        Impostazioni.QuantePagineLibroCorrente = 4
        ModuloImpostazioni.CreaXML()
        Return Mostra()
    End Function

    ''' <summary>Writes a file of 32-bit integers and one-byte characters.</summary>
    Private Shared Sub Scrivi(ByVal Nome As String, ByVal ParamArray Parti() As Object)
        Directory.CreateDirectory(Path.GetDirectoryName(Nome))
        Using Scrittore As New BinaryWriter(File.Create(Nome))
            For Each Parte As Object In Parti
                ' Strings are written as one raw byte per character, without the length prefix
                ' BinaryWriter.Write(String) adds; numbers as 4-byte little-endian integers.
                If TypeOf Parte Is String Then Scrittore.Write(CStr(Parte).Select(Function(c) CByte(AscW(c))).ToArray()) Else Scrittore.Write(CInt(Parte))
            Next
        End Using
    End Sub

    ''' <summary>Shows FormLibro and waits for its first page and its buttons.</summary>
    Private Shared Function Mostra() As FormLibro
        Dim Libro As FormLibro = CreaLibro.My.MyProject.Forms.FormLibro
        Libro.Show()
        ' The label "pag. 1" shows the first page is loaded; the buttons' panel shows later, so
        ' that is awaited too.
        Pagina(Libro, "pag. 1")
        Vero(Function() Libro.TableLayoutPanel1.Visible)
        Return Libro
    End Function

    ''' <summary>
    ''' Fails with Messaggio if Condizione is not true within Millisecondi, 5 seconds by default.
    ''' </summary>
    Private Shared Sub Vero(ByVal Condizione As Func(Of Boolean), Optional ByVal Messaggio As String = "", Optional ByVal Millisecondi As Integer = 5000)
        Assert.True(Attendi(Condizione, Millisecondi), Messaggio)
    End Sub

    Private Shared Sub Pagina(ByVal Libro As FormLibro, ByVal Etichetta As String)
        Vero(Function() Libro.LabelNumeroPagina.Text = Etichetta, Etichetta)
    End Sub

    Private Shared Function Campo(ByVal Oggetto As Object, ByVal Nome As String) As Object
        ' Reads a private instance field by reflection, for state the forms do not expose.
        Return Oggetto.GetType().GetField(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Oggetto)
    End Function

    Private Shared Function Video() As FormVideo
        ' Nothing when no FormVideo is open, which the video tests poll for.
        Return Aperta(Of FormVideo)()
    End Function

    Private Shared Function Lettura() As FormLettura
        ' The default instance, whether shown or not; the tests check its Visible.
        Return CreaLibro.My.MyProject.Forms.FormLettura
    End Function

    ''' <summary>Whether characters Inizio..Inizio+Quanti carry the highlight of Modo.</summary>
    Private Shared Function Evidenziata(ByVal Modo As Integer, ByVal Inizio As Integer, ByVal Quanti As Integer) As Boolean
        Dim Testo As RichTextBox = Lettura().RichTextBoxLettura
        If Modo = 1 Then ' Mono's box keeps the background colour of the last selection only
            ' The current selection must have the highlight colour and cover the whole range.
            Return Testo.SelectionBackColor = Impostazioni.ColorePerEvidenziareSfondo AndAlso Testo.SelectionStart <= Inizio AndAlso Testo.SelectionStart + Testo.SelectionLength >= Inizio + Quanti
        End If
        ' Each character is selected in turn, which moves the box's selection: colour for mode 0,
        ' underline otherwise.
        Return Enumerable.Range(Inizio, Quanti).All(Function(i)
            Testo.Select(i, 1)
            Return If(Modo = 0, Testo.SelectionColor = Impostazioni.ColoreEvidenziaParole, Testo.SelectionFont.Underline)
        End Function)
    End Function

    ''' <summary>The open video's graph: state (1 paused, 2 running), volume, full screen (-1).</summary>
    Private Shared Function Grafo() As String
        ' The player's graph is reached by late binding, so each call is resolved at run time.
        Dim Filtro As Object = Campo(Video(), "graphBuilder"), Stato, Volume, Intero As Integer
        ' Each call fills its argument by reference; GetState waits 0 ms.
        Filtro.GetState(0, Stato) : Filtro.get_Volume(Volume) : Filtro.get_FullScreenMode(Intero)
        Return Stato & " " & Volume & " " & Intero
    End Function

    <Fact>
    Public Sub LePagineGiranoConPulsantiETasti()
        SulloSchermo(Sub()
            Dim Libro As FormLibro = ApriLibro()
            Clic(Libro.ButtonLeggi)
            Vero(Function() Lettura().Visible)
            Tasto(Keys.A)
            ' A on the first page goes to the spread of pages 2 and 3, and the page turn stops
            ' reading.
            Pagina(Libro, "pagg. 2 - 3")
            Vero(Function() Not Lettura().Visible, "a page turn stops the reading")
            Clic(Libro.ButtonAvantiPagina)
            Pagina(Libro, "pagg. 4 - 5")
            Tasto(Keys.A)
            Pompa(700)
            ' A on the last spread does not go further: the movie's page stays 4.
            Assert.Equal("4", Libro.AxShockwaveFlash1.GetVariable("PaginaCorrente"))
            Tasto(Keys.I)
            Pagina(Libro, "pagg. 2 - 3")
            Clic(Libro.ButtonIndietroPagina)
            Pagina(Libro, "pag. 1")
            ' P, Up and the first-page button each return to page 1 from the second spread.
            For Each Primo As Action In {Sub() Tasto(Keys.P), Sub() Tasto(Keys.Up), Sub() Clic(Libro.ButtonPrimaPagina)}
                Tasto(Keys.A)
                Pagina(Libro, "pagg. 2 - 3")
                Primo()
                Pagina(Libro, "pag. 1")
            Next
        End Sub)
    End Sub

    <Fact>
    Public Sub LeggiSuonaOLeggeFermaEScorre()
        SulloSchermo(Sub()
            Dim Libro As FormLibro = ApriLibro()
            Dim Testo As RichTextBox = Lettura().RichTextBoxLettura
            Tasto(Keys.L)
            Vero(Function() Lettura().Visible)
            Assert.Equal("L'orso dorme sul tetto", Testo.Text.Trim())
            ' A second L while reading stops it.
            Tasto(Keys.L)
            Vero(Function() Not Lettura().Visible, "a second Leggi stops")
            Tasto(Keys.A)
            Pagina(Libro, "pagg. 2 - 3")
            File.Delete(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "Prova_audio/verso.wav")
            ' A page with a sound plays it instead of being read, even when the file is missing.
            Clic(Libro.ButtonLeggi) ' a sound file that is not there plays nothing
            Assert.EndsWith("Prova_audio\verso.wav", CStr(Campo(Libro, "Suono").FileName))
            Pompa(500)
            Assert.False(Lettura().Visible, "a page with a sound is not read")
            ' On this spread successive Leggi alternate between page 2 and page 3, so this one
            ' reads page 3.
            Tasto(Keys.L)
            Vero(Function() Lettura().Visible)
            ' The box stores line ends as vbLf, so the vbCrLf between lines reads back as vbLf.
            Assert.StartsWith("riga1" & vbLf, Testo.Text)
            Dim Riga25 As Integer = Testo.Text.IndexOf("riga25")
            Vero(Function() Evidenziata(0, Riga25, 6), "riga25", 8000)
            Assert.True(Testo.GetPositionFromCharIndex(0).Y < 0, "the box has scrolled")
            Assert.InRange(Testo.GetPositionFromCharIndex(Riga25).Y, 0, Testo.ClientSize.Height)
            ' The scroll reached is kept, and a second reading of the same page must reach the
            ' same value.
            Dim Scorse As Object = Campo(Libro, "LineaPosizioneCaret")
            Vero(Function() Not Lettura().Visible)
            Tasto(Keys.L) ' page 2's sound
            Tasto(Keys.L) ' page 3 again, scrolled as the first time
            Vero(Function() Evidenziata(0, Riga25, 6), "riga25 again", 8000)
            Assert.Equal(Scorse, Campo(Libro, "LineaPosizioneCaret"))
        End Sub)
    End Sub

    <Theory, InlineData(0, False), InlineData(0, True), InlineData(1, False), InlineData(1, True), InlineData(2, False), InlineData(2, True)>
    Public Sub LeggendoEvidenziaOgniParola(ByVal Modo As Integer, ByVal Mantieni As Boolean)
        SulloSchermo(Sub()
            Impostazioni.ModalitaEvidenziare = Modo
            Impostazioni.MantieniEvidenziatoDuranteLettura = Mantieni
            ApriLibro()
            Tasto(Keys.L)
            ' Characters 2 to 5 of "L'orso dorme sul tetto" are "orso".
            Vero(Function() Evidenziata(Modo, 2, 4), "orso")
            ' With Mantieni the earlier word "L" stays highlighted; without it, it is cleared.
            Assert.Equal(Mantieni, Evidenziata(Modo, 0, 1))
            Vero(Function() Not Lettura().Visible)
            ' When reading ends, the highlight is removed.
            Assert.False(Evidenziata(Modo, 2, 4), "the end restores the text")
        End Sub)
    End Sub

    <Fact>
    Public Sub UnEventoDiFraseEvidenziaFinoAlloSpazio()
        SulloSchermo(Sub()
            Dim Libro As FormLibro = ApriLibro()
            Campo(Libro, "_VoceChantTTS").SetNumberProperty(NSpeechKitX64Lib.ChantNumberProperty.CNPEventType, 4) ' sentences
            Tasto(Keys.L)
            Vero(Function() Evidenziata(0, 0, 6), "L'orso")
            ' The highlight stops before the space at index 6.
            Assert.False(Evidenziata(0, 6, 2))
        End Sub)
    End Sub

    <Fact>
    Public Sub SeLaPaginaScelteEVuotaLeggeLAltra()
        SulloSchermo(Sub()
            Dim Libro As FormLibro = ApriLibro()
            Tasto(Keys.A)
            Tasto(Keys.A)
            Pagina(Libro, "pagg. 4 - 5")
            Tasto(Keys.L)
            Vero(Function() Lettura().Visible)
            Vero(Function() Not Lettura().Visible)
            ' Page 5 has no row, so the second L falls back to page 4.
            Tasto(Keys.L) ' page 5 has no row: page 4 again
            Vero(Function() Lettura().Visible)
            Assert.Equal("La fine", Lettura().RichTextBoxLettura.Text.Trim())
        End Sub)
    End Sub

    <Fact>
    Public Sub IlVideoSiApreDoveCEESiComanda()
        SulloSchermo(Sub()
            Dim Libro As FormLibro = ApriLibro()
            Tasto(Keys.A)
            Pagina(Libro, "pagg. 2 - 3")
            ' Only page 4 has a video, so the button shows on the last spread only.
            Assert.False(Libro.ButtonVideo.Visible)
            Tasto(Keys.A)
            Vero(Function() Libro.ButtonVideo.Visible)
            Clic(Libro.ButtonVideo)
            Assert.EndsWith("Prova_video\film.avi", ModuloImpostazioni.NomeFileVideo)
            ' While the video is open the book is disabled.
            Assert.False(Libro.Enabled)
            Dim Livello As Integer = Video().HScrollBarAudio.Value
            ' Running, volume 0, not full screen.
            Assert.Equal("2 0 0", Grafo())
            ' P pauses; the next P resumes.
            Tasto(Keys.P)
            Assert.StartsWith("1 ", Grafo())
            Tasto(Keys.P)
            Tasto(Keys.Subtract)
            ' Subtract lowers the volume by 200 from the bar's level.
            Assert.Equal("2 " & (Livello - 200) & " 0", Grafo())
            Tasto(Keys.A) ' mute, and the book does not turn
            ' A mutes at -10000 instead of turning the page; the second A undoes it.
            Assert.Equal("2 -10000 0", Grafo())
            Tasto(Keys.A)
            Video().HScrollBarAudio.Value = -1000
            Tasto(Keys.Add)
            ' Add raises by 200 from the bar's value: -1000 becomes -800.
            Assert.Equal("2 -800 0", Grafo())
            Tasto(Keys.D)
            ' D restores the clip's own 400x300 size.
            Assert.Equal(New Size(400, 300), Video().ClientSize)
            Tasto(Keys.F)
            ' F enters full screen (-1) and Escape leaves it.
            Assert.Equal("2 -800 -1", Grafo())
            Tasto(Keys.Escape)
            Assert.Equal("2 -800 0", Grafo())
            Dim Primo As Object = Campo(Video(), "graphBuilder")
            Tasto(Keys.I)
            Assert.NotSame(Primo, Campo(Video(), "graphBuilder"))
            Assert.StartsWith("2 ", Grafo())
            Assert.Equal("pagg. 4 - 5", Libro.LabelNumeroPagina.Text)
            Clic(Video().ButtonChiudi)
            Vero(Function() Video() Is Nothing AndAlso Libro.Enabled)
            Tasto(Keys.I)
            ' After the video closes, the book's keys work again.
            Pagina(Libro, "pagg. 2 - 3") ' the keyboard is back
        End Sub)
    End Sub

    <Fact>
    Public Sub IlVideoRicordaIlPostoEFinisceDaSolo()
        SulloSchermo(Sub()
            Dim Libro As FormLibro = ApriLibro(3)
            ' The extra row is only in memory and has no video.
            Libro.LibroInUsoDataSet.libri.AddlibriRow(4, "Titoli", Nothing, Nothing, Nothing) ' page 4 also has a row without a video
            Tasto(Keys.A)
            Tasto(Keys.A)
            Vero(Function() Libro.ButtonVideo.Visible)
            Tasto(Keys.V)
            Vero(Function() Video() IsNot Nothing)
            Video().SetBounds(100, 120, 500, 400)
            Dim Posto As Rectangle = Video().Bounds
            ' The 3-second clip closes its form by itself, given up to 10 seconds.
            Vero(Function() Video() Is Nothing, "the clip ends", 10000)
            Tasto(Keys.V)
            Vero(Function() Video() IsNot Nothing)
            ' Reopened, the video form takes the bounds it had when it closed.
            Assert.Equal(Posto, Video().Bounds)
            Tasto(Keys.C)
            Vero(Function() Video() Is Nothing)
            ' A maximised video also closes by itself at the end.
            Impostazioni.FormVideoMassimizzato = True
            Tasto(Keys.V)
            Vero(Function() Video() IsNot Nothing)
            Vero(Function() Video() Is Nothing, "a maximised clip ends", 10000)
            ' Row index 2 is page 3; then every row numbered 4 loses its video, so the button
            ' follows the data in memory.
            Libro.LibroInUsoDataSet.libri(2).video = "film.avi" ' now page 3 has the video and page 4 none
            For Each Riga As DataRow In Libro.LibroInUsoDataSet.libri.Select("numero_pagina = 4")
                Riga("video") = ""
            Next
            Tasto(Keys.I)
            Vero(Function() Libro.LabelNumeroPagina.Text = "pagg. 2 - 3" AndAlso Libro.ButtonVideo.Visible)
            Tasto(Keys.A)
            Vero(Function() Not Libro.ButtonVideo.Visible, "no video on the last spread")
        End Sub)
    End Sub

    <Fact>
    Public Sub LaScansionePassoPassoSaltaINascostiEInvioAgisce()
        SulloSchermo(Sub()
            Impostazioni.ModalitaInput = 1
            Impostazioni.ScansioneProfiloPulsante = True
            Impostazioni.UtilizzaSintesiVocale = False
            Dim Libro As FormLibro = ApriLibro()
            Dim Cornici As TableLayoutPanel() = {Libro.TableLayoutPanelPrimaPagina, Libro.TableLayoutPanelPaginaPrecedente,
                Libro.TableLayoutPanelPaginaSuccessiva, Libro.TableLayoutPanelEsci, Libro.TableLayoutPanelBiblioteca}
            For Giro As Integer = 0 To 6 ' Leggi and Video are hidden: five stops, then round again
                Dim Qui As TableLayoutPanel = Cornici(Giro Mod 5)
                ' Exactly one frame, the current one, has the scan colour.
                Assert.True(Cornici.All(Function(c) (c.BackColor = Impostazioni.ColoreScansione) = (c Is Qui)), Qui.Name)
                Tasto(Keys.Space)
            Next
            ' Seven presses visit frames 0 to 4, then 0 and 1; the seventh moves to 7 mod 5 = 2,
            ' the next-page frame.
            Assert.Equal(Impostazioni.ColoreScansione, Libro.TableLayoutPanelPaginaSuccessiva.BackColor)
            ' Enter acts on the highlighted frame and turns the page.
            Tasto(Keys.Enter)
            Pagina(Libro, "pagg. 2 - 3")
        End Sub)
    End Sub

    <Fact>
    Public Sub LaScansioneAutomaticaAgisceConSpazio()
        SulloSchermo(Sub()
            Impostazioni.ModalitaInput = 2
            Impostazioni.VelocitaScansione = 1
            Dim Libro As FormLibro = ApriLibro()
            ' Automatic scanning steps on its own until it reaches the next-page button.
            Vero(Function() Libro.ButtonAvantiPagina.BackColor = Impostazioni.ColoreScansione)
            Tasto(Keys.Space)
            Pagina(Libro, "pagg. 2 - 3")
        End Sub)
    End Sub

    ''' <summary>Opens the book, runs Azione: the book closes and T opens.</summary>
    Private Shared Sub Esce(Of T As Form)(ByVal Azione As Action(Of FormLibro))
        ' Mostra reopens the book already made by ApriLibro, without making it again.
        Dim Libro As FormLibro = Mostra()
        Azione(Libro)
        ' The book must be disposed and form T open.
        Vero(Function() Libro.IsDisposed AndAlso Aperta(Of T)() IsNot Nothing, GetType(T).Name)
        Aperta(Of T)().Close()
        Pompa()
    End Sub

    <Fact>
    Public Sub EsciEBibliotecaLascianoIlLibro()
        SulloSchermo(Sub()
            ' ApriLibro makes the book files and settings once; each Esce then reopens it with
            ' Mostra.
            ApriLibro().Close()
            Esce(Of FormAvvio)(Sub(l) Tasto(Keys.E))
            Esce(Of FormBiblioteca)(Sub(l) Tasto(Keys.B))
            Esce(Of FormAvvio)(Sub(l) Clic(l.ButtonEsci))
            Esce(Of FormBiblioteca)(Sub(l) Clic(l.ButtonBiblioteca))
            Esce(Of FormAvvio)(Sub(l)
                Tasto(Keys.A)
                Tasto(Keys.A)
                Vero(Function() l.ButtonVideo.Visible)
                Tasto(Keys.V)
                Vero(Function() Video() IsNot Nothing)
                ' With the video open, Escape belongs to the video and leaves the book open; after
                ' C closes the video, Escape leaves the book.
                Tasto(Keys.Escape) ' the video's key alone: the book's keys are off
                Assert.True(Video() IsNot Nothing AndAlso l.Visible)
                Tasto(Keys.C)
                Vero(Function() Video() Is Nothing)
                Tasto(Keys.Escape)
            End Sub)
            Assert.Empty(DialoghiInattesi)
        End Sub)
    End Sub
End Class
