Imports CreaLibro.GestioneLibriDataSetTableAdapters

''' <summary>The book list (FormGestioneElencoLibri), opened from the start menu.</summary>
<Collection("Schermo")>
Public Class GestioneElencoLibriTests

    ''' <summary>Shows the start screen, runs Prima (e.g. to add books), then opens Gestione libri.</summary>
    Private Shared Function Apri(Optional Prima As Action = Nothing) As FormGestioneElencoLibri
        Rispondi(Premi(DialogResult.OK), Premi(DialogResult.OK))
        CreaLibro.My.MyProject.Forms.FormAvvio.Show()
        Assert.True(Attendi(Function() Aperta(Of FormAvvio)() IsNot Nothing))
        ' Prima runs after the start screen is up but before the list opens, so any rows it writes
        ' are loaded by the list form.
        If Prima IsNot Nothing Then Prima()
        Aperta(Of FormAvvio)().GestioneLibriToolStripMenuItem.PerformClick()
        Assert.True(Attendi(Function() Aperta(Of FormGestioneElencoLibri)() IsNot Nothing))
        Pompa()
        Return Aperta(Of FormGestioneElencoLibri)()
    End Function

    ''' <summary>Nuovo libro, the title typed in its box, then Salva (focus moves as a click moves it).</summary>
    Private Shared Sub NuovoLibro(f As FormGestioneElencoLibri, Titolo As String)
        f.ButtonNuovoLibro.PerformClick()
        ScriviTitolo(f, Titolo)
    End Sub

    Private Shared Sub ScriviTitolo(f As FormGestioneElencoLibri, Titolo As String)
        ' Moving ActiveControl from the title box to the save button fires the box's Leave and
        ' Validating events, just as a click would, before Salva runs.
        f.ActiveControl = f.Titolo_libroTextBox
        f.Titolo_libroTextBox.Text = Titolo
        f.ActiveControl = f.ButtonSalvaNuovoLibro
        f.ButtonSalvaNuovoLibro.PerformClick()
        Pompa()
    End Sub

    ''' <summary>libri.mdb through the program's own table adapter.</summary>
    Private Shared Function Biblioteca() As elenco_libriTableAdapter
        ' The connection setting is set on every call, so each new adapter reads the library file
        ' even after a test has switched connections.
        CreaLibro.My.MySettings.Default.RunTimeLibriConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & ModuloImpostazioni.NomeFileBiblioteca
        Return New elenco_libriTableAdapter()
    End Function

    Private Shared Function Salvati() As List(Of GestioneLibriDataSet.elenco_libriRow)
        ' A new table is filled on each call, so the result shows what is stored on disk, not the
        ' form's in-memory dataset.
        Dim Tabella As New GestioneLibriDataSet.elenco_libriDataTable()
        Biblioteca().Fill(Tabella)
        Return Tabella.Rows.Cast(Of GestioneLibriDataSet.elenco_libriRow)().ToList()
    End Function

    Private Shared Sub AggiungiLibro(Titolo As String, Cartella As String, Copertina As Byte())
        Dim Tabella As New GestioneLibriDataSet.elenco_libriDataTable()
        ' Writes straight to the database without going through the form; passing Nothing as
        ' Copertina leaves the book without a cover.
        Tabella.Addelenco_libriRow(Titolo, True, Cartella, Copertina)
        Biblioteca().Update(Tabella)
    End Sub

    Private Shared Function Png(Colore As Color) As Byte()
        ' Builds a solid 40×60 image as PNG bytes; the tests later check that size and the colour
        ' of the pixel at (20, 30).
        Using b As New Bitmap(40, 60), g = Graphics.FromImage(b), m As New MemoryStream()
            g.Clear(Colore)
            b.Save(m, Imaging.ImageFormat.Png)
            Return m.ToArray()
        End Using
    End Function

    Private Shared Function Pulsante(d As Form, Testo As String) As Button
        ' First throws if the dialog has no button with exactly that text.
        Return d.Controls.OfType(Of Button)().First(Function(b) b.Text = Testo)
    End Function

    ''' <summary>Picks Cartella in the folder dialog and presses OK.</summary>
    Private Shared Function ScegliCartella(Cartella As String) As Action(Of Form)
        Return Sub(d)
                   Dim Albero = d.Controls.OfType(Of TreeView)().First()
                   ' The folder dialog's tree holds its dialog in the private field parentDialog,
                   ' so SelectedPath is set on that dialog instead of clicking through the tree.
                   CType(Albero.GetType().GetField("parentDialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Albero), FolderBrowserDialog).SelectedPath = Cartella
                   Pulsante(d, "OK").PerformClick()
               End Sub
    End Function

    ''' <summary>Types NomeFile in the open dialog's file name box and presses Open.</summary>
    Private Shared Function ScegliFile(NomeFile As String) As Action(Of Form)
        Return Sub(d)
                   ' Of the combo boxes, only the one whose exact type is ComboBox and whose style
                   ' is DropDown is the editable file name box; the full path is typed into it.
                   d.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = NomeFile
                   Pulsante(d, "Open").PerformClick()
               End Sub
    End Function

    Private Shared Function Libri(Nome As String) As String
        ' Plain string concatenation, so the user folder setting must end with a path separator;
        ' callers also pass subpaths such as "Secondo_1_audio/1.wav".
        Return ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & Nome
    End Function

    <Fact>
    Public Sub LApertura_ElencaILibriConCopertineEEtichette()
        SulloSchermo(Sub()
                         Dim f = Apri(Sub()
                                          AggiungiLibro("Con copertina", "Con_cop_1", Png(Color.Red))
                                          AggiungiLibro("Senza", "Senza_1", Nothing)
                                      End Sub)
                         Dim Righe = f.Elenco_libriDataGridView.Rows
                         Assert.Equal(2, Righe.Count)
                         ' Column 4 shows the stored cover, so its size is the 40×60 of the PNG
                         ' written by the test, and the row with no cover shows Nothing.
                         Assert.Equal(New Size(40, 60), CType(Righe(0).Cells(4).FormattedValue, Image).Size)
                         Assert.Null(Righe(1).Cells(4).FormattedValue)
                         ' The labels describe the current row, which is the first one: its
                         ' folder, and the same path with ".mdb" appended.
                         Assert.Equal(Libri("Con_cop_1"), f.LabelNomeCartella.Text)
                         Assert.Equal(Libri("Con_cop_1.mdb"), f.LabelNomeDatabase.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub NuovoLibro_CopiaIlModelloCreaLaCartellaESalvaLaRiga()
        SulloSchermo(Sub()
                         Dim f = Apri()
                         NuovoLibro(f, "Il mio libro")
                         Dim Riga = Salvati().Single()
                         ' The expected folder name shows the program's naming for this title: "Il
                         ' mio libro" becomes "Il_mio__1".
                         Assert.Equal({"Il mio libro", "Il_mio__1", "True"}, {Riga.Titolo_libro, Riga.nomeMDB_Cartella, Riga.biblioteca.ToString()})
                         Assert.Equal(File.ReadAllBytes(Path.Combine(CreaLibro.My.Application.Info.DirectoryPath, "ModelloLibro.mdb")), File.ReadAllBytes(Libri("Il_mio__1.mdb")))
                         Assert.True(Directory.Exists(Libri("Il_mio__1")))
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub UnNomeGiaPreso_PrendeIlNumeroLiberoSeguente()
        SulloSchermo(Sub()
                         Dim f = Apri()
                         NuovoLibro(f, "Fiabe")
                         ' An empty Fiabe_2.mdb takes the number 2 on disk without any list row,
                         ' so the second "Fiabe" must skip to 3.
                         File.WriteAllText(Libri("Fiabe_2.mdb"), "")
                         NuovoLibro(f, "Fiabe")
                         Assert.Equal({"Fiabe_1", "Fiabe_3"}, Salvati().Select(Function(r) r.nomeMDB_Cartella))
                     End Sub)
    End Sub

    ''' <summary>Ends the edit of a cell of the selected row after setting its value, as a user's edit does.</summary>
    Private Shared Sub CambiaCella(f As FormGestioneElencoLibri, Colonna As DataGridViewColumn, Valore As Object)
        Dim Griglia = f.Elenco_libriDataGridView
        ' The cell being edited is the given column in the current row.
        Griglia.CurrentCell = Griglia.CurrentRow.Cells(Colonna.Index)
        ' BeginEdit returns False when the grid is read-only, so edit mode must already have been
        ' turned on with ButtonModificaLibri.
        Assert.True(Griglia.BeginEdit(False))
        If TypeOf Griglia.CurrentCell Is DataGridViewCheckBoxCell Then
            ' A checkbox cell has no editing control, so its value is set through
            ' IDataGridViewEditingCell instead.
            CType(Griglia.CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = Valore
        Else
            ' Valore is converted implicitly to the editing control's text.
            Griglia.EditingControl.Text = Valore
        End If
        ' Marking the cell dirty makes EndEdit commit the new value to the bound row.
        Griglia.NotifyCurrentCellDirty(True)
        Assert.True(Griglia.EndEdit())
    End Sub

    <Fact>
    Public Sub Modifica_TitoloEBiblioteca_CopertinaScrittaETolta_AnnullaRicarica()
        SulloSchermo(Sub()
                         Dim f = Apri(Sub() AggiungiLibro("Prima", "Prima_1", Png(Color.Blue)))
                         ' The cover file is named after the saved row's ID.
                         Dim Copertina = ModuloImpostazioni.NomeCartellaCopertine & Salvati().Single().ID & ".png"
                         f.ButtonModificaLibri.PerformClick()
                         CambiaCella(f, f.BibliotecaDataGridViewCheckBoxColumn, False)
                         ' Unchecking and then checking biblioteca makes the program write the
                         ' cover file from the stored image.
                         CambiaCella(f, f.BibliotecaDataGridViewCheckBoxColumn, True)
                         ' The image is loaded from a memory copy of the bytes, so the file is not
                         ' locked by Bitmap and can still be deleted later.
                         Using Immagine As New Bitmap(New MemoryStream(File.ReadAllBytes(Copertina)))
                             Assert.Equal(Color.Blue.ToArgb(), Immagine.GetPixel(20, 30).ToArgb())
                         End Using
                         Assert.Empty(Application.OpenForms.OfType(Of FormPaginaLayoutAX)())
                         ' Unchecking biblioteca again removes the cover file.
                         CambiaCella(f, f.BibliotecaDataGridViewCheckBoxColumn, False)
                         Assert.False(File.Exists(Copertina))
                         CambiaCella(f, f.TitoloLibroDataGridViewTextBoxColumn, "Dopo")
                         f.ButtonSalvaModificheLibro.PerformClick()
                         ' Salva persists both the new title and the unchecked flag.
                         Assert.False(Salvati().Single(Function(r) r.Titolo_libro = "Dopo").biblioteca)
                         f.ButtonModificaLibri.PerformClick()
                         CambiaCella(f, f.TitoloLibroDataGridViewTextBoxColumn, "Non salvato")
                         ' Annulla reloads the rows, so the unsaved title "Non salvato" is dropped
                         ' and the grid goes back to read-only.
                         f.ButtonAnnullaModificheLibro.PerformClick()
                         Assert.Equal("Dopo", f.GestioneLibriDataSet.elenco_libri(0).Titolo_libro)
                         Assert.True(f.Elenco_libriDataGridView.ReadOnly)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Elimina_ChiedeETogliRigaDatabaseECartelle()
        SulloSchermo(Sub()
                         Dim f = Apri()
                         NuovoLibro(f, "Primo")
                         NuovoLibro(f, "Secondo")
                         ' The extra audio and video folders let the test check that deleting a
                         ' book removes them as well.
                         Directory.CreateDirectory(Libri("Secondo_1_audio"))
                         Directory.CreateDirectory(Libri("Secondo_1_video"))
                         ' Answering No to the confirmation leaves both rows in place.
                         Rispondi(Premi(DialogResult.No))
                         f.ButtonEliminaLibro.PerformClick()
                         Assert.Equal(2, Salvati().Count)
                         ' Position 1 selects the second book, Secondo.
                         f.Elenco_libriBindingSource.Position = 1
                         Rispondi(Premi(DialogResult.Yes))
                         f.ButtonEliminaLibro.PerformClick()
                         Assert.Equal("Primo_1", Salvati().Single().nomeMDB_Cartella)
                         ' Nothing starting with "Secondo" is left: not the database, the folder,
                         ' or the audio and video folders.
                         Assert.Empty(Directory.GetFileSystemEntries(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente, "Secondo*"))
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub IlPrimoLibroNonSiElimina()
        SulloSchermo(Sub()
                         Dim f = Apri()
                         NuovoLibro(f, "Primo")
                         f.Elenco_libriBindingSource.MoveFirst()
                         ' Even with the first row selected, the program shows a message answered
                         ' with OK and removes neither the row nor its database.
                         Rispondi(Premi(DialogResult.OK))
                         f.ButtonEliminaLibro.PerformClick()
                         Assert.Single(Salvati())
                         Assert.True(File.Exists(Libri("Primo_1.mdb")))
                     End Sub)
    End Sub

    ''' <summary>Makes a book Secondo_1 (after Primo_1) with a page, an audio and a video file, and
    ''' exports it into a new folder; returns the archive's name.</summary>
    Private Shared Function EsportaSecondo(f As FormGestioneElencoLibri) As String
        NuovoLibro(f, "Primo")
        NuovoLibro(f, "Secondo")
        ' Points the page adapter at Secondo_1.mdb so that the page below goes into that book.
        CreaLibro.My.MySettings.Default.RunTimeLibroInUsoConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & Libri("Secondo_1.mdb")
        Dim Pagine As New LibroInUsoDataSet.libriDataTable()
        ' One page with a green image, video name 1.avi and audio name 1.wav.
        Pagine.AddlibriRow(1, "Pagina uno", Png(Color.Green), "1.avi", "1.wav")
        Call New LibroInUsoDataSetTableAdapters.libriTableAdapter().Update(Pagine)
        Directory.CreateDirectory(Libri("Secondo_1_audio"))
        Directory.CreateDirectory(Libri("Secondo_1_video"))
        ' Small, distinct byte contents make it possible to check the media files exactly after
        ' the round trip.
        File.WriteAllBytes(Libri("Secondo_1_audio/1.wav"), {1, 2, 3})
        File.WriteAllBytes(Libri("Secondo_1_video/1.avi"), {4, 5, 6, 7})
        ' A new folder named with a GUID in "N" format (32 hex digits) keeps each export apart
        ' from earlier ones.
        Dim Cartella = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        ' The folder dialog answer comes first, then an OK for the message that follows the
        ' export.
        Rispondi(ScegliCartella(Cartella), Premi(DialogResult.OK))
        f.ButtonEsportaLibro.PerformClick()
        ' The archive is expected in the chosen folder, named after the book's folder with the
        ' ".libro" extension.
        Return Path.Combine(Cartella, "Secondo_1.libro")
    End Function

    <Fact>
    Public Sub EsportaEliminaImporta_RiportaDatabaseEMediaUguali()
        SulloSchermo(Sub()
                         Dim f = Apri()
                         Dim Archivio = EsportaSecondo(f)
                         Assert.True(File.Exists(Archivio))
                         ' The database bytes are kept before deletion, so the imported copy can
                         ' be compared with them.
                         Dim Database = File.ReadAllBytes(Libri("Secondo_1.mdb"))
                         f.Elenco_libriBindingSource.Position = 1
                         Rispondi(Premi(DialogResult.Yes))
                         f.ButtonEliminaLibro.PerformClick()
                         Assert.False(File.Exists(Libri("Secondo_1.mdb")))
                         Rispondi(ScegliFile(Archivio))
                         f.ButtonImportaLibro.PerformClick()
                         ' Import shows the title panel, and the book is only added once a title
                         ' is saved.
                         Assert.True(f.PanelTitoloLibro.Visible)
                         ScriviTitolo(f, "Secondo ritrovato")
                         Assert.Equal(Database, File.ReadAllBytes(Libri("Secondo_1.mdb")))
                         Assert.Equal({1, 2, 3}, File.ReadAllBytes(Libri("Secondo_1_audio/1.wav")).Select(Function(b) CInt(b)))
                         Assert.Equal({4, 5, 6, 7}, File.ReadAllBytes(Libri("Secondo_1_video/1.avi")).Select(Function(b) CInt(b)))
                         ' The imported book is the last row, and it takes its folder name back
                         ' from the archive.
                         Dim Riga = Salvati().Last()
                         Assert.Equal({"Secondo ritrovato", "Secondo_1"}, {Riga.Titolo_libro, Riga.nomeMDB_Cartella})
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ImportareUnLibroPresente_ChiedeUnNuovoNome()
        SulloSchermo(Sub()
                         Dim f = Apri()
                         Dim Archivio = EsportaSecondo(f)
                         Dim Altro = Path.Combine(Path.GetDirectoryName(Archivio), "Altro_1.libro")
                         ' The copy under another name imports as a new book called Altro_1, taken
                         ' from the file name.
                         File.Copy(Archivio, Altro)
                         Rispondi(ScegliFile(Altro))
                         f.ButtonImportaLibro.PerformClick()
                         ' The proposed title is saved unchanged.
                         ScriviTitolo(f, f.Titolo_libroTextBox.Text)
                         ' Importing Secondo_1.libro again while Secondo_1 exists asks a question
                         ' answered Yes, then shows a message answered OK, and proposes the next
                         ' free name.
                         Rispondi(ScegliFile(Archivio), Premi(DialogResult.Yes), Premi(DialogResult.OK))
                         f.ButtonImportaLibro.PerformClick()
                         Assert.Equal("Secondo_2", f.Titolo_libroTextBox.Text)
                         ScriviTitolo(f, f.Titolo_libroTextBox.Text)
                         Assert.Equal(File.ReadAllBytes(Libri("Secondo_1.mdb")), File.ReadAllBytes(Libri("Secondo_2.mdb")))
                         Assert.True(File.Exists(Libri("Secondo_2_video/1.avi")))
                         ' Rows come in the order they were added, and the imported books have
                         ' their folder name as their title.
                         Assert.Equal({"Primo_1", "Secondo_1", "Altro_1", "Secondo_2"}, Salvati().Select(Function(r) r.nomeMDB_Cartella))
                         Assert.Equal({"Altro_1", "Secondo_2"}, Salvati().Skip(2).Select(Function(r) r.Titolo_libro))
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Pagine_SalvaLeModificheEApreIlLibroScelto()
        SulloSchermo(Sub()
                         Dim f = Apri()
                         NuovoLibro(f, "Primo")
                         NuovoLibro(f, "Secondo")
                         f.ButtonModificaLibri.PerformClick()
                         CambiaCella(f, f.TitoloLibroDataGridViewTextBoxColumn, "Cambiato")
                         f.ButtonPagineLibro.PerformClick()
                         ' Pressing Pagine first saves the pending title edit to the database.
                         Assert.Equal("Cambiato", Salvati()(1).Titolo_libro)
                         Assert.True(Attendi(Function() Aperta(Of FormGestionePagineLibro)() IsNot Nothing))
                         ' The pages form receives the folder name of the selected row, which is
                         ' the book added last.
                         Assert.Equal("Secondo_1", Aperta(Of FormGestionePagineLibro)().LibroDaModificare)
                         ' Opening the pages form closes and disposes the list form.
                         Assert.True(f.IsDisposed)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Esci_SalvaLeModificheETornaAllAvvio()
        SulloSchermo(Sub()
                         Dim f = Apri()
                         NuovoLibro(f, "Primo")
                         f.ButtonModificaLibri.PerformClick()
                         CambiaCella(f, f.TitoloLibroDataGridViewTextBoxColumn, "Cambiato")
                         ' Exiting from the menu also saves the unsaved edit before the start
                         ' screen returns.
                         f.EsciToolStripMenuItem.PerformClick()
                         Assert.True(Attendi(Function() Aperta(Of FormAvvio)() IsNot Nothing))
                         Assert.True(f.IsDisposed)
                         Assert.Equal("Cambiato", Salvati().Single().Titolo_libro)
                     End Sub)
    End Sub
End Class
