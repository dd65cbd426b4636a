Imports CreaLibro.LibroInUsoDataSetTableAdapters

''' <summary>The reading room (FormLibro, FormLettura, FormVideo) on a small book made here.</summary>
<Collection("Schermo")>
Public Class LibroTests
    Private Shared ReadOnly Impostazioni As CreaLibro.My.MySettings = CreaLibro.My.MySettings.Default

    ''' <summary>Makes book "Prova" as the page editor leaves it (ModelloLibro.mdb, page images N.jpg,
    ''' a WAV in Prova_audio, an AVI in Prova_video; page 3 has 30 lines), then opens it as
    ''' FormBiblioteca does.</summary>
    Private Shared Function ApriLibro(Optional ByVal SecondiVideo As Integer = 60) As FormLibro
        Dim Cartella As String = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente
        For Each Sotto As String In {"Prova", "Prova_audio", "Prova_video"}
            Directory.CreateDirectory(Cartella & Sotto)
        Next
        File.Copy(Path.Combine(CreaLibro.My.MyProject.Application.Info.DirectoryPath, "ModelloLibro.mdb"), Cartella & "Prova.mdb")
        Impostazioni.RunTimeLibroInUsoConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & Cartella & "Prova.mdb"
        Dim Pagine As New LibroInUsoDataSet.libriDataTable()
        Pagine.AddlibriRow(1, "L'orso dorme sul tetto", Nothing, Nothing, Nothing)
        Pagine.AddlibriRow(2, "Testo non letto", Nothing, Nothing, "verso.wav")
        Pagine.AddlibriRow(3, String.Join(vbCrLf, Enumerable.Range(1, 30).Select(Function(n) "riga" & n)), Nothing, Nothing, Nothing)
        Pagine.AddlibriRow(4, "La fine", Nothing, "film.avi", Nothing)
        Call New libriTableAdapter().Update(Pagine)
        For Numero As Integer = 1 To 4
            Using Immagine As New Bitmap(200, 300), Disegno As Graphics = Graphics.FromImage(Immagine)
                Disegno.Clear(Color.FromArgb(60 * Numero, 255 - 40 * Numero, 128))
                Immagine.Save(Cartella & "Prova/" & Numero & ".jpg", Imaging.ImageFormat.Jpeg)
            End Using
        Next
        File.WriteAllBytes(Cartella & "Prova_audio/verso.wav", Wav())
        File.WriteAllBytes(Cartella & "Prova_video/film.avi", Avi(SecondiVideo))
        Impostazioni.LibroInUso = "Prova"
        Impostazioni.QuantePagineLibroCorrente = 4
        ModuloImpostazioni.CreaXML()
        Return Mostra()
    End Function

    ''' <summary>Shows FormLibro and waits for its first page and its buttons.</summary>
    Private Shared Function Mostra() As FormLibro
        Dim Libro As FormLibro = CreaLibro.My.MyProject.Forms.FormLibro
        Libro.Show()
        Assert.True(Pagina(Libro, "pag. 1") AndAlso Attendi(Function() Libro.TableLayoutPanel1.Visible))
        Return Libro
    End Function

    ''' <summary>Half a second of silence, 8 kHz 8-bit mono.</summary>
    Private Shared Function Wav() As Byte()
        Dim Flusso As New MemoryStream(), Scrivi As New BinaryWriter(Flusso)
        Scrivi.Write("RIFF".ToCharArray()) : Scrivi.Write(36 + 4000) : Scrivi.Write("WAVEfmt ".ToCharArray())
        For Each Valore As Integer In {16, &H10001, 8000, 8000, &H80001}
            Scrivi.Write(Valore)
        Next
        Scrivi.Write("data".ToCharArray()) : Scrivi.Write(4000)
        Scrivi.Write(Enumerable.Repeat(CByte(128), 4000).ToArray())
        Return Flusso.ToArray()
    End Function

    ''' <summary>The headers of a 400x300 AVI of Secondi seconds at 10 frames a second, with no frames.</summary>
    Private Shared Function Avi(ByVal Secondi As Integer) As Byte()
        Dim Flusso As New MemoryStream(), Scrivi As New BinaryWriter(Flusso)
        Scrivi.Write("RIFF".ToCharArray()) : Scrivi.Write(4 + 76 + 12) : Scrivi.Write("AVI LIST".ToCharArray())
        Scrivi.Write(4 + 64) : Scrivi.Write("hdrlavih".ToCharArray()) : Scrivi.Write(56)
        For Each Valore As Integer In {100000, 0, 0, 0, Secondi * 10, 0, 0, 0, 400, 300, 0, 0, 0, 0}
            Scrivi.Write(Valore)
        Next
        Scrivi.Write("LIST".ToCharArray()) : Scrivi.Write(4) : Scrivi.Write("movi".ToCharArray())
        Return Flusso.ToArray()
    End Function

    ''' <summary>A key pressed and released, through the program's message filter as the hooks see it.</summary>
    Private Shared Sub Tasto(ByVal Chiave As Keys)
        For Each Messaggio As Integer In {&H100, &H101}
            Application.FilterMessage(Message.Create(IntPtr.Zero, Messaggio, New IntPtr(Chiave), IntPtr.Zero))
        Next
        Pompa(50)
    End Sub

    ''' <summary>A real left click in the middle of C.</summary>
    Private Shared Sub Clic(ByVal C As Control)
        Dim Punto As Point = C.PointToScreen(New Point(C.Width \ 2, C.Height \ 2))
        Process.Start("xdotool", "mousemove " & Punto.X & " " & Punto.Y & " click 1").WaitForExit()
        Pompa(200)
    End Sub

    Private Shared Function Campo(ByVal Oggetto As Object, ByVal Nome As String) As Object
        Return Oggetto.GetType().GetField(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Oggetto)
    End Function

    Private Shared Function Pagina(ByVal Libro As FormLibro, ByVal Etichetta As String) As Boolean
        Return Attendi(Function() Libro.LabelNumeroPagina.Text = Etichetta)
    End Function

    Private Shared Function Lettura() As FormLettura
        Return CreaLibro.My.MyProject.Forms.FormLettura
    End Function

    ''' <summary>Whether characters Inizio..Inizio+Quanti carry the highlight of Modo.</summary>
    Private Shared Function Evidenziata(ByVal Modo As Integer, ByVal Inizio As Integer, ByVal Quanti As Integer) As Boolean
        Dim Testo As RichTextBox = Lettura().RichTextBoxLettura
        If Modo = 1 Then ' the box keeps the background colour of the last selection
            Return Testo.SelectionBackColor = Impostazioni.ColorePerEvidenziareSfondo AndAlso Testo.SelectionStart <= Inizio AndAlso Testo.SelectionStart + Testo.SelectionLength >= Inizio + Quanti
        End If
        Return Enumerable.Range(Inizio, Quanti).All(Function(i)
                                                        Testo.Select(i, 1)
                                                        Return If(Modo = 0, Testo.SelectionColor = Impostazioni.ColoreEvidenziaParole, Testo.SelectionFont.Underline)
                                                    End Function)
    End Function

    <Fact>
    Public Sub LePagineGiranoConPulsantiETasti()
        SulloSchermo(Sub()
                         Dim Libro As FormLibro = ApriLibro()
                         Clic(Libro.ButtonLeggi)
                         Assert.True(Attendi(Function() Lettura().Visible))
                         Tasto(Keys.A)
                         Assert.True(Pagina(Libro, "pagg. 2 - 3"))
                         Assert.True(Attendi(Function() Not Lettura().Visible), "a page turn stops the reading")
                         Clic(Libro.ButtonAvantiPagina)
                         Assert.True(Pagina(Libro, "pagg. 4 - 5"))
                         Tasto(Keys.A)
                         Pompa(700)
                         Assert.Equal("4", Libro.AxShockwaveFlash1.GetVariable("PaginaCorrente"))
                         Tasto(Keys.I)
                         Assert.True(Pagina(Libro, "pagg. 2 - 3"))
                         Clic(Libro.ButtonIndietroPagina)
                         Assert.True(Pagina(Libro, "pag. 1"))
                         For Each Primo As Action In {Sub() Tasto(Keys.P), Sub() Tasto(Keys.Up), Sub() Clic(Libro.ButtonPrimaPagina)}
                             Tasto(Keys.A)
                             Assert.True(Pagina(Libro, "pagg. 2 - 3"))
                             Primo()
                             Assert.True(Pagina(Libro, "pag. 1"))
                         Next
                     End Sub)
    End Sub

    <Fact>
    Public Sub LeggiSuonaOLeggeFermaEScorre()
        SulloSchermo(Sub()
                         Dim Libro As FormLibro = ApriLibro()
                         Tasto(Keys.L)
                         Assert.True(Attendi(Function() Lettura().Visible))
                         Assert.Equal("L'orso dorme sul tetto", Lettura().RichTextBoxLettura.Text.Trim())
                         Tasto(Keys.L)
                         Assert.True(Attendi(Function() Not Lettura().Visible), "a second Leggi stops")
                         Tasto(Keys.A)
                         Assert.True(Pagina(Libro, "pagg. 2 - 3"))
                         Clic(Libro.ButtonLeggi)
                         Assert.EndsWith("Prova_audio\verso.wav", CStr(Campo(Libro, "Suono").FileName))
                         Pompa(500)
                         Assert.False(Lettura().Visible, "a page with a sound is not read")
                         Tasto(Keys.L)
                         Dim Testo As RichTextBox = Lettura().RichTextBoxLettura
                         Assert.True(Attendi(Function() Lettura().Visible))
                         Assert.StartsWith("riga1" & vbLf, Testo.Text)
                         Dim Riga25 As Integer = Testo.Text.IndexOf("riga25")
                         Assert.True(Attendi(Function() Evidenziata(0, Riga25, 6), 8000))
                         Assert.True(Testo.GetPositionFromCharIndex(0).Y < 0, "the box has scrolled")
                         Assert.InRange(Testo.GetPositionFromCharIndex(Riga25).Y, 0, Testo.ClientSize.Height)
                     End Sub)
    End Sub

    <Theory, InlineData(0, False), InlineData(0, True), InlineData(1, False), InlineData(1, True), InlineData(2, False), InlineData(2, True)>
    Public Sub LeggendoEvidenziaOgniParola(ByVal Modo As Integer, ByVal Mantieni As Boolean)
        SulloSchermo(Sub()
                         Impostazioni.ModalitaEvidenziare = Modo
                         Impostazioni.MantieniEvidenziatoDuranteLettura = Mantieni
                         ApriLibro()
                         Tasto(Keys.L)
                         Assert.True(Attendi(Function() Evidenziata(Modo, 2, 4)), "orso")
                         Assert.Equal(Mantieni, Evidenziata(Modo, 0, 1))
                         Assert.True(Attendi(Function() Not Lettura().Visible))
                         Assert.False(Evidenziata(Modo, 2, 4), "the end restores the text")
                     End Sub)
    End Sub

    <Fact>
    Public Sub UnEventoDiFraseEvidenziaFinoAlloSpazio()
        SulloSchermo(Sub()
                         Dim Libro As FormLibro = ApriLibro()
                         Campo(Libro, "_VoceChantTTS").SetNumberProperty(44, 4) ' CNPEventType: sentences
                         Tasto(Keys.L)
                         Assert.True(Attendi(Function() Evidenziata(0, 0, 6)), "L'orso")
                         Assert.False(Evidenziata(0, 6, 2))
                     End Sub)
    End Sub

    <Fact>
    Public Sub SeLaPaginaScelteEVuotaLeggeLAltra()
        SulloSchermo(Sub()
                         Dim Libro As FormLibro = ApriLibro()
                         Tasto(Keys.A)
                         Tasto(Keys.A)
                         Assert.True(Pagina(Libro, "pagg. 4 - 5"))
                         Tasto(Keys.L)
                         Assert.True(Attendi(Function() Lettura().Visible))
                         Assert.True(Attendi(Function() Not Lettura().Visible))
                         Tasto(Keys.L) ' page 5 has no row: page 4 again
                         Assert.True(Attendi(Function() Lettura().Visible))
                         Assert.Equal("La fine", Lettura().RichTextBoxLettura.Text.Trim())
                     End Sub)
    End Sub

    ''' <summary>The open video's graph state (0 stopped, 1 paused, 2 running) and volume.</summary>
    Private Shared Function Grafo(ByVal Video As FormVideo, ByRef Volume As Integer) As Integer
        Dim Stato As Integer, Filtro As Object = Campo(Video, "graphBuilder")
        Filtro.GetState(0, Stato)
        Filtro.get_Volume(Volume)
        Return Stato
    End Function

    <Fact>
    Public Sub IlVideoSiApreDoveCEESiComanda()
        SulloSchermo(Sub()
                         Dim Libro As FormLibro = ApriLibro()
                         Dim Volume As Integer
                         Tasto(Keys.A)
                         Assert.True(Pagina(Libro, "pagg. 2 - 3"))
                         Assert.False(Libro.ButtonVideo.Visible)
                         Tasto(Keys.A)
                         Assert.True(Attendi(Function() Libro.ButtonVideo.Visible))
                         Clic(Libro.ButtonVideo)
                         Dim Video As FormVideo = Aperta(Of FormVideo)()
                         Assert.EndsWith("Prova_video\film.avi", ModuloImpostazioni.NomeFileVideo)
                         Assert.False(Libro.Enabled)
                         Assert.Equal(2, Grafo(Video, Volume))
                         Tasto(Keys.P)
                         Assert.Equal(1, Grafo(Video, Volume))
                         Tasto(Keys.P)
                         Assert.Equal(2, Grafo(Video, Volume))
                         Dim Livello As Integer = Video.HScrollBarAudio.Value
                         Tasto(Keys.Subtract)
                         Grafo(Video, Volume)
                         Assert.Equal(Livello - 200, Volume)
                         Tasto(Keys.A) ' mute, and the book does not turn
                         Grafo(Video, Volume)
                         Assert.Equal(-10000, Volume)
                         Tasto(Keys.A)
                         Video.HScrollBarAudio.Value = -1000
                         Tasto(Keys.Add)
                         Grafo(Video, Volume)
                         Assert.Equal(-800, Volume)
                         Tasto(Keys.D)
                         Assert.Equal(New Size(400, 300), Video.ClientSize)
                         Dim Intero As Integer
                         Tasto(Keys.F)
                         Campo(Video, "graphBuilder").get_FullScreenMode(Intero)
                         Assert.Equal(-1, Intero)
                         Tasto(Keys.Escape)
                         Campo(Video, "graphBuilder").get_FullScreenMode(Intero)
                         Assert.Equal(0, Intero)
                         Dim Primo As Object = Campo(Video, "graphBuilder")
                         Tasto(Keys.I)
                         Assert.NotSame(Primo, Campo(Video, "graphBuilder"))
                         Assert.Equal(2, Grafo(Video, Volume))
                         Assert.Equal("pagg. 4 - 5", Libro.LabelNumeroPagina.Text)
                         Clic(Video.ButtonChiudi)
                         Assert.True(Attendi(Function() Aperta(Of FormVideo)() Is Nothing AndAlso Libro.Enabled))
                         Tasto(Keys.I)
                         Assert.True(Pagina(Libro, "pagg. 2 - 3"), "the keyboard is back")
                     End Sub)
    End Sub

    <Fact>
    Public Sub IlVideoRicordaIlPostoEFinisceDaSolo()
        SulloSchermo(Sub()
                         Dim Libro As FormLibro = ApriLibro(3)
                         Tasto(Keys.A)
                         Tasto(Keys.A)
                         Assert.True(Attendi(Function() Libro.ButtonVideo.Visible))
                         Tasto(Keys.V)
                         Assert.True(Attendi(Function() Aperta(Of FormVideo)() IsNot Nothing))
                         Aperta(Of FormVideo)().SetBounds(100, 120, 500, 400)
                         Dim Posto As Rectangle = Aperta(Of FormVideo)().Bounds
                         Assert.True(Attendi(Function() Aperta(Of FormVideo)() Is Nothing, 10000), "the clip ends")
                         Tasto(Keys.V)
                         Assert.True(Attendi(Function() Aperta(Of FormVideo)() IsNot Nothing))
                         Assert.Equal(Posto, Aperta(Of FormVideo)().Bounds)
                         Tasto(Keys.C)
                         Assert.True(Attendi(Function() Aperta(Of FormVideo)() Is Nothing))
                     End Sub)
    End Sub

    <Fact>
    Public Sub LaScansionePassoPassoSaltaINascostiEInvioAgisce()
        SulloSchermo(Sub()
                         Impostazioni.ModalitaInput = 1
                         Impostazioni.ScansioneProfiloPulsante = True
                         Impostazioni.UtilizzaSintesiVocale = False
                         Dim Libro As FormLibro = ApriLibro()
                         Dim Cornici As TableLayoutPanel() = {Libro.TableLayoutPanelPrimaPagina, Libro.TableLayoutPanelPaginaPrecedente, Libro.TableLayoutPanelPaginaSuccessiva, Libro.TableLayoutPanelEsci, Libro.TableLayoutPanelBiblioteca}
                         For Giro As Integer = 0 To 6 ' Leggi and Video are hidden: five stops, then round again
                             Dim Qui As TableLayoutPanel = Cornici(Giro Mod 5)
                             Assert.True(Cornici.All(Function(c) (c.BackColor = Impostazioni.ColoreScansione) = (c Is Qui)), Qui.Name)
                             Tasto(Keys.Space)
                         Next
                         Assert.Equal(Impostazioni.ColoreScansione, Libro.TableLayoutPanelPaginaSuccessiva.BackColor)
                         Tasto(Keys.Enter)
                         Assert.True(Pagina(Libro, "pagg. 2 - 3"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub LaScansioneAutomaticaAgisceConSpazio()
        SulloSchermo(Sub()
                         Impostazioni.ModalitaInput = 2
                         Impostazioni.VelocitaScansione = 1
                         Dim Libro As FormLibro = ApriLibro()
                         Assert.True(Attendi(Function() Libro.ButtonAvantiPagina.BackColor = Impostazioni.ColoreScansione))
                         Tasto(Keys.Space)
                         Assert.True(Pagina(Libro, "pagg. 2 - 3"))
                     End Sub)
    End Sub

    ''' <summary>Opens the book again, runs Azione and checks that the book closed and T opened.</summary>
    Private Shared Sub Esce(Of T As Form)(ByVal Azione As Action(Of FormLibro))
        Dim Libro As FormLibro = Mostra()
        Azione(Libro)
        Assert.True(Attendi(Function() Libro.IsDisposed AndAlso Aperta(Of T)() IsNot Nothing), GetType(T).Name)
        Aperta(Of T)().Close()
        Pompa()
    End Sub

    <Fact>
    Public Sub EsciEBibliotecaLascianoIlLibro()
        SulloSchermo(Sub()
                         ApriLibro().Close()
                         Esce(Of FormAvvio)(Sub(l) Tasto(Keys.E))
                         Esce(Of FormBiblioteca)(Sub(l) Tasto(Keys.B))
                         Esce(Of FormAvvio)(Sub(l) Clic(l.ButtonEsci))
                         Esce(Of FormBiblioteca)(Sub(l) Clic(l.ButtonBiblioteca))
                         Esce(Of FormAvvio)(Sub(l)
                                                Tasto(Keys.A)
                                                Tasto(Keys.A)
                                                Assert.True(Attendi(Function() l.ButtonVideo.Visible))
                                                Tasto(Keys.V)
                                                Assert.True(Attendi(Function() Aperta(Of FormVideo)() IsNot Nothing))
                                                Tasto(Keys.Escape) ' closes the video first
                                                Assert.True(Aperta(Of FormVideo)() Is Nothing AndAlso l.Visible)
                                                Tasto(Keys.Escape)
                                            End Sub)
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub
End Class
