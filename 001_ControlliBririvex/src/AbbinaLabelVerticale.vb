' Runs a matching exercise on two columns of up to eight labels. Fixed labels show prompts, or
' sentences with the answer blanked, and movable labels hold the answers in shuffled order. After
' the host fills ValoreTesto and sets the properties, AvviaEsercizio applies fonts, shows the
' visible count, resets both highlights and shuffles; it relies on the label arrays that
' CaricaEtichette fills on Load. In Mouse mode a pair is made by dragging, or by clicking one
' label in each column. In the other modes the movable highlight is moved with CasellaGiu,
' CasellaSu or the scan timer, and the pair is checked with ConfermaAbbinamento. Every attempt
' raises Risposta, and a match writes the answer through ScriviRisposta and hides the movable
' label that was used.
Option Strict Off
Option Explicit On

Imports gCursorLib

Public Class AbbinaLabelVerticale
    ''' <summary>
    ''' Mouse pairs labels by dragging or, with UtilizzaClic, by clicking. The other three values
    ''' highlight a current fixed label and a current movable label that the host moves and
    ''' confirms, and only MonoTasto starts the scan timer in AvviaEsercizio.
    ''' </summary>
    Public Enum TipologiaInput
        Mouse = 0
        Tastiera = 1
        BiTasto = 2
        MonoTasto = 3
    End Enum
    ''' <summary>
    ''' Raised True for each correct pairing and False for each wrong attempt, from every input
    ''' path; scoring is left to the handler.
    ''' </summary>
    Public Event Risposta(ByVal Esattezza As Boolean)
    ''' <summary>
    ''' The arrays are filled here, and AvviaEsercizio and every handler index them, so Load has to
    ''' run before the exercise starts.
    ''' </summary>
    Private Sub AbbinaLabelVerticale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CaricaEtichette()
    End Sub
    Dim EtichetteFerme(7) As Label
    Dim EtichetteMobili(7) As Label
    Private MioRandom As New Random

    Dim CoordinataX As Integer
    Dim CoordinataY(7) As Integer

    Private Sub CaricaEtichette()
        '---- Carica le Label nell'array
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
    End Sub
    ''' <summary>
    ''' The movable label being dragged, set just before DoDragDrop and read by Etichette_DragDrop.
    ''' </summary>
    Dim Sorgente As Control

    ''' <summary>
    ''' Normal labels default to black on white, and the highlighted label defaults to white on red.
    ''' The colour properties replace these values, and the new colours show the next time labels
    ''' are recoloured.
    ''' </summary>
    Dim m_ColoreSfondoTesto As Color = Color.White
    Dim m_ColoreTesto As Color = Color.Black
    Dim m_ColoreScansione As Color = Color.Red
    Dim m_ColoreTestoScansione As Color = Color.White

    Public ValoreTesto(7, 1) As String
    ''' <summary>
    ''' Number of rows in use, counted from 0; labels from this index to 7 are hidden. Loops index
    ''' the eight-slot arrays up to this value minus one, so it has to lie between 1 and 8.
    ''' </summary>
    Dim m_NumeroEtichetteVisibili As Integer = 8
    Dim m_TipoInput As TipologiaInput = TipologiaInput.Mouse
    Dim m_TempoScansione As Integer = 4
    Dim m_UtilizzaClic As Boolean = False
    Dim NumeroPassaggio As Integer = 0

    Public Sub AvviaEsercizio()
        ' Sentence mode wins over the reduced font when both flags are set, and it left-aligns
        ' only the fixed labels.
        If m_UtilizzaFrasi = True Then
            For I As Integer = 0 To 7
                EtichetteFerme(I).Font = Me.LabelModelloFrase.Font
                EtichetteMobili(I).Font = Me.LabelModelloFrase.Font
                EtichetteFerme(I).TextAlign = ContentAlignment.MiddleLeft
            Next
        ElseIf m_UtilizzaFontRidotto = True Then
            '---- quando potenziamo i quadratini usiamo questo
            For I As Integer = 0 To 7
                EtichetteFerme(I).Font = Me.LabelModelloFontRidotto.Font
                EtichetteMobili(I).Font = Me.LabelModelloFontRidotto.Font
                EtichetteFerme(I).TextAlign = ContentAlignment.MiddleCenter
                EtichetteMobili(I).TextAlign = ContentAlignment.MiddleCenter
            Next
        Else
            For I As Integer = 0 To 7
                EtichetteFerme(I).Font = Me.LabelModelloParole.Font
                EtichetteFerme(I).TextAlign = ContentAlignment.MiddleCenter
                EtichetteMobili(I).Font = Me.LabelModelloParole.Font
            Next
        End If

        ' Both highlights go back to row 0 before ImpostaVisibili, which colours the labels at
        ' these indices in the non-mouse modes.
        m_PulsanteControlloFermoSelezionato = 0
        m_PulsanteControlloMobileSelezionato = 0
        Call ImpostaVisibili()

        Call Mescola()

        If m_TipoInput = TipologiaInput.MonoTasto Then
            ' Converts quarter seconds to milliseconds: the default 4 gives 1000 ms per step, and
            ' 40 gives 10000 ms. A new TempoScansione takes effect only at the next
            ' AvviaEsercizio.
            TimerScansione.Interval = m_TempoScansione * 250
            ' Each tick calls CasellaGiu, so in MonoTasto the movable highlight cycles on its own
            ' and the host only confirms.
            AttivaScansioneAutomatica()
        Else
            TimerScansione.Stop()
        End If


    End Sub


    ''' <summary>
    ''' Click-mode choices. A wrong pair keeps the current choice, and further clicks in the chosen
    ''' column are ignored until a correct pair clears the flag.
    ''' </summary>
    Dim m_SelezionataFissa As Boolean = False
    Dim m_SelezionataMobile As Boolean = False

    Private Sub ImpostaVisibili()
        ' Clearing both flags drops any click choice left over from an earlier round.
        m_SelezionataFissa = False
        m_SelezionataMobile = False

        For Indice As Integer = 0 To m_NumeroEtichetteVisibili - 1
            EtichetteMobili(Indice).Visible = True
            EtichetteFerme(Indice).Visible = True
            EtichetteMobili(Indice).BackColor = m_ColoreSfondoTesto
            EtichetteMobili(Indice).ForeColor = m_ColoreTesto
            EtichetteFerme(Indice).BackColor = m_ColoreSfondoTesto
            EtichetteFerme(Indice).ForeColor = m_ColoreTesto
        Next

        ' With 5 visible rows, for example, indices 5 to 7 are hidden in both columns.
        If m_NumeroEtichetteVisibili < 8 Then
            For I As Integer = m_NumeroEtichetteVisibili To 7
                EtichetteMobili(I).Visible = False
                EtichetteFerme(I).Visible = False
            Next
        End If

        ' In the non-mouse modes both current labels start highlighted, so the user sees which
        ' pair ConfermaAbbinamento will compare.
        If m_TipoInput = TipologiaInput.Tastiera Or m_TipoInput = TipologiaInput.MonoTasto Or m_TipoInput = TipologiaInput.BiTasto Then
            EtichetteFerme(m_PulsanteControlloFermoSelezionato).BackColor = m_ColoreScansione
            EtichetteFerme(m_PulsanteControlloFermoSelezionato).ForeColor = m_ColoreTestoScansione
            EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreScansione
            EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTestoScansione
        End If
    End Sub

    Private Sub Mescola()
        Dim VI As Integer = 0
        Dim StringaValore1 As String
        '---- Pulisce le etichette vuote
        For I As Integer = 0 To m_NumeroEtichetteVisibili - 1
            EtichetteFerme(I).Text = ""
            EtichetteFerme(I).Tag = ""
            EtichetteMobili(I).Text = ""
        Next
        '---- Ricostruisce tutti gli elementi
        For I As Integer = 0 To m_NumeroEtichetteVisibili - 1
            ' Draws a slot again until it finds one that is still empty. With 3 rows and slots 0
            ' and 2 filled, draws of 0 or 2 repeat until a 1 comes up, so each answer lands in its
            ' own slot.
            VI = MioRandom.Next(m_NumeroEtichetteVisibili)
            While EtichetteMobili(VI).Text <> ""
                VI = MioRandom.Next(m_NumeroEtichetteVisibili)
            End While
            '------ Carica i valori fermi e correzione
            If m_UtilizzaFrasi = False Then
                EtichetteFerme(I).Text = ValoreTesto(I, 0)
                EtichetteFerme(I).Tag = ValoreTesto(I, 1)
                '------ Carica il valore mobile
                EtichetteMobili(VI).Text = ValoreTesto(I, 1)
            Else
                StringaValore1 = ValoreTesto(I, 0)
                ' Every occurrence of the answer in the sentence becomes the blank, and a correct
                ' pair (dropped, clicked or confirmed) fills "_____" back in.
                StringaValore1 = StringaValore1.Replace(ValoreTesto(I, 1), "_____")
                EtichetteFerme(I).Text = StringaValore1
                EtichetteFerme(I).Tag = ValoreTesto(I, 1)
                '------ Carica il valore mobile
                EtichetteMobili(VI).Text = ValoreTesto(I, 1)
            End If
        Next
    End Sub
    '========================================================================================
    ' INIZIO Codice derivato dal DragLabels
    '========================================================================================

    Private Sub ImpostaTrascinamento(ByRef QualeLabel As Label)

        ' **************************************************************************************
        ' ** CREAZIONE CURSORE PER IL MOVIMENTO
        ' **************************************************************************************

        If m_TipoInput <> TipologiaInput.Mouse Then Exit Sub
        ' Drags start only in Mouse mode without UtilizzaClic; click pairing uses the MouseClick
        ' handlers instead.
        If m_UtilizzaClic = True Then Exit Sub

        ' Builds a gCursor image of the label's text in a box bordered with the scan colour, which
        ' Label1_GiveFeedback shows as the drag cursor.
        With GCursorLabel

            .gText = QualeLabel.Text

            .gTextAutoFit = gCursor.eTextAutoFit.All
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
            ' necessaria per ripulridare bene le scritte
            .gTextFade = gCursor.eTextFade.None
            .gFont = LabelMobile0.Font

            .MakeCursor(True)

        End With

        ' Sorgente is set before DoDragDrop because that call blocks until the drop ends, and the
        ' drop handler reads Sorgente while it runs.
        Sorgente = QualeLabel
        QualeLabel.DoDragDrop(QualeLabel.Text, DragDropEffects.Copy)

    End Sub

    Private Sub Label1_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles LabelMobile0.GiveFeedback, LabelMobile1.GiveFeedback, LabelMobile2.GiveFeedback, LabelMobile3.GiveFeedback, LabelMobile4.GiveFeedback, LabelMobile5.GiveFeedback, LabelMobile6.GiveFeedback, LabelMobile7.GiveFeedback
        ' Replaces the system drag cursors with the gCursor image and switches its indicator
        ' between copy and no-drop, following the effect the target set.
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Copy) = DragDropEffects.Copy Then
            GCursorLabel.gEffect = gCursor.eEffect.Copy
        Else
            GCursorLabel.gEffect = gCursor.eEffect.No
        End If

        System.Windows.Forms.Cursor.Current = GCursorLabel.gCursor

    End Sub

    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelMobile0.MouseDown, LabelMobile1.MouseDown, LabelMobile2.MouseDown, LabelMobile3.MouseDown, LabelMobile4.MouseDown, LabelMobile5.MouseDown, LabelMobile6.MouseDown, LabelMobile7.MouseDown
        ' Every mouse-down on a movable label tries to start a drag, and ImpostaTrascinamento
        ' decides from the mode whether to go on.
        Call ImpostaTrascinamento(sender)
    End Sub

    '############################################################################################################################################

    Private Sub Etichette_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelFerma0.DragDrop, LabelFerma1.DragDrop, LabelFerma2.DragDrop, LabelFerma3.DragDrop, LabelFerma4.DragDrop, LabelFerma5.DragDrop, LabelFerma6.DragDrop, LabelFerma7.DragDrop
        ' An empty Tag marks a fixed label that is already matched; dropping there does nothing
        ' and raises no event.
        If (sender.tag = "") Then Exit Sub

        ' Compares the dragged label's text with the expected answer. The text written comes from
        ' the drag data, which carries the same text.
        If Sorgente.Text = sender.Tag Then
            ScriviRisposta(sender, e.Data.GetData(DataFormats.Text).ToString)
            '------ Per evitare che valga due volte il testo
            sender.Tag = ""

            If m_TipoInput = TipologiaInput.Tastiera Or m_TipoInput = TipologiaInput.MonoTasto Or m_TipoInput = TipologiaInput.BiTasto Then
                sender.BackColor = m_ColoreSfondoTesto
                sender.ForeColor = m_ColoreTesto
                If m_PulsanteControlloFermoSelezionato < m_NumeroEtichetteVisibili - 1 Then
                    m_PulsanteControlloFermoSelezionato += 1
                    EtichetteFerme(m_PulsanteControlloFermoSelezionato).BackColor = m_ColoreScansione
                    EtichetteFerme(m_PulsanteControlloFermoSelezionato).ForeColor = m_ColoreTestoScansione
                End If
            End If
            ' Hiding the source takes the used answer out of play.
            Sorgente.Visible = False

            RaiseEvent Risposta(True)
        Else
            ' A wrong drop changes nothing, so the same answer can be tried on another row.
            RaiseEvent Risposta(False)
        End If
    End Sub

    ''' <summary>
    ''' Writes a matched answer on its fixed label: after a dash, or in place of the sentence's blank.
    ''' </summary>
    Private Sub ScriviRisposta(ByVal Ferma As Label, ByVal Parola As String)
        If m_UtilizzaFrasi = False Then
            Ferma.Text = Ferma.Text & " - " & Parola
        Else
            ' For example, "The _____ barks" with "dog" becomes "The dog barks". Every blank in
            ' the text is filled.
            Ferma.Text = Ferma.Text.Replace("_____", Parola)
        End If
    End Sub

    Private Sub Etichette_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LabelFerma0.DragOver, LabelFerma1.DragOver, LabelFerma2.DragOver, LabelFerma3.DragOver, LabelFerma4.DragOver, LabelFerma5.DragOver, LabelFerma6.DragOver, LabelFerma7.DragOver
        ' Only rows still waiting for an answer set the Copy effect, which GiveFeedback turns into
        ' the copy cursor.
        If (sender.tag = "") Then Exit Sub
        e.Effect = DragDropEffects.Copy


    End Sub
    '###########################################################################################################################################

    Private Sub TimerScansione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerScansione.Tick
        ' Runs once per scan period while the timer is active.
        Call CasellaGiu()
    End Sub

    Public Sub CasellaGiu()

        ' Removes the highlight from the current label first, so only one movable label is
        ' highlighted after the move.
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreSfondoTesto
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTesto
        ' Steps forward, wrapping from the last visible index to 0 and skipping hidden labels,
        ' which are the ones already matched. Once all are matched it stops after one round.
        Dim Passi As Integer = 0
        Do
            m_PulsanteControlloMobileSelezionato += 1
            ' With 5 visible labels, index 4 steps to 0.
            If m_PulsanteControlloMobileSelezionato = m_NumeroEtichetteVisibili Then
                m_PulsanteControlloMobileSelezionato = 0
            End If
            Passi += 1
        Loop While EtichetteMobili(m_PulsanteControlloMobileSelezionato).Visible = False And Passi < m_NumeroEtichetteVisibili

        EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreScansione
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTestoScansione

    End Sub

    Public Sub CasellaSu()
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreSfondoTesto
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTesto
        ' Mirrors CasellaGiu: steps backward, wrapping from 0 to the last visible index (0 to 4
        ' with 5 visible), skips hidden labels and stops after at most one full round.
        Dim Passi As Integer = 0
        Do
            m_PulsanteControlloMobileSelezionato -= 1
            If m_PulsanteControlloMobileSelezionato < 0 Then
                m_PulsanteControlloMobileSelezionato = m_NumeroEtichetteVisibili - 1
            End If
            Passi += 1
        Loop While EtichetteMobili(m_PulsanteControlloMobileSelezionato).Visible = False And Passi < m_NumeroEtichetteVisibili
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreScansione
        EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTestoScansione
    End Sub

    ''' <summary>
    ''' Current fixed and movable indices: the highlighted rows in the keyboard modes, or the last
    ''' chosen labels in click mode. In the keyboard modes the fixed index only moves forward, so
    ''' rows are confirmed in order.
    ''' </summary>
    Dim m_PulsanteControlloFermoSelezionato As Integer = 0
    Dim m_PulsanteControlloMobileSelezionato As Integer = 0
    Private Sub EtichettaMobile_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelMobile7.MouseClick, LabelMobile6.MouseClick, LabelMobile5.MouseClick, LabelMobile4.MouseClick, LabelMobile3.MouseClick, LabelMobile2.MouseClick, LabelMobile1.MouseClick, LabelMobile0.MouseClick
        If m_TipoInput <> TipologiaInput.Mouse Then Exit Sub
        If m_UtilizzaClic = False Then Exit Sub

        If m_SelezionataMobile Then Exit Sub

        ' Takes the index from the last character of the name, so LabelMobile5 gives 5. Option
        ' Strict Off converts the string to Short, and this works because the eight names each end
        ' in one digit.
        Dim IndiceSelezionato As Short = Mid$(sender.name, Len(sender.name))

        If m_SelezionataFissa Then

            ' A fixed label was chosen first, so this answer is checked against its Tag.
            If sender.Text = EtichetteFerme(m_PulsanteControlloFermoSelezionato).Tag Then

                ScriviRisposta(EtichetteFerme(m_PulsanteControlloFermoSelezionato), sender.Text)
                sender.Visible = False

                ' Clearing the Tag stops the drop, drag-over and click handlers from treating this
                ' row as open.
                EtichetteFerme(m_PulsanteControlloFermoSelezionato).Tag = ""

                EtichetteFerme(m_PulsanteControlloFermoSelezionato).BackColor = m_ColoreSfondoTesto
                EtichetteFerme(m_PulsanteControlloFermoSelezionato).ForeColor = m_ColoreTesto


                RaiseEvent Risposta(True)
                m_SelezionataFissa = False
            Else
                ' A wrong answer keeps the fixed choice, so another movable label can be tried.
                RaiseEvent Risposta(False)

            End If
        Else
            ' No fixed label is chosen yet, so this movable label is remembered and highlighted
            ' until a fixed click completes the pair.
            m_PulsanteControlloMobileSelezionato = IndiceSelezionato
            EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreScansione
            EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTestoScansione
            m_SelezionataMobile = True

        End If

    End Sub

    Public Property TipoInput() As TipologiaInput
        Get
            Return m_TipoInput
        End Get
        Set(ByVal value As TipologiaInput)
            m_TipoInput = value
        End Set
    End Property

    Public Property TempoScansione() As Integer
        Get
            Return m_TempoScansione
        End Get
        Set(ByVal value As Integer)
            ' Values outside 1 to 40 are refused with a message box, and the previous value stays.
            If value < 1 Or value > 40 Then
                MsgBox("Inserire un numero da 1 a 40", MsgBoxStyle.Information, "Impostare il tempo di scansione")
            Else
                m_TempoScansione = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' These only start and stop the timer; its interval is set in AvviaEsercizio.
    ''' </summary>
    Public Sub AttivaScansioneAutomatica()
        TimerScansione.Start()
    End Sub
    Public Sub DisattivaScansioneAutomatica()
        TimerScansione.Stop()
    End Sub

    ''' <summary>
    ''' Exposes the current movable and fixed indices to the host.
    ''' </summary>
    Public ReadOnly Property PulsanteMobileConfermato() As Integer
        Get
            Return m_PulsanteControlloMobileSelezionato
        End Get
    End Property

    Public ReadOnly Property PulsanteFermoConfermato() As Integer
        Get
            Return m_PulsanteControlloFermoSelezionato
        End Get
    End Property

    Private Sub EtichettaFerma_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelFerma7.MouseClick, LabelFerma6.MouseClick, LabelFerma5.MouseClick, LabelFerma4.MouseClick, LabelFerma3.MouseClick, LabelFerma2.MouseClick, LabelFerma1.MouseClick, LabelFerma0.MouseClick
        If m_TipoInput <> TipologiaInput.Mouse Then Exit Sub
        If m_UtilizzaClic = False Then Exit Sub
        If m_SelezionataFissa Then Exit Sub
        ' Rows that are already matched cannot be chosen.
        If sender.tag = "" Then Exit Sub
        Dim IndiceSelezionato As Short = Mid$(sender.name, Len(sender.name))

        If m_SelezionataMobile Then
            ' A movable label was chosen first, so the pair is checked here, mirroring
            ' EtichettaMobile_MouseClick; a wrong answer keeps the movable choice.
            If sender.tag = EtichetteMobili(m_PulsanteControlloMobileSelezionato).Text Then
                EtichetteMobili(m_PulsanteControlloMobileSelezionato).Visible = False
                ScriviRisposta(sender, sender.tag)
                sender.Tag = ""
                RaiseEvent Risposta(True)
                EtichetteMobili(m_PulsanteControlloMobileSelezionato).BackColor = m_ColoreSfondoTesto
                EtichetteMobili(m_PulsanteControlloMobileSelezionato).ForeColor = m_ColoreTesto
                m_SelezionataMobile = False
            Else
                RaiseEvent Risposta(False)
            End If
        Else
            ' No movable label is chosen yet, so this row is remembered and highlighted.
            m_PulsanteControlloFermoSelezionato = IndiceSelezionato

            EtichetteFerme(m_PulsanteControlloFermoSelezionato).BackColor = m_ColoreScansione
            EtichetteFerme(m_PulsanteControlloFermoSelezionato).ForeColor = m_ColoreTestoScansione
            m_SelezionataFissa = True

        End If


    End Sub

    Public Sub ConfermaAbbinamento()
        ' Past the last visible fixed label every pair is matched, and there is nothing left to compare.
        If m_PulsanteControlloFermoSelezionato >= m_NumeroEtichetteVisibili Then Exit Sub
        ' After a match the movable highlight stays on the now hidden label until CasellaGiu or
        ' CasellaSu moves it.
        If EtichetteFerme(m_PulsanteControlloFermoSelezionato).Tag = EtichetteMobili(m_PulsanteControlloMobileSelezionato).Text Then
            EtichetteMobili(m_PulsanteControlloMobileSelezionato).Visible = False
            ScriviRisposta(EtichetteFerme(m_PulsanteControlloFermoSelezionato), EtichetteFerme(m_PulsanteControlloFermoSelezionato).Tag)
            RaiseEvent Risposta(True)
            EtichetteFerme(m_PulsanteControlloFermoSelezionato).BackColor = m_ColoreSfondoTesto
            EtichetteFerme(m_PulsanteControlloFermoSelezionato).ForeColor = m_ColoreTesto
            m_PulsanteControlloFermoSelezionato += 1
            ' After row 7 the index is 8, past the end of the array, and the Try swallows that
            ' lookup error. With fewer visible rows the next index is a hidden label, so the
            ' highlight lands on a label that is not shown.
            Try
                EtichetteFerme(m_PulsanteControlloFermoSelezionato).BackColor = m_ColoreScansione
                EtichetteFerme(m_PulsanteControlloFermoSelezionato).ForeColor = m_ColoreTestoScansione
            Catch ex As Exception

            End Try
        Else
            RaiseEvent Risposta(False)
        End If

    End Sub

    ''' <summary>
    ''' In sentence mode fixed labels show column 0 with the answer blanked, and a match writes the
    ''' answer into the blank instead of after a dash.
    ''' </summary>
    Private m_UtilizzaFrasi As Boolean = False

    ''' <summary>
    ''' Gives both columns the smaller model font, centred; it is ignored when sentence mode is on.
    ''' </summary>
    Private m_UtilizzaFontRidotto As Boolean = False

    Public Property UtilizzaFrasi() As Boolean
        Get
            Return m_UtilizzaFrasi
        End Get
        Set(ByVal value As Boolean)
            m_UtilizzaFrasi = value
        End Set
    End Property

    Public Property UtilizzaFontRidotto() As Boolean
        Get
            Return m_UtilizzaFontRidotto
        End Get
        Set(ByVal value As Boolean)
            m_UtilizzaFontRidotto = value
        End Set
    End Property

    ''' <summary>
    ''' In Mouse mode this chooses click pairing over drag and drop; the other modes ignore it.
    ''' </summary>
    Public Property UtilizzaClic() As Boolean
        Get
            Return m_UtilizzaClic
        End Get
        Set(ByVal value As Boolean)
            m_UtilizzaClic = value
        End Set
    End Property

    ''' <summary>
    ''' Read when AvviaEsercizio runs, so a change applies at the next start.
    ''' </summary>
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

    Private Sub LabelFerma2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelFerma2.Click

    End Sub
End Class
