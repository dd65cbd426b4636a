Imports System.Data.OleDb
Imports Chant.SpeechKit
Imports Chant.Shared
Imports System.Runtime.InteropServices
Imports System.IO
Imports Softgroup.NetSubclass
Public Class FormBiblioteca
    'questo é i titolo del libro correntemente caricato.
    Public Titolo As String = "1"
    'qui carico il titolo del libro da realizzare.
    Public LibroDaCreare As String = ""
    'questo conrolla quale im agine è selezionata in modalità scansione o mouse.
    Dim WithEvents ControlloTastiera As HookKeyboard
    Dim ImmagineSelezionata As Integer = 1
    Dim NumeroImmaginiCaricate As Integer = 0
    Dim WithEvents VoceChantTTS As NChantTTS
    Dim EventoVoce As NChantTTSEvent

    Public Declare Function Icona Lib "user32.dll" Alias _
      "CreateIconIndirect" (ByRef icon As IconInfo) As IntPtr
    Public Declare Function InfoIcona Lib "user32.dll" Alias _
      "GetIconInfo" (ByVal hIcon As IntPtr, ByRef pIconInfo As _
      IconInfo) As Boolean
    ''' <summary>
    ''' Field order and types must match the Win32 ICONINFO layout, because it is passed ByRef to
    ''' user32. Boolean marshals as a 4-byte BOOL.
    ''' </summary>
    Structure IconInfo
        Public fIcon As Boolean
        Public xHotspot As Integer
        Public yHotspot As Integer
        Public hbmMask As IntPtr
        Public hbmColor As IntPtr
    End Structure

    Private Sub ImpostaCursore()
        If Not My.Settings.UsaCursoreManina Then
            Exit Sub
        End If
        Try
            Dim bmp As Bitmap
            bmp = Bitmap.FromFile(My.Application.Info.DirectoryPath() + "\manina.png")
            ' The hotspot is placed at x 50, y 4 of manina.png.
            Me.Cursor = CreaCursore(bmp, 50, 4)
            bmp.Dispose()
        Catch EX As Exception
            ' If manina.png fails to load, the form keeps its default cursor. The thumbnail
            ' control is still given manina.cur below.
            Exit Try
        End Try
        Me.AxImageKitThumbAnteprimaLibri.MouseCursorType = 15
        Me.AxImageKitThumbAnteprimaLibri.MouseCursorFile = My.Application.Info.DirectoryPath + "\manina.cur"
    End Sub
    Public Shared Function CreaCursore(ByVal bmp As Bitmap, _
      ByVal xHotSpot As Integer, ByVal yHotSpot As Integer) As Cursor
        Dim InfoCursore As New IconInfo()
        ' GetIconInfo copies the icon's mask and colour bitmaps. Setting fIcon to False below
        ' makes CreateIconIndirect build a cursor that uses the given hotspot instead of the icon
        ' centre.
        InfoIcona(bmp.GetHicon(), InfoCursore)
        InfoCursore.xHotspot = xHotSpot
        InfoCursore.yHotspot = yHotSpot
        InfoCursore.fIcon = False
        Return New Cursor(Icona(InfoCursore))
    End Function
    Private Sub ControlloTastiera_KeyUp(ByVal sender As Object, _
   ByVal e As System.Windows.Forms.KeyEventArgs) _
   Handles ControlloTastiera.KeyUp
        If e.KeyCode = Keys.E Then
            ' E and Escape still go through CaricaLibroScelto. The highlighted book's settings and
            ' pages are loaded and saved even when returning to the start screen.
            CaricaLibroScelto(My.Forms.FormAvvio)
        End If

        If e.KeyCode = Keys.Enter Then
            CaricaLibroScelto(My.Forms.FormLibro)

        End If
        If e.KeyCode = Keys.Escape Then
            CaricaLibroScelto(My.Forms.FormAvvio)
        End If
        If e.KeyCode = Keys.L Then
            CaricaLibroScelto(My.Forms.FormLibro)

        End If
    End Sub
    Private Sub FormBiblioteca_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The keyboard hook is released here so key presses no longer call CaricaLibroScelto on a
        ' closed form.
        ControlloTastiera.Dispose()
        ControlloTastiera = Nothing
    End Sub


    ''' <summary>
    ''' Callbacks must be registered before any playback, so preparation, start and end events reach
    ''' the form.
    ''' </summary>
    Private Sub RegistraEventi()

        'qta voce manda evento al form quando il player fa qualcosa
        VoceChantTTS.RegisterCallback(ChantCallback.CCTTSProgress)
        'quando il playback inizia
        VoceChantTTS.RegisterCallback(ChantCallback.CCTTSStarted)
        'quando il playback finisce
        VoceChantTTS.RegisterCallback(ChantCallback.CCTTSDone)
    End Sub
    Private Sub FormBiblioteca_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Stops any title still being read when leaving. Errors are ignored so closing always
            ' continues.
            VoceChantTTS.StopPlayback()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FormBiblioteca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'SISTEMO IMPOSTAZIONI SOFTWARE
        Dim NomeFileMDB As String
        Dim RunTimeConnectionString As String

        'prima cosa prendo il percorso del MDB
        NomeFileMDB = ModuloImpostazioni.NomeFileBiblioteca


        'poi lo imposto come variabile stringa di connessione a runtime
        ' che mi servirà per iniziare la connessione al database
        RunTimeConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " + NomeFileMDB

        'lo scrivo in impostazioni
        My.Settings.RunTimeLibriConnectionString = RunTimeConnectionString

        VoceChantTTS = New NChantTTS(Me)

        VoceChantTTS.SetStringProperty(ChantStringProperty.CSPUserAccessKey, "YOUR_CHANT_USER_ACCESS_KEY")
        VoceChantTTS.SetStringProperty(ChantStringProperty.CSPApplicationAccessKey, "YOUR_CHANT_APPLICATION_ACCESS_KEY")

        VoceChantTTS.SetStringProperty(ChantStringProperty.CSPEngine, VoceChantTTS.GetChantTTSEngine(My.Settings.NumeroVoce).Engine)

        'qui imposto anche tutte le proprietà della voce TTS, velocità , volume ecc.
        VoceChantTTS.SetNumberProperty(ChantNumberProperty.CNPSpeed, My.Settings.VelocitaVoce)
        VoceChantTTS.SetNumberProperty(ChantNumberProperty.CNPVolume, My.Settings.VolumeVoce)

        'registro gli eventi della voce chant
        RegistraEventi()

        'carico l'elenco dei libri dal database
        Me.Elenco_libriTableAdapter.Fill(Me.GestioneLibriDataSet.elenco_libri)

        'imposto la gestione della tastiera
        License.LicenseName = "Mario Rossi"
        License.LicenseUser = "licenza@licenze.example"
        License.LicenseKey = "YOUR_NETSUBCLASS_LICENSE_KEY"

        ControlloTastiera = New HookKeyboard

        'imposto colore sfondo biblioteca
        BackColor = My.Settings.ColoreSfondoBiblioteca

        ImpostaCursore()
    End Sub



    ''' <summary>
    ''' The library is drawn in Shown rather than Load, so the form is already on screen. DoEvents
    ''' lets it repaint before the covers load.
    ''' </summary>
    Private Sub FormBiblioteca_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        'qui disseno la biblioteca vera e propria
        DisegnaBiblioteca()
        My.Application.DoEvents()
        'qui carico le immagini desidto, se ce ne sono
        CaricaAnteprime()

        'per prima cosa varifico la modalità input, se è a immagine
        'allora dò il focus all'AxImage

        If My.Settings.ModalitaInput = 1 Then
            'do il focus alla biblioteca
            AxImageKitThumbAnteprimaLibri.Focus()
            'nascondo i pulsanti
            PictureBoxEsci.Visible = False
            PictureBoxVaiLibro.Visible = False
        End If


        'se le immagini sono in modalitò scansione automatica allora 
        'avvio il timer che fa la scansione automatica

        If My.Settings.ModalitaInput = 2 Then
            ' Example: VelocitaScansione 4 gives 1000 ms. Timer.Interval rejects values below 1,
            ' so the setting must be at least 1.
            TimerScansioneAutomatica.Interval = My.Settings.VelocitaScansione * 250
            TimerScansioneAutomatica.Enabled = True
            'nascondo i pulsanti
            PictureBoxEsci.Visible = False
            PictureBoxVaiLibro.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Any error leaves the grid empty and NumeroImmaginiCaricate at 0.
    ''' </summary>
    Private Sub CaricaAnteprime()
        Try
            'imposta semplicemente a AxImageKit dove sono i file da visualizzare
            AxImageKitThumbAnteprimaLibri.FilePath = ModuloImpostazioni.NomeCartellaCopertine
            'gli dico di prendere i file con i filtri immagini:
            AxImageKitThumbAnteprimaLibri.GetFiles()
            'gli dico di visualizzarli
            AxImageKitThumbAnteprimaLibri.Display()
            'di default seleziono la prima immagine appena caricata
            AxImageKitThumbAnteprimaLibri.SelectImage(1)
            My.Application.DoEvents()
            If My.Settings.ModalitaInput = 0 Then
                'do il focus 
                AxImageKitThumbAnteprimaLibri.Focus()
            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub DisegnaBiblioteca()

        ' Hidden while colours, spacing and grid size change, then shown again once everything is
        ' applied.
        AxImageKitThumbAnteprimaLibri.Visible = False
        My.Application.DoEvents()

        AxImageKitThumbAnteprimaLibri.EnableArrowKeys = True


        'imposto l'immagine di sfondo del tableLayoutPanel che racchiude il libro
        Dim NomeFileImmagineSfondo As String
        If My.Settings.UtilizzaFondinoBiblioteca = True Then
            ' Example: ImmagineFondinoBiblioteca 3 gives the folder name plus "sfondo3.jpg". The
            ' folder name must end with a path separator.
            NomeFileImmagineSfondo = ModuloImpostazioni.NomeCartellaImmaginiSfondo & "sfondo" & My.Settings.ImmagineFondinoBiblioteca.ToString & ".jpg"

            If My.Computer.FileSystem.FileExists(NomeFileImmagineSfondo) = True Then
                ' GDI+ keeps the file open for as long as this Bitmap is alive.
                Dim ImmagineSfondo As New Bitmap(NomeFileImmagineSfondo)
                PanelSfondoBiblioteca.BackgroundImage = ImmagineSfondo
            End If
        Else
            TableLayoutPanelGraficaSfondo.BackgroundImage = Nothing
            TableLayoutPanelGraficaSfondo.BackColor = My.Settings.ColoreSfondoBiblioteca

        End If

        Dim NomeFileImmagineLibreria As String
        Dim EsisteFileLibreria As Boolean

        If My.Settings.VisualizzaLibreriaBiblioteca = True Then
            ' Example: ImmagineBiblioteca 3 gives "libreria3.png" in the shelf folder.
            NomeFileImmagineLibreria = ModuloImpostazioni.NomeCartellaImmaginiLibreria & "libreria" & My.Settings.ImmagineBiblioteca.ToString & ".png"
            EsisteFileLibreria = My.Computer.FileSystem.FileExists(NomeFileImmagineLibreria)
            If EsisteFileLibreria = True Then
                Dim ImmagineSfondoLibreria As New Bitmap(NomeFileImmagineLibreria)
                TableLayoutPanelGraficaSfondo.BackgroundImage = ImmagineSfondoLibreria
                'ripristino le dimensioni dei fila e colonne
            End If
            ' With a shelf image, rows 20/60/20 keep the covers inside the shelf area. Each set of
            ' percentages adds up to 100.
            TableLayoutPanelGraficaSfondo.RowStyles(0).Height = 20
            TableLayoutPanelGraficaSfondo.RowStyles(1).Height = 60
            TableLayoutPanelGraficaSfondo.RowStyles(2).Height = 20
            TableLayoutPanelGraficaSfondo.ColumnStyles(0).Width = 5
            TableLayoutPanelGraficaSfondo.ColumnStyles(1).Width = 90
            TableLayoutPanelGraficaSfondo.ColumnStyles(2).Width = 5

        Else
            'tolgo eventuali immagini sfondo della libreria e sistemo 
            'dimensioni fila e colonne
            TableLayoutPanelGraficaSfondo.BackgroundImage = Nothing
            TableLayoutPanelGraficaSfondo.RowStyles(0).Height = 5
            TableLayoutPanelGraficaSfondo.RowStyles(1).Height = 90
            TableLayoutPanelGraficaSfondo.RowStyles(2).Height = 5
            TableLayoutPanelGraficaSfondo.ColumnStyles(0).Width = 5
            TableLayoutPanelGraficaSfondo.ColumnStyles(1).Width = 90
            TableLayoutPanelGraficaSfondo.ColumnStyles(2).Width = 5
        End If

        'In base alla modalità input si imposta il colore della scansione
        AxImageKitThumbAnteprimaLibri.BackColor = My.Settings.ColoreSeparatoriLibreria
        AxImageKitThumbAnteprimaLibri.ForeColorUp = My.Settings.ColoreSfondoLibreria
        'se modalità input è focus allora sfondo libro selezionato è lo stesso di quello della scansione
        'il colore attuale selezionato è   Me.AxImageKitThumbAnteprimaLibri.ForeColorDown nel form
        If My.Settings.ModalitaInput = 0 Then 'tastiera/mouse
            AxImageKitThumbAnteprimaLibri.ForeColorDown = My.Settings.LibroSelezionato
        Else
            AxImageKitThumbAnteprimaLibri.ForeColorDown = My.Settings.ColoreScansione

        End If


        AxImageKitThumbAnteprimaLibri.EdgeSize = My.Settings.SpessoreSeparatoriLibreria
        AxImageKitThumbAnteprimaLibri.GapSize = My.Settings.SpessoreSeparatoriLibreria
        AxImageKitThumbAnteprimaLibri.RowCount = My.Settings.NumeroRigheLibreria
        AxImageKitThumbAnteprimaLibri.ColCount = My.Settings.NumeroColonneLibreria


        My.Application.DoEvents()
        AxImageKitThumbAnteprimaLibri.Visible = True
    End Sub

    ''' <summary>
    ''' Converts the selected cover's ID (Titolo) into the book's database name.
    ''' </summary>
    Private Sub IndividuaLibroDaRealizzare()
        Dim LibroCorrente As Integer
        For LibroCorrente = 0 To Elenco_libriBindingSource.Count - 1
            ' IDs are compared as strings. Titolo starts as "1", so the book with ID 1 is used
            ' until a cover is selected. The loop does not stop at the first match, so with
            ' duplicate IDs the last one wins. If nothing matches, LibroDaCreare keeps its
            ' previous value.
            If Elenco_libriBindingSource(LibroCorrente)("ID").ToString = Titolo Then
                'ho trovato il libro selezionato che quindi carico
                LibroDaCreare = Elenco_libriBindingSource(LibroCorrente)("nomeMDB_Cartella")
            End If
        Next
    End Sub

    Private Sub PictureBoxEsci_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxEsci.MouseHover
        PictureBoxEsci.BackColor = My.Settings.ColorePulsantePremuto
    End Sub

    Private Sub PictureBoxEsci_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxEsci.MouseLeave
        PictureBoxEsci.BackColor = My.Settings.ColoreSfondoBiblioteca
    End Sub

    Private Sub PictureBoxVaiLibro_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxVaiLibro.MouseHover
        PictureBoxVaiLibro.BackColor = My.Settings.ColorePulsantePremuto
    End Sub
    ''' <summary>
    ''' Loads the highlighted book's pages into LibroInUsoDataSet, records the page count, then
    ''' shows QualeForm.
    ''' </summary>
    Public Sub CaricaLibroScelto(ByRef QualeForm As Form)
        'ho già calcolato nome file e percorso  quindi lo imposto direttament ecome stringa di connessione
        'prima cosa devo andare a prendere il libro giusto per caricarlo nelle impostazioni
        Dim RunTimeConnectionString As String
        Dim NomeFileMDB As String
        Dim CorrenteLibro As Integer

        'individuo il libro da fare
        IndividuaLibroDaRealizzare()

        'se a questo indice non c'è un libro vuol dire che non l'ho ancora realizzato
        'quindi lo metto uguale al libro successivo che esiste
        My.Settings.LibroInUso = LibroDaCreare
        'verifico che il libro da caricare effettivamente esista, altrimenti indice-1
        If System.IO.File.Exists(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & My.Settings.LibroInUso & ".mdb") = False Then
            'il libro non esiste vuoil dire che non l'ho ancora realizzato
            MsgBox("Libro non presente in biblioteca", MsgBoxStyle.Critical, "Azione annullata")
            ' Fallback: starting from row 0, takes the first listed book whose .mdb file exists.
            ' When no listed book has its file (or the list is empty), no book is loaded and the
            ' start screen opens instead.
            CorrenteLibro = 0
            'quindi riprendo l'indirizzo del database
            If Elenco_libriBindingSource.Count > 0 Then LibroDaCreare = Elenco_libriBindingSource(CorrenteLibro)("nomeMDB_Cartella")
            'e lo scrivo in impostazioni

            My.Settings.LibroInUso = LibroDaCreare
            'ora vado a cercare il primo files disponibile

            While System.IO.File.Exists(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & My.Settings.LibroInUso & ".mdb") = False
                CorrenteLibro = CorrenteLibro + 1
                If CorrenteLibro >= Elenco_libriBindingSource.Count Then
                    My.Forms.FormAvvio.Show()
                    Me.Close()
                    Exit Sub
                End If
                LibroDaCreare = Elenco_libriBindingSource(CorrenteLibro)("nomeMDB_Cartella")
                My.Settings.LibroInUso = LibroDaCreare

            End While


        End If
        ' LibroInUso is saved before the connection string is built from it.
        My.Settings.Save()

        NomeFileMDB = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & My.Settings.LibroInUso & ".mdb"


        RunTimeConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " + NomeFileMDB
        'lo scrivo in impostazioni di esecuzione
        My.Settings.RunTimeLibroInUsoConnectionString = RunTimeConnectionString

        'carico 
        My.Application.DoEvents()
        ' Runs only after RunTimeLibroInUsoConnectionString is written for the chosen .mdb. The
        ' page count is then taken from the rows that were loaded.
        Me.LibriTableAdapter.Fill(Me.LibroInUsoDataSet.libri)

        'imposto quante sono le pagine del libro
        My.Settings.QuantePagineLibroCorrente = LibriBindingSource.Count

        'casomai dovesse servire mi salvo quelle info in XML
        CreaXML()

        My.Application.DoEvents()
        QualeForm.Show()
        Me.Close()

    End Sub

    Private Sub PictureBoxVaiLibro_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxVaiLibro.MouseLeave
        PictureBoxVaiLibro.BackColor = My.Settings.ColoreSfondoBiblioteca
    End Sub

    Private Sub TimerPerScansione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerperScansione.Tick
        ' The setting is read again on every tick, so a changed speed applies from the next cycle.
        TimerperScansione.Interval = My.Settings.VelocitaScansione * 250
    End Sub

    Private Sub TableLayoutPanelPulsantieraBiblioteca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableLayoutPanelPulsantieraBiblioteca.Click
        If My.Settings.ModalitaInput = 0 Then
            'do il focus 
            AxImageKitThumbAnteprimaLibri.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Number of the cover whose title was read last.
    ''' </summary>
    Dim NumeroImmagineLetta As Integer = -1

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub PictureBoxEsci_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxEsci.MouseUp
        CaricaLibroScelto(My.Forms.FormAvvio)

    End Sub

    Private Sub PictureBoxVaiLibro_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxVaiLibro.MouseUp
        CaricaLibroScelto(My.Forms.FormLibro)

    End Sub
    Private Sub InterrompiLettura()

        Try
            VoceChantTTS.StopPlayback()
        Catch ex As Exception

        End Try

    End Sub


    Private Sub TimerScansioneAutomatica_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerScansioneAutomatica.Tick
        SelezionaProssimaImmagine()

    End Sub

    Private Sub SelezionaProssimaImmagine()

        ' Cover indices are 1-based, like SelectImage(1). With 5 covers, the step after 5 is 1.
        ' While NumeroImmaginiCaricate is still 0, every step lands on 1.
        ImmagineSelezionata = ImmagineSelezionata + 1
        If ImmagineSelezionata > NumeroImmaginiCaricate Then
            ImmagineSelezionata = 1
        End If
        AxImageKitThumbAnteprimaLibri.SelectImage(ImmagineSelezionata)
        AxImageKitThumbAnteprimaLibri.Focus()

    End Sub

    Private Sub TableLayoutPanelGraficaSfondo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableLayoutPanelGraficaSfondo.Click
        If My.Settings.ModalitaInput = 0 Then
            'do il focus 
            AxImageKitThumbAnteprimaLibri.Focus()
        End If

    End Sub

    Private Sub AxImageKitThumbAnteprimaLibri_EndLoadFile(ByVal sender As System.Object, ByVal e As AxIMAGEKIT7THUMBLib._IImageKitThumbEvents_EndLoadFileEvent) Handles AxImageKitThumbAnteprimaLibri.EndLoadFile
        ' maxImage sets the upper bound of the scan cycle.
        NumeroImmaginiCaricate = e.maxImage


    End Sub

    Private Sub AxImageKitThumbAnteprimaLibri_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxIMAGEKIT7THUMBLib._IImageKitThumbEvents_KeyDownEvent) Handles AxImageKitThumbAnteprimaLibri.KeyDownEvent
        If My.Settings.ModalitaInput = 2 Then ' modalitò scansione automatica
            ' In automatic scan, pressing Space stops the timer so the highlight cannot move on
            ' before the key is released. The KeyUp of the same Space then opens that book.
            If e.keyCode = Keys.Space Then
                TimerScansioneAutomatica.Enabled = False
            End If

        End If
    End Sub

    Private Sub AxImageKitThumbAnteprimaLibri_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxIMAGEKIT7THUMBLib._IImageKitThumbEvents_KeyUpEvent) Handles AxImageKitThumbAnteprimaLibri.KeyUpEvent

        'modalitò scansione manuale
        If My.Settings.ModalitaInput = 1 Then '
            ' In manual scan, Space moves to the next cover and Enter opens the highlighted book.
            If e.keyCode = Keys.Space Then
                SelezionaProssimaImmagine()
            End If
            If e.keyCode = Keys.Enter Then
                CaricaLibroScelto(My.Forms.FormLibro)
                Me.Close()
            End If

        End If

        If My.Settings.ModalitaInput = 2 Then ' modalitò scansione automatica
            If e.keyCode = Keys.Space Then
                CaricaLibroScelto(My.Forms.FormLibro)
                Me.Close()
            End If
        End If
    End Sub

    Private Sub AxImageKitThumbAnteprimaLibri_SelectFile(ByVal sender As System.Object, ByVal e As AxIMAGEKIT7THUMBLib._IImageKitThumbEvents_SelectFileEvent) Handles AxImageKitThumbAnteprimaLibri.SelectFile
        'se -1 allora è evento intenzionale 
        If e.imageNumber = -1 Then
            Exit Sub
        End If
        ' If the same cover is selected again, the title is not read a second time.
        ' NumeroImmagineLetta starts at -1, so the first real selection always gets through.
        If NumeroImmagineLetta = e.imageNumber Then
            'abbiamo giò letto il titolo esco
            Exit Sub
        Else
            NumeroImmagineLetta = e.imageNumber
        End If
        'quando leggo il libro modifico solo il titolo del form e la linea dei capitoli quindi sono molto veloce
        Titolo = AxImageKitThumbAnteprimaLibri.FileName
        'calcolo titolo senza .jpg
        Titolo = Mid(Titolo, 1, Len(Titolo) - 4)


        'se la sintesi è attiva allora leggo il  titolo del libro selezionato
        If My.Settings.UtilizzaSintesiVocale = True Then
            ' Stops the previous title so readings do not overlap when the highlight moves
            ' quickly.
            InterrompiLettura()
            Dim LibroCorrente As Integer
            For LibroCorrente = 0 To Elenco_libriBindingSource.Count - 1
                ' CInt(Titolo) only succeeds when the cover file name without extension is
                ' numeric.
                If Elenco_libriBindingSource(LibroCorrente)("ID") = CInt(Titolo) Then
                    VoceChantTTS.StartPlayback(Elenco_libriBindingSource(LibroCorrente)("titolo libro"))
                End If
            Next

        End If
    End Sub
End Class
