''' <summary>
''' Hosts ControlloAbbinaImmagineTesto (three colour words and their pictures) above
''' AbbinaLabelVerticale (three animals and their calls) in the input mode given as the first
''' argument: 0 mouse (drag), 1 keyboard (Down/Up move, Enter confirms), 2 two switches (Space moves,
''' Enter confirms), 3 one switch (the highlight moves by itself, Space confirms). Keys go to the
''' picture exercise until it is done, then to the other. Prints each Risposta; closes when both are
''' done.
''' </summary>
Module Esempio
    Class FormEsempio
        Inherits Form
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            Dim C As Object = If(Giuste < 3, CType(Immagini, Object), Verticale)
            If keyData = Keys.Down AndAlso Modo = 1 OrElse keyData = Keys.Space AndAlso Modo = 2 Then
                C.CasellaGiu()
            ElseIf keyData = Keys.Up AndAlso Modo = 1 Then
                C.CasellaSu()
            ElseIf keyData = Keys.Enter AndAlso (Modo = 1 Or Modo = 2) OrElse keyData = Keys.Space AndAlso Modo = 3 Then
                C.ConfermaAbbinamento()
            Else
                Return MyBase.ProcessCmdKey(msg, keyData)
            End If
            Return True
        End Function
    End Class

    Dim Modo As Integer
    Dim Giuste As Integer
    Dim Finestra As New FormEsempio With {.Text = "ControlliBririvex", .ClientSize = New Size(800, 940)}
    WithEvents Immagini As New ControlloAbbinaImmagineTesto With {.Size = New Size(800, 401)}
    WithEvents Verticale As New AbbinaLabelVerticale With {.Top = 401, .Size = New Size(624, 538)}
    WithEvents Chiusura As New Timer With {.Interval = 100}

    Sub Main(ByVal Args As String())
        If Args.Length > 0 Then Modo = CInt(Args(0))
        Dim Colori() As Color = {Color.Red, Color.Green, Color.Blue}
        Dim Parole() As String = {"rosso", "verde", "blu"}
        Dim Versi(,) As String = {{"cane", "bau"}, {"gatto", "miao"}, {"mucca", "muu"}}
        For I As Integer = 0 To 2
            Dim File As String = IO.Path.Combine(IO.Path.GetTempPath(), "esempio_" & Parole(I) & ".png")
            Using B As New Bitmap(80, 80), G As Graphics = Graphics.FromImage(B), P As New SolidBrush(Colori(I))
                G.Clear(Color.White)
                G.FillEllipse(P, 8, 8, 64, 64)
                B.Save(File)
            End Using
            Immagini.ValoreTesto(I) = Parole(I)
            Immagini.StringheImmagine(I) = File
            Verticale.ValoreTesto(I, 0) = Versi(I, 0)
            Verticale.ValoreTesto(I, 1) = Versi(I, 1)
        Next
        For Each C As Object In New Object() {Immagini, Verticale}
            C.NumeroEtichetteVisibili = 3
            C.TipoInput = Modo
            C.TempoScansione = 4
        Next
        Finestra.Controls.AddRange(New Control() {Immagini, Verticale})
        AddHandler Finestra.Shown, Sub()
                                       Immagini.AvviaEsercizio()
                                       Verticale.AvviaEsercizio()
                                   End Sub
        Application.Run(Finestra)
    End Sub

    Sub Risposta(ByVal Nome As String, ByVal Esattezza As Boolean)
        Console.WriteLine(Nome & " Risposta " & Esattezza)
        If Esattezza Then Giuste += 1
        ' A finished exercise needs no more scanning.
        If Giuste = 3 Then Immagini.DisattivaScansioneAutomatica()
        ' A drop answers inside DoDragDrop, whose loop may swallow the quit of a window closed there:
        ' the window closes from a timer, once the drop has returned.
        If Giuste = 6 Then Chiusura.Start()
    End Sub

    Private Sub Chiusura_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Chiusura.Tick
        Chiusura.Stop()
        Finestra.Close()
    End Sub

    Private Sub Immagini_Risposta(ByVal Esattezza As Boolean) Handles Immagini.Risposta
        Risposta("ControlloAbbinaImmagineTesto", Esattezza)
    End Sub

    Private Sub Verticale_Risposta(ByVal Esattezza As Boolean) Handles Verticale.Risposta
        Risposta("AbbinaLabelVerticale", Esattezza)
    End Sub
End Module
