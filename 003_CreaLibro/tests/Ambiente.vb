Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' What every test of the program needs: one UI thread that owns all the forms (the program's
''' default form instances are per thread), a fresh user folder and settings, message pumping, and
''' answers to the modal dialogs the forms open.
''' </summary>
Public Module Ambiente
    Private ReadOnly Lavori As New BlockingCollection(Of Action)
    Private Filo As Thread
    Private WithEvents Guardia As Windows.Forms.Timer
    Private ReadOnly Risposte As New Queue(Of Action(Of Form))
    Private ReadOnly Visti As New Dictionary(Of Form, Date)
    ''' <summary>The text of each modal dialog that no answer was queued for (closed after 3 s).</summary>
    Public ReadOnly DialoghiInattesi As New List(Of String)
    ''' <summary>Exceptions raised while handling messages (Mono would end the message loop on them).</summary>
    Public ReadOnly ErroriInterfaccia As New List(Of Exception)

    ''' <summary>Runs Corpo on the UI thread with a new user folder and default settings, then closes
    ''' every form. An exception in Corpo is thrown again here.</summary>
    Public Sub SulloSchermo(ByVal Corpo As Action)
        If Filo Is Nothing Then
            Filo = New Thread(Sub()
                                  Guardia = New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                                  AddHandler Application.ThreadException, Sub(o, e) ErroriInterfaccia.Add(e.Exception)
                                  For Each Lavoro As Action In Lavori.GetConsumingEnumerable()
                                      Lavoro()
                                  Next
                              End Sub)
            Filo.IsBackground = True
            Filo.SetApartmentState(ApartmentState.STA)
            Filo.Start()
        End If
        Dim Errore As Exception = Nothing
        Dim Fatto As New ManualResetEventSlim()
        Lavori.Add(Sub()
                       Try
                           NuovaCartellaUtente()
                           Corpo()
                           If ErroriInterfaccia.Count > 0 Then Throw New Exception("error in a message handler", ErroriInterfaccia(0))
                       Catch ex As Exception
                           Errore = ex
                       Finally
                           ChiudiTutto()
                           Fatto.Set()
                       End Try
                   End Sub)
        If Not Fatto.Wait(180000) Then Throw New TimeoutException("the UI thread did not finish")
        If Errore IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Errore).Throw()
    End Sub

    ''' <summary>Points the program's user folders at a new empty folder and resets the settings.</summary>
    Public Function NuovaCartellaUtente() As String
        Dim Cartella As String = Path.Combine(Path.GetTempPath(), "utente_" & Guid.NewGuid().ToString("N")) & "/"
        ModuloImpostazioni.NomeCartellaDataBaseLibriUtente = Cartella & "DB_Libri/"
        ModuloImpostazioni.NomeCartellaDataBaseBibliotecaUtente = Cartella & "Biblioteca/"
        ModuloImpostazioni.NomeFileBiblioteca = Cartella & "Biblioteca/libri.mdb"
        ModuloImpostazioni.NomeCartellaCopertine = Cartella & "Biblioteca/copertine/"
        CreaLibro.My.MySettings.Default.Reset()
        DialoghiInattesi.Clear()
        ErroriInterfaccia.Clear()
        Risposte.Clear()
        Return Cartella
    End Function

    ''' <summary>Pumps messages until Condizione holds or Millisecondi pass; returns Condizione.</summary>
    Public Function Attendi(ByVal Condizione As Func(Of Boolean), Optional ByVal Millisecondi As Integer = 5000) As Boolean
        Dim Tempo As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If Condizione() Then Return True
            Thread.Sleep(10)
        Loop While Tempo.ElapsedMilliseconds < Millisecondi
        Return Condizione()
    End Function

    ''' <summary>Pumps messages for Millisecondi.</summary>
    Public Sub Pompa(Optional ByVal Millisecondi As Integer = 300)
        Attendi(Function() False, Millisecondi)
    End Sub

    ''' <summary>The open form of type T, or Nothing.</summary>
    Public Function Aperta(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) Not f.IsDisposed AndAlso f.Visible)
    End Function

    ''' <summary>Queues answers for the next modal dialogs, in the order they open.</summary>
    Public Sub Rispondi(ByVal ParamArray Azioni() As Action(Of Form))
        For Each Azione As Action(Of Form) In Azioni
            Risposte.Enqueue(Azione)
        Next
    End Sub

    ''' <summary>An answer that closes the dialog with Risultato (OK, Yes, No, Cancel...).</summary>
    Public Function Premi(ByVal Risultato As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = Risultato
    End Function

    ''' <summary>All the texts shown on a form, for messages.</summary>
    Public Function Testi(ByVal C As Control) As String
        Dim Risultato As String = C.Text
        For Each Figlio As Control In C.Controls
            Risultato &= " | " & Testi(Figlio)
        Next
        Return Risultato
    End Function

    Private Sub Guardia_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Guardia.Tick
        For Each Dialogo As Form In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
            If Not Visti.ContainsKey(Dialogo) Then
                Visti(Dialogo) = Now
                If Risposte.Count > 0 Then Risposte.Dequeue()(Dialogo)
            ElseIf (Now - Visti(Dialogo)).TotalSeconds > 3 Then
                DialoghiInattesi.Add(Testi(Dialogo))
                Dialogo.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ''' <summary>A key pressed and released, through the message filters as the keyboard hooks see it.</summary>
    Public Sub Tasto(ByVal Chiave As Keys)
        For Each Messaggio As Integer In {&H100, &H101}
            Application.FilterMessage(Message.Create(IntPtr.Zero, Messaggio, New IntPtr(Chiave), IntPtr.Zero))
        Next
        Pompa(100)
    End Sub

    ''' <summary>A real left click (xdotool) at the fractions X, Y of the control's size.</summary>
    Public Sub Clic(ByVal C As Control, Optional ByVal X As Double = 0.5, Optional ByVal Y As Double = 0.5)
        Dim Punto As Point = C.PointToScreen(New Point(CInt(C.Width * X), CInt(C.Height * Y)))
        Process.Start("xdotool", $"mousemove {Punto.X} {Punto.Y} click 1").WaitForExit()
        Pompa(300)
    End Sub

    ''' <summary>Closes every open form and lets the closing run.</summary>
    Public Sub ChiudiTutto()
        For Each Finestra As Form In Application.OpenForms.OfType(Of Form)().ToList()
            Try
                ' Mono does not close a disabled form.
                Finestra.Enabled = True
                If Finestra.Modal Then Finestra.DialogResult = DialogResult.Cancel Else Finestra.Close()
            Catch
            End Try
        Next
        Pompa(200)
        Visti.Clear()
    End Sub
End Module
