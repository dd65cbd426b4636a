' Start screen offering three choices: the library, the book in use, and exit. The user picks by
' mouse or touch, by manual scanning with Space and Enter, or by timed automatic scanning,
' according to My.Settings.ModalitaInput. A keyboard hook object raises KeyDown and KeyUp, and a
' timer drives automatic scanning; both move the shared index QualeSelezionatoScansione.
' ColoraPulsanteScansione then paints the chosen item, either as a button fill or as a frame
' around the button. Load prepares the user's book folder and library database and styles the
' buttons, then Shown sets the starting selection, the timer and the frame padding.
Imports Softgroup.NetSubclass
Public Class FormAvvio

    ''' <summary>
    ''' Index of the highlighted choice: 1 library, 2 book in use, 3 exit. It stays -1 in mouse
    ''' mode, where no case in ColoraPulsanteScansione or in the Enter/Space handlers matches; Shown
    ''' sets it to 2 in both scan modes.
    ''' </summary>
    Private QualeSelezionatoScansione As Integer = -1

    ''' <summary>
    ''' Raises KeyDown and KeyUp for this form; it is created in Load and disposed in FormClosed.
    ''' </summary>
    Private WithEvents ControlloTastiera As HookKeyboard

    Private Sub ImpostaCursore()
        ' Any failure loading manina.png from the program folder, such as a missing file, is
        ' swallowed below and the default cursor stays.
        If My.Settings.UsaCursoreManina = False Then Exit Sub
        Try
            Dim ImmagineCursore As Bitmap
            ImmagineCursore =
                Image.FromFile(My.Application.Info.DirectoryPath & "\manina.png")
            ' The hotspot 50,4 is the pixel of the image that acts as the click point.
            Me.Cursor = CreaCursore(ImmagineCursore, 50, 4)
            ImmagineCursore.Dispose()
        Catch ex As Exception
            'non interrompo il flusso
        End Try
    End Sub

    ''' <summary>
    ''' Builds a cursor from a bitmap: GetIconInfo copies the icon's data into an IconInfo, the
    ''' hotspot is overwritten, fIcon False marks it as a cursor rather than an icon, and
    ''' CreateIconIndirect returns the handle that Cursor wraps.
    ''' </summary>
    Public Shared Function CreaCursore(ByVal bmp As System.Drawing.Bitmap, ByVal xHotSpot As Integer, ByVal yHotSpot As Integer) As System.Windows.Forms.Cursor
        Dim InfoCursore As New IconInfo
        InfoIcona(bmp.GetHicon, InfoCursore)
        InfoCursore.xHotspot = xHotSpot
        InfoCursore.yHotspot = yHotSpot
        InfoCursore.fIcon = False
        Return New System.Windows.Forms.Cursor(Icona(InfoCursore))
    End Function


    Private Sub ControlloTastiera_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ControlloTastiera.KeyDown
        ' In timed mode, pressing Space stops the automatic scan so the highlighted item cannot
        ' move before KeyUp acts on it.
        If My.Settings.ModalitaInput = 2 AndAlso e.KeyCode = Keys.Space Then
            TimerScansioneAutomatica.Enabled = False
        End If
    End Sub

    Private Sub ControlloTastiera_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ControlloTastiera.KeyUp
        ' The shortcut keys work in every input mode: Escape or E ends the program, B opens the
        ' library, L opens the book in use.
        Select Case e.KeyCode
            Case Keys.Escape, Keys.E
                End
                Me.Close()
            Case Keys.B
                FormBiblioteca.Show()
                Me.Close()
            Case Keys.L
                ' When LibroInUso holds "Nuovo" the library form is shown instead of the book
                ' form; the same choice is made for item 2 in every mode.
                If My.Settings.LibroInUso = "Nuovo" Then
                    FormBiblioteca.Show()
                Else
                    FormLibro.Show()
                End If
                Me.Close()
            Case Else
        End Select

        If My.Settings.ModalitaInput = 1 Then
            ' Manual scanning: each Space release moves forward one item and wraps from 3 to 1, so
            ' from the starting 2 the presses give 3, 1, 2. Enter then acts on the highlighted
            ' item.
            If e.KeyCode = Keys.Space AndAlso My.Settings.ModalitaInput = 1 Then
                QualeSelezionatoScansione = QualeSelezionatoScansione + 1
                If QualeSelezionatoScansione > 3 Then
                    QualeSelezionatoScansione = 1
                End If
                ColoraPulsanteScansione()
            End If
            If e.KeyCode = Keys.Enter Then
                Select Case QualeSelezionatoScansione
                    Case 1
                        FormBiblioteca.Show()
                        Me.Close()
                    Case 2
                        If My.Settings.LibroInUso = "Nuovo" Then
                            FormBiblioteca.Show()
                        Else
                            FormLibro.Show()
                        End If
                        Me.Close()
                    Case 3
                        End
                        Me.Close()
                    Case Else

                End Select
            End If
        End If
        If My.Settings.ModalitaInput = 2 Then
            ' Timed scanning: releasing Space acts on the item the timer last highlighted.
            If e.KeyCode = Keys.Space Then
                Select Case QualeSelezionatoScansione
                    Case 1
                        FormBiblioteca.Show()
                        Me.Close()
                        Exit Sub
                    Case 2
                        If My.Settings.LibroInUso = "Nuovo" Then
                            FormBiblioteca.Show()
                        Else
                            FormLibro.Show()
                        End If
                        Me.Close()
                        Exit Sub
                    Case 3
                        End
                        Me.Close()
                End Select
                ' The timer is turned back on after the KeyDown pause, so scanning resumes from
                ' the chosen item. A choice that closed the form has returned above.
                TimerScansioneAutomatica.Enabled = True
            End If
        End If
    End Sub


    Private Sub FormAvvio_FormClosed(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.FormClosedEventArgs) _
Handles Me.FormClosed
        ' Disposing the hook and setting the WithEvents field to Nothing detaches both key
        ' handlers.
        ControlloTastiera.Dispose()
        ControlloTastiera = Nothing
    End Sub


    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        License.LicenseName = "Mario Rossi"
        License.LicenseUser = "utente@licenza.example"
        License.LicenseKey = "YOUR_LICENSE_KEY"

        ' The hook exists before Shown starts the scan timer, so Space presses are caught from the
        ' start.
        ControlloTastiera = New HookKeyboard()

        If My.Settings.UsaCursoreManina = True Then
            ImpostaCursore()
        End If


        ' On first run for this user, the book archive folder is created and filled from DB_Libri
        ' next to the executable, with messages before and after because the copy may be slow.
        If IO.Directory.Exists(NomeCartellaDataBaseLibriUtente) = False Then
            'copio il db dei libri
            MsgBox("Sto copiando l'archivio dei libri." & Chr(13) & _
                   Chr(10) & "L'operazione potrebbe richiedere alcuni minuti.", _
                   MsgBoxStyle.Information, "Creazione archivio libri")
            IO.Directory.CreateDirectory(NomeCartellaDataBaseLibriUtente)
            CopiaCartellaEContenuto(My.Application.Info.DirectoryPath & "\DB_Libri\", _
                                    NomeCartellaDataBaseLibriUtente)
            ' Lets pending window messages run after the copy and before the completion message.
            My.Application.DoEvents()
            MsgBox("Operazione completata.", MsgBoxStyle.Information, "Creazione archivio libri")
        End If

        If IO.File.Exists(NomeFileBiblioteca) = False Then
            ' File.Copy needs the destination folder to exist, so it is created first; the copy
            ' throws if libri.mdb is missing from the program folder, and that exception is not
            ' caught here.
            If IO.Directory.Exists(NomeCartellaDataBaseBibliotecaUtente) = False Then
                'creo cartella della biblioteca
                IO.Directory.CreateDirectory(NomeCartellaDataBaseBibliotecaUtente)
            End If
            'il file della biblioteca non esiste, lo copio nella cartella dei docs.
            IO.File.Copy(My.Application.Info.DirectoryPath & "\libri.mdb", NomeFileBiblioteca)
        End If


        ImpostaColoriPulsanti(ButtonVaLibro)
        ImpostaColoriPulsanti(ButtonEsci)
        ImpostaColoriPulsanti(ButtonBiblioteca)

        CreaXML()

    End Sub

    Private Sub FormAvvio_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        If My.Settings.ModalitaInput = 1 Then
            QualeSelezionatoScansione = 2
            ColoraPulsanteScansione()
        End If
        If My.Settings.ModalitaInput = 2 Then
            QualeSelezionatoScansione = 2
            ColoraPulsanteScansione()
            ' VelocitaScansione counts quarter seconds: a value of 4 gives a 1000 ms step.
            TimerScansioneAutomatica.Interval = My.Settings.VelocitaScansione * 250
            TimerScansioneAutomatica.Enabled = True
        End If


        ' With frame highlighting, the panel padding leaves a border of SpessoreBordoScansione
        ' pixels around each button, and the colored panel background shows through it as the
        ' frame.
        If My.Settings.ModalitaInput > 0 And My.Settings.ScansioneProfiloPulsante = True Then
            Dim MioPadding As New Padding
            MioPadding.All = My.Settings.SpessoreBordoScansione
            TableLayoutPanelEsci.Padding = MioPadding
            TableLayoutPanelBiblioteca.Padding = MioPadding
            TableLayoutPanelSalaLettura.Padding = MioPadding
        End If

        EliminaFileTemporanei()
    End Sub

    ''' <summary>
    ''' Mode 0 uses flat buttons that show ColorePulsantePremuto on hover and press. The scan modes
    ''' use standard buttons, whose BackColor ColoraPulsanteScansione later repaints. Any other mode
    ''' value leaves the button as designed.
    ''' </summary>
    Private Sub ImpostaColoriPulsanti(ByRef Pulsante As Button)
        Select Case My.Settings.ModalitaInput
            Case 0
                'selezione manuale (con mouse o touch screen)

                Pulsante.FlatStyle = FlatStyle.Flat
                Pulsante.BackColor = Me.BackColor
                Pulsante.FlatAppearance.MouseDownBackColor = My.Settings.ColorePulsantePremuto
                Pulsante.FlatAppearance.MouseOverBackColor = My.Settings.ColorePulsantePremuto

            Case 1
                'selezione con scansione
                Pulsante.FlatStyle = FlatStyle.Standard
                Pulsante.BackColor = Me.BackColor

            Case 2
                'selezione automatica temporizzata
                Pulsante.FlatStyle = FlatStyle.Standard
                Pulsante.BackColor = Me.BackColor

        End Select
    End Sub


    Private Sub ConfigurazioniToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                      ByVal e As System.EventArgs) Handles _
    ConfigurazioniToolStripMenuItem.Click
        ' Opening another window closes this one, while About below is shown modally and keeps it
        ' open.
        FormConfigurazioni.Show()
        Me.Close()
    End Sub

    Private Sub GestioneLibriToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) Handles _
    GestioneLibriToolStripMenuItem.Click
        FormGestioneElencoLibri.Show()
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        FormInformazioni.ShowDialog()
    End Sub

    Private Sub ColoraPulsanteScansione()

        ' Fill style: all three buttons are reset to the form color, then only the selected one
        ' gets ColoreScansione, so one button is lit for index 1 to 3 and none for -1.
        If My.Settings.ScansioneProfiloPulsante = False Then
            'colora pulsante
            ButtonBiblioteca.BackColor = Me.BackColor
            ButtonVaLibro.BackColor = Me.BackColor
            ButtonEsci.BackColor = Me.BackColor
            Select Case QualeSelezionatoScansione
                Case 1
                    ButtonBiblioteca.BackColor = My.Settings.ColoreScansione
                Case 2
                    ButtonVaLibro.BackColor = My.Settings.ColoreScansione
                Case 3
                    ButtonEsci.BackColor = My.Settings.ColoreScansione
            End Select
        Else
            'colora intorno al pulsante
            Select Case QualeSelezionatoScansione
                Case 1
                    SistemaFormScansioneBordo(TableLayoutPanelBiblioteca)
                Case 2
                    SistemaFormScansioneBordo(TableLayoutPanelSalaLettura)
                Case 3
                    SistemaFormScansioneBordo(TableLayoutPanelEsci)
            End Select
        End If
    End Sub

    Private Sub SistemaFormScansioneBordo(ByRef TablePanelSelezionata As  _
        TableLayoutPanel)
        Try
            ' All panels are reset first so only the passed panel keeps the scan color; any
            ' exception is swallowed.
            TableLayoutPanelEsci.BackColor = Me.BackColor
            TableLayoutPanelBiblioteca.BackColor = Me.BackColor
            TableLayoutPanelSalaLettura.BackColor = Me.BackColor
            TablePanelSelezionata.BackColor = My.Settings.ColoreScansione
        Catch ex As Exception
            'non interrompo il flusso
        End Try
    End Sub

    Private Sub TimerScansioneAutomatica_Tick(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles TimerScansioneAutomatica.Tick
        ' Same 1-2-3 wrap as Space in manual mode; each tick moves the highlight one step.
        QualeSelezionatoScansione = QualeSelezionatoScansione + 1
        If QualeSelezionatoScansione > 3 Then
            QualeSelezionatoScansione = 1
        End If
        ColoraPulsanteScansione()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub DocumentazioneDidatticaToolStripMenuItem_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles DocumentazioneDidatticaToolStripMenuItem.Click
        Try
            ' Process.Start opens the document with the program associated with its file type; a
            ' missing file or association is ignored.
            Process.Start(My.Application.Info.DirectoryPath & "\docdid.pdf")
        Catch ex As Exception
            'non interrompo il flusso
        End Try
    End Sub

    Private Sub RealizzareLePagineConOpenOfficeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RealizzareLePagineConOpenOfficeToolStripMenuItem.Click
        Try
            ' The template is opened by whatever program is associated with .otp; the next handler
            ' does the same with .pot.
            Process.Start(My.Application.Info.DirectoryPath & "\modelli\pagina.otp")
        Catch ex As Exception
            'non interrompo il flusso
        End Try
    End Sub

    Private Sub RealizzareLePagineConMicrosoftOfficeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RealizzareLePagineConMicrosoftOfficeToolStripMenuItem.Click
        Try
            Process.Start(My.Application.Info.DirectoryPath & "\modelli\pagina.pot")
        Catch ex As Exception
            'non interrompo il flusso
        End Try
    End Sub

    ''' <summary>
    ''' End stops the application at once, as Escape and scan item 3 do.
    ''' </summary>
    Private Sub ButtonEsci_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonEsci.MouseUp
        End
        Me.Close()
    End Sub

    Private Sub ButtonBiblioteca_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonBiblioteca.MouseUp
        FormBiblioteca.Show()
        Me.Close()
    End Sub

    Private Sub ButtonVaLibro_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonVaLibro.MouseUp
        ' Same choice as the L key and scan item 2.
        If My.Settings.LibroInUso = "Nuovo" Then
            FormBiblioteca.Show()
        Else
            FormLibro.Show()
        End If
        Me.Close()
    End Sub

    Private Sub EsperienzeDusoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsperienzeDusoToolStripMenuItem.Click
        Try
            Process.Start(My.Application.Info.DirectoryPath & "\esperienzeuso.pdf")
        Catch ex As Exception
            'non interrompo il flusso
        End Try
    End Sub


    Private Sub DocumentazioneDusoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentazioneDusoToolStripMenuItem.Click
        Try
            Process.Start(My.Application.Info.DirectoryPath & "\crealibro.pdf")
        Catch ex As Exception
            'non interrompo il flusso
        End Try
    End Sub

#Region "struttura udll"
    'strutture del puntatore a scansione automatica
    Public Structure IconInfo
        ''' <summary>
        ''' The fields follow the order of the Win32 ICONINFO structure, which the two user32 calls
        ''' below fill and read; hbmMask and hbmColor receive bitmap handles from GetIconInfo.
        ''' </summary>
        Public fIcon As Boolean
        Public xHotspot As Int32
        Public yHotspot As Int32
        Public hbmMask As IntPtr
        Public hbmColor As IntPtr
    End Structure

    ''' <summary>
    ''' CreateIconIndirect, exposed as Icona: builds an icon or cursor from an IconInfo and returns
    ''' its handle.
    ''' </summary>
    <Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="CreateIconIndirect")> _
    Public Shared Function Icona(ByRef icon As IconInfo) As IntPtr
    End Function

    ''' <summary>
    ''' GetIconInfo, exposed as InfoIcona: fills the passed IconInfo from an existing icon handle
    ''' and returns whether it succeeded.
    ''' </summary>
    <Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="GetIconInfo")> _
    Public Shared Function InfoIcona(ByVal hIcon As IntPtr, ByRef pIconInfo As IconInfo) As Boolean
    End Function
#End Region

End Class
