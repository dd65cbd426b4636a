' Handles the page side of the book editor: a grid of pages bound to LibriBindingSource, buttons
' that add, open, delete and reorder pages, and a drawing toolbar for the ImageKit control that
' edits a page image. Adding a page runs AggiungiPagina, then ImpostaVideataPerGestionePagina,
' then NuovaPagina. Opening an existing page loads its stored image bytes first and then switches
' the tabs the same way. Most edits set the shared PagineLibroModificate flag, and pages are
' reordered by swapping their numero_pagina values and re-sorting. Each mouse-up in the editor
' commits the edit and writes a numbered PNG snapshot to the temporary folder.
Imports System.IO
Imports IMAGEKIT7Lib
Partial Public Class FormGestionePagineLibro
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the highlight steps in a fixed order: read the selection style, pick a background
    ''' colour, redraw, refresh the toolbar. An exception from any step is swallowed and skips the
    ''' remaining steps. ColoraLoSfondoTesto catches its own errors, so a dialog failure does not
    ''' stop the chain.
    ''' </summary>
    Sub EvidenziaIlTesto()
        Try


            Call RecuperaStileSelezione()
            Call ColoraLoSfondoTesto()
            Call RidisegnaSelezioneTesto()
            Call AggiornaBarraStrumenti()

        Catch ex As Exception

        End Try
    End Sub

    Sub ColoraLoSfondoTesto()
        Dim MyDialogCol As New ColorDialog()
        ' Static, so the custom colours survive between calls. The first call seeds red, green and
        ' blue, and later calls reopen the dialog with whatever the user defined last time.
        Static customColors() As Integer = New Integer() {RGB(255, 0, 0), RGB(0, 255, 0), RGB(0, 0, 255)}
        Try
            ' Set the ColorDialog dialog 
            With MyDialogCol
                .Color = MyDialogCol.Color
                .CustomColors = customColors
                .AllowFullOpen = True
                .AnyColor = True
                ' If True, the dialog box opens with the Custom Colors area displayed
                .FullOpen = True
                ' Perform the styling of colors available in the dialog(basic colors only)
                .SolidColorOnly = True
                '実行時のヘルプボタンを表示しないようにする
                .ShowHelp = False
                ' Show the dialog
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The style changes only on OK. On Cancel the previous background colour
                    ' stays, and EvidenziaIlTesto still goes on to redraw and refresh the toolbar.
                    StileTestoSelezionato.ColoreSfondo = .Color
                    ' Keeps the custom colours edited in the dialog for the next call.
                    customColors = .CustomColors
                End If
                ' Reset the ColorDialog
                MyDialogCol.Reset()
                '解放
            End With
        Catch Ex As Exception
            ' Shows the error in a message box captioned with the form title, so the caller
            ' continues normally.
            MsgBox(Ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilding the book is delegated entirely to EstraiImmaginiInCartella.
    ''' </summary>
    Private Sub RigeneraLibroToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RigeneraLibroToolStripMenuItem.Click
        Call EstraiImmaginiInCartella()
    End Sub

    ''' <summary>
    ''' Lays out the tabs with 20-pixel margins below the menu. For example, a 1000×800 form with a
    ''' 24-pixel menu gives a 960×736 tab control at (20, 44). The text panel is right-aligned 40
    ''' pixels from the tab page's edge. The capture control is moved into that panel with a fixed
    ''' 500×700 size.
    ''' </summary>
    Private Sub FormGestionePagineLibro_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        TabControl1.Left = 20
        TabControl1.Top = 20 + MenuStrip1.Height
        TabControl1.Width = Me.Width - 40
        TabControl1.Height = Me.Height - (40 + MenuStrip1.Height)
        PanelTesto.Left = TabPageTesto.Width - (PanelTesto.Width + 40)
        CatturaImmagini1.Height = 700
        CatturaImmagini1.Width = 500
        CatturaImmagini1.Parent = PanelTesto
        CatturaImmagini1.Left = 2
        CatturaImmagini1.Top = 2
    End Sub
#Region "ListaPagine"

    ''' <summary>
    ''' Only column 1 can be edited. Every other cell cancels its edit even when the grid is not
    ''' read-only.
    ''' </summary>
    Private Sub LibroDataGridView_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles LibroDataGridView.CellBeginEdit
        If e.ColumnIndex <> 1 Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Clicking column 3 plays the page's recorded audio, and clicking column 4 checks for the page
    ''' video and opens the video form.
    ''' </summary>
    Private Sub LibroDataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LibroDataGridView.CellClick

        ' Header clicks arrive with RowIndex -1 and have no row to read.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        If e.ColumnIndex = 3 Then
            ' Appending "" turns a DBNull or Nothing value into an empty string, so pages without
            ' audio exit here.
            If String.IsNullOrEmpty(LibriBindingSource(e.RowIndex)("suono") & "") Then
                Exit Sub
            End If

            ' The audio folder is the user's book folder plus the book name plus "_audio". A book
            ' named Fiabe with sound file p1.wav resolves to ...Fiabe_audio\p1.wav.
            Dim NomeFileAudio As String = NomeCartellaDataBaseLibriUtente & LibroDaModificare & "_audio"


            NomeFileAudio = NomeFileAudio & "\" & LibriBindingSource(e.RowIndex)("suono")

            If Not File.Exists(NomeFileAudio) Then
                MsgBox("Non trovo il file con la registrazione", MsgBoxStyle.Information, "Azione annullata")
                Exit Sub
            End If

            ' Stops any sound already playing. An error from Stop is ignored so the new file still
            ' plays.
            Try
                Suono.Stop()
            Catch ex As Exception
            End Try

            Suono.FileName = NomeFileAudio
            Suono.Play()
        End If

        If e.ColumnIndex = 4 Then

            ' The emptiness check reads the clicked row, while the file name below is built from
            ' the current position's row and the current book's NomeMdb_cartella folder.
            If String.IsNullOrEmpty(LibriBindingSource(e.RowIndex)("video") & "") Then
                Exit Sub
            End If


            ' The path is kept in the shared NomeFileVideo before FormVideo is shown.
            NomeFileVideo = NomeCartellaDataBaseLibriUtente
            NomeFileVideo += Elenco_libriBindingSource(Elenco_libriBindingSource.Position)("NomeMdb_cartella") & "_video" & "\"


            NomeFileVideo += LibriBindingSource(LibriBindingSource.Position)("video")

            If Not File.Exists(NomeFileVideo) Then
                MsgBox("Non trovo il file video", MsgBoxStyle.Information, "Azione annullata")
                Exit Sub
            End If
            ' Opens the video form only after the file has been confirmed on disk.
            FormVideo.Show()
        End If
    End Sub

    Private Sub LibroDataGridView_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles LibroDataGridView.CellFormatting, LibriDataGridView1.CellFormatting
        ' Mono's image cells throw on an empty value (a new page has no image until saved): show none.
        If e.Value Is Nothing OrElse IsDBNull(e.Value) Then e.Value = Nothing : e.FormattingApplied = True
    End Sub

    ''' <summary>
    ''' Validate and EndEdit push the edited cell into the data row. Nothing is written to the
    ''' database here; the change is only flagged.
    ''' </summary>
    Private Sub LibroDataGridView_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LibroDataGridView.CellEndEdit

        Me.Validate()
        LibriBindingSource.EndEdit()
        PagineLibroModificate = True

    End Sub
    ''' <summary>
    ''' Refilling the table from the database discards edits not yet saved. The grid then goes back
    ''' to the read-only, full-row state used by the "Salva modifiche" branch of
    ''' ButtonModificaTestoPagina.
    ''' </summary>
    Private Sub ButtonAnnullaModifiche_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAnnullaModifiche.Click
        Me.LibriTableAdapter.Fill(Me.LibroInUsoDataSet.libri)
        LibroDataGridView.ReadOnly = True
        Me.ButtonModificaTestoPagina.Text = "Modifica testo pagina"
        Me.LibroDataGridView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.ButtonAnnullaModifiche.Enabled = Not LibroDataGridView.ReadOnly
    End Sub

    ''' <summary>
    ''' A freshly added page has no media, so only the two import buttons stay enabled.
    ''' </summary>
    Private Sub ButtonNuovaPagina_Click(sender As Object, e As System.EventArgs) Handles ButtonNuovaPagina.Click
        Call AggiungiPagina()
        Me.ButtonEliminaVideo.Enabled = False
        Me.ButtonRiproduciVideo.Enabled = False
        Me.ButtonImportaVideo.Enabled = True
        Me.ButtonImportaAudio.Enabled = True
        Me.ButtonRiproduciAudio.Enabled = False
        Me.ButtonInterrompSuono.Enabled = False
        Me.ButtoneEliminaAudio.Enabled = False

    End Sub
    ''' <summary>
    ''' Swaps the tab set to the page editor: it adds the editor tab and removes the management and
    ''' reorder tabs if present. It also titles the editor and temp tabs with the book title and
    ''' page number. It reads the current rows, so the page must already be positioned and
    ''' committed.
    ''' </summary>
    Sub ImpostaVideataPerGestionePagina()
        PagineLibroModificate = True
        TabControl1.TabPages.Add(TabPagePaginaLibro)
        TabControl1.SelectedTab = TabPagePaginaLibro ' before the selected tab goes, or Mono leaves the page hidden
        If TabControl1.TabPages.Contains(TabPageGestionePagine) Then
            TabControl1.TabPages.Remove(TabPageGestionePagine)
        End If
        If TabControl1.TabPages.Contains(TabPageRiordinaPagine) Then
            TabControl1.TabPages.Remove(TabPageRiordinaPagine)
        End If

        TabPagePaginaLibro.Text = Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("Titolo libro") & "  -  Pagina " & LibriBindingSource(LibriBindingSource.Position)("numero_pagina")
        TabPageTemp.Text = Elenco_libriBindingSource.Item(Elenco_libriBindingSource.Position)("Titolo libro") & "  -  Pagina " & LibriBindingSource(LibriBindingSource.Position)("numero_pagina")

        ' Lets the tab change be processed before the ImageKit editor is configured.
        My.Application.DoEvents()

        TabControl1.SelectedTab = TabPagePaginaLibro
        With AxImageKitPaginaLibro.Edit

            .EditEnable = True
            .ToolBarCloseBox = True

            ' The control's own toolbar is shown but placed off-screen, so editing stays enabled
            ' while the form's buttons choose the tool through Edit.Action.
            .ToolBarLeft = -1000
            .ToolBarTop = -1000
            .ShowToolBar(EditToolBarModeConstants.EditToolBarModeSimpleNoUseEdittext)

            .PenSize = 3
            .EraserSize = 3
            .EnableEditPopupMenu = False


            Try

                ' Moves the toolbar further off-screen. Any error from the control here is
                ' ignored.
                Me.AxImageKitPaginaLibro.Edit.ToolBarLeft = -2000
                Me.AxImageKitPaginaLibro.Edit.ToolBarTop = -2000

            Catch ex As Exception

            End Try

        End With
    End Sub

    ''' <summary>
    ''' Appends a page numbered after the last one. With 5 pages, AddNew makes Count 6, so the new
    ''' row gets numero_pagina 6. Empty text replaces DBNull. EndEdit commits the row to the
    ''' in-memory table before ImpostaVideataPerGestionePagina reads its page number.
    ''' </summary>
    Private Sub AggiungiPagina()

        LibriBindingSource.AddNew()
        LibriBindingSource.Position = LibriBindingSource.Count - 1 ' Mono's AddNew leaves the position where it was
        LibriBindingSource(LibriBindingSource.Position)("numero_pagina") = LibriBindingSource.Count
        LibriBindingSource(LibriBindingSource.Position)("testo_pagina") = ""
        LibriBindingSource.EndEdit()

        ImpostaVideataPerGestionePagina()
        Call NuovaPagina()

    End Sub

    ''' <summary>
    ''' Starts the editor on a blank page image. Any previous copy in HandlePerIncollare is freed
    ''' first so its memory is released before the handle is overwritten.
    ''' </summary>
    Private Sub NuovaPagina()
        If HandlePerIncollare <> 0 Then
            AxImageKitPaginaLibro.FreeMemory(HandlePerIncollare)
            HandlePerIncollare = 0
        End If

        AxImageKitPaginaLibro.File.FileName = My.Application.Info.DirectoryPath & "\immagini\pagina_bianca\pagina_bianca.png"
        AxImageKitPaginaLibro.File.LoadFile(LoadFileConstants.ikLoadNormal)
        ' Keeps a separate copy of the loaded blank image in HandlePerIncollare, which the next
        ' call frees.
        HandlePerIncollare = AxImageKitPaginaLibro.CopyImage(AxImageKitPaginaLibro.ImageHandle)
        AxImageKitPaginaLibro.Display(CType(3, DispModeConstants))

    End Sub

    ''' <summary>
    ''' Opens the current page for editing. It loads the bytes from the "immagine" column into
    ''' ImageKit, shows the editor tab, and sets the media buttons from the page's video and sound
    ''' fields. A missing or non-byte image makes CType raise, and the user sees the "cannot open"
    ''' message instead.
    ''' </summary>
    Private Sub ButtonModificaPagina_Click(sender As System.Object, e As System.EventArgs) Handles ButtonModificaPagina.Click
        Dim pagina As Byte()
        Dim PaginaLayoutnew As FormPaginaLayoutAX
        Dim risultato As Boolean
        PagineLibroModificate = True
        Try

            PaginaLayoutnew = New FormPaginaLayoutAX
            '    Caricare nell'imagekit la pagina dalla stream
            pagina = CType(LibriBindingSource(LibriBindingSource.Position)("immagine"), Byte())
            AxImageKitPaginaLibro.File.LoadFromStream(pagina)
            risultato = AxImageKitPaginaLibro.File.LoadFileMem(LoadFileConstants.ikLoadNormal)
            AxImageKitPaginaLibro.Display(CType(3, DispModeConstants))

            ImpostaVideataPerGestionePagina()
            ' Trimmed text is compared, so a field holding only spaces counts as no video: import
            ' is enabled and play/delete are disabled.
            If (LibriBindingSource(LibriBindingSource.Position)("video") & "").trim = "" Then
                Me.ButtonEliminaVideo.Enabled = False
                Me.ButtonRiproduciVideo.Enabled = False
                Me.ButtonImportaVideo.Enabled = True
            Else
                Me.ButtonEliminaVideo.Enabled = True
                Me.ButtonRiproduciVideo.Enabled = True
                Me.ButtonImportaVideo.Enabled = False
            End If

            ' The same rule applies to audio: the import button is available only when no sound is
            ' stored, and play, stop and delete only when one is.
            If (LibriBindingSource(LibriBindingSource.Position)("suono") & "").trim = "" Then
                Me.ButtonImportaAudio.Enabled = True
                Me.ButtonRiproduciAudio.Enabled = False
                Me.ButtonInterrompSuono.Enabled = False
                Me.ButtoneEliminaAudio.Enabled = False
            Else
                Me.ButtonImportaAudio.Enabled = False
                Me.ButtonRiproduciAudio.Enabled = True
                Me.ButtonInterrompSuono.Enabled = True
                Me.ButtoneEliminaAudio.Enabled = True
            End If
        Catch ex As Exception
            MsgBox("Non riesco ad aprire la pagina per la modifica.", MsgBoxStyle.Critical, "Azione annullata")
        End Try

    End Sub


    ''' <summary>
    ''' Deletes the current page after a Yes on the confirmation. It renumbers the following pages
    ''' and writes the change straight to the database, unlike the other edits, which are only
    ''' flagged.
    ''' </summary>
    Private Sub ButtonEliminaPagina_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEliminaPagina.Click
        Dim messaggio As String
        Dim risultato As MsgBoxResult
        Dim riga_pagina As Integer
        Dim riga_da_fare As Integer
        messaggio = "Utilizzando questa funzione pagina "
        messaggio += LibriBindingSource(LibriBindingSource.Position)("numero_pagina") & ""
        messaggio += " verrà eliminata definitivamente dal database." & vbCrLf
        messaggio += "Non sarà possibile recuperare i dati." & vbCrLf
        messaggio += "Confermi l'eliminazione definitiva della pagina?"
        risultato = MsgBox(messaggio, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Eliminazione libro dal database")
        If risultato = MsgBoxResult.Yes Then
            riga_pagina = LibriBindingSource(LibriBindingSource.Position)("numero_pagina")
            ' The loop uses page numbers as row indexes, relying on rows sorted with page k at
            ' index k-1. Deleting page 2 of 5 turns indexes 2 to 4 (pages 3, 4, 5) into 2, 3, 4.
            ' Deleting page 5 of 5 renumbers nothing.
            If LibriBindingSource.Count > riga_pagina Then
                For riga_da_fare = riga_pagina To LibriBindingSource.Count - 1
                    LibriBindingSource(riga_da_fare)("numero_pagina") = LibriBindingSource(riga_da_fare)("numero_pagina") - 1
                Next
            End If

            LibriBindingSource.RemoveCurrent()
            Me.Validate()
            LibriBindingSource.EndEdit()
            ' Update sends the deletion and renumbering to the database, and Fill reloads the
            ' table from it.
            LibriTableAdapter.Update(Me.LibroInUsoDataSet.libri)
            LibriTableAdapter.Fill(Me.LibroInUsoDataSet.libri)
            PagineLibroModificate = True
        End If
    End Sub
    ''' <summary>
    ''' The button caption holds the mode. Going to "Salva modifiche" makes the grid editable cell
    ''' by cell. Going back runs no table adapter update: cell values are already committed to the
    ''' rows by CellEndEdit.
    ''' </summary>
    Private Sub ButtonModificaTestoPagina_Click(sender As System.Object, e As System.EventArgs) Handles ButtonModificaTestoPagina.Click
        If ButtonModificaTestoPagina.Text = "Salva modifiche" Then
            LibroDataGridView.ReadOnly = True
            Me.ButtonModificaTestoPagina.Text = "Modifica testo pagina"
            Me.LibroDataGridView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Else
            LibroDataGridView.ReadOnly = False
            Me.ButtonModificaTestoPagina.Text = "Salva modifiche"
            Me.LibroDataGridView.SelectionMode = DataGridViewSelectionMode.CellSelect
        End If
        Me.ButtonAnnullaModifiche.Enabled = Not LibroDataGridView.ReadOnly
    End Sub
#End Region
#Region "TABPAGERIORDINA"
    ''' <summary>
    ''' Moves the current page up one place by swapping numbers with the row above. For example, the
    ''' row at index 3 holding page 4 becomes page 3, and the row at index 2 becomes page 4.
    ''' </summary>
    Private Sub ButtonSu_Click(sender As Object, e As System.EventArgs) Handles ButtonSu.Click
        Dim numero As Integer
        Dim position As Integer
        Dim altra As Object
        PagineLibroModificate = True
        position = LibriBindingSource.Position
        numero = LibriBindingSource(position)("numero_pagina")
        ' The limit is checked on the page number, not the position, so rows must be sorted with
        ' contiguous numbers.
        If numero > 1 Then
            ' The row above is taken first: once sorted, a changed number re-sorts the list.
            altra = LibriBindingSource(position - 1)
            'diminuisco di 1 il numero
            LibriBindingSource(position)("numero_pagina") = numero - 1
            'aumento di uno l'altro
            altra("numero_pagina") = numero
            ' Sorting by numero_pagina moves the edited row to its new index. Setting the position
            ' to the row after it and then back makes the position actually change, so the moved
            ' page ends up selected.
            LibriBindingSource.EndEdit()
            position = position - 1
            LibriBindingSource.Sort = "numero_pagina"
            LibriBindingSource.Position = position + 1
            LibriBindingSource.Position = position
        Else
            MsgBox("La prima pagina non può salire")
        End If
    End Sub

    ''' <summary>
    ''' Mirror of ButtonSu_Click: the current page and the row below swap numbers. Page n becomes
    ''' n+1 and the next row becomes n, and the last page, whose number equals Count, cannot move.
    ''' </summary>
    Private Sub ButtonGiu_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGiu.Click
        Dim numero As Integer
        Dim position As Integer
        Dim altra As Object
        PagineLibroModificate = True
        position = LibriBindingSource.Position
        numero = LibriBindingSource(position)("numero_pagina")
        If numero < LibriBindingSource.Count Then
            altra = LibriBindingSource(position + 1)
            'aumento di 1 il numero
            LibriBindingSource(position)("numero_pagina") = numero + 1
            'dimunisco di 1 l'altro
            altra("numero_pagina") = numero
            LibriBindingSource.EndEdit()
            position = position + 1
            LibriBindingSource.Sort = "numero_pagina"
            ' The position moves to the row before and then to the moved row, so the selection
            ' lands on the page after the re-sort.
            LibriBindingSource.Position = position - 1
            LibriBindingSource.Position = position
        Else
            MsgBox("L'ultima pagina non può scendere")
        End If
    End Sub
#End Region
#Region "BARRA DEGLI STRUMENTI DI DISEGNO"
    ''' <summary>
    ''' Picks the pen colour. The panel shows it, and ToWin32 converts it to the integer colour
    ''' value the ImageKit editor takes.
    ''' </summary>
    Private Sub PanelColorePrimoPiano_Click(sender As Object, e As System.EventArgs) Handles PanelColorePrimoPiano.Click
        Dim MyDialogCol As New ColorDialog()
        '        Set ColorDialog options
        MyDialogCol.AllowFullOpen = True
        MyDialogCol.Color = ColoreForeground
        If MyDialogCol.ShowDialog() = DialogResult.OK Then
            ColoreForeground = MyDialogCol.Color
            Me.PanelColorePrimoPiano.BackColor = ColoreForeground

            AxImageKitPaginaLibro.Edit.ForeColor = ColorTranslator.ToWin32(ColoreForeground)
        End If
    End Sub

    ''' <summary>
    ''' Same as the foreground picker, but for the editor's background colour.
    ''' </summary>
    Private Sub PanelColoreSfondo_Click(sender As Object, e As System.EventArgs) Handles PanelColoreSfondo.Click
        Dim MyDialogCol As New ColorDialog()
        '        Set ColorDialog options
        MyDialogCol.AllowFullOpen = True
        MyDialogCol.Color = ColoreBackground
        If MyDialogCol.ShowDialog() = DialogResult.OK Then
            ColoreBackground = MyDialogCol.Color
            Me.PanelColoreSfondo.BackColor = ColoreBackground
            Me.AxImageKitPaginaLibro.Edit.BackColor = ColorTranslator.ToWin32(ColoreBackground)
        End If
    End Sub

    ''' <summary>
    ''' Each tool button only sets Edit.Action; the control itself draws according to the mouse
    ''' input that follows.
    ''' </summary>
    Private Sub ButtonMatita_Click(sender As Object, e As System.EventArgs) Handles ButtonMatita.Click
        '            Disegna  

        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditPaintFree
    End Sub

    ''' <summary>
    ''' Pen and eraser share one thickness taken from the scroll bar.
    ''' </summary>
    Private Sub HScrollBarSpessore_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBarSpessore.Scroll

        AxImageKitPaginaLibro.Edit.PenSize = HScrollBarSpessore.Value
        AxImageKitPaginaLibro.Edit.EraserSize = HScrollBarSpessore.Value
    End Sub

    ''' <summary>
    ''' Clearing Text makes the text tool start from an empty string.
    ''' </summary>
    Private Sub ButtonInserisciTestoGrafico_Click(sender As Object, e As System.EventArgs) Handles ButtonInserisciTestoGrafico.Click
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditText
        AxImageKitPaginaLibro.Edit.Text = ""
    End Sub

    Private Sub ButtonFontGrafico_Click(sender As Object, e As System.EventArgs) Handles ButtonFontGrafico.Click
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditFont
    End Sub

    Private Sub ButtonSelezioneRettangolare_Click(sender As Object, e As System.EventArgs) Handles ButtonSelezioneRettangolare.Click
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditSelectRectangle
    End Sub

    ''' <summary>
    ''' Selects the lasso selection tool.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditSelectLasso
    End Sub

    Private Sub ButtonCatturaColore_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCatturaColore.Click
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditPickupColor
    End Sub

    Private Sub ButtonFill_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFill.Click
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditPaintFill
    End Sub

    Private Sub ButtonLinea_Click(sender As System.Object, e As System.EventArgs) Handles ButtonLinea.Click
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditPaintLine
    End Sub

    Private Sub ButtonLineaCurva_Click(sender As System.Object, e As System.EventArgs) Handles ButtonLineaCurva.Click
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditPaintCurve
    End Sub

    Private Sub ButtonGomma_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGomma.Click


        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditErase
    End Sub

    Private Sub ButtonRettangolo_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRettangolo.Click
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditPaintRectangle
    End Sub

    Private Sub ButtonEllisse_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEllisse.Click
        AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditPaintEllipse
    End Sub
#End Region

    ''' <summary>
    ''' Mouse-up in the editor handles colour pickup and stores an undo snapshot. The text tool
    ''' returns early and leaves no snapshot.
    ''' </summary>
    Private Sub AxImageKitPaginaLibro_MouseUpEvent(sender As Object, e As AxIMAGEKIT7Lib._IImageKitEvents_MouseUpEvent) Handles AxImageKitPaginaLibro.MouseUpEvent
        If AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditText Then
            Exit Sub
        End If
        If AxImageKitPaginaLibro.Edit.Action = SelEditFuncConstants.ikEditPickupColor Then
            ' Button 1 copies the picked colour into the foreground swatch and button 2 into the
            ' background swatch. The ColoreForeground and ColoreBackground fields are not changed
            ' here.
            Select Case e.button
                Case 1
                    Me.PanelColorePrimoPiano.BackColor = ColorTranslator.FromWin32(AxImageKitPaginaLibro.Edit.ForeColor)
                Case 2
                    Me.PanelColoreSfondo.BackColor = ColorTranslator.FromWin32(AxImageKitPaginaLibro.Edit.BackColor)
            End Select
        End If

        ' Snapshots are numbered in sequence. For example, NumeroUndo 7 gives crealibro_undo_7.png
        ' in the temporary folder.
        NumeroUndo += 1
        Dim pathAndFilenameTemp As String = NomeCartellaTemporanea & "crealibro_undo_" & NumeroUndo.ToString.Trim & ".png"
        ' Modify commits the pending edit into the image before it is saved, so the snapshot
        ' includes the last stroke.
        AxImageKitPaginaLibro.Edit.Modify()
        AxImageKitPaginaLibro.File.FileName = pathAndFilenameTemp
        ' The save flags create the folder if it is missing and include a thumbnail.
        Dim Risultato As Boolean = AxImageKitPaginaLibro.File.SaveFile(SaveFileConstants.ikCreateDirectory Or SaveFileConstants.ikSaveThumbnail, 0)

    End Sub
End Class
