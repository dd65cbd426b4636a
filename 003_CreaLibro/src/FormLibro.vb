' Shows one book from the user's library as a Flash page-turner, driven by mouse, a global
' keyboard hook, or switch scanning (ModalitaInput 0, 1 and 2). Page commands are written into a
' Flash variable, and TimerControllaVideo then polls the Flash page number to refresh the page
' label, stop any playback and decide whether the video button shows. Page rows loaded from the
' book's Jet database supply a sound file, text or video for each page. LeggiPagine plays the
' sound or speaks the text through the Chant engine, whose queued events drive word highlighting
' in FormLettura, and RiproduciVideo hands a video path to FormVideo. The scanning modes cycle
' QualeSelezionatoScansione through seven button positions, and ColoraPulsanteScansione marks the
' current one.
Imports System.Runtime.InteropServices
Imports Chant.SpeechKit
Imports Chant.Shared
Imports System.Drawing.Bitmap
Imports Softgroup.NetSubclass
Imports ControlliBririvex
Public Class FormLibro
    ''' <summary>
    ''' The speech engine is created in FormLibro_Load; WithEvents routes its HasEvent to
    ''' VoceChantTTS_HasEvent, which consumes the callbacks enabled in RegistraEventi.
    ''' </summary>
    Dim WithEvents VoceChantTTS As NChantTTS
    Dim EventoVoce As NChantTTSEvent
    ''' <summary>
    ''' Left and right open pages as last read from the Flash variable PaginaCorrente.
    ''' RecuperaNumeroPagine is the only writer and keeps Pagina2 = Pagina1 + 1. Pagina1 = 0 means
    ''' only one page is open, and the label then reads "pag. " plus Pagina2.
    ''' </summary>
    Dim Pagina1 As Integer = 0
    Dim Pagina2 As Integer = 1
    Dim Suono As New ControlliBririvex.Suoni
    ''' <summary>
    ''' Chooses the open page for reading (1 = Pagina1, 2 = Pagina2) and the page RiproduciVideo
    ''' checks first. LeggiPagine flips it before each reading, so starting from 2 the first press
    ''' reads the left page; each detected page change sets it back to 2.
    ''' </summary>
    Dim PaginaDaLeggere As Integer = 2 'Di default non c'è nessuna pagina da leggere
    ''' <summary>
    ''' Scan position: 0 means nothing selected, then 1 read, 2 first page, 3 back, 4 forward, 5
    ''' exit, 6 library, 7 video. Advancing past 7 wraps to 1.
    ''' </summary>
    Dim QualeSelezionatoScansione As Integer = 0
    ''' <summary>
    ''' Counts TimerCopertura ticks until the cover on the Flash page is removed.
    ''' </summary>
    Dim ContaTempoCopertura As Integer = 0
    ''' <summary>
    ''' True while speech runs. LeggiPagine uses it to turn a second press into a stop, and the
    ''' engine's started, done and audio-stop events keep it current.
    ''' </summary>
    Dim StoLeggendo As Boolean = False
    ''' <summary>
    ''' Keys and mouse releases reach the form through these hooks' events; both are created in Load
    ''' and disposed in FormClosed.
    ''' </summary>
    Private WithEvents ControlloTastiera As HookKeyboard
    Private WithEvents ControlloMouse As HookMouse
    ''' <summary>
    ''' Pagina1 seen at the last page change. The initial 100 makes the first TimerControllaVideo
    ''' tick count as a change unless Pagina1 is 100.
    ''' </summary>
    Dim PaginaVecchia As Integer = 100
    ''' <summary>
    ''' Text handed to the engine; HasEvent measures word lengths against it, so it must stay equal
    ''' to what is being spoken.
    ''' </summary>
    Dim StringaDaLeggere As String = ""

    ''' <summary>
    ''' Mirrors the Win32 ICONINFO layout; sequential layout keeps the field order when it is
    ''' marshalled by reference to the two user32 calls below.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure IconInfo
        Public fIcon As Boolean
        Public xHotspot As Integer
        Public yHotspot As Integer
        Public hbmMask As IntPtr
        Public hbmColor As IntPtr
    End Structure

    ''' <summary>
    ''' CreateIconIndirect under the name Icona: builds an icon or cursor handle from an IconInfo.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="CreateIconIndirect")> _
    Public Shared Function Icona(ByRef icon As IconInfo) As IntPtr
    End Function

    ''' <summary>
    ''' GetIconInfo under the name InfoIcona: fills an IconInfo from an existing icon handle,
    ''' including its mask and color bitmap handles.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetIconInfo")> _
    Public Shared Function InfoIcona(ByVal hIcon As IntPtr, ByRef pIconInfo As IconInfo) As Boolean
    End Function

    ''' <summary>
    ''' In automatic scanning, pressing Space pauses TimerScansioneAutomatica so the highlight stays
    ''' put while the key is down; KeyUp then acts on that highlight and restarts the timer.
    ''' </summary>
    Private Sub ControlloTastiera_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ControlloTastiera.KeyDown
        If My.Settings.ModalitaInput = 2 Then
            If e.KeyCode = Keys.Space Then
                TimerScansioneAutomatica.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works in three stages: direct shortcuts that apply in every mode, then step scanning (mode
    ''' 1, where Space moves and Enter acts), then automatic scanning (mode 2, where Space acts).
    ''' Space and Enter therefore also restart page polling through the first stage.
    ''' </summary>
    Private Sub ControlloTastiera_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ControlloTastiera.KeyUp
        Select Case e.KeyCode
            Case Keys.E
                FormAvvio.Show()
                Me.Close()
            Case Keys.Escape
                ' Escape first closes an open video and stays in the book; only with no video on
                ' screen does it return to the start form.
                If FormVideo.Visible = True Then
                    FormVideo.Close()
                    Exit Sub
                End If
                FormAvvio.Show()
                Me.Close()
            Case Keys.B
                FormBiblioteca.Show()
                Me.Close()
            Case Keys.L
                ' Reading is offered only when speech synthesis is enabled, which is what makes
                ' ButtonLeggi visible.
                If ButtonLeggi.Visible Then
                    LeggiPagine()
                Else
                    Exit Sub
                End If
            Case Keys.P, Keys.Up
                VaiAPrimaPagina()
            Case Keys.A
                AvantiPagina()
            Case Keys.I
                IndietroPagina()
            ' Restarts page polling, as every page command does, so the label and video button
            ' follow any page change.
            Case Keys.Enter, Keys.Space, Keys.Left, Keys.Right
                TimerControllaVideo.Start()
            Case Keys.V
                If ButtonVideo.Visible Then
                    ' The hook stays off until RiattivaTastiera enables it again, so keys pressed
                    ' during the video do not act on the book. The timer defers the start until
                    ' this key event has finished.
                    TimerAvviaVideo.Start()
                    ControlloTastiera.Enabled = False
                End If
        End Select
        If My.Settings.ModalitaInput = 1 Then
            If e.KeyCode = Keys.Space Then
                ' Example: from 7 one press gives 8, which wraps to 1; ColoraPulsanteScansione may
                ' then move it further past hidden buttons.
                QualeSelezionatoScansione = QualeSelezionatoScansione + 1
                If QualeSelezionatoScansione > 7 Then
                    QualeSelezionatoScansione = 1
                End If
                ColoraPulsanteScansione()
            End If
            If e.KeyCode = Keys.Enter Then
                ' Enter runs the action of the highlighted position, using the same numbering as
                ' QualeSelezionatoScansione.
                Select Case QualeSelezionatoScansione
                    Case 1
                        LeggiPagine()
                    Case 2
                        VaiAPrimaPagina()
                    Case 3
                        IndietroPagina()
                    Case 4
                        AvantiPagina()
                    Case 5
                        FormAvvio.Show()
                        Me.Close()
                    Case 6
                        FormBiblioteca.Show()
                        Me.Close()
                    Case 7
                        ' With a video already open, Enter on position 7 does nothing and focus is
                        ' not reclaimed.
                        If FormVideo.Visible = True Then
                            Exit Sub
                        End If
                        TimerAvviaVideo.Start()
                        ControlloTastiera.Enabled = False
                End Select
            End If
        End If

        ' Automatic scanning: Space runs the highlighted action and restarts the timer paused in
        ' KeyDown, unless the action closed the book. With nothing selected yet (0) it only
        ' restarts the timer.
        If My.Settings.ModalitaInput = 2 Then
            If e.KeyCode = Keys.Space Then
                Select Case QualeSelezionatoScansione
                    Case 1
                        LeggiPagine()
                    Case 2
                        VaiAPrimaPagina()
                    Case 3
                        IndietroPagina()
                    Case 4
                        AvantiPagina()
                    Case 5
                        FormAvvio.Show()
                        Me.Close()
                        Exit Sub
                    Case 6
                        FormBiblioteca.Show()
                        Me.Close()
                        Exit Sub
                    Case 7
                        ' Scanning stops so the highlight does not advance while the video plays;
                        ' Exit Sub skips the timer restart below.
                        TimerScansioneAutomatica.Stop()
                        TimerAvviaVideo.Start()
                        ControlloTastiera.Enabled = False
                        Exit Sub
                End Select
                TimerScansioneAutomatica.Enabled = True
            End If
        End If

        ' Keeps keyboard focus on the Flash page after every key, as the Activated and LostFocus
        ' handlers do.
        AxShockwaveFlash1.Focus()
    End Sub

    ''' <summary>
    ''' Replaces the form cursor with the hand image manina.png from the application folder, with
    ''' hotspot (50, 4). Any failure, such as a missing file, is swallowed and the default cursor
    ''' stays.
    ''' </summary>
    Private Sub ImpostaCursore()
        If My.Settings.UsaCursoreManina = False Then
            Exit Sub
        End If
        Try
            Dim BmpCursore As System.Drawing.Bitmap = Bitmap.FromFile(My.Application.Info.DirectoryPath & "\manina.png")
            Me.Cursor = CreaCursore(BmpCursore, 50, 4)
            ' The bitmap is released once the cursor has been built from it.
            BmpCursore.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' GetIconInfo copies the icon parts into InfoCursore, and fIcon = False makes CreateIconIndirect build
    ''' a cursor. Its hotspot is (xHotSpot, yHotSpot) pixels from the top-left.
    ''' </summary>
    Public Shared Function CreaCursore(bmp As Bitmap, xHotSpot As Integer, yHotSpot As Integer) As Cursor
        Dim InfoCursore As New IconInfo()
        ' GetHicon makes an icon handle from the bitmap, and the call fills the mask and color
        ' bitmap handles that CreateIconIndirect then uses.
        InfoIcona(bmp.GetHicon(), InfoCursore)
        InfoCursore.xHotspot = xHotSpot
        InfoCursore.yHotspot = yHotSpot
        InfoCursore.fIcon = False
        Return New Cursor(Icona(InfoCursore))
    End Function

    Private Sub FormLibro_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'Controllo di tenere il focus sullo schermo
        AxShockwaveFlash1.Focus()
    End Sub

    ''' <summary>
    ''' If Load closed the form early because the book file is missing, the hooks were never
    ''' created; the Nothing references then throw and the Try swallows it.
    ''' </summary>
    Private Sub FormLibro_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ControlloTastiera.Dispose()
            ControlloTastiera = Nothing
            ControlloMouse.Dispose()
            ControlloMouse = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each shutdown step has its own Try, so one failure, such as VoceChantTTS still being Nothing
    ''' after an early exit from Load, does not skip the others.
    ''' </summary>
    Private Sub FormLibro_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            VoceChantTTS.StopPlayback()
        Catch ex As Exception

        End Try
        Try
            FormLettura.Close()
        Catch ex As Exception

        End Try
        Try
            Suono.Stop()
        Catch ex As Exception

        End Try
        Try
            FormVideo.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Order matters here: the book file must exist, the connection string is pointed at it before
    ''' the table is filled, the hooks and engine are created, and then colors and buttons are set.
    ''' </summary>
    Private Sub FormLibro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim PathCompletoLibroInUso As String
        ' The path is the user books folder plus the LibroInUso name plus ".mdb". With no such
        ' file, the library form opens instead and this form closes.
        PathCompletoLibroInUso = NomeCartellaDataBaseLibriUtente & My.Settings.LibroInUso & ".mdb"
        If System.IO.File.Exists(PathCompletoLibroInUso) = False Then
            FormBiblioteca.Show()
            Me.Close()
            Exit Sub
        End If
        My.Settings.RunTimeLibroInUsoConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & PathCompletoLibroInUso
        ' Each row of libri describes content for one page through numero_pagina, with optional
        ' testo_pagina, suono and video; several rows can share one page number.
        LibriTableAdapter.Fill(Me.LibroInUsoDataSet.libri)

        ' License values for the hook library are set before the hooks are created below.
        License.LicenseName = "Mario Bianchi"
        License.LicenseUser = "licenze@azienda.example"
        License.LicenseKey = "YOUR-NETSUBCLASS-LICENSE-KEY"
        ControlloTastiera = New HookKeyboard
        ControlloMouse = New HookMouse
        VoceChantTTS = New NChantTTS(Me)
        VoceChantTTS.SetStringProperty(ChantStringProperty.CSPUserAccessKey, "YOUR-SPEECHKIT-PASSWORD")
        VoceChantTTS.SetStringProperty(ChantStringProperty.CSPApplicationAccessKey, "YOUR-WAV-PASSWORD")
        ' The engine is picked by index NumeroVoce from the engine list; speed and volume also
        ' come from settings.
        VoceChantTTS.SetStringProperty(ChantStringProperty.CSPEngine, VoceChantTTS.GetChantTTSEngine(My.Settings.NumeroVoce).Engine)
        VoceChantTTS.SetNumberProperty(ChantNumberProperty.CNPSpeed, My.Settings.VelocitaVoce)
        VoceChantTTS.SetNumberProperty(ChantNumberProperty.CNPVolume, My.Settings.VolumeVoce)

        RegistraEventi()
        ' Sorting by numero_pagina makes every page loop below meet the rows in page order.
        LibriBindingSource.Sort = "numero_pagina"

        If My.Settings.UsaCursoreManina = True Then
            ImpostaCursore()
        End If
        Me.BackColor = My.Settings.ColoreSfondoPaginaLibro
        Me.LabelNumeroPagina.ForeColor = ColoreContrasto(My.Settings.ColoreSfondoPaginaLibro)
        ' I colori dei pulsanti li imposto così...
        ImpostaColoriPulsanti(ButtonAvantiPagina)
        ImpostaColoriPulsanti(ButtonEsci)
        ImpostaColoriPulsanti(ButtonLeggi)
        ImpostaColoriPulsanti(ButtonIndietroPagina)
        ImpostaColoriPulsanti(ButtonVideo)
        ImpostaColoriPulsanti(ButtonPrimaPagina)
        ImpostaColoriPulsanti(ButtonBiblioteca)

        If My.Settings.UtilizzaSintesiVocale Then
            ButtonLeggi.Visible = True
            If My.Settings.EvidenziaParolaDuranteLettura Then
                ' Showing and then hiding FormLettura gets it ready in advance; LeggiPagine only
                ' fills it, sizes it and makes it visible.
                FormLettura.Show()
                FormLettura.Visible = False
            End If
        Else
            ButtonLeggi.Visible = False
        End If
        ' Starts the countdown that removes the Flash cover after six ticks.
        TimerCopertura.Start()
    End Sub

    ''' <summary>
    ''' Mode 0 uses flat buttons whose hover and pressed colors give mouse feedback. Modes 1 and 2
    ''' use standard buttons on the page color, because scanning marks the current button by
    ''' BackColor or by a panel border. Any other mode leaves the button unchanged.
    ''' </summary>
    Private Sub ImpostaColoriPulsanti(ByRef Pulsante As System.Windows.Forms.Button)
        Select Case My.Settings.ModalitaInput
            Case 0
                Pulsante.FlatStyle = Windows.Forms.FlatStyle.Flat
                Pulsante.BackColor = My.Settings.ColoreSfondoPaginaLibro
                Pulsante.FlatAppearance.MouseDownBackColor = My.Settings.ColorePulsantePremuto
                Pulsante.FlatAppearance.MouseOverBackColor = My.Settings.ColorePulsantePremuto
            Case 1, 2
                Pulsante.FlatStyle = Windows.Forms.FlatStyle.Standard
                Pulsante.BackColor = My.Settings.ColoreSfondoPaginaLibro
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' With the background picture setting on, the Flash background color is left as it is.
    ''' Otherwise the page color, split by ConvertiColoreInRGB into ColoreRosso, ColoreVerde and
    ''' ColoreBlu, is passed to RGB in blue, green, red order.
    ''' </summary>
    Private Sub ImpostaGraficaSfondo()
        If My.Settings.UsaFondinoLibro = True Then
            Exit Sub
        End If
        ConvertiColoreInRGB(ColorTranslator.ToWin32(My.Settings.ColoreSfondoPaginaLibro))
        AxShockwaveFlash1.BackgroundColor = RGB(ColoreBlu, ColoreVerde, ColoreRosso)
    End Sub

    Private Sub AxShockwaveFlash1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxShockwaveFlash1.LostFocus
        'Questo evento scatena se clicco col mouse fuori dalla pagina di flash...devo ridargli il focus.
        If My.Settings.ModalitaInput = 0 Then
            AxShockwaveFlash1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A call while speech runs only stops it. Otherwise it picks one open page and plays that
    ''' page's sound file if any row has one, or speaks the joined text of its rows. A page with no
    ''' rows at all sends the same search to the other open page.
    ''' </summary>
    Private Sub LeggiPagine()
        If StoLeggendo = True Then
            VoceChantTTS.StopPlayback()
            StoLeggendo = False
            My.Application.DoEvents()
            Exit Sub
        End If
        ' Flip to the other page. Example: after a page change PaginaDaLeggere is 2, so with
        ' Pagina1 = 4 and Pagina2 = 5 this press reads page 4 and the next reads 5. If page 4 has
        ' no row, the fallback reads 5 and leaves the value at 2, so every press reads page 5.
        If PaginaDaLeggere = 1 Then
            PaginaDaLeggere = 2
        Else
            PaginaDaLeggere = 1
        End If
        StringaDaLeggere = ""
        RecuperaNumeroPagine()
        ' With Pagina1 = 0 only the right page is open, so it is always the one read.
        If Pagina1 = 0 Then
            PaginaDaLeggere = 2
        End If
        Dim PaginaDaVisualizzare As Integer = 0
        If PaginaDaLeggere = 1 Then
            PaginaDaVisualizzare = Pagina1
        Else
            PaginaDaVisualizzare = Pagina2
        End If

        ' A sound file takes priority over text: the first row of the page with a non-empty suono
        ' plays from the book's "_audio" folder, and reading ends there. Appending "" turns a
        ' DBNull value into an empty string before the test.
        For Contatore = 0 To LibriBindingSource.Count - 1 Step 1 'cerco se la pagina ha un suono...
            With LibriBindingSource(Contatore)
                If !numero_pagina = PaginaDaVisualizzare Then
                    If String.IsNullOrEmpty(LibriBindingSource(Contatore)("suono") & "") Then
                        Continue For
                    End If
                    Dim PathCompletoDelSuono As String
                    PathCompletoDelSuono = NomeCartellaDataBaseLibriUtente
                    PathCompletoDelSuono = PathCompletoDelSuono & My.Settings.LibroInUso & "_audio\"
                    PathCompletoDelSuono = PathCompletoDelSuono + LibriBindingSource(Contatore)("suono")
                    Suono.FileName = PathCompletoDelSuono
                    Suono.Play()
                    Exit Sub
                End If

            End With
        Next

        ' Set as soon as any row of the chosen page exists, even one with empty text, so only a
        ' page with no rows triggers the fallback to the other page.
        Dim LeggoAncheLaProssimaPagina As Boolean = False

        'devo leggere le pagine aperte come testo
        For Contatore = 0 To LibriBindingSource.Count - 1 Step 1 'cerco se la pagina ha testo...
            With LibriBindingSource(Contatore)
                If !numero_pagina = PaginaDaVisualizzare Then
                    ' Each row's text is followed by a line break, so several rows of one page are
                    ' read one after another.
                    StringaDaLeggere += LibriBindingSource(Contatore)("testo_pagina") & "" & vbCrLf
                    LeggoAncheLaProssimaPagina = True
                End If
            End With
        Next
        ' The chosen page has no rows: flip PaginaDaLeggere and search the other open page for
        ' sound and then text, exactly as above.
        If LeggoAncheLaProssimaPagina = False Then
            If PaginaDaLeggere = 1 Then
                PaginaDaLeggere = 2
            Else
                PaginaDaLeggere = 1
            End If

            If PaginaDaLeggere = 1 Then
                PaginaDaVisualizzare = Pagina1
            Else
                PaginaDaVisualizzare = Pagina2
            End If

            For Contatore = 0 To LibriBindingSource.Count - 1 Step 1 'cerco se la pagina ha un suono...
                With LibriBindingSource(Contatore)
                    If !numero_pagina = PaginaDaVisualizzare Then
                        If String.IsNullOrEmpty(LibriBindingSource(Contatore)("suono") & "") Then
                            Continue For
                        End If
                        Dim PathCompletoDelSuono As String : PathCompletoDelSuono = NomeCartellaDataBaseLibriUtente
                        PathCompletoDelSuono = PathCompletoDelSuono & My.Settings.LibroInUso & "_audio\"
                        PathCompletoDelSuono += LibriBindingSource(Contatore)("suono")
                        Suono.FileName = PathCompletoDelSuono
                        Suono.Play()
                        Exit Sub
                    End If

                End With
            Next

            For Contatore = 0 To LibriBindingSource.Count - 1 Step 1 'cerco se la pagina ha testo...
                With LibriBindingSource(Contatore)
                    If !numero_pagina = PaginaDaVisualizzare Then
                        StringaDaLeggere += LibriBindingSource(Contatore)("testo_pagina") & "" & vbCrLf
                        LeggoAncheLaProssimaPagina = True
                    End If
                End With
            Next


        End If

        ' Neither open page has a row.
        If LeggoAncheLaProssimaPagina = False Then 'Non c'è nulla da leggere...
            StoLeggendo = False
            VoceChantTTS.StopPlayback()
            Exit Sub
        End If

        ' Highlighting uses the engine's Position directly as a RichTextBox index, so the spoken
        ' text and the box text must share offsets. Turning each CRLF into a single LF keeps every
        ' line break one character long.
        StringaDaLeggere = StringaDaLeggere.Replace(vbCrLf, Chr(10))

        ' The reading window takes 16/20 of the book width from a left edge at 1/10, and 4/10 of
        ' its height from a top at 4/10. Example: a 1000 × 800 form gives a window 800 wide at x
        ' 100 and 320 high at y 320.
        If My.Settings.EvidenziaParolaDuranteLettura Then
            FormLettura.RichTextBoxLettura.Text = StringaDaLeggere
            FormLettura.Width = Me.Width / 20 * 16
            FormLettura.Left = Me.Width / 10
            FormLettura.Height = Me.Height / 10 * 4
            FormLettura.Top = Me.Height / 10 * 4
            ' SelectionCharOffset on the whole text applies the Interlinea setting to every
            ' character before the caret is parked near the start.
            FormLettura.RichTextBoxLettura.SelectAll()
            FormLettura.RichTextBoxLettura.SelectionCharOffset = My.Settings.Interlinea
            FormLettura.RichTextBoxLettura.Select(1, 0)
            FormLettura.Visible = True
            ' Imposta le righe per lo scroll automatico...
            Dim AltezzaTesto, AltezzaRiga As Integer
            AltezzaTesto = FormLettura.RichTextBoxLettura.Height
            AltezzaRiga = FormLettura.RichTextBoxLettura.Font.Height + My.Settings.Interlinea
            ' Lines visible in the box, used to scroll one box-full at a time. Example: a box 320
            ' high with font height 20 and Interlinea 12 gives 320 / 32 = 10 lines.
            QuanteRighePerScroll = AltezzaTesto / AltezzaRiga
            ' Each new text starts at the top, so the scroll count starts again too.
            LineaPosizioneCaret = 0
        End If
        ' Events from this playback arrive in VoceChantTTS_HasEvent, which clears StoLeggendo
        ' again when speech ends.
        VoceChantTTS.StartPlayback(StringaDaLeggere)
        StoLeggendo = True

    End Sub
    Private Sub FormLibro_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ImpostaGraficaSfondo()
        ' Polling runs once at start to fill the page label and the video button.
        TimerControllaVideo.Start()
        If My.Settings.ModalitaInput = 1 Then
            ' Step scanning opens on position 1, which ColoraPulsanteScansione moves on to 2 when
            ' reading is hidden.
            QualeSelezionatoScansione = 1
            ColoraPulsanteScansione()
        End If
        If My.Settings.ModalitaInput = 2 Then
            ' The interval is VelocitaScansione quarter seconds: a value of 4 moves the highlight
            ' every 1000 ms. The position stays 0 until the first tick.
            TimerScansioneAutomatica.Interval = My.Settings.VelocitaScansione * 250
            TimerScansioneAutomatica.Enabled = True
        End If
        ' In border style each panel gets an even padding of SpessoreBordoScansione pixels, so the
        ' panel's BackColor shows as a frame around its button. Assigning Nothing zeroes the
        ' Padding structure first.
        If My.Settings.ModalitaInput > 0 And My.Settings.ScansioneProfiloPulsante = True Then
            Dim Margini As Padding
            Margini = Nothing
            Margini.All = My.Settings.SpessoreBordoScansione
            TableLayoutPanelEsci.Padding = Margini
            TableLayoutPanelBiblioteca.Padding = Margini
            TableLayoutPanelVideo.Padding = Margini
            TableLayoutPanelLeggi.Padding = Margini
            TableLayoutPanelPrimaPagina.Padding = Margini
            TableLayoutPanelPaginaPrecedente.Padding = Margini
            TableLayoutPanelPaginaSuccessiva.Padding = Margini
        End If
    End Sub

    ''' <summary>
    ''' Marks the scan position in one of two styles: painting the button's BackColor, or painting
    ''' the enclosing panel so its padding forms a border. A hidden button is skipped by storing the
    ''' next position and recursing: 7 without video becomes 1, and 1 with reading off becomes 2, so
    ''' the chain stops at 2.
    ''' </summary>
    Private Sub ColoraPulsanteScansione()
        ' Questa subroutine evidenzia il pulsante su cui si trova la scansione sequenziale...
        If My.Settings.ScansioneProfiloPulsante = False Then
            ButtonLeggi.BackColor = My.Settings.ColoreSfondoPaginaLibro
            ButtonPrimaPagina.BackColor = My.Settings.ColoreSfondoPaginaLibro
            ButtonAvantiPagina.BackColor = My.Settings.ColoreSfondoPaginaLibro
            ButtonEsci.BackColor = My.Settings.ColoreSfondoPaginaLibro
            ButtonIndietroPagina.BackColor = My.Settings.ColoreSfondoPaginaLibro
            ButtonBiblioteca.BackColor = My.Settings.ColoreSfondoPaginaLibro
            ButtonVideo.BackColor = My.Settings.ColoreSfondoPaginaLibro
            Select Case QualeSelezionatoScansione
                Case 1
                    If ButtonLeggi.Visible Then
                        ButtonLeggi.BackColor = My.Settings.ColoreScansione
                    Else
                        ' Storing the new position here means Enter or Space acts on the button
                        ' actually highlighted.
                        QualeSelezionatoScansione = 2
                        ColoraPulsanteScansione()
                    End If
                Case 2
                    ButtonPrimaPagina.BackColor = My.Settings.ColoreScansione
                Case 3
                    ButtonIndietroPagina.BackColor = My.Settings.ColoreScansione
                Case 4
                    ButtonAvantiPagina.BackColor = My.Settings.ColoreScansione
                Case 5
                    ButtonEsci.BackColor = My.Settings.ColoreScansione
                Case 6
                    ButtonBiblioteca.BackColor = My.Settings.ColoreScansione
                Case 7
                    If ButtonVideo.Visible Then
                        ButtonVideo.BackColor = My.Settings.ColoreScansione
                    Else
                        ' Example: from 6 one advance gives 7; with the video button hidden it
                        ' wraps to 1, and with reading also off it ends on 2.
                        QualeSelezionatoScansione = 1
                        ColoraPulsanteScansione()
                    End If
            End Select
        Else
            Select Case QualeSelezionatoScansione
                Case 1
                    If ButtonLeggi.Visible Then
                        SistemaFormScansioneBordo(Me.TableLayoutPanelLeggi)
                    Else
                        QualeSelezionatoScansione = 2
                        ColoraPulsanteScansione()
                    End If
                Case 2
                    SistemaFormScansioneBordo(Me.TableLayoutPanelPrimaPagina)
                Case 3
                    SistemaFormScansioneBordo(Me.TableLayoutPanelPaginaPrecedente)
                Case 4
                    SistemaFormScansioneBordo(Me.TableLayoutPanelPaginaSuccessiva)
                Case 5
                    SistemaFormScansioneBordo(Me.TableLayoutPanelEsci)
                Case 6
                    SistemaFormScansioneBordo(Me.TableLayoutPanelBiblioteca)
                Case 7
                    If ButtonVideo.Visible Then
                        SistemaFormScansioneBordo(Me.TableLayoutPanelVideo)
                    Else
                        QualeSelezionatoScansione = 1
                        ColoraPulsanteScansione()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Resets every panel to the form color and then paints only the chosen one, so exactly one
    ''' border shows; errors are ignored.
    ''' </summary>
    Private Sub SistemaFormScansioneBordo(ByRef TablePanelSelezionata As TableLayoutPanel)
        Try
            TableLayoutPanelEsci.BackColor = Me.BackColor
            TableLayoutPanelBiblioteca.BackColor = Me.BackColor
            TableLayoutPanelVideo.BackColor = Me.BackColor
            TableLayoutPanelLeggi.BackColor = Me.BackColor
            TableLayoutPanelPrimaPagina.BackColor = Me.BackColor
            TableLayoutPanelPaginaPrecedente.BackColor = Me.BackColor
            TableLayoutPanelPaginaSuccessiva.BackColor = Me.BackColor
            TablePanelSelezionata.BackColor = My.Settings.ColoreScansione
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Advances one position per tick, with the same wrap from 7 to 1 as Space in step scanning.
    ''' </summary>
    Private Sub TimerScansioneAutomatica_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerScansioneAutomatica.Tick
        QualeSelezionatoScansione = QualeSelezionatoScansione + 1
        If QualeSelezionatoScansione > 7 Then
            QualeSelezionatoScansione = 1
        End If
        ColoraPulsanteScansione()
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Reads the Flash variable PaginaCorrente as the left page; for example "6" gives Pagina1 = 6
    ''' and Pagina2 = 7. If the call throws, both page numbers keep their previous values.
    ''' </summary>
    Private Sub RecuperaNumeroPagine()
        Dim Stato As String : Stato = ""
        Try
            Stato = AxShockwaveFlash1.GetVariable("PaginaCorrente")
        Catch ex As Exception
            Exit Sub
        End Try

        Pagina1 = Stato
        Pagina2 = Pagina1 + 1
    End Sub

    ''' <summary>
    ''' Finds the video file for an open page, leaves its path in NomeFileVideo, then shows
    ''' FormVideo and disables this form so it takes no input while the video is open.
    ''' </summary>
    Private Sub RiproduciVideo()
        If FormVideo.Visible Then Exit Sub
        RecuperaNumeroPagine()
        ' PaginaDaLeggere decides which page is checked first. A page with no video row sends the
        ' search to the other page through a recursive call with the value flipped.
        If PaginaDaLeggere = 1 Then
            'Controllo se c'è un video nella prima pagina
            For Contatore = 0 To LibriBindingSource.Count - 1 Step 1
                'cerco se la pagina ha il video...
                With LibriBindingSource(Contatore)
                    If !numero_pagina = Pagina1 Then
                        If String.IsNullOrEmpty(LibriBindingSource(Contatore)("video") & "") Then
                            ' A row without a video turns to the other page only when no row of
                            ' this page has one (the same below for the right page).
                            If LibroInUsoDataSet.libri.Select("numero_pagina = " & Pagina1 & " AND video <> ''").Length = 0 Then
                                PaginaDaLeggere = 2
                                RiproduciVideo()
                            End If
                        Else
                            ' Video files live in the book's "_video" folder next to its database;
                            ' when several rows of the page have a video, the last one sets the
                            ' path.
                            NomeFileVideo = NomeCartellaDataBaseLibriUtente
                            NomeFileVideo = NomeFileVideo & My.Settings.LibroInUso & "_video\"
                            NomeFileVideo = NomeFileVideo + LibriBindingSource(Contatore)("video")

                        End If

                    End If
                End With
            Next
        End If
        If PaginaDaLeggere = 2 Then
            'Controllo se c'è un video nella seconda pagina
            If Pagina2 > 0 And Pagina2 <= My.Settings.QuantePagineLibroCorrente Then
                For Contatore = 0 To LibriBindingSource.Count - 1 Step 1
                    'cerco se la pagina ha il video...
                    With LibriBindingSource(Contatore)
                        If !numero_pagina = Pagina2 Then
                            If String.IsNullOrEmpty(LibriBindingSource(Contatore)("video") & "") Then
                                If LibroInUsoDataSet.libri.Select("numero_pagina = " & Pagina2 & " AND video <> ''").Length = 0 Then
                                    PaginaDaLeggere = 1
                                    RiproduciVideo()
                                End If
                            Else
                                NomeFileVideo = NomeCartellaDataBaseLibriUtente
                                NomeFileVideo = NomeFileVideo & My.Settings.LibroInUso & "_video\"
                                NomeFileVideo = NomeFileVideo + LibriBindingSource(Contatore)("video")
                            End If
                        End If
                    End With
                Next

            Else
                PaginaDaLeggere = 1
                RiproduciVideo()
            End If
        End If
        ' DoEvents lets pending paint and input messages run before and after the video form
        ' appears.
        Try
            My.Application.DoEvents()
            FormVideo.Show()
            Me.Enabled = False
        Catch ex As Exception
        End Try
        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Each tick adds one. From the sixth tick it sets property 7 of the Flash clip "copertura" to
    ''' 0, shows TableLayoutPanel1 and stops; if that throws, the timer keeps running and retries on
    ''' the next tick.
    ''' </summary>
    Private Sub TimerCopertura_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCopertura.Tick
        ContaTempoCopertura = ContaTempoCopertura + 1
        If ContaTempoCopertura >= 6 Then
            Try
                AxShockwaveFlash1.TSetProperty("copertura", 7, 0)
                TableLayoutPanel1.Visible = True
                TimerCopertura.Stop()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Requests the five engine callbacks; HasEvent branches on word position, done, audio stop and
    ''' started, while API errors pass through its loop without a branch.
    ''' </summary>
    Private Sub RegistraEventi()
        VoceChantTTS.RegisterCallback(ChantCallback.CCTTSDone)
        VoceChantTTS.RegisterCallback(ChantCallback.CCAPIError)
        VoceChantTTS.RegisterCallback(ChantCallback.CCDAudioStop)
        VoceChantTTS.RegisterCallback(ChantCallback.CCTTSStarted)
        VoceChantTTS.RegisterCallback(ChantCallback.CCTTSWordPosition)
    End Sub
    ''' <summary>
    ''' Line where the current scroll window starts, counted from the top of the text; LeggiPagine
    ''' resets it to 0 for each new text.
    ''' </summary>
    Dim LineaPosizioneCaret As Integer = 0
    ''' <summary>
    ''' Lines visible in the reading box, computed by LeggiPagine.
    ''' </summary>
    Dim QuanteRighePerScroll As Integer = 0
    ''' <summary>
    ''' Handles the speech engine's queued events. A word position moves the word highlight in
    ''' FormLettura, an audio stop or done event ends the reading, and the started event marks
    ''' reading as under way.
    ''' </summary>
    Private Sub VoceChantTTS_HasEvent(ByVal source As System.Object, ByVal e As Chant.Shared.HasEventArgs) Handles VoceChantTTS.HasEvent

        Dim QuantiEventi = 0
        Dim TipoCallback As Integer
        Dim InizioParola, RigaCaret As Integer
        Dim EventoVoce As NChantTTSEvent
        Dim LunghezzaTesto As Integer
        Dim Indice As Integer = 0
        TipoCallback = 0
        ' Events wait in the engine's queue. Each pass reads index 0 and finally removes it, so
        ' events are handled oldest first and the queue shrinks by one per pass.
        QuantiEventi = VoceChantTTS.GetResourceCount(ChantSpeechResource.CSRTTSEvent, 0)
        For Contatore = 0 To QuantiEventi - 1
            EventoVoce = VoceChantTTS.GetChantTTSEvent(0)
            Select Case EventoVoce.ChantCallback
                Case ChantCallback.CCTTSWordPosition
                    If My.Settings.EvidenziaParolaDuranteLettura Then
                        InizioParola = EventoVoce.Position
                        LunghezzaTesto = 0
                        TipoCallback = VoceChantTTS.GetNumberProperty(ChantNumberProperty.CNPEventType)
                        ' Position is 0-based and InStr's start is 1-based, hence the + 1.
                        ' Example: with StringaDaLeggere "Il gatto dorme" and Position 3, InStr
                        ' finds the space at 9, so the length is 9 - 3 - 1 = 5 ("gatto"); for
                        ' Position 9 no space follows, so it is 14 - 9 = 5 ("dorme").
                        If TipoCallback = 4 Then 'E' una sentenza e devo analizzare le parole
                            Indice = InStr(EventoVoce.Position + 1, StringaDaLeggere, " ", CompareMethod.Text)
                            If Indice > 0 Then
                                LunghezzaTesto = Indice - EventoVoce.Position - 1
                            Else
                                LunghezzaTesto = Len(StringaDaLeggere) - EventoVoce.Position
                            End If
                        Else
                            LunghezzaTesto = EventoVoce.Length
                        End If
                        ' Three highlight styles: 0 colors the word's text, 1 shades its
                        ' background, 2 underlines it. Unless MantieniEvidenziatoDuranteLettura is
                        ' set, the whole text is reset first, so only the current word stays
                        ' marked.
                        Select Case My.Settings.ModalitaEvidenziare
                            Case 0
                                If My.Settings.MantieniEvidenziatoDuranteLettura = False Then
                                    FormLettura.RichTextBoxLettura.SelectAll()
                                    FormLettura.RichTextBoxLettura.SelectionColor = My.Settings.ColoreCaratteri
                                End If
                                FormLettura.RichTextBoxLettura.SelectionStart = InizioParola
                                FormLettura.RichTextBoxLettura.SelectionLength = LunghezzaTesto
                                FormLettura.RichTextBoxLettura.SelectionColor = My.Settings.ColoreEvidenziaParole
                            Case 1
                                If My.Settings.MantieniEvidenziatoDuranteLettura = False Then
                                    FormLettura.RichTextBoxLettura.SelectAll()
                                    FormLettura.RichTextBoxLettura.SelectionBackColor = My.Settings.ColoreSfondoTesto
                                    FormLettura.RichTextBoxLettura.SelectionStart = InizioParola
                                    FormLettura.RichTextBoxLettura.SelectionLength = LunghezzaTesto
                                Else
                                    ' Keeping the highlight in background mode shades everything
                                    ' from the start up to the end of the current word.
                                    FormLettura.RichTextBoxLettura.SelectionStart = 0
                                    FormLettura.RichTextBoxLettura.SelectionLength = InizioParola + LunghezzaTesto

                                End If

                                FormLettura.RichTextBoxLettura.SelectionBackColor = My.Settings.ColorePerEvidenziareSfondo
                            Case 2
                                If My.Settings.MantieniEvidenziatoDuranteLettura = False Then
                                    FormLettura.RichTextBoxLettura.SelectAll()
                                    ' Static: both fonts are made once for this form, not for every word.
                                    Static CarattereNormale As New Font(FormLettura.RichTextBoxLettura.Font, FontStyle.Regular)
                                    FormLettura.RichTextBoxLettura.SelectionFont = CarattereNormale
                                End If
                                FormLettura.RichTextBoxLettura.SelectionStart = InizioParola
                                FormLettura.RichTextBoxLettura.SelectionLength = LunghezzaTesto
                                Static CarattereSottolineato As New Font(FormLettura.RichTextBoxLettura.Font, FontStyle.Underline)
                                FormLettura.RichTextBoxLettura.SelectionFont = CarattereSottolineato
                        End Select
                    End If
                ' Either end signal restores the text formats and hides the reading window through
                ' TerminaLettura.
                Case ChantCallback.CCDAudioStop, ChantCallback.CCTTSDone
                    TerminaLettura()
                Case ChantCallback.CCTTSStarted
                    StoLeggendo = True
            End Select
            'Se c'è scrollato fuori dalla form devo fare scrollToCaret...
            RigaCaret = FormLettura.RichTextBoxLettura.GetLineFromCharIndex(FormLettura.RichTextBoxLettura.SelectionStart) + 1
            If RigaCaret >= LineaPosizioneCaret + QuanteRighePerScroll Then
                FormLettura.RichTextBoxLettura.ScrollToCaret()
                LineaPosizioneCaret = LineaPosizioneCaret + QuanteRighePerScroll
            End If

            VoceChantTTS.RemoveResource(ChantSpeechResource.CSRTTSEvent, 0)
        Next

    End Sub

    ''' <summary>
    ''' Clears the reading flag. With highlighting on, it also resets color, background and font of
    ''' the whole text, which undoes any of the three highlight styles, and hides the reading
    ''' window.
    ''' </summary>
    Private Sub TerminaLettura()
        StoLeggendo = False
        If My.Settings.EvidenziaParolaDuranteLettura = False Then
            Exit Sub
        End If

        FormLettura.RichTextBoxLettura.SelectAll()
        FormLettura.RichTextBoxLettura.SelectionColor = My.Settings.ColoreCaratteri
        FormLettura.RichTextBoxLettura.SelectionBackColor = My.Settings.ColoreSfondoTesto
        FormLettura.RichTextBoxLettura.SelectionFont = New Font(FormLettura.RichTextBoxLettura.Font, FontStyle.Regular)
        FormLettura.Visible = False


    End Sub

    ''' <summary>
    ''' Polls the Flash page number and shows "pag. N" for a single page or "pagg. a - b" for two.
    ''' </summary>
    Private Sub TimerControllaVideo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerControllaVideo.Tick
        RecuperaNumeroPagine()
        If Pagina1 = 0 Then
            LabelNumeroPagina.Text = "pag. " & Pagina2
        Else
            LabelNumeroPagina.Text = "pagg. " & Pagina1 & " - " & Pagina2

        End If
        ' While the left page is unchanged the timer keeps polling, so a page turn in progress is
        ' still caught; the steps below run once per change.
        If PaginaVecchia = Pagina1 Then
            Exit Sub
        End If
        ' Resetting to 2 makes the next reading start on the left page, and playback for the old
        ' pages stops.
        PaginaDaLeggere = 2

        VoceChantTTS.StopPlayback()
        Suono.Stop()
        PaginaVecchia = Pagina1
        TimerControllaVideo.Stop()
        ' The video button follows Pagina1 if it has a video, otherwise Pagina2, and it hides when
        ' Pagina2 has no row.
        For Contatore = 0 To LibriBindingSource.Count - 1 Step 1
            'cerco se la pagina ha il video...
            With LibriBindingSource(Contatore)
                If !numero_pagina = Pagina1 Then
                    If Not String.IsNullOrEmpty(LibriBindingSource(Contatore)("video") & "") Then
                        ButtonVideo.Visible = True
                        Exit Sub
                    End If
                End If
            End With
        Next
        ButtonVideo.Visible = False
        Try
            For Contatore = 0 To LibriBindingSource.Count - 1 Step 1
                'cerco se la pagina ha il video...
                With LibriBindingSource(Contatore)
                    ' For the right page, the last row of Pagina2 decides visibility.
                    If !numero_pagina = Pagina2 Then
                        If Not String.IsNullOrEmpty(LibriBindingSource(Contatore)("video") & "") Then
                            ButtonVideo.Visible = True
                        Else
                            ButtonVideo.Visible = False
                        End If
                    End If
                End With
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Any mouse release starts page polling, so a page change made with the mouse is picked up.
    ''' </summary>
    Private Sub ControlloMouse_MouseUp(ByVal Handle As System.IntPtr, ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Handled As Boolean) Handles ControlloMouse.MouseUp
        TimerControllaVideo.Start()
    End Sub

    ''' <summary>
    ''' Picks a readable label color for the page background. Not(x Xor &amp;HFF000000) inverts the
    ''' RGB bits and keeps alpha; if the inverse is too close to the original (difference below
    ''' 66000), white is used. Example: opaque white &amp;HFFFFFFFF gives &amp;HFF000000, a
    ''' difference of 16777215, so black; gray &amp;HFF808080 gives &amp;HFF7F7F7F, a difference of
    ''' 65793, so white.
    ''' </summary>
    Function ColoreContrasto(ByVal ColoreBase As Color) As Color
        Const ColoreNero As Integer = -16777216
        Dim ColoreCampione As Integer
        Dim ColoreComplementare As Integer
        Dim DifferenziaColore As Integer
        Dim ColoreFinale As Color
        ColoreCampione = ColoreBase.ToArgb()
        ColoreComplementare = Not (ColoreCampione Xor ColoreNero)
        DifferenziaColore = ColoreComplementare - ColoreCampione
        If DifferenziaColore < 0 Then
            DifferenziaColore = DifferenziaColore * -1
        End If
        If DifferenziaColore < 66000 Then
            ColoreFinale = Color.White
        Else
            ColoreFinale = Color.FromArgb(ColoreComplementare)
        End If

        Return ColoreFinale
    End Function

    ''' <summary>
    ''' One-shot: stops itself first so RiproduciVideo runs once, after the key event that started
    ''' the timer has returned.
    ''' </summary>
    Private Sub TimerAvviaVideo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAvviaVideo.Tick
        TimerAvviaVideo.Stop()
        RiproduciVideo()
    End Sub

    Private Sub ButtonAvantiPagina_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonAvantiPagina.MouseUp
        AvantiPagina()
        My.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Page commands are sent by writing "avanti", "indietro" or "pag1" into the Flash variable
    ''' TestoAzioni.QualeAzione; polling then picks up the resulting page.
    ''' </summary>
    Private Sub AvantiPagina()
        AxShockwaveFlash1.SetVariable("TestoAzioni.QualeAzione", "avanti")
        TimerControllaVideo.Start()
    End Sub
    Private Sub IndietroPagina()
        AxShockwaveFlash1.SetVariable("TestoAzioni.QualeAzione", "indietro")
        TimerControllaVideo.Start()
    End Sub

    Private Sub VaiAPrimaPagina()
        AxShockwaveFlash1.SetVariable("TestoAzioni.QualeAzione", "pag1")
        TimerControllaVideo.Start()
    End Sub

    Private Sub ButtonIndietroPagina_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonIndietroPagina.MouseUp
        IndietroPagina()
        My.Application.DoEvents()
    End Sub

    Private Sub ButtonPrimaPagina_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPrimaPagina.MouseUp
        VaiAPrimaPagina()

        My.Application.DoEvents()
    End Sub

    Private Sub ButtonLeggi_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonLeggi.MouseUp
        LeggiPagine()
    End Sub

    ''' <summary>
    ''' As with the V key, the keyboard hook is switched off before the video; RiattivaTastiera
    ''' enables it again.
    ''' </summary>
    Private Sub ButtonVideo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonVideo.MouseUp
        ControlloTastiera.Enabled = False
        RiproduciVideo()
    End Sub

    Private Sub ButtonBiblioteca_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonBiblioteca.MouseUp
        FormBiblioteca.Show()
        Me.Close()
    End Sub

    Private Sub ButtonEsci_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonEsci.MouseUp
        Try
            FormLettura.Close()
        Catch ex As Exception

        End Try
        FormAvvio.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Public entry that switches the keyboard hook back on after a video. Exceptions are ignored,
    ''' for example when FormClosed has already set the hook to Nothing.
    ''' </summary>
    Public Sub RiattivaTastiera()
        Try
            ControlloTastiera.Enabled = True
        Catch ex As Exception

        End Try
    End Sub
End Class
