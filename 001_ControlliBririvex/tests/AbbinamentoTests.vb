''' <summary>
''' Both matching controls with eight words: the first fixed slot is matched once with a wrong word
''' (Risposta False) and then with its own (Risposta True), by a real mouse drag or clicks (xdotool)
''' and by each scanning mode driven as a host drives it, which then fills the other slots too.
''' </summary>
<Collection("Schermo")>
Public Class AbbinamentoTests
    Private Risposte As New List(Of Boolean)

    ''' <summary>A shown form at 0,0 holding the control, started in mode Modo (the vertical one with sentences if Frasi).</summary>
    Private Function Ospita(ByVal Verticale As Boolean, ByVal Modo As Integer, Optional ByVal Frasi As Boolean = False) As Form
        Dim F As New Form With {.StartPosition = FormStartPosition.Manual, .Location = Point.Empty, .ClientSize = New Size(940, 580)}
        Dim C As Object
        If Verticale Then
            Dim V As New ControlliBririvex.AbbinaLabelVerticale
            AddHandler V.Risposta, AddressOf Risposte.Add
            For I As Integer = 0 To 7
                V.ValoreTesto(I, 0) = "domanda parola" & I
                V.ValoreTesto(I, 1) = "parola" & I
            Next
            V.UtilizzaFrasi = Frasi
            C = V
        Else
            Dim A As New ControlliBririvex.ControlloAbbinaImmagineTesto
            AddHandler A.Risposta, AddressOf Risposte.Add
            For I As Integer = 0 To 7
                A.ValoreTesto(I) = "parola" & I
            Next
            C = A
        End If
        C.TipoInput = Modo
        C.TempoScansione = 1
        F.Controls.Add(C)
        F.Show()
        Application.DoEvents()
        C.AvviaEsercizio()
        ' Until the window is mapped and drawn, the X server may not deliver the pointer to it.
        Dim Pronto As Date = Now.AddMilliseconds(500)
        While Now < Pronto
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return F
    End Function

    ''' <summary>The index of the first visible mobile label whose text does or does not equal Parola.</summary>
    Private Shared Function Mobile(ByVal C As Control, ByVal Parola As String, ByVal Uguale As Boolean) As Integer
        For I As Integer = 0 To 7
            If (C.Controls("LabelMobile" & I).Text = Parola) = Uguale Then Return I
        Next
        Return -1
    End Function

    <Theory>
    <InlineData(False, False)>
    <InlineData(True, False)>
    <InlineData(True, True)>
    Public Sub AbbinareConIlMouse(ByVal Verticale As Boolean, ByVal Frasi As Boolean)
        Using F As Form = Ospita(Verticale, 0, Frasi)
            Dim C As Object = F.Controls(0)
            C.UtilizzaClic = Frasi
            Dim Ferma As Control = C.Controls("LabelFerma0")
            Dim Parola As String = Ferma.Tag
            For Each Uguale As Boolean In {False, True}
                ' A drag takes a wrong and then the right word to slot 0; clicks take the right word to
                ' slot 1 and then to its own sentence in slot 0.
                Dim Da As Point = C.Controls("LabelMobile" & Mobile(C, Parola, Uguale Or Frasi)).PointToScreen(New Point(20, 20))
                Dim A As Point = C.Controls("LabelFerma" & If(Uguale Or Not Frasi, 0, 1)).PointToScreen(New Point(30, 20))
                Dim Atteso As Integer = Risposte.Count + 1
                Dim Gesto As String = If(Frasi, "mousemove {0} {1} click 1 sleep 0.3 mousemove {4} {5} click 1", "mousemove {0} {1} mousedown 1 sleep 0.3 mousemove {2} {3} sleep 0.3 mousemove {4} {5} sleep 0.3 mouseup 1")
                Using Mouse As Process = Process.Start("xdotool", String.Format(Gesto, Da.X, Da.Y, (Da.X + A.X) \ 2, (Da.Y + A.Y) \ 2, A.X, A.Y))
                    Dim Limite As Date = Now.AddSeconds(10)
                    While Risposte.Count < Atteso AndAlso Now < Limite
                        Application.DoEvents()
                        Threading.Thread.Sleep(10)
                    End While
                    Mouse.WaitForExit()
                End Using
            Next
            Assert.Equal(New Boolean() {False, True}, Risposte)
            If Frasi Then Assert.Equal("domanda parola0", Ferma.Text)
        End Using
    End Sub

    <Theory>
    <InlineData(False, 1)>
    <InlineData(False, 2)>
    <InlineData(False, 3)>
    <InlineData(True, 1)>
    <InlineData(True, 2)>
    <InlineData(True, 3)>
    Public Sub ScansioneEConferma(ByVal Verticale As Boolean, ByVal Modo As Integer)
        Using F As Form = Ospita(Verticale, Modo, True)
            Dim C As Object = F.Controls(0)
            Dim Parola As String = C.Controls("LabelFerma0").Tag
            For Each Uguale As Boolean In {False, True}
                ' Keyboard mode steps up, two-switch mode steps down, one-switch mode waits for the timer.
                Dim Limite As Date = Now.AddSeconds(10)
                While C.PulsanteMobileConfermato <> Mobile(C, Parola, Uguale) AndAlso Now < Limite
                    If Modo = 1 Then C.CasellaSu()
                    If Modo = 2 Then C.CasellaGiu()
                    Application.DoEvents()
                    Threading.Thread.Sleep(10)
                End While
                C.ConfermaAbbinamento()
            Next
            Assert.Equal(New Boolean() {False, True}, Risposte)
            Assert.False(C.Controls("LabelMobile" & C.PulsanteMobileConfermato).Visible)
            Assert.Equal(If(Verticale, "domanda parola0", "parola0"), C.Controls("LabelFerma0").Text)
            ' The other slots in turn; then a further confirm answers nothing, and a step over the
            ' finished exercise (the timer's, in one-switch mode) returns.
            For Ferma As Integer = 1 To 7
                While C.Controls("LabelMobile" & C.PulsanteMobileConfermato).Text <> C.Controls("LabelFerma" & Ferma).Tag
                    C.CasellaGiu()
                End While
                C.ConfermaAbbinamento()
            Next
            C.ConfermaAbbinamento()
            Assert.Equal(New Boolean() {False, True, True, True, True, True, True, True, True}, Risposte)
            Assert.True(Threading.Tasks.Task.Run(Sub()
                                                     C.CasellaGiu()
                                                     C.CasellaSu()
                                                 End Sub).Wait(5000), "a step over the finished exercise did not return")
            Dim Tic As Date = Now.AddMilliseconds(300)
            While Now < Tic
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
        End Using
    End Sub
End Class
