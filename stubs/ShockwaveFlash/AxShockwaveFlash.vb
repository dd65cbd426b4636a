' Stand-in for the Shockwave Flash player control playing the book movie: it reads the book
' description that CreaXML writes beside the movie, in the program folder, as libro.xml:
' <libro cartella="BookFolder" pagine="N"><pagina numero="1" immagine="BookFolder\1.jpg"/>...</libro>
' (a page without a pagina element is cartella\N.jpg), shows the current spread (page 1 alone on
' the right, then 2-3, 4-5, ...) and turns pages through the movie's variables.
Public Class AxShockwaveFlash
    Inherits Control
    Implements ISupportInitialize

    Private Pagine As Integer = -1 ' -1 until the movie has read the description
    Private ReadOnly Immagini As New Dictionary(Of Integer, String)
    Private PaginaCorrente As Integer ' left page of the spread: 0, 2, 4, ...
    Private ReadOnly Viste(1) As Image ' left and right page shown
    Private Sfondo As Integer = -1

    Public Sub New()
        SetStyle(ControlStyles.Selectable Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
    End Sub

    Public Property OcxState As AxHost.State

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    ''' <summary>The movie's background as &amp;HRRGGBB.</summary>
    Public Property BackgroundColor As Integer
        Get
            Return Sfondo
        End Get
        Set(value As Integer)
            Sfondo = value
            BackColor = Color.FromArgb(value Or &HFF000000)
        End Set
    End Property

    Public Function GetVariable(name As String) As String
        Avvia()
        If name = "PaginaCorrente" Then Return CStr(PaginaCorrente)
        Return Nothing
    End Function

    ''' <summary>The movie acts on TestoAzioni.QualeAzione: avanti, indietro, pag1.</summary>
    Public Sub SetVariable(name As String, value As String)
        If name <> "TestoAzioni.QualeAzione" Then Return
        Avvia()
        Select Case value
            Case "avanti" : If PaginaCorrente + 2 <= Pagine Then PaginaCorrente += 2
            Case "indietro" : If PaginaCorrente > 0 Then PaginaCorrente -= 2
            Case "pag1" : PaginaCorrente = 0
        End Select
        MostraPagine()
    End Sub

    ''' <summary>Clip properties (the form hides the movie's "copertura" with property 7) change nothing here.</summary>
    Public Sub TSetProperty(target As String, [property] As Integer, value As String)
    End Sub

    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        MyBase.OnHandleCreated(e)
        Avvia()
    End Sub

    ' The movie starts (reads the description) when shown or first spoken to.
    Private Sub Avvia()
        If Pagine >= 0 Then Return
        Pagine = 0
        Dim Descrizione = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "libro.xml")
        If Not File.Exists(Descrizione) Then Return
        Dim Libro = XElement.Load(Descrizione)
        Pagine = CInt(Libro.@pagine)
        For Numero = 1 To Pagine
            Immagini(Numero) = Libro.@cartella & "\" & Numero & ".jpg"
        Next
        For Each Pagina In Libro.<pagina>
            Immagini(CInt(Pagina.@numero)) = Pagina.@immagine
        Next
        MostraPagine()
    End Sub

    ' Images are copied out of a FileStream, so the files stay free and backslash paths work.
    Private Sub MostraPagine()
        For Lato = 0 To 1
            If Viste(Lato) IsNot Nothing Then Viste(Lato).Dispose()
            Viste(Lato) = Nothing
            Dim Immagine As String = Nothing
            If Immagini.TryGetValue(PaginaCorrente + Lato, Immagine) AndAlso File.Exists(Immagine) Then
                Using Flusso As New FileStream(Immagine, FileMode.Open, FileAccess.Read), Letta = Image.FromStream(Flusso)
                    Viste(Lato) = New Bitmap(Letta)
                End Using
            End If
        Next
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim Meta = ClientSize.Width \ 2
        For Lato = 0 To 1
            If Viste(Lato) Is Nothing Then Continue For
            Dim Scala = Math.Min(Meta / Viste(Lato).Width, ClientSize.Height / Viste(Lato).Height)
            Dim Larghezza = CInt(Viste(Lato).Width * Scala), Altezza = CInt(Viste(Lato).Height * Scala)
            e.Graphics.DrawImage(Viste(Lato), If(Lato = 0, Meta - Larghezza, Meta), (ClientSize.Height - Altezza) \ 2, Larghezza, Altezza)
        Next
    End Sub
End Class
