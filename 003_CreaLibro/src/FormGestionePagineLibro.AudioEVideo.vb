Imports ControlliBririvex

Partial Public Class FormGestionePagineLibro
    Inherits System.Windows.Forms.Form


    Private Sub ButtonImportaVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportaVideo.Click
        Dim MiaProvenienza As New OpenFileDialog
        Dim MiaDestinazione As String
        Dim NomeFileCompleto As String
        Dim NomeFileBreve As String
        Dim ProsegueCopia As MsgBoxResult

        ' The description and the pattern are the same string, so the dialog shows only these
        ' three extensions.
        MiaProvenienza.Filter = "*.wmv;*.avi;*.mpg|*.wmv;*.avi;*.mpg"
        MiaProvenienza.Multiselect = False
        MiaProvenienza.FileName = ""

        If MiaProvenienza.ShowDialog <> DialogResult.OK Then Exit Sub

        NomeFileCompleto = MiaProvenienza.FileName
        ' Only the bare name is kept, so files with the same name from different folders end up on
        ' the same destination path.
        NomeFileBreve = MiaProvenienza.SafeFileName     ' valore del file senza percorso

        ' For example, book "Fiaba" and file "gatto.avi" give NomeCartellaDataBaseLibriUtente &
        ' "Fiaba_video\gatto.avi".
        MiaDestinazione = NomeCartellaDataBaseLibriUtente & LibroDaModificare & "_video" ' Creo il nome della cartella per il mio file

        ' Creo la cartella se non esiste
        If Not System.IO.Directory.Exists(MiaDestinazione) Then System.IO.Directory.CreateDirectory(MiaDestinazione)

        MiaDestinazione = MiaDestinazione & "\" & NomeFileBreve

        ' An existing file with the same name is never overwritten. Answering Yes links the page
        ' to the file already in the folder, even if it differs from the chosen one. Answering No
        ' leaves the page unchanged.
        If Not System.IO.File.Exists(MiaDestinazione) Then
            System.IO.File.Copy(NomeFileCompleto, MiaDestinazione)
        Else
            ProsegueCopia = MsgBox("Un video con questo nome è già presente in biblioteca." & vbCrLf & "Devo utilizzare questo file?", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal, "File presente")

            If ProsegueCopia <> MsgBoxResult.Yes Then Exit Sub

        End If

        ' Only the short name is stored. The folder is rebuilt from the book name each time the
        ' file is played or deleted.
        LibriBindingSource.Item(LibriBindingSource.Position)("video") = NomeFileBreve    ' scrivo il nome del file inserito

        LibriBindingSource.EndEdit()   ' Forzo la scrittura in memoria del dataset
        My.Application.DoEvents()

        PagineLibroModificate = True

        ButtonEliminaVideo.Enabled = True
        ButtonRiproduciVideo.Enabled = True
        ButtonImportaVideo.Enabled = False

    End Sub

    Private Sub ButtonRiproduciVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRiproduciVideo.Click
        ' Visualizzo il video associato in apposita form

        If (LibriBindingSource.Item(LibriBindingSource.Position)("video") & "").Trim = "" Then
            MsgBox("Nessun file video associato a questa pagina", Title:="Crealibro")
        Else
            ' Compongo il nome della cartella che ha il database
            ' come nome della cartella che contiene i video
            ModuloImpostazioni.NomeFileVideo = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente
            ' This folder has to match the one the import copied into, or the player gets a path
            ' that does not exist.
            ModuloImpostazioni.NomeFileVideo += Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("NomeMdb_cartella") & "_video\"
            ' Aggiungo il nome del video associato
            ModuloImpostazioni.NomeFileVideo += (LibriBindingSource.Item(LibriBindingSource.Position)("video"))
            FormVideo.Show()
        End If
    End Sub

    Private Sub ButtonEliminaVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminaVideo.Click
        Dim MiaCartella As String = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & LibroDaModificare & "_video"

        ' Both names are read before the field is cleared below, because afterwards the row no
        ' longer holds them.
        Dim NomeFileCompleto As String = MiaCartella & "\" & LibriBindingSource.Item(LibriBindingSource.Position)("video")
        Dim NomeFileReferenziato As String = LibriBindingSource.Item(LibriBindingSource.Position)("video")

        ' Confermo l'eliminazione
        Dim Testo As String = "Vuoi realmente eliminare la registrazione inserita in questa pagina? " & vbCrLf & _
                   "Il file verrà eliminato solo se non referenziato da altre pagine"
        Dim Risposta As MsgBoxResult = MsgBox(Testo, MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, "Eliminazione registrazione")
        If Risposta <> MsgBoxResult.Yes Then Exit Sub

        ' Cancello il file associato
        Try
            ' Clear the field before searching. If the search ran first, it would find the current
            ' page itself and the file would never be deleted.
            LibriBindingSource.Item(LibriBindingSource.Position)("video") = "" ' elimino il nome del video associato
            LibriBindingSource.EndEdit()   ' Forzo la scrittura in memoria del dataset

            ' The current page's field was cleared just above, so Find only matches other pages. A
            ' negative result means no page still uses this name, and only then is the shared file
            ' deleted.
            If LibriBindingSource.Find("video", NomeFileReferenziato) < 0 Then
                'Cancello fisicamente il file video
                System.IO.File.Delete(NomeFileCompleto)
            End If
            ' The page counts as changed even when the file stays because other pages still use
            ' it.
            PagineLibroModificate = True

        Catch ex As Exception
            ' Qui erra il file
        End Try

        ' After removal only importing is enabled again, whether or not the file was deleted.
        ButtonEliminaVideo.Enabled = False
        ButtonRiproduciVideo.Enabled = False
        ButtonImportaVideo.Enabled = True

    End Sub

    Private Sub ButtonImportaAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportaAudio.Click
        Dim MiaProvenienza As New OpenFileDialog
        Dim MiaDestinazione As String
        Dim NomeFileCompleto As String
        Dim NomeFileBreve As String
        Dim ProsegueCopia As MsgBoxResult

        MiaProvenienza.Filter = "*.wav;*.mp3;*.wma|*.wav;*.mp3;*.wma"
        MiaProvenienza.Multiselect = False
        MiaProvenienza.FileName = ""

        If MiaProvenienza.ShowDialog <> DialogResult.OK Then Exit Sub

        'Adesso devo copiare il file in una cartella specifica, creata ad hoc per me.

        NomeFileCompleto = MiaProvenienza.FileName
        NomeFileBreve = MiaProvenienza.SafeFileName     ' valore del file senza percorso


        ' Il nome va aggiornato nel database, dopo essermi assicurato che il file sia stato copiato
        ' Creo la cartella se non esiste
        MiaDestinazione = NomeCartellaDataBaseLibriUtente & LibroDaModificare & "_audio" ' Creo il nome della cartella per il mio file
        If Not System.IO.Directory.Exists(MiaDestinazione) Then System.IO.Directory.CreateDirectory(MiaDestinazione)

        MiaDestinazione = MiaDestinazione & "\" & NomeFileBreve
        If Not System.IO.File.Exists(MiaDestinazione) Then
            System.IO.File.Copy(NomeFileCompleto, MiaDestinazione)
        Else
            ProsegueCopia = MsgBox("Una registrazione con questo nome è già presente in biblioteca." & vbCrLf & "Devo utilizzare questo file?", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal, "File presente")

            If ProsegueCopia <> MsgBoxResult.Yes Then Exit Sub

        End If

        ' The field is written only after the file is in place, either copied or accepted as
        ' already present.
        LibriBindingSource.Item(LibriBindingSource.Position)("suono") = NomeFileBreve    ' scrivo il nome del file inserito
        LibriBindingSource.EndEdit()   ' Forzo la scrittura in memoria del dataset

        PagineLibroModificate = True
        '  Aggiorno i pulsanti
        ButtonImportaAudio.Enabled = False
        ButtonRiproduciAudio.Enabled = True
        ButtonInterrompSuono.Enabled = True
        ButtoneEliminaAudio.Enabled = True

    End Sub

    Private Sub ButtonInterrompiAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInterrompSuono.Click
        Suono.Stop()
    End Sub

    Private Sub ButtonRiproduciAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRiproduciAudio.Click
        ' Riproduco il file audio
        Dim NomeFile As String
        ' Appending "" makes a null field count as empty, so the check for an empty field does not
        ' fail on a null.
        If (LibriBindingSource.Item(LibriBindingSource.Position)("suono") & "").Trim = "" Then
            MsgBox("Nessun file audio associato a questa pagina", Title:="Crealibro")
        Else
            'Compongo il nome del file
            NomeFile = NomeCartellaDataBaseLibriUtente
            ' For example, a folder value of "Fiaba" and a field "canto.mp3" give
            ' NomeCartellaDataBaseLibriUtente & "Fiaba_audio\canto.mp3".
            NomeFile += Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("NomeMdb_cartella") & "_audio\"
            NomeFile += (LibriBindingSource.Item(LibriBindingSource.Position)("suono"))
            Suono.FileName = NomeFile
            Suono.Play()
        End If
    End Sub

    Private Sub ButtoneEliminaAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtoneEliminaAudio.Click
        Dim MiaCartella As String = NomeCartellaDataBaseLibriUtente & LibroDaModificare & "_audio"

        Dim NomeFileCompleto As String = MiaCartella & "\" & LibriBindingSource.Item(LibriBindingSource.Position)("suono")
        Dim NomeFileReferenziato As String = LibriBindingSource.Item(LibriBindingSource.Position)("suono")

        ' Confermo l'eliminazione
        Dim Testo As String = "Vuoi realmente eliminare la registrazione inserita in questa pagina? " & vbCrLf & _
                   "Il file verrà eliminato solo se non referenziato da altre pagine"
        Dim Risposta As MsgBoxResult = MsgBox(Testo, MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, "Eliminazione registrazione")
        If Risposta <> MsgBoxResult.Yes Then Exit Sub

        ' Cancello il file associato
        Try
            LibriBindingSource.Item(LibriBindingSource.Position)("suono") = "" ' elimino il nome della registrazione associata
            LibriBindingSource.EndEdit()   ' Forzo la scrittura in memoria del dataset

            ' Same rule as for video. The audio file is deleted only when no other page's "suono"
            ' still holds this name.
            If LibriBindingSource.Find("suono", NomeFileReferenziato) < 0 Then
                'Cancello fisicamente il file audio
                System.IO.File.Delete(NomeFileCompleto)
            End If
            PagineLibroModificate = True

        Catch ex As Exception
            ' Qui erra il file
        End Try

        'Modifico la visualizzazione dei pulsanti
        'Se abilito tutto chi chiama si preoccuperà di impostare opportunamente enabled
        ButtonImportaAudio.Enabled = True
        ButtonRiproduciAudio.Enabled = False
        ButtonInterrompSuono.Enabled = False
        ButtoneEliminaAudio.Enabled = False

    End Sub

    Private Sub LibroDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LibroDataGridView.CellContentClick

    End Sub

    ''' <summary>
    ''' The fields follow the Win32 ICONINFO layout, so their order and types must stay as they are.
    ''' </summary>
    Public Structure IconInfo
        Public fIcon As Boolean
        Public xHotspot As Integer
        Public yHotspot As Integer
        Public hbmMask As IntPtr
        Public hbmColor As IntPtr
    End Structure

End Class
