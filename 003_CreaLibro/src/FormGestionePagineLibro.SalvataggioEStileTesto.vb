' Lets the user edit one book's pages: it loads the book's page table and the library's book list,
' saves edits back to the databases and writes every page image to a per-book folder as JPEG
' files. It also stores a copy of page 1 as the book's cover, and as a PNG when the book belongs
' to the library. Text styling in RTF_Testo runs through the shared StileTestoSelezionato object.
' RecuperaStileSelezione fills it from the selection, a dialog method changes it,
' RidisegnaSelezioneTesto applies it back and AggiornaBarraStrumenti mirrors it on the toolbar.
' Image files are produced off-screen by a hidden FormPaginaLayoutAX whose ImageKit control
' decodes the stored bytes and saves them.
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports IMAGEKIT7Lib
Imports Chant.SpeechKit

Partial Public Class FormGestionePagineLibro
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Replaces the form cursor with the image named by NomeImmagineDaIncollare, but only when the
	''' UsaCursoreManina setting is on. If the file is missing or unreadable the exception is
	''' swallowed and the current cursor stays.
	''' </summary>
	Private Sub ImpostaCursore()
		'-------------------------------------------------------------------
		'Caricamento del cursore (ma solo se richiesto dall'utente stesso
		'-------------------------------------------------------------------
		If Not My.Settings.UsaCursoreManina Then
			Return
		End If

		Try
			Dim bmp As Bitmap = CType(Bitmap.FromFile(NomeImmagineDaIncollare), Bitmap)
			' A hotspot of (0,0) makes the image's top-left pixel the click point. The bitmap can
			' be disposed afterwards because the cursor is built from the icon handle, not from
			' the bitmap.
			Cursor = CreaCursore(bmp, 0, 0)
			bmp.Dispose()
		Catch ex As Exception

		End Try
	End Sub
	'///////////////////////////////////////////////////////////////////////
	'------------------------------------------------------------------------------
	'Funzione che crea un cursore sotto windows a partire da un bitmap
	'------------------------------------------------------------------------------
	Public Shared Function CreaCursore(ByVal bmp As Bitmap, ByVal xHotSpot As Integer, ByVal yHotSpot As Integer) As Cursor
		' Builds the cursor from the bitmap's icon handle. InfoIcona fills InfoCursore from that
		' handle, and Icona turns the edited structure into a handle for the Cursor constructor.
		Dim InfoCursore As IconInfo = New IconInfo()
		InfoIcona(bmp.GetHicon, InfoCursore)
		InfoCursore.xHotspot = xHotSpot
		InfoCursore.yHotspot = yHotSpot
		' False marks the structure as a cursor rather than an icon, so the hotspot values above
		' are used.
		InfoCursore.fIcon = False
		Return New Cursor(Icona(InfoCursore))
	End Function


	''' <summary>
	''' Copies page 1's image into the current book row of elenco_libri as its cover and saves that
	''' table. If the book has no page numbered 1, Find returns -1 and nothing changes.
	''' </summary>
	Public Sub InserisciCopertina()
		'////////////////////////////////////////////////////////////////////////

		' Se esiste una copertina come prima pagina del libro ==> la uso come
		' icona copertina nella tabella Elenco_Libri
		Dim RigaPrimaPagina As Integer
		RigaPrimaPagina = LibriBindingSource.Find("numero_pagina", 1)

		If RigaPrimaPagina >= 0 Then

			' Se esiste una copertina allora =>
			Elenco_libriBindingSource(Elenco_libriBindingSource.Position)("ImmagineCopertina") = LibriBindingSource(RigaPrimaPagina)("immagine")
			' EndEdit commits the pending cell change so the Update below sees the new cover
			' bytes.
			Elenco_libriBindingSource.EndEdit()
			If Elenco_libriBindingSource(Elenco_libriBindingSource.Position)("biblioteca") = True Then
				SalvaCopertina()
			End If
			Elenco_libriTableAdapter.Update(GestioneLibriDataSet.elenco_libri)
		End If

	End Sub

	''' <summary>
	''' Closing runs in a fixed order. It saves the visible page as its JPEG, stops the sound and
	''' saves the page table if it changed. It then refreshes the cover, rebuilds the image folder
	''' and returns to the book list. The form is disabled for the whole sequence.
	''' </summary>
	Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
		'----------------------------------------------------------------------------
		' Assicuriamoci di salvare tutto prima di uscire 
		'----------------------------------------------------------------------------
		If LibriBindingSource.Position >= 0 Then
			With AxImageKitPaginaLibro.File
				' The file name is the page number plus ".jpg" inside the book folder, e.g. page 3
				' gives "...\<book>\3.jpg".
				.FileName = NomeCartellaDataBaseLibriUtente & LibroDaModificare & "\" & Format(LibriBindingSource(LibriBindingSource.Position)("numero_pagina") & ".jpg", "")
				.SaveFile(SaveFileConstants.FILE_SAVE_JPEG)
			End With
		End If


		Try
			Suono.Stop()
		Catch exSuono As Exception
		End Try

		Enabled = False

		If PagineLibroModificate = True Then
			' A database save failure re-enables the form and rethrows, so the form stays open and
			' the later steps do not run.
			Try
				SalvaDbLibro()
			Catch exDb As Exception
				Enabled = True
				Throw
			End Try
		End If
		
		' Se esiste una copertina allora =>
		Try
			Dim RigaPrimaPagina As Integer
			RigaPrimaPagina = LibriBindingSource.Find("numero_pagina", 1)
			
			If RigaPrimaPagina >= 0 Then
				Elenco_libriBindingSource(Elenco_libriBindingSource.Position)("ImmagineCopertina") = LibriBindingSource(RigaPrimaPagina)("immagine")
				Elenco_libriBindingSource.EndEdit()
				If Elenco_libriBindingSource(Elenco_libriBindingSource.Position)("biblioteca") = True Then
					SalvaCopertina()
				End If
				Elenco_libriTableAdapter.Update(GestioneLibriDataSet.elenco_libri)
			End If
		Catch exC As Exception
			Enabled = True
		End Try
		Try
			' Rebuilds the whole page-image folder from the table just saved before the list form
			' is shown.
			EstraiImmaginiInCartella()
			FormGestioneElencoLibri.Show()
			Enabled = True ' Mono does not close a disabled form
			Close()
		Catch ex As Exception
			Enabled = True
		End Try


	End Sub


	''' <summary>
	''' Writes the current book's cover bytes to NomeCartellaCopertine as "&lt;ID&gt;.png", e.g. ID
	''' 12 gives "12.png". The hidden layout form decodes the bytes and saves them. Any decode or
	''' save error is swallowed, and the layout form is closed either way.
	''' </summary>
	Private Sub SalvaCopertina()

		If Not Directory.Exists(NomeCartellaCopertine) Then
			Directory.CreateDirectory(NomeCartellaCopertine)
		End If
		Dim PaginaLayout As FormPaginaLayoutAX = New FormPaginaLayoutAX()
		' Showing and then hiding the form creates its ImageKit control while keeping it off
		' screen.
		PaginaLayout.Show()
		PaginaLayout.Visible = False
		Try
			Dim VetImage() As Byte = CType(Elenco_libriBindingSource(Elenco_libriBindingSource.Position)("ImmagineCopertina"), Byte())

			PaginaLayout.AxImageKitPaginaLibro.File.LoadFromStream(VetImage)
			Dim FileOk As Boolean = PaginaLayout.AxImageKitPaginaLibro.File.LoadFileMem(LoadFileConstants.FILE_LOAD_NORMAL)
			PaginaLayout.AxImageKitPaginaLibro.Display(DispModeConstants.DISP_DISPLAY)
			PaginaLayout.AxImageKitPaginaLibro.File.FileName = NomeCartellaCopertine & Format(Elenco_libriBindingSource(Elenco_libriBindingSource.Position)("ID").ToString() & ".png", "")

			Dim res As Boolean = PaginaLayout.AxImageKitPaginaLibro.File.SaveFile(SaveFileConstants.FILE_SAVE_PNG)

		Catch e As Exception
		End Try
		PaginaLayout.Close()
		PaginaLayout = Nothing
	End Sub

	''' <summary>
	''' Validate pushes edits still pending in bound controls into the data source. EndEdit commits
	''' the current row, and Update writes the changes to the book's .mdb. Fill reloads the table
	''' with the stored rows and the flag is cleared, so the exit handler will not save again.
	''' </summary>
	Private Sub SalvaDbLibro()
		Validate()
		LibriBindingSource.EndEdit()
		LibriTableAdapter.Update(LibroInUsoDataSet.libri)
		LibriTableAdapter.Fill(LibroInUsoDataSet.libri)
		PagineLibroModificate = False

	End Sub

	Private Sub FormGestionePagineLibro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim NomeFile As String
		Dim ConnessioneCorrente As String

		' Each book has its own Access file named after LibroDaModificare in the user's books
		' folder. The connection string goes into a setting before the table adapters fill.
		NomeFile = NomeCartellaDataBaseLibriUtente & LibroDaModificare & ".mdb"
		ConnessioneCorrente = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
			"Data Source= " & NomeFile
		My.Settings.RunTimeLibroInUsoConnectionString = ConnessioneCorrente

		Me.LibriTableAdapter.Fill(Me.LibroInUsoDataSet.libri)
		Me.Elenco_libriTableAdapter.Fill(Me.GestioneLibriDataSet.elenco_libri)

		NomeFile = NomeFileBiblioteca
		ConnessioneCorrente = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
			"Data Source= " & NomeFile
		My.Settings.RunTimeLibriConnectionString = ConnessioneCorrente

		' Reloads the book list after its connection string has been pointed at the library file.
		Me.Elenco_libriTableAdapter.Fill(Me.GestioneLibriDataSet.elenco_libri)

		' Selects the book's row in the list. If several rows carry the same folder name, the last
		' one wins because later matches overwrite Position.
		For i As Integer = 0 To Elenco_libriBindingSource.Count - 1
			If Elenco_libriBindingSource(i)("nomeMDB_Cartella") = LibroDaModificare Then
				Elenco_libriBindingSource.Position = i
			End If
		Next


		ImmagineDataGridViewImageColumn.ImageLayout = DataGridViewImageCellLayout.Zoom
		ImmagineDataGridViewImageColumn1.ImageLayout = DataGridViewImageCellLayout.Zoom

		'///////////////////////////////////////////////////////////////////////////
		' Istanziamo lo stile usato dell'utente come elemento tra quelli puntati
		' Devo fare come una sorta di inizializzazione
		StileTestoSelezionato = New StileSelezione()

		' Mette i caratteri preferiti utente
		RTF_Testo.Font = My.Settings.FontTestoPagina
		RTF_Testo.ForeColor = My.Settings.ForeColorTestoPagina

		ImpostaImageKit()
		' These tab pages are removed only when present, so the load does not fail if a page is
		' already gone.
		If TabControl1.TabPages.Contains(TabPagePaginaLibro) Then
			TabControl1.TabPages.Remove(TabPagePaginaLibro)
		End If
		If TabControl1.TabPages.Contains(TabPageTesto) Then
			TabControl1.TabPages.Remove(TabPageTesto)
		End If
		If TabControl1.TabPages.Contains(TabPageTemp) Then
			TabControl1.TabPages.Remove(TabPageTemp)
		End If
	End Sub

	''' <summary>
	''' Sets the five pen widths of the image editor (1, 3, 5, 7 and 10) and clears the handle of
	''' the displayed image and of layer 0.
	''' </summary>
	Private Sub ImpostaImageKit()
		AxImageKitPaginaLibro.Edit.PenSize1 = 1
		AxImageKitPaginaLibro.Edit.PenSize2 = 3
		AxImageKitPaginaLibro.Edit.PenSize3 = 5
		AxImageKitPaginaLibro.Edit.PenSize4 = 7
		AxImageKitPaginaLibro.Edit.PenSize5 = 10

		AxImageKitPaginaLibro.BorderVisible = True
		AxImageKitPaginaLibro.Appearance = AppearanceConstants.APP_PLAIN_8_BIT_COLORS
		AxImageKitPaginaLibro.ImageHandle = 0
		AxImageKitPaginaLibro.Layer(0).ImageHandle = 0
	End Sub


	''' <summary>
	''' Writes the single page at Posizione of LibriBindingSource to "&lt;page number&gt;.jpg" in
	''' the book folder and creates the folder if needed. Unlike the bulk version it has no error
	''' handling, so a failed load or save surfaces to the caller.
	''' </summary>
	Private Sub EstraiImmagineSingolaInCartella(ByVal Posizione As Integer)
		Dim NomeLibro As String
		Dim NomeCartella As String

		NomeLibro = LibroDaModificare
		NomeCartella = NomeCartellaDataBaseLibriUtente & NomeLibro

		' Accertiamoci che esista la cartella
		If Not Directory.Exists(NomeCartella) Then
			Directory.CreateDirectory(NomeCartella)
		End If

		Dim PaginaLayout As FormPaginaLayoutAX = New FormPaginaLayoutAX()
		PaginaLayout.Show()
		PaginaLayout.Visible = False

		Dim VetImage() As Byte = CType(LibriBindingSource(Posizione)("immagine"), Byte())

		PaginaLayout.AxImageKitPaginaLibro.File.LoadFromStream(VetImage)
		Dim FileOk As Boolean = PaginaLayout.AxImageKitPaginaLibro.File.LoadFileMem(LoadFileConstants.FILE_LOAD_NORMAL)
		PaginaLayout.AxImageKitPaginaLibro.Display(DispModeConstants.DISP_DISPLAY)

		PaginaLayout.AxImageKitPaginaLibro.File.FileName = NomeCartella & "\" & Format(LibriBindingSource(Posizione)("numero_pagina") & ".jpg", "")

		Dim res As Boolean = PaginaLayout.AxImageKitPaginaLibro.File.SaveFile(SaveFileConstants.FILE_SAVE_JPEG)
		'---------------------------------------------------------------------------------------
		' Questa linea di codice consente di rendere REDENTE le sollecitazioni provenienti dall'utente
		' per poter eseguire I COMANDI della interfaccia ;+)
		'---------------------------------------------------------------------------------------
		Application.DoEvents()

		PaginaLayout.Close()
		PaginaLayout = Nothing

	End Sub
	''' <summary>
	''' Deletes the book folder with everything in it, then recreates it empty. This way pages
	''' removed from the table leave no stale JPEG behind. A failed delete is ignored, for example
	''' when the folder does not exist yet.
	''' </summary>
	Public Sub EstraiImmaginiInCartella()
		Dim NomeLibro As String
		Dim NomeCartella As String

		NomeLibro = LibroDaModificare
		NomeCartella = NomeCartellaDataBaseLibriUtente & NomeLibro

		Try
			Directory.Delete(NomeCartella, True)
		Catch ex As Exception
		End Try
		Directory.CreateDirectory(NomeCartella)

		Dim PaginaLayout As FormPaginaLayoutAX = New FormPaginaLayoutAX()
		PaginaLayout.Show()
		PaginaLayout.Visible = False

		Dim i As Integer
		' Each page is written in its own Try, so one bad image skips only that page and the
		' others are still exported.
		For i = 0 To LibriBindingSource.Count - 1
			Try

				Dim VetImage() As Byte = CType(LibriBindingSource(i)("immagine"), Byte())

				PaginaLayout.AxImageKitPaginaLibro.File.LoadFromStream(VetImage)
				Dim FileOk As Boolean = PaginaLayout.AxImageKitPaginaLibro.File.LoadFileMem(LoadFileConstants.FILE_LOAD_NORMAL)
				PaginaLayout.AxImageKitPaginaLibro.Display(DispModeConstants.DISP_DISPLAY)

				PaginaLayout.AxImageKitPaginaLibro.File.FileName = NomeCartella & "\" & Format(LibriBindingSource(i)("numero_pagina") & ".jpg", "")

				Dim res As Boolean = PaginaLayout.AxImageKitPaginaLibro.File.SaveFile(SaveFileConstants.FILE_SAVE_JPEG)

			Catch ex As Exception

			End Try
			' Questa linea di codice consente di rendere REDENTE le sollecitazioni provenienti dall'utente
			' per poter eseguire I COMANDI della interfaccia ;+)
			System.Windows.Forms.Application.DoEvents()
		Next
		PaginaLayout.Close()
		PaginaLayout = Nothing

	End Sub

	Private Sub Testo_paginaTextBox_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs)
		' Opens the clicked link's text through the shell, which picks the default handler for a
		' URL.
		Process.Start(e.LinkText)
	End Sub
	Private Sub Testo_paginaTextBox_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		RecuperaStileSelezione()
		AggiornaBarraStrumenti()
	End Sub


	''' <summary>
	''' Copies font, colors and flags of the current selection into StileTestoSelezionato and stores
	''' the font and color as the user's defaults. When the selection mixes fonts, SelectionFont is
	''' Nothing, member access throws, and the fields not yet set keep their previous values.
	''' </summary>
	Public Sub RecuperaStileSelezione()
		'\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
		' Recupera le impostazioni che stanno sotto la selezione col mouse
		'_______________________________________________________________________________________
		Try
			' Recupera se il testo è grassetto o normale
			My.Settings.FontTestoPagina = RTF_Testo.SelectionFont
			Dim Ff As Font = RTF_Testo.SelectionFont
			StileTestoSelezionato.FamigliaCaratteri = Ff.FontFamily
			StileTestoSelezionato.Dimensione = Ff.Size
			StileTestoSelezionato.Grassetto = Ff.Bold
			StileTestoSelezionato.Corsivo = Ff.Italic
			StileTestoSelezionato.Sottolineato = Ff.Underline
			StileTestoSelezionato.Barrato = Ff.Strikeout

			' Recupera il colore del testo
			StileTestoSelezionato.Colore = RTF_Testo.SelectionColor
			My.Settings.ForeColorTestoPagina = RTF_Testo.SelectionColor

			' Recupera il colore dello sfondo
			StileTestoSelezionato.ColoreSfondo = RTF_Testo.SelectionBackColor

		Catch ex As Exception
		End Try

	End Sub

	''' <summary>
	''' Builds a font from StileTestoSelezionato and applies it with both colors to the selection.
	''' The style values are added, and this works as a bitwise OR because each flag is a distinct
	''' bit. Bold and italic give 1 + 2 = 3, and no flag set leaves Regular (0).
	''' </summary>
	Public Sub RidisegnaSelezioneTesto()
		'\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
		' Ridisegna le impostazioni del testo
		'_______________________________________________________________________________________
		Try
			Dim Stile As FontStyle
			If StileTestoSelezionato.Grassetto = True Then Stile = FontStyle.Bold
			If StileTestoSelezionato.Corsivo = True Then Stile = Stile + FontStyle.Italic
			If StileTestoSelezionato.Sottolineato = True Then Stile = Stile + FontStyle.Underline
			If StileTestoSelezionato.Barrato = True Then Stile = Stile + FontStyle.Strikeout

			Dim f As New Font(StileTestoSelezionato.FamigliaCaratteri, _
				StileTestoSelezionato.Dimensione, Stile)


			' Il codice sotto fa in modo che il ritorno al(l'ultimo) font che l'utente 
			' aveva impostato


			RTF_Testo.SelectionFont = f
			' Restiuisce il colore di sfondo
			RTF_Testo.SelectionBackColor = StileTestoSelezionato.ColoreSfondo

			' Restituisce il colore del testo
			RTF_Testo.SelectionColor = StileTestoSelezionato.Colore
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Only bold, italic and underline have toolbar buttons, so the strikeout flag is not shown.
	''' </summary>
	Public Sub AggiornaBarraStrumenti()
		'\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
		' Aggiorna gli stati del bottone sulla barra
		'_______________________________________________________________________________________
		Try
			If StileTestoSelezionato.Grassetto = True Then
				StripButtonGrassetto.Checked = True
			Else
				StripButtonGrassetto.Checked = False
			End If
			If StileTestoSelezionato.Corsivo = True Then
				StripButtonCorsivo.Checked = True
			Else
				StripButtonCorsivo.Checked = False
			End If
			If StileTestoSelezionato.Sottolineato = True Then
				StripButtonSottolineato.Checked = True
			Else
				StripButtonSottolineato.Checked = False
			End If
		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' A font change runs in four steps. It reads the selection, lets the user edit the style,
	''' applies the style and refreshes the toolbar. If the dialog is cancelled, the style read in
	''' the first step is reapplied unchanged.
	''' </summary>
	Public Sub ImpostazioniCompleteCaratteri()
		Try
			RecuperaStileSelezione()
			Modifica_ImpostazioniCompleteCaratteri()
			RidisegnaSelezioneTesto()
			AggiornaBarraStrumenti()
		Catch ex As Exception
		End Try

	End Sub

	''' <summary>
	''' Opens a font dialog preset to the selection's font, with sizes from 8 points upward. On OK
	''' it copies the choice into StileTestoSelezionato. The background is reset to the control's
	''' own BackColor, which drops any highlight the selection had.
	''' </summary>
	Public Sub Modifica_ImpostazioniCompleteCaratteri()
		Dim dlgFont As FontDialog = New FontDialog()
		Try
			With dlgFont
				.Font = RTF_Testo.SelectionFont
				.ShowColor = True
				.ShowApply = True
				.ShowEffects = True
				.ShowHelp = False
				.Color = RTF_Testo.ForeColor
				.AllowScriptChange = True
				.AllowSimulations = True
				.AllowVectorFonts = True
				.AllowVerticalFonts = True
				.FixedPitchOnly = False
				.FontMustExist = True
				.MinSize = 8

				If .ShowDialog() = DialogResult.OK Then
					StileTestoSelezionato.FamigliaCaratteri = .Font.FontFamily
					StileTestoSelezionato.Grassetto = .Font.Bold
					StileTestoSelezionato.Corsivo = .Font.Italic
					StileTestoSelezionato.Sottolineato = .Font.Underline
					StileTestoSelezionato.Barrato = .Font.Strikeout
					' SizeInPoints is used so the size matches the point unit the Font constructor
					' in RidisegnaSelezioneTesto assumes.
					StileTestoSelezionato.Dimensione = .Font.SizeInPoints
					StileTestoSelezionato.Colore = .Color
					StileTestoSelezionato.ColoreSfondo = RTF_Testo.BackColor

				End If
			End With

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, Text)
		End Try

	End Sub

	''' <summary>
	''' Same four-step sequence as ImpostazioniCompleteCaratteri, but only the text color is edited.
	''' </summary>
	Public Sub ColoraIlTesto()
		'\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
		' Colora il testo.
		'________________________________________________________________________________
		Try
			RecuperaStileSelezione()
			ColoraTestoSelezionato()
			RidisegnaSelezioneTesto()
			AggiornaBarraStrumenti()
		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' Lets the user pick a text color and stores it in StileTestoSelezionato.Colore; font and
	''' background are untouched.
	''' </summary>
	Public Sub ColoraTestoSelezionato()
		'------------------------------------------------------
		' Modifica i colori al testo selezionato
		'------------------------------------------------------
		Dim clr As ColorDialog = New ColorDialog()
		' Static keeps the custom color swatches between calls, starting from red, green and blue.
		' Swatches the user defines survive to the next opening.
		Static VetCustomColors() As Integer = {RGB(255, 0, 0), RGB(0, 255, 0), RGB(0, 0, 255)}
		Try
			With clr
				.Color = clr.Color
				' Trucco: vuoles applicare le modifiche ai colori
				' fatti con il mascherino
				.CustomColors = VetCustomColors
				.AllowFullOpen = True
				.AnyColor = True
				.FullOpen = True
				.SolidColorOnly = True
				.ShowHelp = False
				If .ShowDialog() = DialogResult.OK Then
					StileTestoSelezionato.Colore = .Color
					' Custom colors are kept only when the dialog ends with OK; after Cancel the
					' previous swatches remain.
					VetCustomColors = .CustomColors
				End If
				clr.Reset()

			End With
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, Text)
		End Try

	End Sub


End Class
