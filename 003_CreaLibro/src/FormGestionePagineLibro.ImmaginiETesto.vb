' Builds a book page in an ImageKit control by layering pictures and text rendered as images onto
' it, then stores the finished page in the current row of the book data. A picked picture may be
' resized into a numbered PNG in the temporary folder. Its path waits in NomeImmagineDaIncollare
' until a left click on a snapshot of the page, shown on TabPageTemp, lets IncollaImmagine layer
' it at that point. During each layering, HandlePerIncollare holds a copy of the page and is freed
' and reset to zero afterwards, so every path frees any earlier copy before making a new one. Tabs
' act as modes: each step adds and selects the next tab, then removes the one it leaves. Text is
' typed in RTF_Testo, captured to a PNG, and then either laid over the whole page or placed by a
' click like a picture.
Imports System.IO
Imports IMAGEKIT7Lib

Partial Public Class FormGestionePagineLibro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares a picture paste without drawing anything yet: it saves an undo snapshot of the
    ''' page, picks the file to paste, and switches to TabPageTemp, where a later click calls
    ''' IncollaImmagine.
    ''' </summary>
    Private Sub ButtonInserisciImmagine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInserisciImmagine.Click
        Dim MappaBitsMemoria As System.Drawing.Bitmap
        Dim ImmagineRidimensionata As System.Drawing.Bitmap
        Dim ImmVideo As System.Drawing.Graphics, PuntoTmp As Integer, NomeTmp As String
        Dim LarghezzaNuovaImmagine As Integer, AltezzaNuovaImmagine As Integer
        Dim Larghezza As Integer, Altezza As Integer

        Dim DialogoImmagine As New OpenFileDialog
        DialogoImmagine.Title = "Inserimento immagine"
        DialogoImmagine.Multiselect = False
        DialogoImmagine.Filter = "*.png;*.jpg;*.gif;*.bmp|*.png;*.jpg;*.gif;*.bmp"

        ' Cancelling the dialog returns before the page is touched, so no snapshot or temporary
        ' file is made.
        If Not DialogoImmagine.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        'Inserisce l'immagine nella pagina in lavoro
        'Il primo comando lavora sulla pagina che è attivata (quella selezionata nel datagridview)
        AxImageKitPaginaLibro.Edit.Modify()

        'salva la pagina in lavoro per effettuare il undo
        SalvaPaginaInLavoro()

        'Manda in memoria la pagina in lavoro
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditSelectRectangle

        'la mappa bit si utilizza per recuperare la dimensione originale del file
        'se richiesto, l'immagine viene ridimensionata per stare nella pagina
        If CheckBoxTuttaPagina.Checked Then
            ' The fit keeps the aspect ratio within a 500 x 700 box, using width first. For a 1000
            ' x 800 image the height is 500*800/1000 = 400. For a 600 x 1200 image, 1000 exceeds
            ' 700, so the height becomes 700 and the width 600*700/1200 = 350.
            MappaBitsMemoria = New Bitmap(DialogoImmagine.FileName)
            Altezza = MappaBitsMemoria.Height
            Larghezza = MappaBitsMemoria.Width
            LarghezzaNuovaImmagine = 500
            ' The / operator gives a Double, which is rounded when it is stored in the Integer.
            AltezzaNuovaImmagine = (LarghezzaNuovaImmagine * Altezza) / Larghezza
            If AltezzaNuovaImmagine > 700 Then
                AltezzaNuovaImmagine = 700
                LarghezzaNuovaImmagine = (Larghezza * AltezzaNuovaImmagine) / Altezza
            End If
            ImmagineRidimensionata = New Bitmap(LarghezzaNuovaImmagine, AltezzaNuovaImmagine)
            ImmVideo = Graphics.FromImage(ImmagineRidimensionata)
            ImmVideo.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            ' The whole source rectangle is drawn into the whole target bitmap, so the scaling
            ' comes from the two rectangle sizes alone.
            ImmVideo.DrawImage(MappaBitsMemoria, New Rectangle(0, 0, LarghezzaNuovaImmagine, AltezzaNuovaImmagine), New Rectangle(0, 0, MappaBitsMemoria.Width, MappaBitsMemoria.Height), GraphicsUnit.Pixel)

            'trova nome successivo disponibile per l'immagine ridimensionata
            PuntoTmp = 0
            ' The loop takes the first free index. If CreaLibro_ridim_0.png and _1.png exist, it
            ' uses _2. Nothing here deletes these files, so the index grows with each resize.
            NomeTmp = ModuloImpostazioni.NomeCartellaTemporanea & "CreaLibro_ridim_" & PuntoTmp.ToString.Trim & ".png"
            While File.Exists(NomeTmp)
                PuntoTmp += 1
                NomeTmp = ModuloImpostazioni.NomeCartellaTemporanea & "CreaLibro_ridim_" & PuntoTmp.ToString.Trim & ".png"
            End While

            ' The file must be saved before the bitmaps are disposed, because IncollaImmagine
            ' later loads the picture from this path rather than from memory.
            ImmagineRidimensionata.Save(NomeTmp, System.Drawing.Imaging.ImageFormat.Png)
            ImmVideo.Dispose()
            MappaBitsMemoria.Dispose()
            ImmagineRidimensionata.Dispose()
            My.Application.DoEvents()

            NomeImmagineDaIncollare = NomeTmp
        Else
            ' Without resizing, the original file is pasted at its own size.
            NomeImmagineDaIncollare = DialogoImmagine.FileName
        End If

        ' Only the file name is set here. The actual load into the control happens in
        ' IncollaImmagine when the user clicks.
        AxImageKitPaginaLibro.File.FileName = NomeImmagineDaIncollare
        ' The picture box stays disabled while the tabs switch and DoEvents runs, and
        ' TabPageTemp_MouseUp returns while it is disabled, so a click handled in the meantime
        ' cannot start a paste early.
        PictureBoxCopiaImmagine.Enabled = False
        ' The picture box takes the control's size and location, so click coordinates on it match
        ' page coordinates in the control.
        PictureBoxCopiaImmagine.Size = AxImageKitPaginaLibro.Size
        PictureBoxCopiaImmagine.Location = AxImageKitPaginaLibro.Location
        ' Images from Bitmap.FromFile keep their file open until disposed, so the previous image
        ' is released before a new one is loaded.
        If PictureBoxCopiaImmagine.Image IsNot Nothing Then PictureBoxCopiaImmagine.Image.Dispose()
        ' The box shows the page snapshot written by SalvaPaginaInLavoro, not the picture to
        ' paste, so the user clicks on an image of the current page.
        PictureBoxCopiaImmagine.Image = System.Drawing.Bitmap.FromFile(NomeImmagineInLavoro)

        ' The new tab is added and selected before the old one is removed, so the control always
        ' has a selected page during the switch.
        TabControl1.TabPages.Add(TabPageTemp)
        TabControl1.SelectedTab = TabPageTemp
        If TabControl1.TabPages.Contains(TabPagePaginaLibro) Then TabControl1.TabPages.Remove(TabPagePaginaLibro)

        ImpostaCursore()

        My.Application.DoEvents()

        PictureBoxCopiaImmagine.Enabled = True

    End Sub

    ''' <summary>
    ''' The grid spacing is set to 25 before the grid is turned on. Turning the grid off leaves the
    ''' spacing as it is.
    ''' </summary>
    Private Sub CheckBoxGriglia_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxGriglia.CheckedChanged
        If CheckBoxGriglia.Checked Then
            AxImageKitPaginaLibro.GridSpace = 25
            AxImageKitPaginaLibro.Grid = 1
        Else
            AxImageKitPaginaLibro.Grid = 0
        End If

    End Sub
    ''' <summary>
    ''' Writes the page to a new crealibro_InLavoro_N.png and sets NomeImmagineInLavoro to that
    ''' path. Callers read that field right afterwards to show the snapshot.
    ''' </summary>
    Private Sub SalvaPaginaInLavoro()

        'Segnala che va cambiata la data di modifica
        AxImageKitPaginaLibro.Edit.Modify()

        ' The control is refreshed before the save, so the saved file follows the current display
        ' of the page.
        AxImageKitPaginaLibro.Refresh()

        'salva la pagina in lavoro per effettuare il undo
        Dim PuntoTmp As Integer = 0
        ' Like the resize name, N is the first index with no existing file, so each snapshot gets
        ' its own file.
        NomeImmagineInLavoro = ModuloImpostazioni.NomeCartellaTemporanea & "crealibro_InLavoro_" & PuntoTmp.ToString.Trim & ".png"
        While File.Exists(NomeImmagineInLavoro)
            PuntoTmp += 1
            NomeImmagineInLavoro = ModuloImpostazioni.NomeCartellaTemporanea & "crealibro_InLavoro_" & PuntoTmp.ToString.Trim & ".png"
        End While

        'imposto il file dell'immagine come quello temporaneo
        AxImageKitPaginaLibro.File.FileName = NomeImmagineInLavoro

        'salvo il file temporaneo
        Dim SalvataggioImmagineTemporanea As Boolean = AxImageKitPaginaLibro.File.SaveFile(SaveFileConstants.FILE_SAVE_PNG, 0)

    End Sub
    ''' <summary>
    ''' Encodes the current page, puts the bytes into the "immagine" field of the current
    ''' LibriBindingSource row, and saves the book through SalvaDbLibro.
    ''' </summary>
    Private Sub ButtonSalvaPaginaChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalvaPaginaChiudi.Click

        AxImageKitPaginaLibro.Edit.Modify()

        'salva il file in memoria in stream database
        Dim ImageBytes() As Byte
        Dim FileSalvato As Boolean = False
        Try
            ' JPEG is tried first. The PNG retry runs only when the JPEG call throws. A plain
            ' False result skips the retry and leads to the message below.
            FileSalvato = AxImageKitPaginaLibro.File.SaveFileMem(SaveFileConstants.FILE_SAVE_JPEG, 0)
        Catch ex As Exception
            'provo a salvare il file temporaneo (nel caso di formato non supportato)
            FileSalvato = AxImageKitPaginaLibro.File.SaveFileMem(SaveFileConstants.FILE_SAVE_PNG, 0)
        End Try

        ' On failure, the tabs and the data row are left untouched, so the user stays on the page
        ' editor.
        If Not FileSalvato Then
            MsgBox("Non riesco a salvare l'immagine nel database", MsgBoxStyle.Critical, "Operazione interrotta")
            Exit Sub
        End If

        'richiama la gestione pagine del libro
        TabControl1.TabPages.Add(TabPageGestionePagine)
        TabControl1.TabPages.Add(TabPageRiordinaPagine)
        TabControl1.SelectedTab = TabPageGestionePagine
        If TabControl1.TabPages.Contains(TabPagePaginaLibro) Then TabControl1.TabPages.Remove(TabPagePaginaLibro)

        ' SaveToStream supplies the bytes after SaveFileMem has prepared the encoded image.
        ImageBytes = AxImageKitPaginaLibro.File.SaveToStream

        'trasferisce immagine salvata dal controllo imageKit alla variabile immagine della tabella
        LibriBindingSource.Item(LibriBindingSource.Position)("immagine") = ImageBytes
        'crea immagine per visione singola nella cartella temporanea
        EstraiImmagineSingolaInCartella(LibriBindingSource.Position)

        'salvo libro nel database
        SalvaDbLibro()

        'aggiorna datagridview
        LibroDataGridView.Refresh()
        LibriDataGridView1.Refresh()

    End Sub
    ''' <summary>
    ''' Layers the image named in NomeImmagineDaIncollare onto the page at (MioX, MioY), which are
    ''' page coordinates. The transparency mode comes from the three radio buttons.
    ''' </summary>
    Private Sub IncollaImmagine(ByVal MioX As Integer, ByVal MioY As Integer)

        'recupera la prima immagine in memoria (quella di sfondo)
        Me.Cursor = Cursors.Default
        AxImageKitPaginaLibro.Edit.Modify()

        ' Any earlier copy is freed before the handle is replaced, so a stale handle is never
        ' overwritten while its memory is still held.
        If HandlePerIncollare <> 0 Then AxImageKitPaginaLibro.FreeMemory(HandlePerIncollare)
        HandlePerIncollare = AxImageKitPaginaLibro.CopyImage(AxImageKitPaginaLibro.ImageHandle)

        ' RadioButton1 means no transparency. RadioButton2 makes white (255,255,255) transparent
        ' and RadioButton3 makes black transparent. If none is checked, transparency stays False
        ' and the colour stays 0,0,0.
        Dim TrasparenzaAbilitata As Boolean
        Dim ColoreBlu, ColoreVerde, ColoreRosso As Short
        'imposta la trasparenza scelta
        If RadioButton1.Checked Then
            TrasparenzaAbilitata = False
            ColoreBlu = 255
            ColoreVerde = 255
            ColoreRosso = 255
        End If
        If RadioButton2.Checked Then
            TrasparenzaAbilitata = True
            ColoreBlu = 255
            ColoreVerde = 255
            ColoreRosso = 255
        End If
        If RadioButton3.Checked Then
            TrasparenzaAbilitata = True
            ColoreBlu = 0
            ColoreVerde = 0
            ColoreRosso = 0
        End If

        'carica l'immagine da incollare in memoria
        AxImageKitPaginaLibro.File.FileName = NomeImmagineDaIncollare
        ' Loading replaces the control's current image with the picture to paste. From here on,
        ' the page exists only as HandlePerIncollare.
        AxImageKitPaginaLibro.File.LoadFile(LoadFileConstants.ikLoadNormal)

        ' Only images whose ImageKind is 1 are layered. Any other kind frees the image just loaded,
        ' puts the copied page back with the page tab and stops the paste.
        If AxImageKitPaginaLibro.ImageKind <> 1 Then

            'libera la memoria per l'immagine
            AxImageKitPaginaLibro.FreeMemory(AxImageKitPaginaLibro.ImageHandle)
            ' Putting the copy back as the current image restores the page. The handle is then
            ' zeroed so the clean-up below does not free the page now shown.
            AxImageKitPaginaLibro.ImageHandle = HandlePerIncollare
            HandlePerIncollare = 0
            AxImageKitPaginaLibro.Display(DispModeConstants.DISP_DISPLAY)
            TabControl1.TabPages.Add(TabPagePaginaLibro)
            TabControl1.SelectedTab = TabPagePaginaLibro
            If TabControl1.TabPages.Contains(TabPageTemp) Then TabControl1.TabPages.Remove(TabPageTemp)

            MsgBox("Immagine non supportata per questa operazione", vbCritical + vbOKOnly, "Azione annullata")
            Exit Sub
        End If

        'copia l'immagine inserita sulla pagina nella posizione X e Y dell'incollamento
        Dim LayerImageVar As Boolean
        ' The arguments are the page copy, the loaded image, the opacity from
        ' HScrollBarTrasparenzaImmagine, the transparency flag and key colour chosen above, white
        ' as the second colour, and the click point.
        LayerImageVar = AxImageKitPaginaLibro.Effect.LayerImage(HandlePerIncollare, AxImageKitPaginaLibro.ImageHandle, HScrollBarTrasparenzaImmagine.Value, TrasparenzaAbilitata, ColoreBlu, ColoreVerde, ColoreRosso, 255, 255, 255, MioX, MioY, True)

        'gestione memoria
        If HandlePerIncollare <> 0 Then
            ' The copy is no longer needed once it has been layered. Zeroing the handle tells
            ' later paths that there is nothing to free.
            AxImageKitPaginaLibro.FreeMemory(HandlePerIncollare)
            HandlePerIncollare = 0
        End If

        'Visualizza la pagina in lavoro
        AxImageKitPaginaLibro.Display(DispModeConstants.DISP_DISPLAY)

        'richiama la gestione pagine del libro
        TabControl1.TabPages.Add(TabPagePaginaLibro)
        TabControl1.SelectedTab = TabPagePaginaLibro
        If TabControl1.TabPages.Contains(TabPageTemp) Then TabControl1.TabPages.Remove(TabPageTemp)

    End Sub
    ''' <summary>
    ''' Coordinates are already relative to the picture box, which lies exactly over the page
    ''' control.
    ''' </summary>
    Private Sub PictureBoxCopiaImmagine_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxCopiaImmagine.MouseUp
        'Se si clicca il sinistro avvia l'incolla dell'immagine
        If e.Button = Windows.Forms.MouseButtons.Left Then
            IncollaImmagine(e.X, e.Y)
        End If

    End Sub
    ''' <summary>
    ''' Starts a new page through NuovaPagina.
    ''' </summary>
    Private Sub ButtonNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuovo.Click
        NuovaPagina()

    End Sub
    ''' <summary>
    ''' Loads crealibro_undo_N.png, with N one less than the counter before the click. For example,
    ''' a counter of 3 loads crealibro_undo_2.png and leaves the counter at 2.
    ''' </summary>
    Private Sub ButtonUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUndo.Click

        ModuloImpostazioni.NumeroUndo -= 1
        ' When the counter passes below zero, it stays negative and nothing is loaded.
        If ModuloImpostazioni.NumeroUndo < 0 Then
            Exit Sub
        End If
        Dim NomeFileUndo As String = ModuloImpostazioni.NomeCartellaTemporanea & "crealibro_undo_" & ModuloImpostazioni.NumeroUndo.ToString.Trim & ".png"

        'effettua il caricamento del file dell'immagine nella temporanea
        Try
            AxImageKitPaginaLibro.File.FileName = NomeFileUndo

            'libera la memoria per l'immagine
            If HandlePerIncollare <> 0 Then
                AxImageKitPaginaLibro.FreeMemory(HandlePerIncollare)
                HandlePerIncollare = 0
            End If

            AxImageKitPaginaLibro.File.FileName = NomeFileUndo
            AxImageKitPaginaLibro.File.LoadFile(LoadFileConstants.ikLoadNormal)
            ' A copy of the restored page is kept in HandlePerIncollare after the load. Any error
            ' during the load is ignored and the page shown stays as it was.
            HandlePerIncollare = AxImageKitPaginaLibro.CopyImage(AxImageKitPaginaLibro.ImageHandle)

            'Visualizza la pagina di base
            AxImageKitPaginaLibro.Display(DispModeConstants.DISP_DISPLAY)

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Opens the text editor and gives TabPageTesto the same title as the page tab.
    ''' </summary>
    Private Sub ButtonTesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTesto.Click
        'richiama la gestione testo del libro
        TabControl1.TabPages.Add(TabPageTesto)
        TabPageTesto.Text = TabPagePaginaLibro.Text
        TabControl1.SelectedTab = TabPageTesto
        If TabControl1.TabPages.Contains(TabPagePaginaLibro) Then TabControl1.TabPages.Remove(TabPagePaginaLibro)

        ' The formatting toolbar is shown only when the text tab is opened.
        ToolStrip1.Visible = True

    End Sub
    ''' <summary>
    ''' Makes the picked picture the page background right away. It does not take the click-to-place
    ''' step of ButtonInserisciImmagine_Click and saves no undo snapshot first.
    ''' </summary>
    Private Sub ButtonImmagineSfondo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImmagineSfondo.Click

        Dim ImmVideo As System.Drawing.Graphics
        Dim MappaBitsMemoria As System.Drawing.Bitmap
        Dim ImmagineRidimensionata As System.Drawing.Bitmap
        Dim PuntoTmp As Integer
        Dim NomeTmp As String
        Dim LarghezzaNuovaImmagine As Integer, AltezzaNuovaImmagine As Integer
        Dim Larghezza As Integer, Altezza As Integer

        Dim DialogoImmagine As New OpenFileDialog
        DialogoImmagine.Title = "Inserimento immagine"
        DialogoImmagine.Multiselect = False
        DialogoImmagine.Filter = "*.png;*.jpg;*.gif;*.bmp|*.png;*.jpg;*.gif;*.bmp"

        If Not DialogoImmagine.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        'Il primo comando lavora sulla pagina che è attivata (quella selezionata nel datagridview)
        AxImageKitPaginaLibro.Edit.Modify()

        'Manda in memoria la pagina in lavoro
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditSelectRectangle

        'ridimensiona per la pagina intera
        MappaBitsMemoria = New Bitmap(DialogoImmagine.FileName)
        Altezza = MappaBitsMemoria.Height
        Larghezza = MappaBitsMemoria.Width
        LarghezzaNuovaImmagine = 500
        ' The image is stretched to exactly 500 x 700 whatever its aspect ratio. A 1000 x 1000
        ' picture becomes 500 wide and 700 tall.
        AltezzaNuovaImmagine = 700
        ImmagineRidimensionata = New Bitmap(LarghezzaNuovaImmagine, AltezzaNuovaImmagine)
        ImmVideo = Graphics.FromImage(ImmagineRidimensionata)
        'evita sfocature
        ImmVideo.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        ImmVideo.DrawImage(MappaBitsMemoria, New Rectangle(0, 0, LarghezzaNuovaImmagine, AltezzaNuovaImmagine), New Rectangle(0, 0, MappaBitsMemoria.Width, MappaBitsMemoria.Height), GraphicsUnit.Pixel)

        'trova nome successivo disponibile per l'immagine ridimensionata
        PuntoTmp = 0
        ' The same free-index search as the insertion path gives a new CreaLibro_ridim_N.png each
        ' time.
        NomeTmp = ModuloImpostazioni.NomeCartellaTemporanea & "CreaLibro_ridim_" & PuntoTmp.ToString.Trim & ".png"
        While File.Exists(NomeTmp)
            PuntoTmp += 1
            NomeTmp = ModuloImpostazioni.NomeCartellaTemporanea & "CreaLibro_ridim_" & PuntoTmp.ToString.Trim & ".png"
        End While

        ImmagineRidimensionata.Save(NomeTmp, System.Drawing.Imaging.ImageFormat.Png)
        ImmVideo.Dispose()
        MappaBitsMemoria.Dispose()
        ImmagineRidimensionata.Dispose()
        My.Application.DoEvents()

        NomeImmagineDaIncollare = NomeTmp

        'recupera la prima immagine in memoria (quella di sfondo)
        Me.Cursor = Cursors.Default
        AxImageKitPaginaLibro.Edit.Modify()

        If HandlePerIncollare <> 0 Then AxImageKitPaginaLibro.FreeMemory(HandlePerIncollare)
        ' The current page is copied into the shared handle before the background file replaces
        ' the control's image.
        HandlePerIncollare = AxImageKitPaginaLibro.CopyImage(AxImageKitPaginaLibro.ImageHandle)

        'carica l'immagine ridimensionata in memoria
        AxImageKitPaginaLibro.File.FileName = NomeImmagineDaIncollare
        AxImageKitPaginaLibro.File.LoadFile(LoadFileConstants.ikLoadNormal)

        'scrivi pagina intera su sfondo già inserito, senza trasparenza perchè è uno sfondo
        Dim LayerImageVar As Boolean
        ' The image is laid at 0,0 with transparency off, so it covers the page area at the
        ' opacity set on HScrollBarTrasparenzaImmagine. No ImageKind check is made here.
        LayerImageVar = AxImageKitPaginaLibro.Effect.LayerImage(HandlePerIncollare, AxImageKitPaginaLibro.ImageHandle, HScrollBarTrasparenzaImmagine.Value, False, 0, 0, 0, 255, 255, 255, 0, 0, True)

        If HandlePerIncollare <> 0 Then
            AxImageKitPaginaLibro.FreeMemory(HandlePerIncollare)
            HandlePerIncollare = 0
        End If

        'visualizza pagina
        AxImageKitPaginaLibro.Display(3)

    End Sub
    ''' <summary>
    ''' Handles clicks on the tab outside the picture box. Subtracting the box's offset turns them
    ''' into page coordinates, which can be negative. A click at (10,20) with the box at (50,40)
    ''' pastes at (-40,-20).
    ''' </summary>
    Private Sub TabPageTemp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabPageTemp.MouseUp
        'Se si clicca il sinistro avvia l'incolla dell'immagine
        If PictureBoxCopiaImmagine.Enabled = False Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            IncollaImmagine(e.X - PictureBoxCopiaImmagine.Left, e.Y - PictureBoxCopiaImmagine.Top)
        End If

    End Sub
    ''' <summary>
    ''' Cut runs only when some text is selected. Errors from this and the other clipboard and undo
    ''' buttons are ignored.
    ''' </summary>
    Private Sub ToolStripButtonTaglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTaglia.Click
        Try
            If RTF_Testo.SelectionLength > 0 Then
                RTF_Testo.Cut()
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ToolStripButtonCopia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonCopia.Click
        Try
            RTF_Testo.Copy()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ToolStripButtonIncollatesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonIncollatesto.Click
        Try
            RTF_Testo.Paste()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub TabPageTesto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageTesto.Click

    End Sub
    Private Sub StripButtonAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StripButtonAnnulla.Click
        Try
            RTF_Testo.Undo()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub StripButtonRipeti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StripButtonRipeti.Click
        Try
            RTF_Testo.Redo()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub StripButtonIndenta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StripButtonIndenta.Click
        Try
            ' Each click moves the indent of the selected paragraphs 30 pixels further in.
            RTF_Testo.SelectionIndent += 30
        Catch ex As Exception

        End Try

    End Sub
    Private Sub StripButtonAnnullaIndentazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StripButtonAnnullaIndentazione.Click
        Try
            ' When the indent is already 0 the button does nothing. Otherwise it moves the indent
            ' back by one 30-pixel step.
            If RTF_Testo.SelectionIndent = 0 Then Exit Sub
            RTF_Testo.SelectionIndent -= 30
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ToolstripButtonAllineaSinistra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolstripButtonAllineaSinistra.Click
        Try
            RTF_Testo.SelectionAlignment = HorizontalAlignment.Left
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ToolStripButtonAllineaDestra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonAllineaDestra.Click
        Try
            RTF_Testo.SelectionAlignment = HorizontalAlignment.Right
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ToolStripButtonAllineaCentro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonAllineaCentro.Click
        Try
            RTF_Testo.SelectionAlignment = HorizontalAlignment.Center
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The bullet state comes from the button's Checked flag, not from the selection, and the
    ''' button is flipped together with the text.
    ''' </summary>
    Private Sub StripButtonElenchiPuntati_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StripButtonElenchiPuntati.Click
        Try
            If StripButtonElenchiPuntati.Checked Then
                RTF_Testo.SelectionBullet = False
                StripButtonElenchiPuntati.Checked = False
            Else
                RTF_Testo.SelectionBullet = True
                StripButtonElenchiPuntati.Checked = True

            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The bold state is toggled between RecuperaStileSelezione and RidisegnaSelezioneTesto, so the
    ''' toggle applies to whatever StileTestoSelezionato holds after the first call. The toolbar is
    ''' refreshed afterwards.
    ''' </summary>
    Private Sub StripButtonGrassetto_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles StripButtonGrassetto.Click
        Try
            RecuperaStileSelezione()
            If StileTestoSelezionato.Grassetto Then
                StileTestoSelezionato.Grassetto = False
            Else
                StileTestoSelezionato.Grassetto = True
            End If
            RidisegnaSelezioneTesto()
            AggiornaBarraStrumenti()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Follows the same order as bold, for the italic flag.
    ''' </summary>
    Private Sub StripButtonCorsivo_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles StripButtonCorsivo.Click
        Try
            RecuperaStileSelezione()
            If StileTestoSelezionato.Corsivo Then
                StileTestoSelezionato.Corsivo = False
            Else
                StileTestoSelezionato.Corsivo = True
            End If
            RidisegnaSelezioneTesto()
            AggiornaBarraStrumenti()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Follows the same order as bold, for the underline flag.
    ''' </summary>
    Private Sub StripButtonSottolineato_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles StripButtonSottolineato.Click
        Try
            RecuperaStileSelezione()
            If StileTestoSelezionato.Sottolineato Then
                StileTestoSelezionato.Sottolineato = False
            Else
                StileTestoSelezionato.Sottolineato = True
            End If
            RidisegnaSelezioneTesto()
            AggiornaBarraStrumenti()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub StripButtonImpostaFontCompleto_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles StripButtonImpostaFontCompleto.Click
        ImpostazioniCompleteCaratteri()

    End Sub
    Private Sub StripButtonColoretesto_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles StripButtonColoretesto.Click
        ColoraIlTesto()

    End Sub
    ''' <summary>
    ''' Replaces the editor's contents with a chosen file. A .txt file comes in as plain text and a
    ''' .rtf file keeps its formatting.
    ''' </summary>
    Private Sub ButtonImportaTesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportaTesto.Click
        'scelta file, filtro testi, nome testo
        Dim ImportaTesto As New OpenFileDialog
        With ImportaTesto
            .CheckFileExists = True
            .CheckPathExists = True
            .DereferenceLinks = True
            .Filter = "*.txt;*.rtf|*.txt;*.rtf"
            .Multiselect = False
            .RestoreDirectory = True
            .ShowHelp = False
            .ShowReadOnly = False
            .ReadOnlyChecked = False
            .Title = "Scegli il documento da importare"
            .ValidateNames = True
            .FileName = ""
        End With

        If Not ImportaTesto.ShowDialog = Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        'importa il testo in formato RTF se possibile
        Try
            If My.Computer.FileSystem.FileExists(ImportaTesto.FileName) Then
                ' Only the Extension of this object is read, so it works on a file path as well.
                Dim MioFile As New DirectoryInfo(ImportaTesto.FileName)
                'importa RTF e TXT

                If MioFile.Extension.ToLower() = ".txt" Then
                    RTF_Testo.Text = My.Computer.FileSystem.ReadAllText(ImportaTesto.FileName)
                ElseIf MioFile.Extension.ToLower() = ".rtf" Then
                    RTF_Testo.LoadFile(ImportaTesto.FileName)
                Else
                    MsgBox("Non posso aprire questo file: utilizza files *.txt e *.rtf", MsgBoxStyle.Critical, "Impossibile aprire il file")
                End If

            End If

        Catch eximp As Exception

            ' Errors are passed to the caller after the catch.
            Throw eximp

        End Try

    End Sub
    ''' <summary>
    ''' Leaves the text editor without making an image. EndEdit commits pending edits in the bound
    ''' row first.
    ''' </summary>
    Private Sub ButtonChiudiTesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudiTesto.Click
        LibriBindingSource.EndEdit()
        My.Application.DoEvents()

        TabControl1.TabPages.Add(TabPagePaginaLibro)
        TabControl1.SelectedTab = TabPagePaginaLibro
        If TabControl1.TabPages.Contains(TabPageTesto) Then TabControl1.TabPages.Remove(TabPageTesto)
    End Sub
    ''' <summary>
    ''' Turns the edited text into a PNG by capturing CatturaImmagini1 from the screen, then lays it
    ''' over the whole page or waits for a click to place it.
    ''' </summary>
    Private Sub ButtonConfermaTesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConfermaTesto.Click
        'inserimento RTF in una immagine
        Dim PuntoLocale As System.Drawing.Point

        LibriBindingSource.EndEdit()

        Dim mioPunto As Integer = 0

        PuntoLocale = New System.Drawing.Point(0, 0)
        ' The capture works in screen coordinates, so the control's top-left corner is converted
        ' to screen coordinates first.
        PuntoLocale = CatturaImmagini1.PointToScreen(PuntoLocale)

        ' The selection is cleared and focus moves to the button before the capture, so no
        ' highlighted selection is shown in the text while it is captured.
        RTF_Testo.SelectionLength = 0

        ButtonConfermaTesto.Focus()

        'cerca il nome della nuova pagina
        Dim MioNome As String = ModuloImpostazioni.NomeCartellaTemporanea & "CreaLibro_testo_" & mioPunto.ToString.Trim
        ' The search checks for MioNome with ".png" added, while the bare name is what gets passed
        ' to the capture.
        While File.Exists(MioNome & ".png")
            mioPunto += 1
            MioNome = ModuloImpostazioni.NomeCartellaTemporanea & "CreaLibro_testo_" & mioPunto.ToString.Trim
        End While

        CatturaImmagini1.CatturaImmagine(MioNome, 700, 500, 700, PuntoLocale.X, PuntoLocale.Y)

        My.Application.DoEvents()

        '.png messo perché alla fine il file termina sempre con .png aggiuntivo
        'se seleziono a tutta pagina, aggiungilo a tutta dimensione nella pagina in lavoro
        If CheckBoxTestoATuttaPagina.Checked Then
            TabControl1.TabPages.Add(TabPagePaginaLibro)
            TabControl1.SelectedTab = TabPagePaginaLibro
            If TabControl1.TabPages.Contains(TabPageTesto) Then TabControl1.TabPages.Remove(TabPageTesto)
            TestoATuttoSchermo(MioNome & ".png", CheckBoxTestoTrasparente.Checked)

        Else
            'altrimenti il testo convertito in immagine va posizionato con un clic
            TestoDaPosizionare(MioNome & ".png", CheckBoxTestoTrasparente.Checked)
        End If

    End Sub
    ''' <summary>
    ''' Lays a rendered text image over the page at 0,0. When Trasparente is True, white is the key
    ''' colour, so the text sits on the page without its background. No undo snapshot is saved and
    ''' no ImageKind check is made.
    ''' </summary>
    Private Sub TestoATuttoSchermo(ByVal NomeFileTmp As String, ByVal Trasparente As Boolean)

        'inserisce immagine nella posizione richiesta
        NomeImmagineDaIncollare = NomeFileTmp

        'recupera la prima immagine in memoria (quella di sfondo)
        If HandlePerIncollare <> 0 Then AxImageKitPaginaLibro.FreeMemory(HandlePerIncollare)
        ' This follows the same copy-load-layer-free order as IncollaImmagine. The page exists
        ' only as HandlePerIncollare between the load and the layering.
        HandlePerIncollare = AxImageKitPaginaLibro.CopyImage(AxImageKitPaginaLibro.ImageHandle)

        'carica l'immagine del testo in memoria
        AxImageKitPaginaLibro.File.FileName = NomeImmagineDaIncollare
        AxImageKitPaginaLibro.File.LoadFile(LoadFileConstants.ikLoadNormal)

        Dim LayerImageVar As Boolean
        LayerImageVar = AxImageKitPaginaLibro.Effect.LayerImage(HandlePerIncollare, AxImageKitPaginaLibro.ImageHandle, HScrollBarTrasparenzaImmagine.Value, Trasparente, 255, 255, 255, 255, 255, 255, 0, 0, True)

        'gestione memoria
        If HandlePerIncollare <> 0 Then
            AxImageKitPaginaLibro.FreeMemory(HandlePerIncollare)
            HandlePerIncollare = 0
        End If

        'Visualizza la pagina in lavoro
        AxImageKitPaginaLibro.Display(3)

    End Sub
    ''' <summary>
    ''' Treats the text image like an inserted picture. It saves an undo snapshot, then shows the
    ''' page on TabPageTemp so the user can click where IncollaImmagine should place the text.
    ''' </summary>
    Private Sub TestoDaPosizionare(ByVal NomeFileTmp As String, ByVal Trasparente As Boolean)

        AxImageKitPaginaLibro.Edit.Modify()
        SalvaPaginaInLavoro()

        'Manda in memoria la pagina in lavoro
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditSelectRectangle

        NomeImmagineDaIncollare = NomeFileTmp
        RadioButton1.Checked = Not Trasparente : RadioButton2.Checked = Trasparente ' the click pastes with these
        AxImageKitPaginaLibro.File.FileName = NomeImmagineDaIncollare
        PictureBoxCopiaImmagine.Enabled = False
        PictureBoxCopiaImmagine.Size = AxImageKitPaginaLibro.Size
        PictureBoxCopiaImmagine.Location = AxImageKitPaginaLibro.Location
        If PictureBoxCopiaImmagine.Image IsNot Nothing Then PictureBoxCopiaImmagine.Image.Dispose()
        ' As with pictures, the box shows the freshly saved page snapshot, and its earlier image
        ' was disposed first to release its file.
        PictureBoxCopiaImmagine.Image = System.Drawing.Bitmap.FromFile(NomeImmagineInLavoro)

        TabControl1.TabPages.Add(TabPageTemp)
        TabControl1.SelectedTab = TabPageTemp
        If TabControl1.TabPages.Contains(TabPageTesto) Then TabControl1.TabPages.Remove(TabPageTesto)

        ImpostaCursore()

        My.Application.DoEvents()

        ' Clicks on the box, and on the tab around it, start a paste only once it is enabled
        ' again.
        PictureBoxCopiaImmagine.Enabled = True

    End Sub
    ''' <summary>
    ''' Sets the same colour on PanelTesto and RTF_Testo, so the editor and its panel share one
    ''' background. Any error in the dialog is shown in a message titled with the form's title.
    ''' </summary>
    Private Sub ButtonColoreSfondoTesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonColoreSfondoTesto.Click
        Dim CD As New ColorDialog
        Try
            With CD
                .Color = RTF_Testo.BackColor
                .AllowFullOpen = True
                .AnyColor = True
                .FullOpen = True
                .SolidColorOnly = True
                .ShowHelp = False
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    PanelTesto.BackColor = .Color
                    RTF_Testo.BackColor = .Color
                End If
                CD.Reset()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try

    End Sub

End Class
