Imports System.Reflection
Imports System.Xml.Linq
Imports Chant.SpeechKit
Imports NSpeechKitX64Lib

''' <summary>The library screen (FormBiblioteca) opened from the start screen, with books made as the
''' book list makes them (book N is libroN.mdb with cover N.png), and driven by real keys and clicks.</summary>
<Collection("Schermo")>
Public Class BibliotecaTests
    ''' <summary>
    ''' Every call returns the program's default settings instance, so values a test sets here are
    ''' the same ones the forms read when they load.
    ''' </summary>
    Private Shared ReadOnly Property Impostazioni As CreaLibro.My.MySettings = CreaLibro.My.MySettings.Default

    ''' <summary>Adds a book with Pagine pages to the library list, its database and its cover.</summary>
    Private Shared Sub Libro(Titolo As String, Pagine As Integer)
        Dim Elenco As New GestioneLibriDataSet, Adattatore As New GestioneLibriDataSetTableAdapters.elenco_libriTableAdapter
        ' Points the library list's table adapter at the library database file before the first
        ' Fill below.
        Impostazioni.RunTimeLibriConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & ModuloImpostazioni.NomeFileBiblioteca
        ' The list is read first so that its row count includes every book already added by
        ' earlier calls.
        Adattatore.Fill(Elenco.elenco_libri)
        ' The new ID is the row count plus one, which matches the stored ID only while rows are
        ' numbered 1..N with no gaps, as in a library built only by this helper: with two books
        ' already listed, the next one becomes libro3 with cover 3.png.
        Dim ID = Elenco.elenco_libri.Count + 1, Nome = "libro" & ID
        ' The row is listed in the library (True), uses libroN as its folder and database name,
        ' and has no cover bytes.
        Elenco.elenco_libri.Addelenco_libriRow(Titolo, True, Nome, Nothing)
        Adattatore.Update(Elenco.elenco_libri)
        ' Copies the program's empty template database as libroN.mdb; File.Copy throws if that
        ' file already exists.
        File.Copy(Path.Combine(CreaLibro.My.MyProject.Application.Info.DirectoryPath, "ModelloLibro.mdb"), ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & Nome & ".mdb")
        Dim Fogli As New LibroInUsoDataSet
        ' Switches the page adapter's connection to the new book's database before the page table
        ' adapter below is created.
        Impostazioni.RunTimeLibroInUsoConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & Nome & ".mdb"
        For p = 1 To Pagine
            ' Pages are numbered from 1 as Short, titled "pagina p", with no image and empty video
            ' and audio names.
            Fogli.libri.AddlibriRow(CShort(p), "pagina " & p, Nothing, "", "")
        Next
        Call New LibroInUsoDataSetTableAdapters.libriTableAdapter().Update(Fogli.libri)
        ' CreateDirectory does nothing if the cover folder already exists.
        Directory.CreateDirectory(ModuloImpostazioni.NomeCartellaCopertine)
        Using Copertina As New Bitmap(60, 80)
            ' Each cover is named by its ID, such as 2.png, which is the name the grid reports in
            ' FileName when that book is chosen.
            Copertina.Save(ModuloImpostazioni.NomeCartellaCopertine & ID & ".png", Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>Starts on the start screen, makes one book per title (book N has N+1 pages) and opens
    ''' the library with key B.</summary>
    Private Shared Function Apri(ParamArray Titoli() As String) As FormBiblioteca
        ' Both OK answers are registered before the start screen is shown, so they are in place
        ' before any dialog it opens.
        Rispondi(Premi(DialogResult.OK), Premi(DialogResult.OK))
        CreaLibro.My.MyProject.Forms.FormAvvio.Show()
        Assert.True(Attendi(Function() Aperta(Of FormAvvio)() IsNot Nothing))
        Pompa()
        ' Title i is 0-based, so it gets i+2 pages; for example "Due" becomes libro2 with 3 pages,
        ' which is what LibroAperto("libro2", 3) expects.
        For i = 0 To Titoli.Length - 1
            Libro(Titoli(i), i + 2)
        Next
        Tasto(Aperta(Of FormAvvio)(), "b")
        ' The wait checks both that the library is open and that the start screen has closed, so
        ' it covers the whole hand-over between the two forms.
        Assert.True(Attendi(Function() Aperta(Of FormBiblioteca)() IsNot Nothing AndAlso Aperta(Of FormAvvio)() Is Nothing))
        Pompa(500)
        Return Aperta(Of FormBiblioteca)()
    End Function

    ''' <summary>A real key press (xdotool) with the pointer over the form, so its window gets it.</summary>
    Private Shared Sub Tasto(Finestra As Form, Nome As String)
        ' The point (5, 5) in client coordinates is converted to screen coordinates, so the
        ' pointer lands inside the form and not on its border.
        Dim p = Finestra.PointToScreen(New Point(5, 5))
        ' WaitForExit makes sure the key has been sent before the form's messages are pumped.
        Process.Start("xdotool", $"mousemove {p.X} {p.Y} key {Nome}").WaitForExit()
        Pompa(300)
    End Sub

    ''' <summary>Waits for the reading room, then checks the book in use, its page count and libro.xml.</summary>
    Private Shared Sub LibroAperto(Nome As String, Pagine As Integer)
        ' Both forms are checked so that the wait ends only after the library has handed over to
        ' the reading room.
        Assert.True(Attendi(Function() Aperta(Of FormLibro)() IsNot Nothing AndAlso Aperta(Of FormBiblioteca)() Is Nothing))
        Assert.Equal(Nome, Impostazioni.LibroInUso)
        Assert.Equal(Pagine, Impostazioni.QuantePagineLibroCorrente)
        ' The XML file is reread from disk, so the check sees what the program actually wrote
        ' there and not any value kept in memory.
        Dim Xml = XElement.Parse(File.ReadAllText(ModuloImpostazioni.NomeFileXML))
        Assert.Equal(Pagine.ToString(), Xml.@pagine)
        ' The cartella attribute only has to contain the book name, not be equal to it.
        Assert.Contains(Nome, Xml.@cartella)
    End Sub

    ''' <summary>The text lengths of the titles read so far (the done events of the speech stand-in).</summary>
    Private Shared Function Letti(f As FormBiblioteca) As List(Of Integer)
        ' The property is non-public, so it is read by reflection; GetProperty returns Nothing if
        ' the name does not match, and the call then fails.
        Dim Voce = CType(GetType(FormBiblioteca).GetProperty("VoceChantTTS", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), NChantTTS)
        ' Walks every recorded speech event, keeps only the done callbacks and returns their
        ' positions, which the tests compare with the lengths of the titles read.
        Return Enumerable.Range(0, Voce.GetResourceCount(ChantSpeechResource.CSRTTSEvent, 0)).Select(Function(i) Voce.GetChantTTSEvent(i)).
            Where(Function(e) e.ChantCallback = ChantCallback.CCTTSDone).Select(Function(e) e.Position).ToList()
    End Function

    <Fact>
    Public Sub SiApreConCopertineGrigliaEColoriDelleImpostazioniEConEscTornaAllAvvio()
        SulloSchermo(Sub()
                         Impostazioni.NumeroRigheLibreria = 3
                         Impostazioni.NumeroColonneLibreria = 5
                         Dim f = Apri("Il gatto", "Il cane")
                         Dim Griglia = f.AxImageKitThumbAnteprimaLibri
                         Assert.Equal({3, 5}, {Griglia.RowCount, Griglia.ColCount})
                         ' The three settings colours are compared in order with the grid's colour
                         ' for the selected cover, its colour for unselected covers and its
                         ' background colour.
                         Assert.Equal({Impostazioni.LibroSelezionato, Impostazioni.ColoreSfondoLibreria, Impostazioni.ColoreSeparatoriLibreria}, {Griglia.ForeColorDown, Griglia.ForeColorUp, Griglia.BackColor})
                         Assert.NotNull(f.PanelSfondoBiblioteca.BackgroundImage)
                         Assert.NotNull(f.TableLayoutPanelGraficaSfondo.BackgroundImage)
                         ' On opening, the first book's cover is the one selected.
                         Assert.Equal("1.png", Griglia.FileName)
                         Tasto(f, "Escape")
                         Assert.True(Attendi(Function() Aperta(Of FormAvvio)() IsNot Nothing AndAlso Aperta(Of FormBiblioteca)() Is Nothing))
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub IlClicSceglieUnaCopertinaNeLeggeIlTitoloUnaVoltaEEsciTornaAllAvvio()
        SulloSchermo(Sub()
                         Dim f = Apri("Il gatto", "La volpe rossa")
                         ' Opening the library reads the selected title once, before any click.
                         Assert.True(Attendi(Function() Letti(f).Count = 1))
                         ' The point at 3/8 of the width and 1/4 of the height is on the second
                         ' cover, which the next assertion confirms.
                         Clic(f.AxImageKitThumbAnteprimaLibri, 3 / 8, 1 / 4)
                         Assert.Equal("2.png", f.AxImageKitThumbAnteprimaLibri.FileName)
                         Assert.True(Attendi(Function() Letti(f).Count = 2))
                         ' Each done position equals the length of the title that was read: 8 for
                         ' "Il gatto" and 14 for "La volpe rossa".
                         Assert.Equal({"Il gatto".Length, "La volpe rossa".Length}, Letti(f))
                         ' Clicking the cover that is already chosen must not read its title
                         ' again, so the count stays at 2 after the wait.
                         Clic(f.AxImageKitThumbAnteprimaLibri, 3 / 8, 1 / 4)
                         Pompa(1500)
                         Assert.Equal(2, Letti(f).Count)
                         Clic(f.PictureBoxEsci)
                         Assert.True(Attendi(Function() Aperta(Of FormAvvio)() IsNot Nothing AndAlso Aperta(Of FormBiblioteca)() Is Nothing))
                         ' The last book chosen becomes the book in use even when the user leaves
                         ' with Esci instead of opening it.
                         Assert.Equal("libro2", Impostazioni.LibroInUso)
                     End Sub)
    End Sub

    <Fact>
    Public Sub LeFrecceSpostanoLaSceltaELApreIlLibro()
        SulloSchermo(Sub()
                         Dim f = Apri("Uno", "Due", "Tre")
                         Tasto(f, "Right")
                         Tasto(f, "Right")
                         Tasto(f, "Left")
                         ' Starting from cover 1, Right, Right and Left go 1→2→3→2.
                         Assert.Equal("2.png", f.AxImageKitThumbAnteprimaLibri.FileName)
                         Tasto(f, "l")
                         LibroAperto("libro2", 3)
                     End Sub)
    End Sub

    <Fact>
    Public Sub InScansioneManualeSpazioAvanzaERicominciaEInvioApre()
        SulloSchermo(Sub()
                         Impostazioni.ModalitaInput = 1
                         Dim f = Apri("Uno", "Due", "Tre")
                         ' In this input mode the go-to-book picture is hidden and the selection
                         ' uses the scanning colour.
                         Assert.False(f.PictureBoxVaiLibro.Visible)
                         Assert.Equal(Impostazioni.ColoreScansione, f.AxImageKitThumbAnteprimaLibri.ForeColorDown)
                         Dim Visti As New List(Of String)
                         For i = 1 To 4
                             Tasto(f, "space")
                             Visti.Add(f.AxImageKitThumbAnteprimaLibri.FileName)
                         Next
                         ' Each space moves the selection one step and wraps after the last cover:
                         ' with three books, starting at cover 1, the steps are 2, 3, 1, 2.
                         Assert.Equal({"2.png", "3.png", "1.png", "2.png"}, Visti)
                         Tasto(f, "Return")
                         LibroAperto("libro2", 3)
                     End Sub)
    End Sub

    <Fact>
    Public Sub InScansioneAutomaticaLaSceltaAvanzaDaSolaESpazioApre()
        SulloSchermo(Sub()
                         Impostazioni.ModalitaInput = 2
                         ' A scanning speed of 1 gives a timer interval of 250.
                         Impostazioni.VelocitaScansione = 1
                         Dim f = Apri("Uno", "Due")
                         Dim Griglia = f.AxImageKitThumbAnteprimaLibri
                         Assert.Equal(250, f.TimerScansioneAutomatica.Interval)
                         ' With two books the automatic scan reaches cover 2 and then wraps back
                         ' to cover 1, and each step must come within the wait time.
                         Assert.True(Attendi(Function() Griglia.FileName = "2.png", 1000))
                         Assert.True(Attendi(Function() Griglia.FileName = "1.png", 1000))
                         Tasto(f, "space")
                         ' The book opened is whichever one is selected when space arrives, so its
                         ' name and page count are worked out from FileName: "1.png" gives libro1
                         ' with 2 pages.
                         Dim Scelto = Path.GetFileNameWithoutExtension(Griglia.FileName)
                         LibroAperto("libro" & Scelto, CInt(Scelto) + 1)
                     End Sub)
    End Sub

    <Fact>
    Public Sub InScansioneEscTornaAllAvvioEChiudeLaBiblioteca()
        SulloSchermo(Sub()
                         Impostazioni.ModalitaInput = 2
                         Dim f = Apri("Uno")
                         Tasto(f, "Escape")
                         Assert.True(Attendi(Function() Aperta(Of FormAvvio)() IsNot Nothing AndAlso Aperta(Of FormBiblioteca)() Is Nothing))
                     End Sub)
    End Sub

    <Fact>
    Public Sub UnLibroSenzaDatabaseLoDiceEApreIlPrimoDellElencoCheEsisteOTornaAllAvvio()
        SulloSchermo(Sub()
                         Dim f = Apri("Uno", "Due", "Tre")
                         ' The database files are deleted after the library has opened, so the
                         ' list still shows all three books.
                         File.Delete(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "libro1.mdb")
                         File.Delete(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "libro2.mdb")
                         Tasto(f, "Right")
                         Dim Messaggio As String = Nothing
                         ' This handler keeps the dialog's text and answers OK, so the test can
                         ' check the message afterwards.
                         Rispondi(Sub(d)
                                      Messaggio = Testi(d)
                                      d.DialogResult = DialogResult.OK
                                  End Sub)
                         Clic(f.PictureBoxVaiLibro)
                         ' Books 1 and 2 have no database file left, so the program opens libro3,
                         ' the first listed book that still has one, with 4 pages.
                         LibroAperto("libro3", 4)
                         Assert.Contains("Azione annullata", Messaggio)
                         Tasto(Aperta(Of FormLibro)(), "b")
                         Assert.True(Attendi(Function() Aperta(Of FormBiblioteca)() IsNot Nothing))
                         ' Once libro3 is gone too, no listed book has a database.
                         File.Delete(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "libro3.mdb")
                         Rispondi(Premi(DialogResult.OK))
                         Clic(Aperta(Of FormBiblioteca)().PictureBoxVaiLibro) ' no listed book is left: back to the start
                         Assert.True(Attendi(Function() Aperta(Of FormAvvio)() IsNot Nothing AndAlso Aperta(Of FormBiblioteca)() Is Nothing))
                     End Sub)
    End Sub
End Class
