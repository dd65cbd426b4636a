''' <summary>
''' Manages the list of books in the library database. It shows the rows in a grid and lets the user
''' add, edit, hide, delete, import and export books, keeping each book's files on disk in step with
''' its row. Each row's nomeMDB_Cartella value is the stem of its .mdb file and of the folders
''' &lt;key&gt;, &lt;key&gt;_audio and &lt;key&gt;_video under the user books folder; its cover PNG
''' is named after the row ID. New and import both add a row, lock the form and open the title
''' panel, and the Azione field tells the panel's save button which path to finish. Changes reach
''' the database through SalvaElencoLibri, and the ElencoLibriModificato flag decides whether
''' leaving the form saves first.
''' </summary>
Public Class FormGestioneElencoLibri
    ''' <summary>
    ''' Set to True by the new, edit, import and cell-edit paths, and set back to False by
    ''' SalvaElencoLibri and by both cancel buttons; the exit and pages handlers save only while it
    ''' is True.
    ''' </summary>
    Dim ElencoLibriModificato As Boolean = False
    ''' <summary>
    ''' Shared by import and export; each opens a new archive here and closes it before returning,
    ''' so no archive stays open between clicks.
    ''' </summary>
    Dim Archivio As ZipFile
    ''' <summary>
    ''' Holds "Nuovo" or "Importa", set just before the title panel opens; the initial empty string
    ''' matches no case, so the panel's save button does nothing until one of those paths has run.
    ''' </summary>
    Dim Azione As String = ""

    Private Sub FormGestioneElencoLibri_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'carico lemodifiche al database
        My.Settings.RunTimeLibriConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & ModuloImpostazioni.NomeFileBiblioteca

        ' The connection setting is assigned before this first Fill, which loads the book rows the
        ' grid shows.
        Me.Elenco_libriTableAdapter.Fill(Me.GestioneLibriDataSet.elenco_libri)
        Me.Elenco_libriBindingSource.MoveFirst()

        ' Zoom scales each cover image to fit its cell while keeping its proportions.
        ImmagineCopertinaDataGridViewImageColumn.ImageLayout = DataGridViewImageCellLayout.Zoom

        ' The form opens in browse mode: the grid is read-only and only New, Edit and Delete are
        ' enabled.
        ImpostaControlli(False)
    End Sub

    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        ' Pending grid edits are written to the database before returning to the start form.
        If ElencoLibriModificato = True Then
            SalvaElencoLibri()
        End If

        FormAvvio.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switches between browse mode (False) and edit mode (True); in edit mode the grid becomes
    ''' editable and only Save and Cancel are active. The import, export and pages buttons are left
    ''' as they are.
    ''' </summary>
    Private Sub ImpostaControlli(ByVal StatoModifica As Boolean)
        Me.Elenco_libriDataGridView.ReadOnly = Not StatoModifica
        ' Mono keeps the designer's ReadOnly on each column: the two the user edits follow the grid.
        Me.TitoloLibroDataGridViewTextBoxColumn.ReadOnly = Not StatoModifica
        Me.BibliotecaDataGridViewCheckBoxColumn.ReadOnly = Not StatoModifica

        Me.ButtonNuovoLibro.Enabled = Not StatoModifica
        Me.ButtonSalvaModificheLibro.Enabled = StatoModifica
        Me.ButtonAnnullaModificheLibro.Enabled = StatoModifica
        Me.ButtonModificaLibri.Enabled = Not StatoModifica
        Me.ButtonEliminaLibro.Enabled = Not StatoModifica
    End Sub

    ''' <summary>
    ''' Validate commits the value still being typed in the focused control, and EndEdit pushes it
    ''' into the row. Update then writes the added, changed and deleted rows, and Fill reloads the
    ''' list so the grid shows the rows as stored.
    ''' </summary>
    Private Sub SalvaElencoLibri()
        Me.Validate()
        Me.Elenco_libriBindingSource.EndEdit()
        Me.Elenco_libriTableAdapter.Update(Me.GestioneLibriDataSet.elenco_libri)

        Me.Elenco_libriTableAdapter.Fill(Me.GestioneLibriDataSet.elenco_libri)
        ElencoLibriModificato = False
    End Sub

    ''' <summary>
    ''' Used with False while the title panel is open, so the user can only confirm or cancel the
    ''' title. Hiding the exit menu item stops them leaving mid-entry; True restores every listed
    ''' control.
    ''' </summary>
    Private Sub AbilitaDisabilitaPulsanti(ByVal Stato As Boolean)
        Me.ButtonNuovoLibro.Enabled = Stato
        Me.ButtonModificaLibri.Enabled = Stato
        Me.ButtonEliminaLibro.Enabled = Stato
        Me.ButtonImportaLibro.Enabled = Stato
        Me.ButtonEsportaLibro.Enabled = Stato
        Me.ButtonAnnullaModificheLibro.Enabled = Stato
        Me.ButtonSalvaModificheLibro.Enabled = Stato
        Me.ButtonPagineLibro.Enabled = Stato
        Me.Elenco_libriDataGridView.Enabled = Stato
        Me.EsciToolStripMenuItem.Visible = Stato
    End Sub

    Private Sub ButtonSalvaNuovoLibro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalvaNuovoLibro.Click


        ' Finishes whichever path opened the title panel; each path needs a non-blank title.
        Select Case Azione
            Case "Importa"
                ' On a blank title in the import path, the buttons are unlocked but the panel
                ' stays open and nothing is saved.
                If Trim(Titolo_libroTextBox.Text) = "" Then
                    'termina qui se il textbox è vuoto
                    AbilitaDisabilitaPulsanti(True)
                Else
                    Me.Cursor = Cursors.WaitCursor


                    ' The imported row took its title from the file name; the typed title replaces
                    ' it here.
                    Me.Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("Titolo libro") = Titolo_libroTextBox.Text
                    Me.Elenco_libriBindingSource.EndEdit()

                    Me.PanelTitoloLibro.Visible = False

                    SalvaElencoLibri()

                    EsciToolStripMenuItem.Visible = True
                    ' After the save and refill, the last row is selected as the imported book,
                    ' and its key tells the page form which book to work on.
                    Elenco_libriBindingSource.MoveLast()

                    FormGestionePagineLibro.LibroDaModificare = Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("nomeMDB_Cartella")
                    ' The page form is shown so its Load handling runs and is then hidden. Its two
                    ' steps run with DoEvents between them, so queued window messages are handled
                    ' while the work goes on.
                    FormGestionePagineLibro.Show()
                    My.Application.DoEvents()
                    FormGestionePagineLibro.Visible = False
                    FormGestionePagineLibro.EstraiImmaginiInCartella()
                    My.Application.DoEvents()
                    FormGestionePagineLibro.InserisciCopertina()
                    My.Application.DoEvents()

                    FormGestionePagineLibro.Close()

                    ' Reloading picks up anything written to the database while the page form ran;
                    ' the last row is then reselected.
                    Elenco_libriTableAdapter.Fill(Me.GestioneLibriDataSet.elenco_libri)
                    Elenco_libriBindingSource.MoveLast()

                    Me.Cursor = Cursors.Default

                    AbilitaDisabilitaPulsanti(True)
                End If
            Case "Nuovo"
                ' On a blank title in the new-book path nothing happens: the panel stays open and
                ' the buttons stay locked.
                If Trim(Titolo_libroTextBox.Text) = "" Then
                    'termina qui se il textbox è vuoto
                Else
                    Dim NomeCartella As String
                    Dim RiferimentoNumericoLibro As Integer

                    ' The title is read back from the row below, so the textbox's pending value is
                    ' committed first.
                    Me.Elenco_libriBindingSource.EndEdit()

                    ' The key is built from the title: spaces become underscores, it is cut to 7
                    ' characters, and "_" and the first unused number are added. For example, "Il
                    ' mio libro" becomes "Il_mio_" then "Il_mio__", and if Il_mio__1.mdb already
                    ' exists the key is Il_mio__2.
                    NomeCartella = Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("Titolo libro")
                    NomeCartella = NomeCartella.Replace(" ", "_")
                    If Len(NomeCartella) > 7 Then
                        NomeCartella = Mid(NomeCartella, 1, 7)
                    End If
                    NomeCartella = NomeCartella & "_"
                    RiferimentoNumericoLibro = 0
                    Do
                        RiferimentoNumericoLibro = RiferimentoNumericoLibro + 1
                    Loop Until IO.File.Exists(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & NomeCartella & RiferimentoNumericoLibro.ToString & ".mdb") = False
                    NomeCartella = NomeCartella & RiferimentoNumericoLibro.ToString

                    Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("nomeMDB_Cartella") = NomeCartella
                    Elenco_libriBindingSource.EndEdit()

                    ' Folder and database creation each report their own error but do not stop the
                    ' row from being saved.
                    Try
                        IO.Directory.CreateDirectory(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & NomeCartella)
                    Catch ex As Exception
                        MsgBox("Problema nella creazione della cartella: possibile perdita di dati", MsgBoxStyle.Critical, "Errore n. 001")
                    End Try

                    Try
                        Dim SorgenteDatabase As String
                        Dim DestinazioneDatabase As String

                        ' The template database next to the executable is copied as the new book's
                        ' empty database. The loop above makes sure the target name is free, so
                        ' Copy does not meet an existing file.
                        SorgenteDatabase = My.Application.Info.DirectoryPath & "\ModelloLibro.mdb"
                        DestinazioneDatabase = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & NomeCartella & "." & "mdb"
                        IO.File.Copy(SorgenteDatabase, DestinazioneDatabase)
                    Catch ex As Exception
                        MsgBox("Problema nella creazione del database vuoto: possibile perdita di dati", MsgBoxStyle.Critical, "Errore n. 002")
                    End Try

                    SalvaElencoLibri()
                    EsciToolStripMenuItem.Visible = True
                    Me.PanelTitoloLibro.Visible = False
                    AbilitaDisabilitaPulsanti(True)
                    Elenco_libriBindingSource.MoveLast()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Reloading from the database is how the unsaved new row is dropped. The book list was saved
    ''' before AddNew, so only the pending row is lost. This button is hidden during import, so it
    ''' only cancels the new-book path.
    ''' </summary>
    Private Sub ButtonAnnullaNuovoLibro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAnnullaNuovoLibro.Click
        Me.Update()
        Me.Elenco_libriBindingSource.EndEdit()
        Me.Elenco_libriTableAdapter.Fill(Me.GestioneLibriDataSet.elenco_libri)

        Me.PanelTitoloLibro.Visible = False

        ElencoLibriModificato = False

        AbilitaDisabilitaPulsanti(True)

    End Sub

    Private Sub ButtonNuovoLibro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuovoLibro.Click
        ' The list is saved first so that a later cancel, which reloads from the database,
        ' discards only the row added here.
        SalvaElencoLibri()
        ' Mono's AddNew leaves the position where it was: the new row is made current here.
        Me.Elenco_libriBindingSource.Position = Me.Elenco_libriBindingSource.IndexOf(Me.Elenco_libriBindingSource.AddNew())

        ' New books start out shown in the library.
        Me.Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("biblioteca") = True
        Me.Elenco_libriBindingSource.EndEdit()

        Azione = "Nuovo"

        Me.ButtonAnnullaNuovoLibro.Visible = True

        AbilitaDisabilitaPulsanti(False)
        Me.PanelTitoloLibro.Visible = True
        ElencoLibriModificato = True
    End Sub

    Private Sub ButtonModificaLibri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModificaLibri.Click
        ElencoLibriModificato = True
        ImpostaControlli(True)
    End Sub

    Private Sub ButtonEliminaLibro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminaLibro.Click
        ' The row at position 0 cannot be deleted; the user is pointed to hiding it from the
        ' library instead.
        If Elenco_libriBindingSource.Position = 0 Then
            MsgBox("Non è possibile eliminare questo libro: è possibile disabilitare la sua visualizzazione in biblioteca", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Azione annullata")
            Exit Sub
        End If


        Dim MessaggioAvvertimento As String
        MessaggioAvvertimento = "Utilizzando questa funzione il libro "
        Try
            ' The title is added when there is a current row; & "" turns the field value into a
            ' string, and any failure just leaves the message without a title.
            MessaggioAvvertimento = MessaggioAvvertimento & Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("Titolo libro") & ""
        Catch ex As Exception
        End Try
        MessaggioAvvertimento = MessaggioAvvertimento & " verrà eliminato definitivamente dal database." & vbCrLf
        MessaggioAvvertimento = MessaggioAvvertimento & "Non sarà possibile recuperare i dati." & vbCrLf
        MessaggioAvvertimento = MessaggioAvvertimento & "E' possibile eliminarne la visualizzazione in biblioteca senza perdere i dati." & vbCrLf
        MessaggioAvvertimento = MessaggioAvvertimento & "Confermi l'eliminazione definitiva del libro?"

        Dim Risultato As MsgBoxResult

        Risultato = MsgBox(MessaggioAvvertimento, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Eliminazione libro dal database")

        If Risultato = MsgBoxResult.Yes Then
            Dim NomeCartella As String
            ' The key and the cover's ID are both read from the current row, so this must happen
            ' before RemoveCurrent below.
            NomeCartella = Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("nomeMDB_Cartella") & ""

            ' Elimina copertina

            EliminaCopertina()

            My.Application.DoEvents()

            ' Elimina dati nel database
            If Not String.IsNullOrEmpty(NomeCartella) Then
                Dim NomeFileDatabase As String
                NomeFileDatabase = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & NomeCartella & ".mdb"
                ' Each delete has its own Try, so a missing file or folder does not stop the
                ' others from being removed.
                Try
                    IO.File.Delete(NomeFileDatabase)
                Catch ex As Exception
                End Try

                Try
                    Dim NomeCartellaCompleta As String
                    NomeCartellaCompleta = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & NomeCartella
                    IO.Directory.Delete(NomeCartellaCompleta, True)
                Catch ex As Exception

                End Try
                Try
                    Dim NomeCartellaCompleta As String
                    NomeCartellaCompleta = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & NomeCartella & "_" & "audio"
                    IO.Directory.Delete(NomeCartellaCompleta, True)
                Catch ex As Exception

                End Try
                Try
                    Dim NomeCartellaCompleta As String
                    NomeCartellaCompleta = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & NomeCartella & "_" & "video"
                    IO.Directory.Delete(NomeCartellaCompleta, True)
                Catch ex As Exception

                End Try

            End If

            ' Elimina informazioni dal datagrid

            Try
                ' Removing the row only marks it in the table; SalvaElencoLibri below writes the
                ' delete to the database.
                Elenco_libriBindingSource.RemoveCurrent()
            Catch ex As Exception

            End Try


        End If

        ' This save runs whether or not the user confirmed, and puts the form back in browse mode.
        SalvaElencoLibri()

        ImpostaControlli(False)
    End Sub

    ''' <summary>
    ''' Writes the current row's cover bytes out as a PNG named after the row ID, e.g. ID 12 gives
    ''' 12.png in the covers folder. A hidden image form does the loading and saving, and it is
    ''' closed even when the Try fails.
    ''' </summary>
    Private Sub SalvaCopertina()
        ' Salva immagine della copertina
        Dim ArrayImmagine() As Byte
        Dim ImmagineCopertina As FormPaginaLayoutAX
        Dim Caricato As Boolean
        Dim Salvato As Boolean

        If IO.Directory.Exists(ModuloImpostazioni.NomeCartellaCopertine) = False Then
            IO.Directory.CreateDirectory(ModuloImpostazioni.NomeCartellaCopertine)
        End If

        ImmagineCopertina = New FormPaginaLayoutAX
        ImmagineCopertina.Show()
        ' The form only needs to exist so its image control can be used; it is shown and then
        ' hidden at once.
        ImmagineCopertina.Visible = False

        Try
            ' A missing cover makes this line throw, and the Catch below then skips the save
            ' without any message.
            ArrayImmagine = Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("ImmagineCopertina")
            ImmagineCopertina.AxImageKitPaginaLibro.File.LoadFromStream(ArrayImmagine)
            Caricato = ImmagineCopertina.AxImageKitPaginaLibro.File.LoadFileMem(IMAGEKIT7Lib.LoadFileConstants.FILE_LOAD_NORMAL)
            ImmagineCopertina.AxImageKitPaginaLibro.Display(IMAGEKIT7Lib.DispModeConstants.DISP_DISPLAY)
            ImmagineCopertina.AxImageKitPaginaLibro.File.FileName = ModuloImpostazioni.NomeCartellaCopertine & Format(Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("ID").ToString & ".png", "")
            Salvato = ImmagineCopertina.AxImageKitPaginaLibro.File.SaveFile(IMAGEKIT7Lib.SaveFileConstants.FILE_SAVE_PNG, 0)

        Catch ex As Exception

        End Try


        ImmagineCopertina.Close()
        ImmagineCopertina = Nothing
    End Sub

    ''' <summary>
    ''' Removes the current row's &lt;ID&gt;.png cover if it exists, creating the covers folder
    ''' first when it is missing.
    ''' </summary>
    Private Sub EliminaCopertina()
        If IO.Directory.Exists(ModuloImpostazioni.NomeCartellaCopertine) = False Then
            IO.Directory.CreateDirectory(ModuloImpostazioni.NomeCartellaCopertine)
        End If

        If IO.File.Exists(ModuloImpostazioni.NomeCartellaCopertine & Format(Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("ID").ToString & ".png", "")) = True Then
            IO.File.Delete(ModuloImpostazioni.NomeCartellaCopertine & Format(Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("ID").ToString & ".png", ""))
        End If
    End Sub

    ''' <summary>
    ''' Unpacks a .libro archive into a new book. The archive's .mdb becomes &lt;key&gt;.mdb, its
    ''' video files go to &lt;key&gt;_video, and the rest stay in &lt;key&gt;_audio. A row is then
    ''' added and the title panel opens in import mode.
    ''' </summary>
    Private Sub ButtonImportaLibro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportaLibro.Click
        Dim NomeCartella As String
        Dim NomeCartellaSenzaNumero As String
        Dim trovato As Boolean = False

        Dim LibroRinominato As Boolean = False


        Dim OFDImportaLibro As New OpenFileDialog
        OFDImportaLibro.Filter = "*.libro|*.libro"
        OFDImportaLibro.Multiselect = False
        OFDImportaLibro.FileName = ""
        If OFDImportaLibro.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        If Not IO.Directory.Exists(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente) Then
            IO.Directory.CreateDirectory(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente)
        End If


        'Cerca se esiste già il libro prima di importarlo

        NomeCartella = OFDImportaLibro.SafeFileName
        ' Cuts the 6-character ".libro" extension, e.g. Storia_1.libro gives Storia_1.
        NomeCartella = Mid(NomeCartella, 1, Len(NomeCartella) - 6)

        Dim PercorsoDB As String
        PercorsoDB = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "\" & NomeCartella & ".mdb"

        If IO.File.Exists(PercorsoDB) Then

            If MsgBox("Un libro con questo nome è già presente in biblioteca. Devo inserire il libro con un nuovo nome?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Libro già presente nel database") = MsgBoxResult.Yes Then
                'Inserisci il libro 
                NomeCartellaSenzaNumero = Mid(NomeCartella, 1, Len(NomeCartella) - 1)
                trovato = False
                Dim q As Integer
                q = 0
                Do
                    q = q + 1
                    If IO.File.Exists(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "\" & NomeCartellaSenzaNumero & q.ToString & ".mdb") = True Then
                        trovato = True
                    Else
                        NomeCartella = NomeCartellaSenzaNumero & q.ToString
                        trovato = False
                        LibroRinominato = True
                    End If
                Loop While trovato = True

            Else
                'termina 
                Exit Sub
            End If

        End If

        Me.Cursor = Cursors.WaitCursor

        Archivio = New ZipFile(OFDImportaLibro.FileName)

        If Not LibroRinominato Then

            ' The whole archive is extracted into <key>_audio; the files below are then sorted out
            ' of it.
            Archivio.ExtractAll(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "\" & NomeCartella & "_audio")
            Elenco_libriBindingSource.Position = Elenco_libriBindingSource.IndexOf(Elenco_libriBindingSource.AddNew())
            Me.Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("Titolo libro") = NomeCartella
            Me.Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("nomeMDB_Cartella") = NomeCartella
            Me.Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("biblioteca") = True
            Me.Elenco_libriBindingSource.EndEdit()
            Archivio.Close()

            My.Application.DoEvents()
            'Sposta file in cartella audio
            Dim CartellaAudio As New IO.DirectoryInfo(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "\" & NomeCartella & "_audio")
            Dim FileEstratto As IO.FileInfo
            For Each FileEstratto In CartellaAudio.GetFiles()
                ' Every .mdb found becomes <key>.mdb, overwriting any earlier one, so with several
                ' the last one listed wins.
                If FileEstratto.Extension.ToLower = ".mdb" Then
                    IO.File.Copy(CartellaAudio.FullName & "\" & FileEstratto.Name, ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "\" & NomeCartella & ".mdb", True)
                    IO.File.Delete(CartellaAudio.FullName & "\" & FileEstratto.Name)
                End If
            Next
            IO.Directory.CreateDirectory(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "\" & NomeCartella & "_video")
            Dim FileRimasto As IO.FileInfo
            For Each FileRimasto In CartellaAudio.GetFiles()
                ' Only .wmv, .avi and .mpg files are moved to <key>_video; all other extracted
                ' files stay in <key>_audio.
                If FileRimasto.Extension.ToLower = ".wmv" Or FileRimasto.Extension.ToLower = ".avi" Or FileRimasto.Extension.ToLower = ".mpg" Then
                    IO.File.Copy(CartellaAudio.FullName & "\" & FileRimasto.Name, ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & NomeCartella & "_video\" & FileRimasto.Name, True)
                    IO.File.Delete(CartellaAudio.FullName & "\" & FileRimasto.Name)
                End If
            Next
        Else
            ' The renamed branch matches the one above except that it first shows the user the new
            ' key.
            MsgBox(NomeCartella)

            Archivio.ExtractAll(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "\" & NomeCartella & "_audio")
            Elenco_libriBindingSource.Position = Elenco_libriBindingSource.IndexOf(Elenco_libriBindingSource.AddNew())
            Me.Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("Titolo libro") = NomeCartella
            Me.Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("nomeMDB_Cartella") = NomeCartella
            Me.Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("biblioteca") = True
            Me.Elenco_libriBindingSource.EndEdit()
            Archivio.Close()

            My.Application.DoEvents()
            'Sposta file in cartella audio
            Dim CartellaAudio As New IO.DirectoryInfo(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "\" & NomeCartella & "_audio")
            Dim FileEstratto As IO.FileInfo
            For Each FileEstratto In CartellaAudio.GetFiles()
                If FileEstratto.Extension.ToLower = ".mdb" Then
                    IO.File.Copy(CartellaAudio.FullName & "\" & FileEstratto.Name, ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "\" & NomeCartella & ".mdb", True)
                    IO.File.Delete(CartellaAudio.FullName & "\" & FileEstratto.Name)
                End If
            Next
            IO.Directory.CreateDirectory(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "\" & NomeCartella & "_video")
            Dim FileRimasto As IO.FileInfo
            For Each FileRimasto In CartellaAudio.GetFiles()
                If FileRimasto.Extension.ToLower = ".wmv" Or FileRimasto.Extension.ToLower = ".avi" Or FileRimasto.Extension.ToLower = ".mpg" Then
                    IO.File.Copy(CartellaAudio.FullName & "\" & FileRimasto.Name, ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & NomeCartella & "_video\" & FileRimasto.Name, True)
                    IO.File.Delete(CartellaAudio.FullName & "\" & FileRimasto.Name)
                End If
            Next
        End If

        ' The panel opens without its cancel button, so an import can only be finished by entering
        ' a title.
        Azione = "Importa"
        'rende il form non modificabile
        AbilitaDisabilitaPulsanti(False)
        Me.ButtonAnnullaNuovoLibro.Visible = False
        Me.PanelTitoloLibro.Visible = True
        ElencoLibriModificato = True

        Me.Cursor = Cursors.Default


    End Sub

    Private Sub ButtonEsportaLibro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEsportaLibro.Click

        Dim NomeDatabaseDaEsportare As String


        ' Every path here is built from the current row's key, so export works on whichever book
        ' is selected.
        NomeDatabaseDaEsportare = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("nomeMDB_Cartella") & ".mdb"

        ' scegli posizione di salvataggio del file

        Dim FBDEsportaLibro As New FolderBrowserDialog

        FBDEsportaLibro.ShowNewFolderButton = True
        FBDEsportaLibro.Description = "Seleziona dove creare la copia del libro"

        If FBDEsportaLibro.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        Dim PercorsoFileEsportazione As String
        PercorsoFileEsportazione = FBDEsportaLibro.SelectedPath
        PercorsoFileEsportazione = PercorsoFileEsportazione & "\"
        PercorsoFileEsportazione = PercorsoFileEsportazione + Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("nomeMDB_Cartella")
        PercorsoFileEsportazione = PercorsoFileEsportazione & ".libro"

        Try

            ' Any existing file at the target is removed first because the archive is opened with
            ' CreateNew, which fails when the file already exists; a failed delete is ignored.
            System.IO.File.Delete(PercorsoFileEsportazione)
        Catch ex As Exception

        End Try

        Archivio = New ZipFile(PercorsoFileEsportazione, 6, IO.FileMode.CreateNew)

        ' The database is stored under <key>.mdb, the name the import step turns back into the
        ' book's database.
        Archivio.Add(NomeDatabaseDaEsportare, Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("nomeMDB_Cartella") & ".mdb")

        Dim nomefile As IO.FileInfo

        Dim NomeCartellaInternaLibro As String
        NomeCartellaInternaLibro = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("nomeMDB_Cartella") & "_audio"

        If (IO.Directory.Exists _
                (NomeCartellaInternaLibro)) Then
            'Apri la cartella _audio
            Dim infocartellaAudio As New IO.DirectoryInfo _
                (NomeCartellaInternaLibro)

            For Each nomefile In infocartellaAudio.GetFiles _
                ("*.*", IO.SearchOption.AllDirectories)
                ' Files from every subfolder are added under their bare names, so the archive is
                ' flat. On import they all land in <key>_audio, and videos are then moved to
                ' <key>_video by their extension.
                Archivio.Add(nomefile.FullName, nomefile.Name)
            Next
        End If

        NomeCartellaInternaLibro = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("nomeMDB_Cartella") & "_video"

        If (IO.Directory.Exists _
                (NomeCartellaInternaLibro)) Then
            'Apri la cartella _video
            Dim infocartellaVideo As New IO.DirectoryInfo _
                (NomeCartellaInternaLibro)
            Dim nomefilevideo As IO.FileInfo

            For Each nomefilevideo In infocartellaVideo.GetFiles _
                ("*.*", IO.SearchOption.AllDirectories)
                Archivio.Add(nomefilevideo.FullName, nomefilevideo.Name)
            Next
        End If

        ' Closing the archive finishes writing the .libro file before the success message is
        ' shown.
        Archivio.Close()


        MsgBox("Operazione completata: il libro è stato esportato nel file " & PercorsoFileEsportazione, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Esportazione libro")

    End Sub

    Private Sub ButtonAnnullaModificheLibro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAnnullaModificheLibro.Click
        ' Reloading from the database discards the grid edits made in edit mode.
        Me.Elenco_libriTableAdapter.Fill(Me.GestioneLibriDataSet.elenco_libri)
        ElencoLibriModificato = False
        ImpostaControlli(False)
    End Sub

    Private Sub ButtonSalvaModificheLibro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalvaModificheLibro.Click
        SalvaElencoLibri()
        ImpostaControlli(False)
    End Sub

    Private Sub Elenco_libriDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Elenco_libriDataGridView.CellEndEdit
        Elenco_libriBindingSource.EndEdit()

        ' After each committed cell edit, the cover file follows the biblioteca flag: it is
        ' written when the book is shown in the library and deleted when it is not.
        If Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("biblioteca") = True Then
            SalvaCopertina()
        Else
            EliminaCopertina()
        End If

        ElencoLibriModificato = True
    End Sub

    Private Sub ButtonPagineLibro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPagineLibro.Click
        ' The key is read before saving, whose reload can move the current row, so the page form
        ' gets the book the user selected.
        FormGestionePagineLibro.LibroDaModificare = Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("nomeMDB_Cartella")
        If ElencoLibriModificato = True Then
            SalvaElencoLibri()
        End If
        FormGestionePagineLibro.Show()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the current book's folder and database paths. When there is no current row, e.g. an
    ''' empty list, Item throws and both labels are cleared.
    ''' </summary>
    Private Sub Elenco_libriBindingSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Elenco_libriBindingSource.CurrentChanged
        Dim NomeDB As String
        Try
            NomeDB = Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("NomeMDB_Cartella")

            LabelNomeCartella.Text = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & NomeDB
            LabelNomeDatabase.Text = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & NomeDB & ".mdb"

        Catch ex As Exception
            LabelNomeCartella.Text = ""
            LabelNomeDatabase.Text = ""
        End Try

    End Sub

    Private Sub Elenco_libriDataGridView_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles Elenco_libriDataGridView.CellFormatting
        ' Mono's image cell cannot format a missing cover (Nothing or DBNull): it is left empty.
        If e.ColumnIndex = ImmagineCopertinaDataGridViewImageColumn.Index AndAlso Not TypeOf e.Value Is Byte() Then e.Value = Nothing : e.FormattingApplied = True
    End Sub

    Private Sub Elenco_libriDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Elenco_libriDataGridView.CellContentClick

    End Sub
End Class
