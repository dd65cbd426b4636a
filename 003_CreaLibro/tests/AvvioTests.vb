''' <summary>The start screen (FormAvvio) and its menu, as the program opens them.</summary>
<Collection("Schermo")>
Public Class AvvioTests
    ''' <summary>
    ''' The settings object these tests read and change; SulloSchermo resets it before each test
    ''' body, so a value set inside one test does not reach the next.
    ''' </summary>
    Private Shared ReadOnly Impostazioni As CreaLibro.My.MySettings = CreaLibro.My.MySettings.Default

    ''' <summary>Shows the start screen as the program does; the first time, its two messages are answered.</summary>
    Private Shared Function Avvia(Optional ByVal PrimaVolta As Boolean = True) As FormAvvio
        ' Guardia_Tick answers modal dialogs in the order they open, so the two OK answers are
        ' queued before the form is shown. Without them each message would stay open 3 s, be
        ' cancelled and land in DialoghiInattesi. On a later opening nothing is queued, so any
        ' message that does appear is recorded there.
        If PrimaVolta Then Rispondi(Premi(DialogResult.OK), Premi(DialogResult.OK))
        ' Uses the program's default form instance, which belongs to the test's UI thread, just as
        ' the program opens it.
        CreaLibro.My.MyProject.Forms.FormAvvio.Show()
        Assert.True(Attendi(Function() Aperta(Of FormAvvio)() IsNot Nothing))
        ' An extra 300 ms of pumping lets the form's start-up work settle before callers check the
        ' highlight or click.
        Pompa()
        Return Aperta(Of FormAvvio)()
    End Function

    ''' <summary>1, 2 or 3 for the highlighted library, reading room or exit item; 0 for none.</summary>
    Private Shared Function Evidenziato(ByVal A As FormAvvio) As Integer
        ' Which controls carry the highlight depends on ScansioneProfiloPulsante: the table panels
        ' when it is true, the buttons otherwise.
        Dim Elementi As Control() = If(Impostazioni.ScansioneProfiloPulsante,
            New Control() {A.TableLayoutPanelBiblioteca, A.TableLayoutPanelSalaLettura, A.TableLayoutPanelEsci},
            New Control() {A.ButtonBiblioteca, A.ButtonVaLibro, A.ButtonEsci})
        ' FindIndex gives -1 when no control has the scan colour, so adding one maps "none" to 0
        ' and the items to 1..3. For example, a highlighted exit item sits at index 2 and returns
        ' 3.
        Return Array.FindIndex(Elementi, Function(c) c.BackColor = Impostazioni.ColoreScansione) + 1
    End Function

    <Fact>
    Public Sub LaPrimaAperturaCopiaArchivioEBibliotecaLaSecondaNo()
        SulloSchermo(Sub()
                         Avvia()
                         Assert.True(File.Exists(ModuloImpostazioni.NomeFileBiblioteca))
                         Assert.True(Directory.Exists(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente))
                         Assert.Empty(DialoghiInattesi)
                         Dim Prima As New Date(2001, 1, 1)
                         ' The library file is backdated so that any copy made on the next opening
                         ' would give it a newer write time.
                         File.SetLastWriteTime(ModuloImpostazioni.NomeFileBiblioteca, Prima)
                         ChiudiTutto()
                         Avvia(False)
                         ' An unchanged write time shows that the second opening left the existing
                         ' library file alone.
                         Assert.Equal(Prima, File.GetLastWriteTime(ModuloImpostazioni.NomeFileBiblioteca))
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ConIlMouseLaSalaDiLetturaApreLaBibliotecaSenzaLibroInUsoEVuotaSiTornaIndietro()
        SulloSchermo(Sub()
                         Dim A As FormAvvio = Avvia()
                         Clic(A.ButtonVaLibro)
                         Assert.True(Attendi(Function() Aperta(Of FormBiblioteca)() IsNot Nothing))
                         ' Opening the library disposes the start screen instead of hiding it.
                         Assert.True(A.IsDisposed)
                         ' Queued before the click because leaving an empty library opens one
                         ' modal message, which is answered with OK.
                         Rispondi(Premi(DialogResult.OK))
                         Clic(Aperta(Of FormBiblioteca)().PictureBoxEsci) ' the list is empty: no book to load
                         ' Both conditions are checked together: the start screen is back and the
                         ' library is closed.
                         Assert.True(Attendi(Function() Aperta(Of FormAvvio)() IsNot Nothing AndAlso Aperta(Of FormBiblioteca)() Is Nothing))
                     End Sub)
    End Sub

    <Theory>
    <InlineData(Keys.B)>
    <InlineData(Keys.L)>
    Public Sub ITastiBeLApronoLaBiblioteca(ByVal Chiave As Keys)
        SulloSchermo(Sub()
                         Dim A As FormAvvio = Avvia()
                         Tasto(Chiave)
                         Assert.True(Attendi(Function() Aperta(Of FormBiblioteca)() IsNot Nothing))
                     End Sub)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub LaScansioneAPassiVa2_3_1EInvioConferma(ByVal ProfiloPulsante As Boolean)
        SulloSchermo(Sub()
                         Impostazioni.ModalitaInput = 1
                         Impostazioni.ScansioneProfiloPulsante = ProfiloPulsante
                         Dim A As FormAvvio = Avvia()
                         ' Step scanning starts on the reading room (2); Space moves to exit (3)
                         ' and then wraps to the library (1), so the Enter that follows confirms
                         ' the library.
                         Assert.Equal(2, Evidenziato(A))
                         Tasto(Keys.Space)
                         Assert.Equal(3, Evidenziato(A))
                         Tasto(Keys.Space)
                         Assert.Equal(1, Evidenziato(A))
                         Tasto(Keys.Enter)
                         Assert.True(Attendi(Function() Aperta(Of FormBiblioteca)() IsNot Nothing))
                     End Sub)
    End Sub

    <Fact>
    Public Sub LaScansioneTemporizzataAvanzaDaSolaESpazioConferma()
        SulloSchermo(Sub()
                         Impostazioni.ModalitaInput = 2
                         Impostazioni.VelocitaScansione = 2
                         Dim A As FormAvvio = Avvia()
                         ' In the timed mode the highlight moves with no key pressed; each Attendi
                         ' gives one step up to 5 s.
                         Assert.True(Attendi(Function() Evidenziato(A) = 3))
                         Assert.True(Attendi(Function() Evidenziato(A) = 1))
                         Tasto(Keys.Space)
                         Assert.True(Attendi(Function() Aperta(Of FormBiblioteca)() IsNot Nothing))
                     End Sub)
    End Sub

    ''' <summary>E ends the program: it runs in a process of its own, on a user folder already set up.</summary>
    <Fact>
    Public Sub IlTastoEChiudeIlProgramma()
        ' Runs the real program in a separate mono process whose HOME is a new folder, with the
        ' CreaLibro folders and a copy of libri.mdb already placed under it.
        Dim Casa As String = Path.Combine(Path.GetTempPath(), "casa_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Casa, "CreaLibro", "DB_Libri"))
        Directory.CreateDirectory(Path.Combine(Casa, "CreaLibro", "Biblioteca"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "libri.mdb"), Path.Combine(Casa, "CreaLibro", "Biblioteca", "libri.mdb"))
        Dim Avvio As New ProcessStartInfo("mono", """" & GetType(FormAvvio).Assembly.Location & """") With {.UseShellExecute = False}
        Avvio.EnvironmentVariables("HOME") = Casa
        Using Programma As Process = Process.Start(Avvio)
            ' Six seconds for start-up; the program must still be running here, so that the E key,
            ' and not a crash, is what ends it.
            Threading.Thread.Sleep(6000)
            Assert.False(Programma.HasExited)
            ' A separate process cannot be reached through Application.FilterMessage as Tasto
            ' does, so xdotool types a real e after moving the pointer.
            Process.Start("xdotool", "mousemove 200 200 key e").WaitForExit()
            Dim Uscito As Boolean = Programma.WaitForExit(5000)
            ' A program that ignored the key is killed before the assertion fails, so it does not
            ' outlive the test.
            If Not Uscito Then Programma.Kill()
            Assert.True(Uscito)
        End Using
    End Sub

    <Fact>
    Public Sub ConfigurazioniSalvaCioCheLAvvioMostraPoi()
        SulloSchermo(Sub()
                         Dim A As FormAvvio = Avvia()
                         A.ConfigurazioniToolStripMenuItem.PerformClick()
                         Dim C As FormConfigurazioni = Nothing
                         Assert.True(Attendi(Function()
                                                 C = Aperta(Of FormConfigurazioni)()
                                                 Return C IsNot Nothing
                                             End Function))
                         ' The configuration form edits this same settings object, so the changes
                         ' below go straight into what ButtonSalva saves.
                         Assert.Same(Impostazioni, C.PropertyGridImpostazioni.SelectedObject)
                         Impostazioni.ModalitaInput = 1
                         Impostazioni.ColoreScansione = Color.Green
                         C.ButtonSalva.PerformClick()
                         ' Reload drops the in-memory values and reads back what was saved, so the
                         ' assertions check the stored settings.
                         Impostazioni.Reload()
                         Assert.Equal(1, Impostazioni.ModalitaInput)
                         Assert.Equal(Color.Green, Impostazioni.ColoreScansione)
                         ' A setting left as it was keeps its value through the save.
                         Assert.Equal(Color.White, Impostazioni.ColoreSfondoTesto)
                         Dim Nuova As FormAvvio = Nothing
                         ' After saving, a new start screen is expected, and its highlight again
                         ' starts on item 2.
                         Assert.True(Attendi(Function()
                                                 Nuova = Aperta(Of FormAvvio)()
                                                 Return Nuova IsNot Nothing
                                             End Function))
                         Pompa()
                         Assert.Equal(2, Evidenziato(Nuova))
                     End Sub)
    End Sub

    <Fact>
    Public Sub GestioneLibriElencaILibriDellaBiblioteca()
        SulloSchermo(Sub()
                         Dim A As FormAvvio = Avvia()
                         ' Points the table adapter at the library file copied by Avvia, so the
                         ' row below goes into the same file the form reads.
                         Impostazioni.RunTimeLibriConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & ModuloImpostazioni.NomeFileBiblioteca
                         Dim Elenco As New GestioneLibriDataSet
                         Dim Copertina As New IO.MemoryStream
                         ' An 8x8 PNG gives the row's cover column real image bytes.
                         Call New Bitmap(8, 8).Save(Copertina, Imaging.ImageFormat.Png)
                         Elenco.elenco_libri.Addelenco_libriRow("Il gatto", False, "Il_gatt_1", Copertina.ToArray())
                         ' Update writes the added row into the library file, so the form, loading
                         ' its own data, finds exactly one book.
                         Call New GestioneLibriDataSetTableAdapters.elenco_libriTableAdapter().Update(Elenco.elenco_libri)
                         A.GestioneLibriToolStripMenuItem.PerformClick()
                         Dim G As FormGestioneElencoLibri = Nothing
                         Assert.True(Attendi(Function()
                                                 G = Aperta(Of FormGestioneElencoLibri)()
                                                 Return G IsNot Nothing
                                             End Function))
                         Pompa()
                         Assert.Equal(1, G.Elenco_libriBindingSource.Count)
                         Assert.Equal("Il gatto", G.Elenco_libriBindingSource(0)("Titolo libro"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub AboutApreEChiudeLeInformazioni()
        SulloSchermo(Sub()
                         Dim A As FormAvvio = Avvia()
                         Dim Vista As Boolean = False
                         ' The answer runs from Guardia_Tick while the dialog is modal. It records
                         ' the dialog's type and closes it with the dialog's own button.
                         ' PerformClick returns only after the dialog closes, so Vista is already
                         ' set when it is checked.
                         Rispondi(Sub(f)
                                      Vista = TypeOf f Is FormInformazioni
                                      CType(f, FormInformazioni).PulsanteChiudiConfigurazione.PerformClick()
                                  End Sub)
                         A.AboutToolStripMenuItem.PerformClick()
                         Assert.True(Vista)
                         Assert.Null(Aperta(Of FormInformazioni)())
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub
End Class
