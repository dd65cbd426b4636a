''' <summary>The page editor (FormGestionePagineLibro) on a book "prova" the test makes, opened as Gestione libri opens it.</summary>
<Collection("Schermo")>
Public Class GestionePagineTests

    ''' <summary>Makes the book with one page per colour (in the library when Biblioteca) and opens the editor on it.</summary>
    Private Shared Function Apri(ByVal Biblioteca As Boolean, ByVal ParamArray Colori() As Color) As FormGestionePagineLibro
        ' Programma is the folder of the application assembly, where the template ModelloLibro.mdb
        ' and libri.mdb are copied from; Libro is the book's own database, named after the book
        ' "prova".
        Dim Programma As String = Path.GetDirectoryName(GetType(FormAvvio).Assembly.Location), Libro As String = NomeCartellaDataBaseLibriUtente & "prova.mdb"
        ' NomeCartellaTemporanea is shared module state, so it is pointed at a folder under the
        ' user library folder before the editor opens, and the folder is created at once.
        NomeCartellaTemporanea = NomeCartellaDataBaseBibliotecaUtente & "tmp/"
        Directory.CreateDirectory(NomeCartellaTemporanea)
        Directory.CreateDirectory(NomeCartellaDataBaseLibriUtente)
        ' NumeroUndo is also shared, so it is reset to 0 here; otherwise a count left by an
        ' earlier test would carry into this editor.
        NumeroUndo = 0
        ' File.Copy without overwrite throws if the target exists, so Apri needs a user folder
        ' that does not yet hold prova.mdb or the library file.
        File.Copy(Path.Combine(Programma, "ModelloLibro.mdb"), Libro)
        File.Copy(Path.Combine(Programma, "libri.mdb"), NomeFileBiblioteca)
        ' Both connection strings are set before any table adapter is created, so the adapters
        ' made below, and those the editor makes, open these copies.
        CreaLibro.My.MySettings.Default.RunTimeLibriConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & NomeFileBiblioteca
        CreaLibro.My.MySettings.Default.RunTimeLibroInUsoConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & Libro
        Dim Elenco As New GestioneLibriDataSet(), Pagine As New LibroInUsoDataSet()
        ' One library row: title "Il titolo", the in-library flag, and the book name "prova" that
        ' LibroDaModificare refers to; the first test reads the title back from the editor's
        ' label.
        Elenco.elenco_libri.Addelenco_libriRow("Il titolo", Biblioteca, "prova", Nothing)
        Call New GestioneLibriDataSetTableAdapters.elenco_libriTableAdapter().Update(Elenco.elenco_libri)
        ' Page numbers start at 1, so Colori(0) becomes page 1; Salvate and Ordine report the
        ' pages in that numbering.
        For i As Integer = 0 To Colori.Length - 1
            ' Pages are 500x700, so Punto's default point 250,350 is the page centre, which a flat
            ' colour fills.
            Using B As New Bitmap(500, 700), G As Graphics = Graphics.FromImage(B), M As New MemoryStream()
                G.Clear(Colori(i))
                B.Save(M, Imaging.ImageFormat.Png)
                ' The stored image is PNG bytes, and the last two columns are the empty video and
                ' sound names (AddlibriRow takes image, video, then sound, as ImpostazioniTests
                ' shows).
                Pagine.libri.AddlibriRow(CShort(i + 1), "testo " & (i + 1), M.ToArray(), "", "")
            End Using
        Next
        Call New LibroInUsoDataSetTableAdapters.libriTableAdapter().Update(Pagine.libri)
        ' My.Forms returns the same default instance until it is disposed, which is why the
        ' failed-save test fetches it again after Esci closes the editor.
        Dim Editor As FormGestionePagineLibro = CreaLibro.My.MyProject.Forms.FormGestionePagineLibro
        ' LibroDaModificare is set before Show so the form's load already knows which book to
        ' open.
        Editor.LibroDaModificare = "prova"
        ' Mono without a window manager leaves the maximised form where its cascade puts it: at the
        ' top left it stays whole on the screen, whose pixels the text capture reads.
        Editor.StartPosition = FormStartPosition.Manual
        Editor.Location = Point.Empty
        Editor.Show()
        ' Pompa lets the pending messages run, so loading and the first paint are done before a
        ' test touches the form.
        Pompa()
        Return Editor
    End Function

    ''' <summary>Runs Corpo on the editor of a book (not in the library) with pages of Colori; no dialog may go unanswered.</summary>
    Private Shared Sub Prova(ByVal Corpo As Action(Of FormGestionePagineLibro), ByVal ParamArray Colori() As Color)
        SulloSchermo(Sub()
                         ' Apri runs inside SulloSchermo too, so the form exists only within that
                         ' call.
                         Corpo(Apri(False, Colori))
                         ' Checked after Corpo, so a dialog that no Rispondi answer covered fails
                         ' the test even when every other assertion passed.
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    ''' <summary>The stored pages, in numero_pagina order.</summary>
    Private Shared Function Salvate() As LibroInUsoDataSet.libriRow()
        Dim Pagine As New LibroInUsoDataSet()
        ' A new adapter reads the connection string at that moment, so this reads the book
        ' database Apri set up.
        Call New LibroInUsoDataSetTableAdapters.libriTableAdapter().Fill(Pagine.libri)
        ' Sorted in memory so callers index pages by number (Salvate()(1) is page 2) whatever
        ' order Fill returns.
        Return Pagine.libri.Rows.Cast(Of LibroInUsoDataSet.libriRow)().OrderBy(Function(r) r.numero_pagina).ToArray()
    End Function

    ''' <summary>
    ''' The colour of a stored image at one point, by default the centre of a 500x700 page.
    ''' </summary>
    Private Shared Function Punto(ByVal Immagine As Byte(), Optional ByVal X As Integer = 250, Optional ByVal Y As Integer = 350) As Color
        Using M As New MemoryStream(Immagine), B As New Bitmap(M)
            Return B.GetPixel(X, Y)
        End Using
    End Function

    Private Shared Function Vicini(ByVal A As Color, ByVal B As Color) As Boolean
        ' Near when the summed absolute R, G and B differences are below 60; alpha is ignored. For
        ' example pure blue against (10,10,240) gives 10+10+15 = 35, near; red against blue gives
        ' 510. The margin absorbs JPEG loss and antialiasing.
        Return Math.Abs(CInt(A.R) - B.R) + Math.Abs(CInt(A.G) - B.G) + Math.Abs(CInt(A.B) - B.B) < 60
    End Function

    ''' <summary>The page as the editor shows it at X, Y.</summary>
    Private Shared Function Mostrato(ByVal F As FormGestionePagineLibro, ByVal X As Integer, ByVal Y As Integer) As Color
        ' The control draws itself into a bitmap of its own size, so X, Y are client coordinates
        ' of the page control, and the test points match page pixels only while the page is shown
        ' unscaled at its top left.
        Using B As New Bitmap(F.AxImageKitPaginaLibro.Width, F.AxImageKitPaginaLibro.Height)
            F.AxImageKitPaginaLibro.DrawToBitmap(B, New Rectangle(Point.Empty, B.Size))
            Return B.GetPixel(X, Y)
        End Using
    End Function

    ''' <summary>Asserts that the page shows Colore at the points X1, Y1, X2, Y2...</summary>
    Private Shared Sub Vede(ByVal F As FormGestionePagineLibro, ByVal Colore As Color, ByVal ParamArray XY() As Integer)
        ' XY is read in pairs, so it must have an even length; an odd one fails with an index out
        ' of range.
        For i As Integer = 0 To XY.Length - 1 Step 2
            Assert.True(Vicini(Colore, Mostrato(F, XY(i), XY(i + 1))), Colore.Name & " at " & XY(i) & "," & XY(i + 1))
        Next
    End Sub

    ''' <summary>Calls a control's protected event raiser (OnClick, OnMouseDown...), as a click or drag does.</summary>
    Private Shared Sub Chiama(ByVal C As Control, ByVal Metodo As String, ByVal Argomento As EventArgs)
        ' The protected On... method is found by name through reflection (inherited protected
        ' members included) and invoked, so the control's handlers run exactly as for real input,
        ' without moving the system mouse.
        C.GetType().GetMethod(Metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, {Argomento})
    End Sub

    Private Shared Sub Clic(ByVal C As Control, ByVal X As Integer, ByVal Y As Integer)
        ' A click here is only the mouse-up; the page and picture box act on mouse-up, and no
        ' mouse-down or OnClick is sent.
        Chiama(C, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, X, Y, 0))
    End Sub

    ''' <summary>Clicks Strumento (if any), then drags the left button on the page through the points X1, Y1, X2, Y2...</summary>
    Private Shared Sub Usa(ByVal F As FormGestionePagineLibro, ByVal Strumento As Button, ByVal ParamArray XY() As Integer)
        ' N is the index of the last pair's X. With a single pair (X, Y), N is 0, no moves are
        ' sent, and press and release fall on the same point.
        Dim N As Integer = XY.Length - 2
        ' The tool is chosen before the press so the drag uses it; Nothing keeps the current tool,
        ' which the curve needs for its second drag.
        If Strumento IsNot Nothing Then Strumento.PerformClick()
        Chiama(F.AxImageKitPaginaLibro, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, XY(0), XY(1), 0))
        For i As Integer = 2 To N Step 2
            ' Moves carry the left button with a click count of 0, as a real drag does.
            Chiama(F.AxImageKitPaginaLibro, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, XY(i), XY(i + 1), 0))
        Next
        ' For example Usa(F, F.ButtonLinea, 20, 100, 50, 130, 120, 100) presses at 20,100, moves
        ' through 50,130 to 120,100 and releases there; the test then sees black at 70,100 and
        ' white at 50,130, so the line joins press and release, not the path between.
        Clic(F.AxImageKitPaginaLibro, XY(N), XY(N + 1))
    End Sub

    ''' <summary>An answer that picks Colore among the colour dialog's base colours and confirms.</summary>
    Private Shared Function ScegliColore(ByVal Colore As Color) As Action(Of Form)
        Return Sub(Dialogo)
            ' The colour cells are children of the dialog's direct children, so the controls are
            ' flattened one level.
            For Each Cella As Control In Dialogo.Controls.Cast(Of Control)().SelectMany(Function(C) C.Controls.Cast(Of Control)())
                Using B As New Bitmap(Cella.Width, Cella.Height)
                    Cella.DrawToBitmap(B, New Rectangle(Point.Empty, B.Size))
                    ' The exact ARGB of each cell's centre pixel is compared, and every matching
                    ' cell is clicked through OnClick; a colour not among the cells selects
                    ' nothing.
                    If B.GetPixel(B.Width \ 2, B.Height \ 2).ToArgb() = Colore.ToArgb() Then Chiama(Cella, "OnClick", EventArgs.Empty)
                End Using
            Next
            ' First throws when no button reads "OK", which fails the test instead of leaving the
            ' dialog open.
            Dialogo.Controls.OfType(Of Button)().First(Function(B) B.Text = "OK").PerformClick()
        End Sub
    End Function

    ''' <summary>An answer that types Percorso in a file dialog and opens it (after Mono's dialog has
    ''' made its thumbnails: closing it while it makes them hangs).</summary>
    Private Shared Function ScegliFile(ByVal Percorso As String) As Action(Of Form)
        Return Sub(Dialogo)
            Pompa(1000)
            ' The file-name box is told apart by its exact type ComboBox (not a subclass) and its
            ' editable DropDown style; First throws when it is not there.
            Dialogo.Controls.OfType(Of ComboBox)().First(Function(C) C.GetType() Is GetType(ComboBox) AndAlso C.DropDownStyle = ComboBoxStyle.DropDown).Text = Percorso
            Dialogo.Controls.OfType(Of Button)().First(Function(B) B.Text = "Open").PerformClick()
        End Sub
    End Function

    ''' <summary>Writes a Larghezza x 50 picture, left half red, right half white, in the user folder.</summary>
    Private Shared Function Figura(ByVal Larghezza As Integer) As String
        ' Always the same file name, so each call overwrites the previous picture.
        Dim Percorso As String = NomeCartellaDataBaseBibliotecaUtente & "figura.png"
        Using B As New Bitmap(Larghezza, 50), G As Graphics = Graphics.FromImage(B)
            G.Clear(Color.White)
            ' The red half is Larghezza \ 2 wide: for 100, columns 0 to 49 are red and 50 to 99
            ' white; for 10, columns 0 to 4.
            G.FillRectangle(Brushes.Red, 0, 0, Larghezza \ 2, 50)
            B.Save(Percorso, Imaging.ImageFormat.Png)
        End Using
        Return Percorso
    End Function

    ''' <summary>Selects the row Riga of Griglia and clicks Pulsante.</summary>
    Private Shared Sub Riga(ByVal Griglia As DataGridView, ByVal Riga As Integer, ByVal Pulsante As Button)
        ' Setting CurrentCell selects the row the button then acts on.
        Griglia.CurrentCell = Griglia.Rows(Riga).Cells(0)
        Pulsante.PerformClick()
    End Sub

    <Fact>
    Public Sub LaperturaMostraPagineETitoloEModificaApreLImmagine()
        Prova(Sub(F)
            Assert.Equal("Il titolo", F.Titolo_libroLabel1.Text)
            ' Column 1 of the grid holds the page text, and row 1 is page 2.
            Assert.Equal("testo 2", F.LibroDataGridView.Rows(1).Cells(1).Value)
            Riga(F.LibroDataGridView, 1, F.ButtonModificaPagina)
            Assert.Same(F.TabPagePaginaLibro, F.TabControl1.SelectedTab)
            ' The editor shows page 2, the blue one, since 250,350 is its centre.
            Vede(F, Color.Blue, 250, 350)
        End Sub, Color.Red, Color.Blue)
    End Sub

    <Fact>
    Public Sub IlTestoSiModificaNellaGrigliaAnnullaLoRicaricaEsciLoSalva()
        Prova(Sub(F)
            ' The first click on ButtonModificaTestoPagina makes the grid editable; EditingControl
            ' exists only between BeginEdit and EndEdit, so the text is written in that window.
            Dim Scrivi = Sub(Testo As String)
                             F.ButtonModificaTestoPagina.PerformClick()
                             F.LibroDataGridView.CurrentCell = F.LibroDataGridView.Rows(1).Cells(1)
                             F.LibroDataGridView.BeginEdit(True)
                             F.LibroDataGridView.EditingControl.Text = Testo
                             F.LibroDataGridView.EndEdit()
                         End Sub
            Scrivi("da buttare")
            ' Annulla discards the edit and reloads the stored text, then puts the grid back to
            ' read-only with Annulla disabled.
            F.ButtonAnnullaModifiche.PerformClick()
            Assert.Equal("testo 2", F.LibroDataGridView.Rows(1).Cells(1).Value)
            Assert.True(F.LibroDataGridView.ReadOnly AndAlso Not F.ButtonAnnullaModifiche.Enabled)
            Scrivi("nuovo testo")
            ' While an edit is pending the same button reads "Salva modifiche", and the next click
            ' saves.
            Assert.Equal("Salva modifiche", F.ButtonModificaTestoPagina.Text)
            F.ButtonModificaTestoPagina.PerformClick()
            ' Esci writes the pages, so the new text is in the database afterwards.
            F.EsciToolStripMenuItem.PerformClick()
            Assert.Equal("nuovo testo", Salvate()(1).testo_pagina)
        End Sub, Color.Red, Color.Blue)
    End Sub

    <Fact>
    Public Sub NuovaPaginaBiancaDopoLUltimaESalvata()
        Prova(Sub(F)
            F.ButtonNuovaPagina.PerformClick()
            ' With one page, the new page is page 2; the tab title joins book title and page with
            ' two spaces each side of the dash.
            Assert.Equal("Il titolo  -  Pagina 2", F.TabControl1.SelectedTab.Text)
            F.ButtonSalvaPaginaChiudi.PerformClick()
            Assert.Same(F.TabPageGestionePagine, F.TabControl1.SelectedTab)
            ' The stored centre colours must be exactly red then white: the new page is added
            ' after the last one and is blank white.
            Assert.Equal({Color.Red, Color.White}.Select(Function(C) C.ToArgb()), Salvate().Select(Function(R) Punto(R.immagine).ToArgb()))
        End Sub, Color.Red)
    End Sub

    ''' <summary>Numbers and centre colours of the stored pages.</summary>
    Private Shared Function Ordine() As String
        ' Color.Name of a pixel read from a bitmap is its ARGB in hex, so a result reads like
        ' "1:ffff0000 2:ff0000ff" for red then blue.
        Return String.Join(" ", Salvate().Select(Function(R) R.numero_pagina & ":" & Punto(R.immagine).Name))
    End Function

    <Fact>
    Public Sub EliminaPaginaChiedeERinumera()
        Prova(Sub(F)
            ' Rispondi queues answers for the coming dialogs; No declines the deletion, so all
            ' three pages stay.
            Rispondi(Premi(DialogResult.No))
            Riga(F.LibroDataGridView, 1, F.ButtonEliminaPagina)
            Assert.Equal(3, Salvate().Length)
            Rispondi(Premi(DialogResult.Yes))
            ' The current row is still row 1 (page 2, lime); after Yes it is gone and blue is
            ' renumbered from 3 to 2.
            F.ButtonEliminaPagina.PerformClick()
            Assert.Equal("1:ffff0000 2:ff0000ff", Ordine())
        End Sub, Color.Red, Color.Lime, Color.Blue)
    End Sub

    <Fact>
    Public Sub SuEGiuScambianoLePagineVicineMaNonOltreIBordi()
        Prova(Sub(F)
            F.TabControl1.SelectedTab = F.TabPageRiordinaPagine
            ' From red, lime, blue: Su on row 2 gives red, blue, lime; Su on row 1 gives blue,
            ' red, lime; Giu on row 0 gives red, blue, lime.
            Riga(F.LibriDataGridView1, 2, F.ButtonSu)
            Riga(F.LibriDataGridView1, 1, F.ButtonSu)
            Riga(F.LibriDataGridView1, 0, F.ButtonGiu) ' once sorted, each change re-sorts the rows
            ' The last two moves go past the bottom and the top; each raises a dialog answered OK
            ' and changes nothing.
            Rispondi(Premi(DialogResult.OK), Premi(DialogResult.OK))
            Riga(F.LibriDataGridView1, 2, F.ButtonGiu)
            Riga(F.LibriDataGridView1, 0, F.ButtonSu)
            ' Esci stores the order, read back as red, blue, lime ("ff00ff00" is lime).
            F.EsciToolStripMenuItem.PerformClick()
            Assert.Equal("1:ffff0000 2:ff0000ff 3:ff00ff00", Ordine())
        End Sub, Color.Red, Color.Lime, Color.Blue)
    End Sub

    <Fact>
    Public Sub OgniStrumentoDisegnaSullaPagina()
        Prova(Sub(F)
            Riga(F.LibroDataGridView, 0, F.ButtonModificaPagina)
            ' A default pencil stroke along y 20 is black at 70,20 and thin enough to leave 70,26
            ' white.
            Usa(F, F.ButtonMatita, 20, 20, 120, 20) : Vede(F, Color.Black, 70, 20) : Vede(F, Color.White, 70, 26)
            F.HScrollBarSpessore.Value = 4
            ' Setting Value does not raise Scroll, so the scroll handler is invoked directly with
            ' EndScroll and the new value 4.
            Chiama(F.HScrollBarSpessore, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, 4))
            ' With thickness 4 the stroke reaches 4 pixels below its line.
            Usa(F, F.ButtonMatita, 20, 60, 120, 60) : Vede(F, Color.Black, 70, 64)
            Usa(F, F.ButtonLinea, 20, 100, 50, 130, 120, 100) : Vede(F, Color.Black, 70, 100) : Vede(F, Color.White, 50, 130)
            ' The curve starts as a straight line from 20,160 to 120,160.
            Usa(F, F.ButtonLineaCurva, 20, 160, 120, 160)
            ' A second drag with the same tool pulls the curve from 70,160 to 70,200: black at
            ' 70,200, and the old straight path is white there.
            Usa(F, Nothing, 70, 160, 70, 200) : Vede(F, Color.Black, 70, 200) : Vede(F, Color.White, 70, 160)
            ' The rectangle is an outline: its left edge at x 20 is black, its inside white.
            Usa(F, F.ButtonRettangolo, 20, 240, 120, 300) : Vede(F, Color.Black, 20, 270) : Vede(F, Color.White, 70, 270)
            ' The ellipse fits 150,240 to 250,300: its top at 200,240 is black, while 155,245,
            ' inside the box corner but outside the ellipse, stays white.
            Usa(F, F.ButtonEllisse, 150, 240, 250, 300) : Vede(F, Color.Black, 200, 240) : Vede(F, Color.White, 155, 245)
            ' The two answers serve the two colour dialogs in order: red for the foreground panel,
            ' then blue for the background panel.
            Rispondi(ScegliColore(Color.Red), ScegliColore(Color.Blue))
            Chiama(F.PanelColorePrimoPiano, "OnClick", EventArgs.Empty)
            Chiama(F.PanelColoreSfondo, "OnClick", EventArgs.Empty)
            ' The fill inside the rectangle turns it red up to its outline; 70,320, below the
            ' rectangle, stays white.
            Usa(F, F.ButtonFill, 70, 270) : Vede(F, Color.Red, 70, 250) : Vede(F, Color.White, 70, 320)
            ' The eraser paints with the background colour, blue, over the red fill.
            Usa(F, F.ButtonGomma, 30, 280, 110, 280) : Vede(F, Color.Blue, 70, 280)
            ' The picker on the black pencil line at 20,20 sets the foreground back to black.
            Usa(F, F.ButtonCatturaColore, 20, 20)
            Assert.Equal(Color.Black.ToArgb(), F.PanelColorePrimoPiano.BackColor.ToArgb())
            ' Clicking with the text tool puts a single TextBox on the page control; Single fails
            ' if there is none or more than one.
            Usa(F, F.ButtonInserisciTestoGrafico, 300, 400)
            F.AxImageKitPaginaLibro.Controls.OfType(Of TextBox)().Single().Text = "Ciao Ciao"
            ' Saving puts the typed text into the stored image, so the next check scans the saved
            ' page, not the screen.
            F.ButtonSalvaPaginaChiudi.PerformClick()
            Using Salvata As New Bitmap(New MemoryStream(Salvate()(0).immagine))
                Assert.True(Vicini(Color.Blue, Salvata.GetPixel(70, 280)))
                ' Some pixel in the 60x20 area from 300,400 must be near black, where the typed
                ' text landed.
                Assert.Contains(Enumerable.Range(300, 60).SelectMany(Function(X) Enumerable.Range(400, 20).Select(Function(Y) Salvata.GetPixel(X, Y))), Function(C) Vicini(Color.Black, C))
            End Using
        End Sub, Color.White)
    End Sub

    <Fact>
    Public Sub AnnullaRiportaLImmaginePrecedenteENuovoLaPulisce()
        Prova(Sub(F)
            Riga(F.LibroDataGridView, 0, F.ButtonModificaPagina)
            Usa(F, F.ButtonMatita, 20, 20, 120, 20)
            Usa(F, F.ButtonMatita, 20, 60, 120, 60)
            ' Undo removes only the last stroke, at y 60; the first one stays.
            F.ButtonUndo.PerformClick()
            Vede(F, Color.White, 70, 60) : Vede(F, Color.Black, 70, 20)
            F.CheckBoxGriglia.Checked = True
            ' The grid overlay makes 25,300 on the blank page non-white.
            Assert.False(Vicini(Color.White, Mostrato(F, 25, 300)))
            F.ButtonNuovo.PerformClick()
            F.CheckBoxGriglia.Checked = False
            ' ButtonNuovo cleared the page, and with the grid off both points are white again.
            Vede(F, Color.White, 70, 20, 25, 300)
        End Sub, Color.White)
    End Sub

    <Fact>
    Public Sub ImmaginiInseriteDoveSiCliccaOATuttaPaginaESfondo()
        Prova(Sub(F)
            Riga(F.LibroDataGridView, 0, F.ButtonModificaPagina)
            ' The test expects page blue at 280,320, inside the picture's white half when placed
            ' at 200,300, so with RadioButton2 that white half does not cover the page.
            F.RadioButton2.Checked = True
            Rispondi(ScegliFile(Figura(100)))
            F.ButtonInserisciImmagine.PerformClick()
            ' The chosen picture waits on TabPageTemp until a click on PictureBoxCopiaImmagine
            ' places it at that point and returns to the page.
            Assert.Same(F.TabPageTemp, F.TabControl1.SelectedTab)
            Clic(F.PictureBoxCopiaImmagine, 200, 300)
            Assert.Same(F.TabPagePaginaLibro, F.TabControl1.SelectedTab)
            ' The red half shows just right of and below the click; 190,320 (left of it) and
            ' 220,360 (past its 50-pixel height) keep the page blue.
            Vede(F, Color.Red, 220, 320) : Vede(F, Color.Blue, 280, 320, 190, 320, 220, 360)
            F.RadioButton1.Checked = True
            F.CheckBoxTuttaPagina.Checked = True
            F.HScrollBarTrasparenzaImmagine.Value = 128
            Rispondi(ScegliFile(Figura(100)))
            F.ButtonInserisciImmagine.PerformClick()
            Clic(F.PictureBoxCopiaImmagine, 0, 0)
            ' At 128 of 255, red over blue blends to about (128, 0, 127) and white over blue to
            ' about (128, 128, 255); 250,260 stays blue, so the stretched picture does not reach
            ' that point.
            Vede(F, Color.FromArgb(128, 0, 127), 100, 100) : Vede(F, Color.FromArgb(128, 128, 255), 400, 200) : Vede(F, Color.Blue, 250, 260)
            F.HScrollBarTrasparenzaImmagine.Value = 255
            Rispondi(ScegliFile(Figura(10)))
            ' At full opacity the 10-pixel picture as background is red on the left and white on
            ' the right near the page bottom.
            F.ButtonImmagineSfondo.PerformClick()
            Vede(F, Color.Red, 100, 650) : Vede(F, Color.White, 400, 650)
        End Sub, Color.Blue)
    End Sub

    <Fact>
    Public Sub LaBarraDelTestoFormattaEImportaTxtERtfMaNonAltro()
        Prova(Sub(F)
            Riga(F.LibroDataGridView, 0, F.ButtonModificaPagina)
            F.ButtonTesto.PerformClick()
            ' ButtonTesto switches to the text tab where importing and formatting happen.
            Assert.Same(F.TabPageTesto, F.TabControl1.SelectedTab)
            Dim Cartella As String = NomeCartellaDataBaseBibliotecaUtente, Titolo As String = ""
            File.WriteAllText(Cartella & "a.txt", "dal txt")
            File.WriteAllText(Cartella & "b.rtf", "{\rtf1\ansi dal rtf}")
            ' A .doc file is not accepted by the import.
            File.WriteAllText(Cartella & "c.doc", "no")
            Rispondi(ScegliFile(Cartella & "a.txt"))
            F.ButtonImportaTesto.PerformClick()
            Assert.Equal("dal txt", F.RTF_Testo.Text)
            ' The failed import shows a message after the file dialog; the second answer records
            ' its title and closes it with OK.
            Rispondi(ScegliFile(Cartella & "c.doc"), Sub(D)
                Titolo = D.Text
                D.DialogResult = DialogResult.OK
            End Sub)
            F.ButtonImportaTesto.PerformClick()
            Assert.Equal("Impossibile aprire il file", Titolo)
            Rispondi(ScegliFile(Cartella & "b.rtf"))
            F.ButtonImportaTesto.PerformClick()
            ' The RTF markup is parsed, so only its text shows; Trim drops the line end the box
            ' may add.
            Assert.Equal("dal rtf", F.RTF_Testo.Text.Trim())
            F.RTF_Testo.Focus()
            ' Focus and SelectAll come first so the formatting buttons apply to the whole text.
            F.RTF_Testo.SelectAll()
            F.StripButtonGrassetto.PerformClick()
            F.StripButtonCorsivo.PerformClick()
            ' Bold and italic add up on the selection, and the bold button shows checked.
            Assert.True(F.RTF_Testo.SelectionFont.Italic AndAlso F.RTF_Testo.SelectionFont.Bold AndAlso F.StripButtonGrassetto.Checked)
            F.ToolStripButtonAllineaCentro.PerformClick()
            Assert.Equal(HorizontalAlignment.Center, F.RTF_Testo.SelectionAlignment)
            ' Focus is moved off the text box before closing the text tab.
            F.ButtonChiudiTesto.Focus()
            F.ButtonChiudiTesto.PerformClick()
            Assert.Same(F.TabPagePaginaLibro, F.TabControl1.SelectedTab)
            F.ButtonSalvaPaginaChiudi.PerformClick()
            ' The saved page text, trimmed, is the imported RTF's text.
            Assert.Equal("dal rtf", Salvate()(0).testo_pagina.Trim())
        End Sub, Color.White)
    End Sub

    <Fact>
    Public Sub ConfermaMetteIlTestoDoveSiCliccaSenzaSfondoOATuttaPagina()
        Prova(Sub(F)
            Riga(F.LibroDataGridView, 0, F.ButtonModificaPagina)
            F.ButtonTesto.PerformClick()
            ' A large bold font makes "MMMM" wide and dark enough to find its black pixels.
            F.RTF_Testo.Font = New Font(FontFamily.GenericSansSerif, 40, FontStyle.Bold)
            F.RTF_Testo.Text = "MMMM"
            F.CheckBoxTestoTrasparente.Checked = True
            ' Pompa(500) lets the text box redraw with the new settings before the text is
            ' confirmed.
            Pompa(500)
            F.ButtonConfermaTesto.PerformClick()
            Clic(F.PictureBoxCopiaImmagine, 100, 200)
            ' With transparent text the page's lime shows around the letters after the click at
            ' 100,200.
            Vede(F, Color.Lime, 110, 210, 90, 240)
            ' Along y 260, between x 100 and 299, at least one pixel is near black: the letters
            ' themselves.
            Assert.Contains(Enumerable.Range(100, 200).Select(Function(X) Mostrato(F, X, 260)), Function(C) Vicini(Color.Black, C))
            F.ButtonTesto.PerformClick()
            F.CheckBoxTestoTrasparente.Checked = False
            ' Opaque text over the whole page is confirmed straight onto the page, without a
            ' click, and its white background covers the lime.
            F.CheckBoxTestoATuttaPagina.Checked = True
            Pompa(500)
            F.ButtonConfermaTesto.PerformClick()
            Assert.Same(F.TabPagePaginaLibro, F.TabControl1.SelectedTab)
            Vede(F, Color.White, 400, 600)
        End Sub, Color.Lime)
    End Sub

    <Fact>
    Public Sub SuonoImportatoSuonaESiEliminaSeNessunAltraPaginaLoUsa()
        Prova(Sub(F)
            ' Copia is where the editor keeps the book's sounds: a folder named after the book
            ' with "_audio".
            Dim Wav As String = NomeCartellaDataBaseBibliotecaUtente & "voce.wav", Copia As String = NomeCartellaDataBaseLibriUtente & "prova_audio/voce.wav"
            Using W As New BinaryWriter(File.Create(Wav))
                ' A minimal RIFF WAVE header followed by 800 zero data bytes.
                W.Write("RIFF".ToCharArray()) : W.Write(36 + 800) : W.Write("WAVEfmt ".ToCharArray()) : W.Write(16) : W.Write(&H10001) : W.Write(8000) : W.Write(8000) : W.Write(&H80001)
                W.Write("data".ToCharArray()) : W.Write(800) : W.Write(New Byte(799) {})
            End Using
            ' The same sound goes to pages 1 and 2; the second import raises a dialog, answered
            ' Yes.
            For Pagina As Integer = 0 To 1
                Riga(F.LibroDataGridView, Pagina, F.ButtonModificaPagina)
                Rispondi(ScegliFile(Wav))
                If Pagina = 1 Then Rispondi(Premi(DialogResult.Yes))
                F.ButtonImportaAudio.PerformClick()
                ' After an import the copy exists, play is enabled and import is disabled for that
                ' page.
                Assert.True(File.Exists(Copia) AndAlso F.ButtonRiproduciAudio.Enabled AndAlso Not F.ButtonImportaAudio.Enabled)
                F.ButtonRiproduciAudio.PerformClick()
                F.ButtonInterrompSuono.PerformClick()
                F.ButtonSalvaPaginaChiudi.PerformClick()
            Next
            ' Both rows store the file name only, not its path.
            Assert.Equal({"voce.wav", "voce.wav"}, Salvate().Select(Function(R) R.suono))
            ' Pages are cleared from 2 back to 1: while page 1 still uses the sound the copy
            ' stays, and it goes only when the last page using it drops it.
            For Pagina As Integer = 1 To 0 Step -1
                Riga(F.LibroDataGridView, Pagina, F.ButtonModificaPagina)
                Rispondi(Premi(DialogResult.Yes))
                F.ButtoneEliminaAudio.PerformClick()
                Assert.Equal(Pagina = 1, File.Exists(Copia))
                F.ButtonSalvaPaginaChiudi.PerformClick()
            Next
            ' After the last removal the page can import again and has nothing to delete.
            Assert.True(F.ButtonImportaAudio.Enabled AndAlso Not F.ButtoneEliminaAudio.Enabled)
        End Sub, Color.Red, Color.Blue)
    End Sub

    <Fact>
    Public Sub VideoImportatoSiVedeInFormVideoESiElimina()
        Prova(Sub(F)
            Dim Avi As String = NomeCartellaDataBaseBibliotecaUtente & "film.avi", Copia As String = NomeCartellaDataBaseLibriUtente & "prova_video/film.avi"
            ' 100 zero bytes: only the copy and the path the player gets are checked, not
            ' playback.
            File.WriteAllBytes(Avi, New Byte(99) {})
            Riga(F.LibroDataGridView, 0, F.ButtonModificaPagina)
            Rispondi(ScegliFile(Avi))
            F.ButtonImportaVideo.PerformClick()
            Assert.True(File.Exists(Copia))
            F.ButtonRiproduciVideo.PerformClick()
            ' Attendi polls until a FormVideo is open.
            Assert.True(Attendi(Function() Aperta(Of FormVideo)() IsNot Nothing))
            ' NomeFileVideo may hold backslashes; both paths are normalised before comparing.
            Assert.Equal(Path.GetFullPath(Copia), Path.GetFullPath(NomeFileVideo.Replace("\", "/")))
            Aperta(Of FormVideo)().Close()
            Rispondi(Premi(DialogResult.Yes))
            F.ButtonEliminaVideo.PerformClick()
            Assert.False(File.Exists(Copia))
            F.ButtonSalvaPaginaChiudi.PerformClick()
            ' After deletion the saved page has an empty video name.
            Assert.Equal("", Salvate()(0).video)
        End Sub, Color.White)
    End Sub

    Private Shared Function Copertina() As GestioneLibriDataSet.elenco_libriRow
        Dim Elenco As New GestioneLibriDataSet()
        Call New GestioneLibriDataSetTableAdapters.elenco_libriTableAdapter().Fill(Elenco.elenco_libri)
        ' Apri adds only one book, so row 0 is that book.
        Return CType(Elenco.elenco_libri.Rows(0), GestioneLibriDataSet.elenco_libriRow)
    End Function

    <Fact>
    Public Sub EsciEsportaLePagineELaCopertinaETornaAGestioneLibri()
        SulloSchermo(Sub()
            ' Apri is called directly because this book is in the library; Cartella is where Esci
            ' exports the pages.
            Dim F = Apri(True, Color.Red, Color.Blue), Cartella As String = NomeCartellaDataBaseLibriUtente & "prova/"
            F.EsciToolStripMenuItem.PerformClick()
            ' Esci closes and disposes the editor and opens the book list form.
            Assert.True(Attendi(Function() Aperta(Of FormGestioneElencoLibri)() IsNot Nothing) AndAlso F.IsDisposed)
            ' Pages are exported as numbered JPEGs, which change colours slightly, hence Vicini.
            Assert.True(Vicini(Color.Red, Punto(File.ReadAllBytes(Cartella & "1.jpg"))) AndAlso Vicini(Color.Blue, Punto(File.ReadAllBytes(Cartella & "2.jpg"))))
            Assert.True(Vicini(Color.Red, Punto(Copertina().ImmagineCopertina)))
            ' The cover is page 1, stored in the library row and also as a PNG named after the
            ' book's ID.
            Assert.True(Vicini(Color.Red, Punto(File.ReadAllBytes(NomeCartellaCopertine & Copertina().ID & ".png"))))
            ' Without Prova the dialog check is made here.
            Assert.Empty(DialoghiInattesi)
        End Sub)
    End Sub

    <Fact>
    Public Sub UnSalvataggioFallitoLasciaIlFormUsabile_LaCopertinaEQuellaDellaPagina1ESenzaBibliotecaNonHaFile()
        Prova(Sub(F)
            F.TabControl1.SelectedTab = F.TabPageRiordinaPagine
            ' Su on row 1 moves blue to page 1.
            Riga(F.LibriDataGridView1, 1, F.ButtonSu)
            Dim Libro As String = NomeCartellaDataBaseLibriUtente & "prova.mdb"
            ' With the database moved away, saving on Esci throws.
            File.Move(Libro, Libro & ".via")
            Assert.ThrowsAny(Of Exception)(Sub() F.EsciToolStripMenuItem.PerformClick())
            ' The failed save leaves the editor enabled and visible, so it can be retried.
            Assert.True(F.Enabled AndAlso F.Visible)
            File.Move(Libro & ".via", Libro)
            ' With the database back the same Esci succeeds and closes the form.
            F.EsciToolStripMenuItem.PerformClick()
            ' The closed form is disposed, so My.Forms makes a new editor, which reopens the
            ' stored book.
            F = CreaLibro.My.MyProject.Forms.FormGestionePagineLibro
            F.LibroDaModificare = "prova"
            F.Show()
            Pompa()
            F.EsciToolStripMenuItem.PerformClick()
            ' The cover follows the current page 1, now blue.
            Assert.True(Vicini(Color.Blue, Punto(Copertina().ImmagineCopertina)))
            ' For a book outside the library, no cover file is written: the folder is absent or
            ' empty.
            Assert.False(Directory.Exists(NomeCartellaCopertine) AndAlso Directory.GetFiles(NomeCartellaCopertine).Length > 0)
        End Sub, Color.Red, Color.Blue)
    End Sub
End Class
