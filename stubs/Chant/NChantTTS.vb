' Stand-in for Chant.SpeechKit's NChantTTS, NChantTTSEvent and NChantTTSEngine: a speech device
' that makes no sound. StartPlayback queues the started event, one word-position event per word
' of the text (its Position and Length in the text; per sentence when CNPEventType is 4) and the
' done event; StopPlayback drops what is still to come and queues the audio-stop event. A WinForms
' timer delivers one event per tick on the owner form's thread: a registered callback goes into the
' event resource list and raises HasEvent, another one passes in silence.
Namespace SpeechKit
    Public Class NChantTTS
        Private ReadOnly Proprietario As Form
        Private ReadOnly Richiamate As New HashSet(Of ChantCallback)
        Private ReadOnly Numeri As New Dictionary(Of ChantNumberProperty, Integer)
        Private ReadOnly Testi As New Dictionary(Of ChantStringProperty, String)
        Private ReadOnly InArrivo As New Queue(Of NChantTTSEvent)
        Private ReadOnly Eventi As New List(Of NChantTTSEvent)
        Private WithEvents Ritmo As New Timer With {.Interval = 150}
        Private Shared ReadOnly Motori As String() = {"Voce di prova"}

        Public Event HasEvent As EventHandler(Of [Shared].HasEventArgs)

        Public Sub New(Proprietario As Form)
            Me.Proprietario = Proprietario
        End Sub

        Public Sub RegisterCallback(Richiamata As ChantCallback)
            Richiamate.Add(Richiamata)
        End Sub

        Public Sub SetStringProperty(Proprieta As ChantStringProperty, Valore As String)
            Testi(Proprieta) = Valore
        End Sub

        Public Sub SetNumberProperty(Proprieta As ChantNumberProperty, Valore As Integer)
            Numeri(Proprieta) = Valore
        End Sub

        Public Function GetNumberProperty(Proprieta As ChantNumberProperty) As Integer
            Dim Valore As Integer
            Numeri.TryGetValue(Proprieta, Valore)
            Return Valore
        End Function

        Public Function GetChantTTSEngine(Indice As Integer) As NChantTTSEngine
            Return New NChantTTSEngine With {.Engine = Motori(Indice)}
        End Function

        Public Sub StartPlayback(Testo As String)
            Accoda(ChantCallback.CCTTSStarted, 0, 0)
            For Each Parola As Match In Regex.Matches(Testo, If(GetNumberProperty(ChantNumberProperty.CNPEventType) = 4, "\w[^.!?]*", "\w+"))
                Accoda(ChantCallback.CCTTSWordPosition, Parola.Index, Parola.Length)
            Next
            Accoda(ChantCallback.CCTTSDone, Testo.Length, 0)
        End Sub

        ''' <summary>Only a playback still under way is stopped and gives the audio-stop event.</summary>
        Public Sub StopPlayback()
            If InArrivo.Count = 0 Then Return
            InArrivo.Clear()
            Accoda(ChantCallback.CCDAudioStop, 0, 0)
        End Sub

        Public Function GetResourceCount(Risorsa As ChantSpeechResource, Indice As Integer) As Integer
            Return Eventi.Count
        End Function

        Public Function GetChantTTSEvent(Indice As Integer) As NChantTTSEvent
            Return Eventi(Indice)
        End Function

        Public Sub RemoveResource(Risorsa As ChantSpeechResource, Indice As Integer)
            Eventi.RemoveAt(Indice)
        End Sub

        Private Sub Accoda(Richiamata As ChantCallback, Posizione As Integer, Lunghezza As Integer)
            InArrivo.Enqueue(New NChantTTSEvent With {.ChantCallback = Richiamata, .Position = Posizione, .Length = Lunghezza})
            Ritmo.Start()
        End Sub

        Private Sub Ritmo_Tick(sender As Object, e As EventArgs) Handles Ritmo.Tick
            If InArrivo.Count = 0 OrElse Proprietario.IsDisposed Then
                Ritmo.Stop()
                Return
            End If
            Dim Evento = InArrivo.Dequeue()
            If Not Richiamate.Contains(Evento.ChantCallback) Then Return
            Eventi.Add(Evento)
            RaiseEvent HasEvent(Me, New [Shared].HasEventArgs)
        End Sub
    End Class

    Public Class NChantTTSEvent
        Public Property ChantCallback As ChantCallback
        Public Property Position As Integer
        Public Property Length As Integer
    End Class

    Public Class NChantTTSEngine
        Public Property Engine As String
    End Class
End Namespace
