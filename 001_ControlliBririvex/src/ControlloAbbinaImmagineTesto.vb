''' <summary>
''' Runs a picture-to-word matching exercise with up to eight picture slots. Each slot has a fixed
''' label below it whose Tag holds the expected word. A row of mobile labels holds the same words in
''' shuffled order. The host fills ValoreTesto and StringheImmagine, sets the properties and then
''' calls AvviaEsercizio, after Load has filled the control arrays. The user pairs words with slots
''' in one of three ways: by dragging, by clicking two labels (Mouse with UtilizzaClic), or by
''' moving a highlight with CasellaGiu/CasellaSu and confirming with ConfermaAbbinamento. Every
''' attempt raises Risposta with the outcome.
''' </summary>
Public Class ControlloAbbinaImmagineTesto

    ''' <summary>
    ''' Index i of ImmaginiFerme and EtichetteFerme is one slot, picture plus answer label. Mobile
    ''' label i is only a position in the bottom row and holds whatever word Mescola placed there.
    ''' </summary>
    Dim ImmaginiFerme(7) As PictureBox
    Dim EtichetteFerme(7) As Label
    Dim EtichetteMobili(7) As Label
    Dim MioRandom As New Random
    Dim CoordinataX As Integer
    Dim CoordinataY(7) As Integer
    ''' <summary>
    ''' Holds the mobile label being dragged. ImpostaTrascinamento sets it, and Etichette_DragDrop
    ''' compares its text with the target's Tag and hides it on success.
    ''' </summary>
    Dim Sorgente As Control
    ''' <summary>
    ''' The first pair is the idle look of every label and the second pair is the highlight. They
    ''' take effect the next time ImpostaVisibili or a selection step recolours a label.
    ''' </summary>
    Dim m_ColoreSfondoTesto As Color = Color.White
    Dim m_ColoreTesto As Color = Color.Black
    Dim m_ColoreScansione As Color = Color.Red
    Dim m_ColoreTestoScansione As Color = Color.White
    ''' <summary>
    ''' ValoreTesto(i) is the word that belongs under the picture loaded from StringheImmagine(i).
    ''' Only the first NumeroEtichetteVisibili entries are read.
    ''' </summary>
    Public ValoreTesto(7) As String
    Public StringheImmagine(7) As String 'Contiene i nomi dei file immagine da caricare
    Public LabelModelloFont As Label = Me.LabelModello
    ''' <summary>
    ''' Must not exceed 8, the size of every control array. It takes effect at the next
    ''' AvviaEsercizio.
    ''' </summary>
    Dim m_NumeroEtichetteVisibili As Integer = 8
    Dim m_TipoInput As TipologiaInput = TipologiaInput.Mouse
    Dim m_TempoScansione As Integer = 4
    Dim m_UtilizzaClic As Boolean = False
    Dim NumeroPassaggio As Integer = 0
    ''' <summary>
    ''' These are the indices of the highlighted fixed slot and mobile label. In scanning modes the
    ''' fixed index only moves forward, one slot per correct match. In click mode each index records
    ''' the last clicked cell.
    ''' </summary>
    Dim m_PulsanteControlloFermoSelezionato As Integer = 0
    Dim m_PulsanteControlloMobileSelezionato As Integer = 0
    ''' <summary>
    ''' Used in click mode only. Each flag is true while one side has been picked and is waiting for
    ''' its partner. A flag is cleared on a correct match, and ImpostaVisibili resets both.
    ''' </summary>
    Dim m_SelezionataMobile As Boolean = False
    Dim m_SelezionataFissa As Boolean = False
    Dim m_FontRidotto As Boolean = False

    ''' <summary>
    ''' Mouse uses dragging or clicking. The other three use highlights driven from outside, and
    ''' only MonoTasto also starts the automatic scan timer.
    ''' </summary>
    Public Enum TipologiaInput
        Mouse = 0
        Tastiera = 1
        BiTasto = 2
        MonoTasto = 3
    End Enum
    ''' <summary>
    ''' Raised with True for each correct pairing and with False for each wrong attempt. The control
    ''' does no scoring itself.
    ''' </summary>
    Public Event Risposta(ByVal Esattezza As Boolean)
    Public Property TipoInput() As TipologiaInput
        Get
            Return m_TipoInput
        End Get
        Set(ByVal value As TipologiaInput)
            m_TipoInput = value
        End Set
    End Property

    ''' <summary>
    ''' Measured in quarter seconds: AvviaEsercizio sets the timer to value*250 ms. The default of 4
    ''' gives 1000 ms, and the allowed 1 to 40 range gives 250 ms to 10 s.
    ''' </summary>
    Public Property TempoScansione() As Integer
        Get
            Return m_TempoScansione
        End Get
        Set(ByVal value As Integer)
            ' An out-of-range value shows a message box and leaves the previous value unchanged.
            If value < 1 Or value > 40 Then
                MsgBox("Inserire un numero da 1 a 40", MsgBoxStyle.Information, "Impostare il tempo di scansione")
                Exit Property
            End If
            m_TempoScansione = value
        End Set
    End Property
    ''' <summary>
    ''' Each tick moves the highlight to the next visible mobile label through CasellaGiu. The
    ''' interval itself is set only by AvviaEsercizio.
    ''' </summary>
    Public Sub AttivaScansioneAutomatica()
        TimerScansione.Start()
    End Sub
    Public Sub DisattivaScansioneAutomatica()
        TimerScansione.Stop()
    End Sub
    Public ReadOnly Property PulsanteMobileConfermato() As Integer
        Get
            PulsanteMobileConfermato = m_PulsanteControlloMobileSelezionato
        End Get
    End Property

    Public ReadOnly Property PulsanteFermoConfermato() As Integer
        Get
            PulsanteFermoConfermato = m_PulsanteControlloFermoSelezionato
        End Get
    End Property

    ''' <summary>
    ''' In Mouse mode this chooses click pairing over dragging. ImpostaTrascinamento returns when it
    ''' is true and the click handlers return when it is false, so only one mouse style acts at a
    ''' time.
    ''' </summary>
    Public Property UtilizzaClic() As Boolean
        Get
            UtilizzaClic = m_UtilizzaClic
        End Get
        Set(ByVal value As Boolean)
            m_UtilizzaClic = value
        End Set
    End Property


    Public Property FontRidotto() As Boolean
        Get
            FontRidotto = m_FontRidotto
        End Get
        Set(ByVal value As Boolean)
            m_FontRidotto = value
        End Set
    End Property


    Public Property NumeroEtichetteVisibili() As Integer
        Get
            Return m_NumeroEtichetteVisibili
        End Get
        Set(ByVal value As Integer)
            m_NumeroEtichetteVisibili = value
        End Set
    End Property

    Public Property ColoreTestoScansione() As Color
        Get
            Return m_ColoreTestoScansione
        End Get
        Set(ByVal value As Color)
            m_ColoreTestoScansione = value
        End Set
    End Property

    Public Property ColoreScansione() As Color
        Get
            Return m_ColoreScansione
        End Get
        Set(ByVal value As Color)
            m_ColoreScansione = value
        End Set
    End Property


    Public Property ColoreSfondoTesto() As Color
        Get
            Return m_ColoreSfondoTesto
        End Get
        Set(ByVal value As Color)
            m_ColoreSfondoTesto = value
        End Set
    End Property

    Public Property ColoreTesto() As Color
        Get
            Return m_ColoreTesto
        End Get
        Set(ByVal value As Color)
            m_ColoreTesto = value
        End Set
    End Property

    ''' <summary>
    ''' The arrays must be filled before AvviaEsercizio or any handler touches them, so this runs on
    ''' Load.
    ''' </summary>
    Private Sub ControlloAbbinaImmagineTesto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaEtichette()
    End Sub

    ''' <summary>
    ''' Index i maps to LabelFerma i, LabelMobile i and PictureBox i+1. The click handlers read the
    ''' index from the last character of a label's name, so the names and array positions must stay
    ''' in step.
    ''' </summary>
    Private Sub CaricaEtichette()
        EtichetteFerme(7) = LabelFerma7
        EtichetteMobili(0) = LabelMobile0
        EtichetteFerme(6) = LabelFerma6
        EtichetteMobili(1) = LabelMobile1
        EtichetteFerme(5) = LabelFerma5
        EtichetteMobili(2) = LabelMobile2
        EtichetteFerme(4) = LabelFerma4
        EtichetteMobili(3) = LabelMobile3

        EtichetteFerme(3) = LabelFerma3
        EtichetteMobili(4) = LabelMobile4
        EtichetteFerme(2) = LabelFerma2
        EtichetteMobili(5) = LabelMobile5
        EtichetteFerme(1) = LabelFerma1
        EtichetteMobili(6) = LabelMobile6
        EtichetteFerme(0) = LabelFerma0
        EtichetteMobili(7) = LabelMobile7

        ImmaginiFerme(0) = PictureBox1
        ImmaginiFerme(1) = PictureBox2
        ImmaginiFerme(2) = PictureBox3
        ImmaginiFerme(3) = PictureBox4
        ImmaginiFerme(4) = PictureBox5
        ImmaginiFerme(5) = PictureBox6
        ImmaginiFerme(6) = PictureBox7
        ImmaginiFerme(7) = PictureBox8
    End Sub

    ''' <summary>
    ''' Can be called again for a new round. ImpostaVisibili re-shows the labels hidden by earlier
    ''' matches and recolours them, and Mescola clears all texts before dealing.
    ''' </summary>
    Public Sub AvviaEsercizio()
        m_PulsanteControlloFermoSelezionato = 0
        m_PulsanteControlloMobileSelezionato = 0
        ImpostaVisibili()
        Mescola()

        If m_TipoInput = TipologiaInput.MonoTasto Then
            ' For example, a TempoScansione of 4 gives 4*250 = 1000 ms per highlight step.
            TimerScansione.Interval = m_TempoScansione * 250
            AttivaScansioneAutomatica()
        Else
            TimerScansione.Stop()
        End If
    End Sub

    Private Sub ImpostaVisibili()
        Dim Larghezza, Margine As Integer
        Dim Indice As Integer


        m_SelezionataFissa = False
        m_SelezionataMobile = False

        ' The slot side is the width divided by count+1, capped at half the height. With Width
        ' 900, 8 slots and Height 160, this gives 900/9 = 100, capped to 80.
        Larghezza = Me.Width / (m_NumeroEtichetteVisibili + 1)
        If Larghezza > Me.Height / 2 Then Larghezza = Me.Height / 2
        ' The space left over is split into count+1 gaps and then halved, because each slot's Left
        ' below adds a half gap on each side. Continuing the example: (900-640)\9 = 28, halved to
        ' 14.
        Margine = (Me.Width - Larghezza * m_NumeroEtichetteVisibili) \ (m_NumeroEtichetteVisibili + 1)

        Margine = Margine \ 2

        For Indice = 0 To m_NumeroEtichetteVisibili - 1
            ImmaginiFerme(Indice).Width = Larghezza
            ImmaginiFerme(Indice).Height = Larghezza
            EtichetteMobili(Indice).Width = Larghezza
            EtichetteFerme(Indice).Width = Larghezza

            ' The fixed label is placed one label height below its picture, leaving a gap. The
            ' mobile labels all sit two label heights above the bottom edge.
            EtichetteFerme(Indice).Top = ImmaginiFerme(Indice).Top + ImmaginiFerme(Indice).Height + EtichetteFerme(Indice).Height
            EtichetteMobili(Indice).Top = Me.Height - EtichetteMobili(Indice).Height * 2
            EtichetteMobili(Indice).Visible = True
            EtichetteFerme(Indice).Visible = True
            ImmaginiFerme(Indice).Visible = True

            EtichetteMobili(Indice).BackColor = m_ColoreSfondoTesto
            EtichetteMobili(Indice).ForeColor = m_ColoreTesto
            EtichetteFerme(Indice).BackColor = m_ColoreSfondoTesto
            EtichetteFerme(Indice).ForeColor = m_ColoreTesto

            ' The Left position is Margine*(2i+1) + Larghezza*i, so neighbours sit 2*Margine
            ' apart. In the example, slot 0 is at 14, slot 1 at 122 and slot 7 at 770, ending at
            ' 850.
            ImmaginiFerme(Indice).Left = Margine * (Indice + 1) + (Margine + Larghezza) * Indice

            EtichetteMobili(Indice).Left = Margine * (Indice + 1) + (Margine + Larghezza) * Indice
            EtichetteFerme(Indice).Left = Margine * (Indice + 1) + (Margine + Larghezza) * Indice

            If FontRidotto = False Then
                EtichetteFerme(Indice).Font = Me.LabelModello.Font
                EtichetteMobili(Indice).Font = Me.LabelModello.Font
            Else
                EtichetteFerme(Indice).Font = Me.LabelModelloRidotto.Font
                EtichetteMobili(Indice).Font = Me.LabelModelloRidotto.Font
            End If

        Next Indice

        'Se le caselle visibili sono meno di quante dovrebbero essere (max 8) le nasconde
        If m_NumeroEtichetteVisibili < 8 Then
            ' A previous round with more slots may have left these visible, so the unused slots
            ' are hidden explicitly.
            For Indice = m_NumeroEtichetteVisibili To 7
                EtichetteMobili(Indice).Visible = False
                EtichetteFerme(Indice).Visible = False
                ImmaginiFerme(Indice).Visible = False
            Next
        End If

        ' In scanning modes the starting fixed slot and mobile label are highlighted.
        ' AvviaEsercizio has already reset both indices to 0.
        If m_TipoInput = TipologiaInput.Tastiera Or m_TipoInput = TipologiaInput.MonoTasto Or m_TipoInput = TipologiaInput.BiTasto Then
            EtichetteFerme(m_PulsanteControlloFermoSelezionato).BackColor = m_ColoreScansione
            EtichetteFerme(m_PulsanteControlloFermoSelezionato).ForeColor = m_ColoreTestoScansione
            EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreScansione
            EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTestoScansione
        End If
    End Sub

    ''' <summary>
    ''' Deals word i into the Tag of fixed label i as the hidden answer, and into a random mobile
    ''' label. Fixed label i stays blank until it is matched. Random indices are redrawn until an
    ''' empty mobile label turns up, so each mobile label gets one word. A label counts as free
    ''' while its text is empty, so the words must not be empty. An empty Tag also marks a slot as
    ''' already filled.
    ''' </summary>
    Private Sub Mescola()
        Dim EtichettaDaMescolare As Integer = 0
        Dim Indice, IndiceMobili As Integer

        For Indice = 0 To m_NumeroEtichetteVisibili - 1
            EtichetteFerme(Indice).Text = ""
            EtichetteFerme(Indice).Tag = ""
            EtichetteMobili(Indice).Text = ""
        Next
        For Indice = 0 To m_NumeroEtichetteVisibili - 1
            EtichettaDaMescolare = MioRandom.Next(m_NumeroEtichetteVisibili)
            While EtichetteMobili(EtichettaDaMescolare).Text <> ""
                EtichettaDaMescolare = MioRandom.Next(m_NumeroEtichetteVisibili)
            End While
            EtichetteFerme(Indice).Text = ""
            EtichetteFerme(Indice).Tag = ValoreTesto(Indice)
            EtichetteMobili(EtichettaDaMescolare).Text = ValoreTesto(Indice)
            Try
                ' The previous exercise's image is released first, so if the file is missing or
                ' unreadable the exception is swallowed and the picture stays empty.
                Dim Precedente As Image = ImmaginiFerme(Indice).Image
                ImmaginiFerme(Indice).Image = Nothing
                If Precedente IsNot Nothing Then Precedente.Dispose()
                ImmaginiFerme(Indice).Image = Image.FromFile(StringheImmagine(Indice))
            Catch ex As Exception

            End Try

        Next
    End Sub

    ''' <summary>
    ''' Acts only in Mouse mode with dragging. It builds a gCursorLib cursor that shows the dragged
    ''' word in the idle colours with a highlight-coloured border. DoDragDrop then blocks until the
    ''' drop ends, carrying the label text with the Copy effect.
    ''' </summary>
    Private Sub ImpostaTrascinamento(ByRef QualeLabel As Label)
        If m_TipoInput <> TipologiaInput.Mouse Then Exit Sub
        If m_UtilizzaClic Then Exit Sub

        With GCursorLabel
            .gText = QualeLabel.Text
            .gTextAutoFit = gCursorLib.gCursor.eTextAutoFit.Both
            .gHotSpot = ContentAlignment.MiddleCenter
            .gTextAlignment = ContentAlignment.MiddleCenter
            .gTTransp = 0
            .gTBTransp = 50
            .gTextColor = m_ColoreTesto

            .gTextShadowColor = Color.Gray
            .gTextShadower.Font = .gFont
            .gTextShadower.OffsetXY(2.5)
            .gTextShadower.Blur = 1.5
            .gTextShadower.ShadowTransp = 128

            .gTextBoxColor = m_ColoreSfondoTesto
            .gTextBorderColor = m_ColoreScansione
            .gShowTextBox = True

            .gBlackBitBack = True
            .gBoxShadow = True
            .gTextShadow = True
            .gTextFade = gCursorLib.gCursor.eTextFade.None
            .gFont = LabelMobile0.Font
            .MakeCursor(True)
        End With

        ' Set before DoDragDrop because the drop handler runs during that call and reads it.
        Sorgente = QualeLabel
        QualeLabel.DoDragDrop(QualeLabel.Text, DragDropEffects.Copy)
    End Sub

    ''' <summary>
    ''' Replaces the standard drag cursor with the custom one. It glows when the target accepts
    ''' Copy, which Etichette_DragOver allows only over slots still waiting for a word.
    ''' </summary>
    Private Sub Label1_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles LabelMobile0.GiveFeedback, LabelMobile1.GiveFeedback, LabelMobile2.GiveFeedback, LabelMobile3.GiveFeedback, LabelMobile4.GiveFeedback, LabelMobile5.GiveFeedback, LabelMobile6.GiveFeedback, LabelMobile7.GiveFeedback
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Copy) = DragDropEffects.Copy Then
            GCursorLabel.gEffect = gCursorLib.gCursor.eEffect.Glow
        Else
            GCursorLabel.gEffect = gCursorLib.gCursor.eEffect.None
        End If
        Cursor.Current = GCursorLabel.gCursor
    End Sub

    ''' <summary>
    ''' Starts a drag from any mobile label. ImpostaTrascinamento returns at once outside mouse-drag
    ''' mode.
    ''' </summary>
    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelMobile0.MouseDown, LabelMobile1.MouseDown, LabelMobile2.MouseDown, LabelMobile3.MouseDown, LabelMobile4.MouseDown, LabelMobile5.MouseDown, LabelMobile6.MouseDown, LabelMobile7.MouseDown
        ImpostaTrascinamento(sender)
    End Sub


    Private Sub Etichette_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelFerma0.DragDrop, LabelFerma1.DragDrop, LabelFerma2.DragDrop, LabelFerma3.DragDrop, LabelFerma4.DragDrop, LabelFerma5.DragDrop, LabelFerma6.DragDrop, LabelFerma7.DragDrop
        ' A slot whose Tag is empty is already filled, so drops on it are ignored.
        If sender.tag = "" Then Exit Sub

        ' A correct drop shows the word, clears the Tag so the slot is closed, and hides the
        ' dragged label. A wrong drop only reports False and leaves both labels in place.
        If Sorgente.Text = sender.Tag Then
            sender.Text = e.Data.GetData(DataFormats.Text).ToString
            sender.Tag = ""
            If m_TipoInput = TipologiaInput.Tastiera Or m_TipoInput = TipologiaInput.MonoTasto Or m_TipoInput = TipologiaInput.BiTasto Then
                sender.BackColor = m_ColoreSfondoTesto
                sender.ForeColor = m_ColoreTesto
                ' In scanning modes the highlight moves to the next fixed slot and stays on the
                ' last visible one.
                If m_PulsanteControlloFermoSelezionato < m_NumeroEtichetteVisibili - 1 Then
                    m_PulsanteControlloFermoSelezionato = m_PulsanteControlloFermoSelezionato + 1
                    EtichetteFerme(m_PulsanteControlloFermoSelezionato).BackColor = m_ColoreScansione
                    EtichetteFerme(m_PulsanteControlloFermoSelezionato).ForeColor = m_ColoreTestoScansione
                End If
            End If
            Sorgente.Visible = False
            RaiseEvent Risposta(True)
        Else
            RaiseEvent Risposta(False)
        End If
    End Sub

    Private Sub Etichette_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelFerma0.DragOver, LabelFerma1.DragOver, LabelFerma2.DragOver, LabelFerma3.DragOver, LabelFerma4.DragOver, LabelFerma5.DragOver, LabelFerma6.DragOver, LabelFerma7.DragOver
        ' Leaving the effect unset over filled slots refuses the drop there, so DragDrop never
        ' fires for them.
        If sender.tag = "" Then Exit Sub
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub TimerScansione_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerScansione.Tick
        CasellaGiu()
    End Sub

    ''' <summary>
    ''' Clears the current mobile highlight and steps forward to the next visible label, wrapping at
    ''' the end. For example, with 4 visible, current index 3 and label 0 already hidden, the
    ''' highlight steps 3→0, skips 0 and lands on 1. The timer and the host both call it.
    ''' </summary>
    Public Sub CasellaGiu()
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreSfondoTesto
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTesto

        Dim Passi As Integer = 0
        Do
            m_PulsanteControlloMobileSelezionato = m_PulsanteControlloMobileSelezionato + 1
            ' The index wraps to 0 at the visible count, and hidden labels are skipped. When none
            ' of the first NumeroEtichetteVisibili mobile labels is visible any more, the loop
            ' stops after one round.
            If m_PulsanteControlloMobileSelezionato = m_NumeroEtichetteVisibili Then m_PulsanteControlloMobileSelezionato = 0
            Passi = Passi + 1
        Loop While EtichetteMobili(m_PulsanteControlloMobileSelezionato).Visible = False And Passi < m_NumeroEtichetteVisibili

        EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreScansione
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTestoScansione
    End Sub

    ''' <summary>
    ''' Clears the current highlight and steps backward to the previous visible mobile label.
    ''' </summary>
    Public Sub CasellaSu()
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreSfondoTesto
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTesto
        Dim Passi As Integer = 0
        Do
            m_PulsanteControlloMobileSelezionato = m_PulsanteControlloMobileSelezionato - 1
            ' This is the backward twin of CasellaGiu. It wraps from 0 to the last visible index
            ' and likewise stops after one round when no label is visible.
            If m_PulsanteControlloMobileSelezionato < 0 Then m_PulsanteControlloMobileSelezionato = m_NumeroEtichetteVisibili - 1
            Passi = Passi + 1
        Loop While EtichetteMobili(m_PulsanteControlloMobileSelezionato).Visible = False And Passi < m_NumeroEtichetteVisibili
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreScansione
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTestoScansione
    End Sub

    ''' <summary>
    ''' Click pairing, mobile side. A second mobile click is ignored while one is already picked. If
    ''' a fixed slot was picked first, its Tag is compared with this label's word. A match fills the
    ''' slot and hides this label. A mismatch raises False but keeps the fixed selection so another
    ''' word can be tried.
    ''' </summary>
    Private Sub EtichettaMobile_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelMobile0.MouseClick, LabelMobile1.MouseClick, LabelMobile2.MouseClick, LabelMobile3.MouseClick, LabelMobile4.MouseClick, LabelMobile5.MouseClick, LabelMobile6.MouseClick, LabelMobile7.MouseClick
        Dim QualeCella As Short
        If m_TipoInput <> TipologiaInput.Mouse Then Exit Sub
        If m_UtilizzaClic = False Then Exit Sub
        If m_SelezionataMobile = True Then Exit Sub

        ' The cell index is the last character of the control name, for example LabelMobile5 gives
        ' 5. This works because the indices are single digits.
        QualeCella = Mid(sender.name, Len(sender.name))

        If m_SelezionataFissa = True Then
            If sender.Text = EtichetteFerme(m_PulsanteControlloFermoSelezionato).Tag Then
                EtichetteFerme(m_PulsanteControlloFermoSelezionato).Text = sender.Text
                sender.Visible = False
                EtichetteFerme(m_PulsanteControlloFermoSelezionato).Tag = ""
                EtichetteFerme(m_PulsanteControlloFermoSelezionato).BackColor = m_ColoreSfondoTesto
                EtichetteFerme(m_PulsanteControlloFermoSelezionato).ForeColor = m_ColoreTesto
                RaiseEvent Risposta(True)
                m_SelezionataFissa = False
            Else
                RaiseEvent Risposta(False)
            End If
        Else
            m_PulsanteControlloMobileSelezionato = QualeCella
            EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreScansione
            EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTestoScansione
            m_SelezionataMobile = True
        End If
    End Sub

    ''' <summary>
    ''' Click pairing, fixed side, mirroring the mobile handler. Filled slots, with an empty Tag,
    ''' cannot be picked. After a mismatch the mobile selection stays active.
    ''' </summary>
    Private Sub EtichettaFerma_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelFerma0.MouseClick, LabelFerma1.MouseClick, LabelFerma2.MouseClick, LabelFerma3.MouseClick, LabelFerma4.MouseClick, LabelFerma5.MouseClick, LabelFerma6.MouseClick, LabelFerma7.MouseClick
        Dim QualeCella As Short
        If m_TipoInput <> TipologiaInput.Mouse Then Exit Sub
        If m_UtilizzaClic = False Then Exit Sub
        If m_SelezionataFissa = True Then Exit Sub
        If sender.tag = "" Then Exit Sub

        QualeCella = Mid(sender.name, Len(sender.name))

        If m_SelezionataMobile = True Then
            ' On a match the mobile label is hidden and the picked flag is cleared. The slot's
            ' Text takes the word from its own Tag.
            If sender.tag = EtichetteMobili(m_PulsanteControlloMobileSelezionato).Text Then
                EtichetteMobili(m_PulsanteControlloMobileSelezionato).Visible = False
                sender.Text = sender.tag
                sender.Tag = ""
                RaiseEvent Risposta(True)
                EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreSfondoTesto
                EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTesto
                m_SelezionataMobile = False
            Else
                RaiseEvent Risposta(False)
            End If
        Else
            m_PulsanteControlloFermoSelezionato = QualeCella
            EtichetteFerme(m_PulsanteControlloFermoSelezionato).BackColor = m_ColoreScansione
            EtichetteFerme(m_PulsanteControlloFermoSelezionato).ForeColor = m_ColoreTestoScansione
            m_SelezionataFissa = True
        End If
    End Sub

    ''' <summary>
    ''' The host calls this on a confirm key or switch press. Fixed slots are filled strictly from
    ''' left to right, while the mobile label is chosen with CasellaGiu/CasellaSu. After a match the
    ''' mobile highlight stays on the now hidden label until the next step skips past it.
    ''' </summary>
    Public Sub ConfermaAbbinamento()
        ' Keyboard and switch confirmation compares the currently highlighted fixed slot and
        ' mobile label. Past the last visible slot every word is placed, and there is nothing left
        ' to compare.
        If m_PulsanteControlloFermoSelezionato >= m_NumeroEtichetteVisibili Then Exit Sub
        ' On a mismatch nothing moves and only Risposta(False) is raised.
        If EtichetteFerme(m_PulsanteControlloFermoSelezionato).Tag = EtichetteMobili(m_PulsanteControlloMobileSelezionato).Text Then
            EtichetteMobili(m_PulsanteControlloMobileSelezionato).Visible = False
            EtichetteFerme(m_PulsanteControlloFermoSelezionato).Text = EtichetteFerme(m_PulsanteControlloFermoSelezionato).Tag
            RaiseEvent Risposta(True)
            EtichetteFerme(m_PulsanteControlloFermoSelezionato).BackColor = m_ColoreSfondoTesto
            EtichetteFerme(m_PulsanteControlloFermoSelezionato).ForeColor = m_ColoreTesto
            m_PulsanteControlloFermoSelezionato = m_PulsanteControlloFermoSelezionato + 1
            ' After the eighth slot the index reaches 8, which is past the arrays. The resulting
            ' exception is caught and nothing is highlighted. With fewer slots the index lands on
            ' a hidden label instead.
            Try
                EtichetteFerme(m_PulsanteControlloFermoSelezionato).BackColor = m_ColoreScansione
                EtichetteFerme(m_PulsanteControlloFermoSelezionato).ForeColor = m_ColoreTestoScansione
            Catch ex As Exception
            End Try
        Else
            RaiseEvent Risposta(False)
        End If

    End Sub
End Class
