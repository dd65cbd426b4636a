''' <summary>The page editor (FormGestionePagineLibro) on a book the test makes, opened as Gestione libri opens it.</summary>
<Collection("Schermo")>
Public Class GestionePagineTests

    ''' <summary>A page image of one colour, as PNG bytes.</summary>
    Private Shared Function Pagina(ByVal Colore As Color) As Byte()
        Using B As New Bitmap(500, 700), G As Graphics = Graphics.FromImage(B), M As New MemoryStream()
            G.Clear(Colore)
            B.Save(M, Imaging.ImageFormat.Png)
            Return M.ToArray()
        End Using
    End Function

    ''' <summary>Makes book "prova" (in the library when Biblioteca) with one page per colour, and opens the editor on it.</summary>
    Private Shared Function Apri(ByVal Biblioteca As Boolean, ByVal ParamArray Colori() As Color) As FormGestionePagineLibro
        Dim Programma As String = Path.GetDirectoryName(GetType(FormAvvio).Assembly.Location)
        Directory.CreateDirectory(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente)
        Directory.CreateDirectory(ModuloImpostazioni.NomeCartellaDataBaseBibliotecaUtente)
        ModuloImpostazioni.NomeCartellaTemporanea = ModuloImpostazioni.NomeCartellaDataBaseBibliotecaUtente & "tmp/"
        Directory.CreateDirectory(ModuloImpostazioni.NomeCartellaTemporanea)
        ModuloImpostazioni.NumeroUndo = 0
        File.Copy(Path.Combine(Programma, "ModelloLibro.mdb"), ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "prova.mdb")
        File.Copy(Path.Combine(Programma, "libri.mdb"), ModuloImpostazioni.NomeFileBiblioteca)
        CreaLibro.My.MySettings.Default.RunTimeLibriConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & ModuloImpostazioni.NomeFileBiblioteca
        CreaLibro.My.MySettings.Default.RunTimeLibroInUsoConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "prova.mdb"
        Dim Elenco As New GestioneLibriDataSet()
        Elenco.elenco_libri.Addelenco_libriRow("Il titolo", Biblioteca, "prova", Nothing)
        Call New GestioneLibriDataSetTableAdapters.elenco_libriTableAdapter().Update(Elenco.elenco_libri)
        Dim Libro As New LibroInUsoDataSet()
        For i As Integer = 0 To Colori.Length - 1
            Libro.libri.AddlibriRow(CShort(i + 1), "testo " & (i + 1), Pagina(Colori(i)), "", "")
        Next
        Call New LibroInUsoDataSetTableAdapters.libriTableAdapter().Update(Libro.libri)
        Dim Editor As FormGestionePagineLibro = CreaLibro.My.MyProject.Forms.FormGestionePagineLibro
        Editor.LibroDaModificare = "prova"
        Editor.Show()
        Assert.True(Attendi(Function() Aperta(Of FormGestionePagineLibro)() IsNot Nothing))
        Pompa()
        Return Editor
    End Function

    <Fact>
    Public Sub LaperturaMostraLePagineEIlTitolo()
        SulloSchermo(Sub()
                         Dim F = Apri(False, Color.Red, Color.Blue)
                         Assert.Equal("Il titolo", F.Titolo_libroLabel1.Text)
                         Assert.Equal(2, F.LibroDataGridView.RowCount)
                         Assert.Equal("testo 2", F.LibroDataGridView.Rows(1).Cells(1).Value)
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    ''' <summary>The pages of the book as stored, in numero_pagina order.</summary>
    Private Shared Function Salvate() As LibroInUsoDataSet.libriRow()
        Dim Libro As New LibroInUsoDataSet()
        Call New LibroInUsoDataSetTableAdapters.libriTableAdapter().Fill(Libro.libri)
        Return Libro.libri.Rows.Cast(Of LibroInUsoDataSet.libriRow)().OrderBy(Function(r) r.numero_pagina).ToArray()
    End Function

    <Fact>
    Public Sub IlTestoSiModificaNellaGrigliaESiSalvaAllUscita()
        SulloSchermo(Sub()
                         Dim F = Apri(False, Color.Red, Color.Blue)
                         F.ButtonModificaTestoPagina.PerformClick()
                         Assert.Equal("Salva modifiche", F.ButtonModificaTestoPagina.Text)
                         F.LibroDataGridView.CurrentCell = F.LibroDataGridView.Rows(1).Cells(1)
                         F.LibroDataGridView.BeginEdit(True)
                         F.LibroDataGridView.EditingControl.Text = "nuovo testo"
                         F.LibroDataGridView.EndEdit()
                         F.ButtonModificaTestoPagina.PerformClick()
                         F.EsciToolStripMenuItem.PerformClick()
                         Assert.True(Attendi(Function() Aperta(Of FormGestioneElencoLibri)() IsNot Nothing))
                         Assert.Equal("nuovo testo", Salvate()(1).testo_pagina)
                     End Sub)
    End Sub

    ''' <summary>The colour at X, Y of stored image bytes.</summary>
    Private Shared Function Punto(ByVal Immagine As Byte(), ByVal X As Integer, ByVal Y As Integer) As Color
        Using M As New MemoryStream(Immagine), B As New Bitmap(M)
            Return B.GetPixel(X, Y)
        End Using
    End Function

    Private Shared Function Vicini(ByVal A As Color, ByVal B As Color) As Boolean
        Return Math.Abs(CInt(A.R) - B.R) + Math.Abs(CInt(A.G) - B.G) + Math.Abs(CInt(A.B) - B.B) < 60
    End Function

    <Fact>
    Public Sub NuovaPaginaBiancaDopoLUltimaESalvata()
        SulloSchermo(Sub()
                         Dim F = Apri(False, Color.Red)
                         F.ButtonNuovaPagina.PerformClick()
                         Assert.Same(F.TabPagePaginaLibro, F.TabControl1.SelectedTab)
                         Assert.Equal("Il titolo  -  Pagina 2", F.TabPagePaginaLibro.Text)
                         F.ButtonSalvaPaginaChiudi.PerformClick()
                         Assert.Same(F.TabPageGestionePagine, F.TabControl1.SelectedTab)
                         Dim Pagine = Salvate()
                         Assert.Equal(2, Pagine.Length)
                         Assert.True(Vicini(Color.White, Punto(Pagine(1).immagine, 250, 350)))
                         Assert.True(Vicini(Color.Red, Punto(Pagine(0).immagine, 250, 350)))
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ModificaPaginaApreLImmagineSalvata()
        SulloSchermo(Sub()
                         Dim F = Apri(False, Color.Red, Color.Blue)
                         F.LibroDataGridView.CurrentCell = F.LibroDataGridView.Rows(1).Cells(0)
                         F.ButtonModificaPagina.PerformClick()
                         Assert.Same(F.TabPagePaginaLibro, F.TabControl1.SelectedTab)
                         Using B As New Bitmap(F.AxImageKitPaginaLibro.Width, F.AxImageKitPaginaLibro.Height)
                             F.AxImageKitPaginaLibro.DrawToBitmap(B, New Rectangle(Point.Empty, B.Size))
                             Assert.True(Vicini(Color.Blue, B.GetPixel(250, 350)))
                         End Using
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    ''' <summary>Numbers and colours (by the centre pixel) of the stored pages.</summary>
    Private Shared Function Ordine() As String
        Return String.Join(" ", Salvate().Select(Function(r) r.numero_pagina & ":" & Punto(r.immagine, 250, 350).Name))
    End Function

    <Fact>
    Public Sub EliminaPaginaChiedeERinumera()
        SulloSchermo(Sub()
                         Dim F = Apri(False, Color.Red, Color.Lime, Color.Blue)
                         F.LibroDataGridView.CurrentCell = F.LibroDataGridView.Rows(1).Cells(0)
                         Rispondi(Premi(DialogResult.No))
                         F.ButtonEliminaPagina.PerformClick()
                         Assert.Equal(3, Salvate().Length)
                         Rispondi(Premi(DialogResult.Yes))
                         F.ButtonEliminaPagina.PerformClick()
                         Assert.Equal("1:ffff0000 2:ff0000ff", Ordine())
                         Assert.Equal(2, F.LibroDataGridView.RowCount)
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub SuEGiuScambianoLePagineVicine()
        SulloSchermo(Sub()
                         Dim F = Apri(False, Color.Red, Color.Lime, Color.Blue)
                         F.TabControl1.SelectedTab = F.TabPageRiordinaPagine
                         F.LibriDataGridView1.CurrentCell = F.LibriDataGridView1.Rows(2).Cells(0)
                         F.ButtonSu.PerformClick()
                         Assert.Equal(1, F.LibriBindingSource.Position)
                         F.LibriDataGridView1.CurrentCell = F.LibriDataGridView1.Rows(0).Cells(0)
                         F.ButtonGiu.PerformClick()
                         Rispondi(Premi(DialogResult.OK), Premi(DialogResult.OK))
                         F.LibriDataGridView1.CurrentCell = F.LibriDataGridView1.Rows(2).Cells(0)
                         F.ButtonGiu.PerformClick()
                         F.LibriDataGridView1.CurrentCell = F.LibriDataGridView1.Rows(0).Cells(0)
                         F.ButtonSu.PerformClick()
                         F.EsciToolStripMenuItem.PerformClick()
                         Assert.Equal("1:ff0000ff 2:ffff0000 3:ff00ff00", Ordine())
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub AnnullaRicaricaIlTestoSalvato()
        SulloSchermo(Sub()
                         Dim F = Apri(False, Color.Red)
                         Assert.False(F.ButtonAnnullaModifiche.Enabled)
                         F.ButtonModificaTestoPagina.PerformClick()
                         F.LibroDataGridView.CurrentCell = F.LibroDataGridView.Rows(0).Cells(1)
                         F.LibroDataGridView.BeginEdit(True)
                         F.LibroDataGridView.EditingControl.Text = "da buttare"
                         F.LibroDataGridView.EndEdit()
                         F.ButtonAnnullaModifiche.PerformClick()
                         Assert.Equal("testo 1", F.LibroDataGridView.Rows(0).Cells(1).Value)
                         Assert.True(F.LibroDataGridView.ReadOnly)
                         Assert.Equal("Modifica testo pagina", F.ButtonModificaTestoPagina.Text)
                     End Sub)
    End Sub

    ''' <summary>Calls a control's protected event raiser (OnClick, OnMouseDown...), as a click or drag does.</summary>
    Private Shared Sub Chiama(ByVal C As Control, ByVal Metodo As String, ByVal Argomento As EventArgs)
        C.GetType().GetMethod(Metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, {Argomento})
    End Sub

    ''' <summary>Drags on the page through Punti with Pulsante held.</summary>
    Private Shared Sub Trascina(ByVal F As FormGestionePagineLibro, ByVal Pulsante As MouseButtons, ByVal ParamArray Punti() As Point)
        Chiama(F.AxImageKitPaginaLibro, "OnMouseDown", New MouseEventArgs(Pulsante, 1, Punti(0).X, Punti(0).Y, 0))
        For Each P As Point In Punti.Skip(1)
            Chiama(F.AxImageKitPaginaLibro, "OnMouseMove", New MouseEventArgs(Pulsante, 0, P.X, P.Y, 0))
        Next
        Chiama(F.AxImageKitPaginaLibro, "OnMouseUp", New MouseEventArgs(Pulsante, 1, Punti.Last().X, Punti.Last().Y, 0))
    End Sub

    ''' <summary>The page as shown at X, Y.</summary>
    Private Shared Function Mostrato(ByVal F As FormGestionePagineLibro, ByVal X As Integer, ByVal Y As Integer) As Color
        Using B As New Bitmap(F.AxImageKitPaginaLibro.Width, F.AxImageKitPaginaLibro.Height)
            F.AxImageKitPaginaLibro.DrawToBitmap(B, New Rectangle(Point.Empty, B.Size))
            Return B.GetPixel(X, Y)
        End Using
    End Function

    ''' <summary>An answer that picks Colore among the colour dialog's base colours and confirms.</summary>
    Private Shared Function ScegliColore(ByVal Colore As Color) As Action(Of Form)
        Return Sub(Dialogo)
                   Dim Tutti As Func(Of Control, IEnumerable(Of Control)) = Nothing
                   Tutti = Function(C) C.Controls.Cast(Of Control)().SelectMany(Function(K) {K}.Concat(Tutti(K)))
                   For Each Cella As Control In Tutti(Dialogo).Where(Function(C) C.GetType().Name = "SmallColorControl")
                       Using B As New Bitmap(Cella.Width, Cella.Height)
                           Cella.DrawToBitmap(B, New Rectangle(Point.Empty, B.Size))
                           If B.GetPixel(B.Width \ 2, B.Height \ 2).ToArgb() = Colore.ToArgb() Then Chiama(Cella, "OnClick", EventArgs.Empty) : Exit For
                       End Using
                   Next
                   Tutti(Dialogo).OfType(Of Button)().First(Function(B) B.Text = "OK").PerformClick()
               End Sub
    End Function

    ''' <summary>Opens the only (white) page of the book in the editor.</summary>
    Private Shared Function ApriPagina() As FormGestionePagineLibro
        Dim F = Apri(False, Color.White)
        F.ButtonModificaPagina.PerformClick()
        Return F
    End Function

    <Fact>
    Public Sub OgniStrumentoDisegnaSullaPagina()
        SulloSchermo(Sub()
                         Dim F = ApriPagina()
                         F.ButtonMatita.PerformClick()
                         Trascina(F, MouseButtons.Left, New Point(20, 20), New Point(120, 20))
                         Assert.True(Vicini(Color.Black, Mostrato(F, 70, 20)))
                         Assert.True(Vicini(Color.White, Mostrato(F, 70, 26)))
                         F.HScrollBarSpessore.Value = 4
                         Chiama(F.HScrollBarSpessore, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, 4))
                         Trascina(F, MouseButtons.Left, New Point(20, 60), New Point(120, 60))
                         Assert.True(Vicini(Color.Black, Mostrato(F, 70, 64)))
                         F.ButtonLinea.PerformClick()
                         Trascina(F, MouseButtons.Left, New Point(20, 100), New Point(50, 130), New Point(120, 100))
                         Assert.True(Vicini(Color.Black, Mostrato(F, 70, 100)))
                         Assert.True(Vicini(Color.White, Mostrato(F, 50, 130)))
                         F.ButtonLineaCurva.PerformClick()
                         Trascina(F, MouseButtons.Left, New Point(20, 160), New Point(120, 160))
                         Trascina(F, MouseButtons.Left, New Point(70, 160), New Point(70, 200))
                         Assert.True(Vicini(Color.Black, Mostrato(F, 70, 200)))
                         Assert.True(Vicini(Color.White, Mostrato(F, 70, 160)))
                         F.ButtonRettangolo.PerformClick()
                         Trascina(F, MouseButtons.Left, New Point(20, 240), New Point(120, 300))
                         Assert.True(Vicini(Color.Black, Mostrato(F, 20, 270)))
                         Assert.True(Vicini(Color.White, Mostrato(F, 70, 270)))
                         F.ButtonEllisse.PerformClick()
                         Trascina(F, MouseButtons.Left, New Point(150, 240), New Point(250, 300))
                         Assert.True(Vicini(Color.Black, Mostrato(F, 200, 240)))
                         Assert.True(Vicini(Color.White, Mostrato(F, 155, 245)))
                         Rispondi(ScegliColore(Color.Red), ScegliColore(Color.Blue))
                         Chiama(F.PanelColorePrimoPiano, "OnClick", EventArgs.Empty)
                         Chiama(F.PanelColoreSfondo, "OnClick", EventArgs.Empty)
                         Assert.Equal(Color.Red.ToArgb(), F.PanelColorePrimoPiano.BackColor.ToArgb())
                         F.ButtonFill.PerformClick()
                         Trascina(F, MouseButtons.Left, New Point(70, 270))
                         Assert.True(Vicini(Color.Red, Mostrato(F, 70, 250)))
                         Assert.True(Vicini(Color.White, Mostrato(F, 70, 320)))
                         F.ButtonGomma.PerformClick()
                         Trascina(F, MouseButtons.Left, New Point(30, 280), New Point(110, 280))
                         Assert.True(Vicini(Color.Blue, Mostrato(F, 70, 280)))
                         F.ButtonCatturaColore.PerformClick()
                         Trascina(F, MouseButtons.Left, New Point(20, 20))
                         Assert.Equal(Color.Black.ToArgb(), F.PanelColorePrimoPiano.BackColor.ToArgb())
                         F.ButtonInserisciTestoGrafico.PerformClick()
                         Trascina(F, MouseButtons.Left, New Point(300, 400))
                         F.AxImageKitPaginaLibro.Controls.OfType(Of TextBox)().Single().Text = "Ciao Ciao"
                         F.ButtonSalvaPaginaChiudi.PerformClick()
                         Using Salvata As New Bitmap(New MemoryStream(Salvate()(0).immagine))
                             Assert.True(Vicini(Color.Black, Salvata.GetPixel(70, 20)))
                             Assert.True(Vicini(Color.Blue, Salvata.GetPixel(70, 280)))
                             Assert.Contains(Enumerable.Range(300, 60).SelectMany(Function(X) Enumerable.Range(400, 20).Select(Function(Y) Salvata.GetPixel(X, Y))), Function(C) Vicini(Color.Black, C))
                         End Using
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub AnnullaRiportaLImmaginePrecedenteENuovoLaPulisce()
        SulloSchermo(Sub()
                         Dim F = ApriPagina()
                         F.ButtonMatita.PerformClick()
                         Trascina(F, MouseButtons.Left, New Point(20, 20), New Point(120, 20))
                         Trascina(F, MouseButtons.Left, New Point(20, 60), New Point(120, 60))
                         Assert.True(File.Exists(ModuloImpostazioni.NomeCartellaTemporanea & "crealibro_undo_2.png"))
                         F.ButtonUndo.PerformClick()
                         Assert.True(Vicini(Color.White, Mostrato(F, 70, 60)))
                         Assert.True(Vicini(Color.Black, Mostrato(F, 70, 20)))
                         F.CheckBoxGriglia.Checked = True
                         Assert.False(Vicini(Color.White, Mostrato(F, 25, 300)))
                         F.ButtonNuovo.PerformClick()
                         Assert.True(Vicini(Color.White, Mostrato(F, 70, 20)))
                         F.CheckBoxGriglia.Checked = False
                         Assert.True(Vicini(Color.White, Mostrato(F, 25, 300)))
                     End Sub)
    End Sub

    ''' <summary>An answer that types Percorso in a file dialog and opens it (after Mono's dialog has
    ''' made its thumbnails: closing it while it makes them hangs).</summary>
    Private Shared Function ScegliFile(ByVal Percorso As String) As Action(Of Form)
        Return Sub(Dialogo)
                   Pompa(1000)
                   Dialogo.Controls.OfType(Of ComboBox)().First(Function(C) C.GetType() Is GetType(ComboBox) AndAlso C.DropDownStyle = ComboBoxStyle.DropDown).Text = Percorso
                   Dialogo.Controls.OfType(Of Button)().First(Function(B) B.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>Writes a Larghezza x 50 picture, left half red and right half white; returns its path.</summary>
    Private Shared Function Figura(ByVal Larghezza As Integer) As String
        Dim Percorso As String = ModuloImpostazioni.NomeCartellaDataBaseBibliotecaUtente & "figura.png"
        Using B As New Bitmap(Larghezza, 50), G As Graphics = Graphics.FromImage(B)
            G.Clear(Color.White)
            G.FillRectangle(Brushes.Red, 0, 0, Larghezza \ 2, 50)
            B.Save(Percorso, Imaging.ImageFormat.Png)
        End Using
        Return Percorso
    End Function

    <Fact>
    Public Sub InserisciImmagineDoveSiCliccaColBiancoTrasparente()
        SulloSchermo(Sub()
                         Dim F = Apri(False, Color.Lime)
                         F.ButtonModificaPagina.PerformClick()
                         F.RadioButton2.Checked = True
                         Rispondi(ScegliFile(Figura(100)))
                         F.ButtonInserisciImmagine.PerformClick()
                         Assert.Same(F.TabPageTemp, F.TabControl1.SelectedTab)
                         Chiama(F.PictureBoxCopiaImmagine, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 200, 300, 0))
                         Assert.Same(F.TabPagePaginaLibro, F.TabControl1.SelectedTab)
                         Assert.True(Vicini(Color.Red, Mostrato(F, 220, 320)))
                         Assert.True(Vicini(Color.Lime, Mostrato(F, 280, 320)))
                         Assert.True(Vicini(Color.Lime, Mostrato(F, 190, 320)))
                         Assert.True(Vicini(Color.Lime, Mostrato(F, 220, 360)))
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub InserisciImmagineATuttaPaginaConTrasparenza()
        SulloSchermo(Sub()
                         Dim F = Apri(False, Color.Blue)
                         F.ButtonModificaPagina.PerformClick()
                         F.CheckBoxTuttaPagina.Checked = True
                         F.HScrollBarTrasparenzaImmagine.Value = 128
                         Rispondi(ScegliFile(Figura(100)))
                         F.ButtonInserisciImmagine.PerformClick()
                         Chiama(F.PictureBoxCopiaImmagine, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                         Assert.True(Vicini(Color.FromArgb(128, 0, 127), Mostrato(F, 100, 100)))
                         Assert.True(Vicini(Color.FromArgb(128, 128, 255), Mostrato(F, 400, 200)))
                         Assert.True(Vicini(Color.Blue, Mostrato(F, 250, 260)))
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ImmagineDiSfondoCopreLaPagina()
        SulloSchermo(Sub()
                         Dim F = ApriPagina()
                         Rispondi(ScegliFile(Figura(10)))
                         F.ButtonImmagineSfondo.PerformClick()
                         Assert.True(Vicini(Color.Red, Mostrato(F, 100, 650)))
                         Assert.True(Vicini(Color.White, Mostrato(F, 400, 650)))
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    ''' <summary>Opens the text tab of the only page of a book whose page is Colore.</summary>
    Private Shared Function ApriTesto(ByVal Colore As Color) As FormGestionePagineLibro
        Dim F = Apri(False, Colore)
        F.ButtonModificaPagina.PerformClick()
        F.ButtonTesto.PerformClick()
        Assert.Same(F.TabPageTesto, F.TabControl1.SelectedTab)
        Return F
    End Function

    <Fact>
    Public Sub LaBarraDelTestoFormattaLaSelezione()
        SulloSchermo(Sub()
                         Dim F = ApriTesto(Color.White)
                         F.RTF_Testo.Focus()
                         F.RTF_Testo.Text = "Prima riga"
                         F.RTF_Testo.SelectAll()
                         F.StripButtonGrassetto.PerformClick()
                         Assert.True(F.RTF_Testo.SelectionFont.Bold)
                         Assert.True(F.StripButtonGrassetto.Checked)
                         F.StripButtonCorsivo.PerformClick()
                         Assert.True(F.RTF_Testo.SelectionFont.Italic AndAlso F.RTF_Testo.SelectionFont.Bold)
                         F.ToolStripButtonAllineaCentro.PerformClick()
                         Assert.Equal(HorizontalAlignment.Center, F.RTF_Testo.SelectionAlignment)
                         F.ButtonChiudiTesto.Focus()
                         F.ButtonChiudiTesto.PerformClick()
                         Assert.Same(F.TabPagePaginaLibro, F.TabControl1.SelectedTab)
                         F.ButtonSalvaPaginaChiudi.PerformClick()
                         Assert.Equal("Prima riga", Salvate()(0).testo_pagina)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ImportaTxtERtfERifiutaGliAltri()
        SulloSchermo(Sub()
                         Dim F = ApriTesto(Color.White)
                         Dim Cartella As String = ModuloImpostazioni.NomeCartellaDataBaseBibliotecaUtente
                         File.WriteAllText(Cartella & "a.txt", "dal txt")
                         File.WriteAllText(Cartella & "b.rtf", "{\rtf1\ansi {\b dal} rtf}")
                         File.WriteAllText(Cartella & "c.doc", "no")
                         Rispondi(ScegliFile(Cartella & "a.txt"))
                         F.ButtonImportaTesto.PerformClick()
                         Assert.Equal("dal txt", F.RTF_Testo.Text)
                         Rispondi(ScegliFile(Cartella & "b.rtf"))
                         F.ButtonImportaTesto.PerformClick()
                         Assert.Equal("dal rtf", F.RTF_Testo.Text.Trim())
                         Dim Messaggio As String = ""
                         Rispondi(ScegliFile(Cartella & "c.doc"), Sub(D)
                                                                     Messaggio = Testi(D)
                                                                     D.DialogResult = DialogResult.OK
                                                                 End Sub)
                         F.ButtonImportaTesto.PerformClick()
                         Assert.Contains("Impossibile aprire il file", Messaggio)
                         Assert.Equal("dal rtf", F.RTF_Testo.Text.Trim())
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ConfermaMetteIlTestoDoveSiCliccaSenzaSfondo()
        SulloSchermo(Sub()
                         Dim F = ApriTesto(Color.Lime)
                         F.RTF_Testo.Font = New Font(FontFamily.GenericSansSerif, 40, FontStyle.Bold)
                         F.RTF_Testo.Text = "MMMM"
                         F.CheckBoxTestoTrasparente.Checked = True
                         Pompa(500)
                         F.ButtonConfermaTesto.PerformClick()
                         Assert.Same(F.TabPageTemp, F.TabControl1.SelectedTab)
                         Chiama(F.PictureBoxCopiaImmagine, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 100, 200, 0))
                         Assert.True(Vicini(Color.Lime, Mostrato(F, 110, 210)))
                         Assert.True(Vicini(Color.Lime, Mostrato(F, 90, 240)))
                         Assert.Contains(Enumerable.Range(100, 200).Select(Function(X) Mostrato(F, X, 260)), Function(C) Vicini(Color.Black, C))
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ConfermaATuttaPaginaCopreLaPagina()
        SulloSchermo(Sub()
                         Dim F = ApriTesto(Color.Lime)
                         F.RTF_Testo.Text = "testo"
                         F.CheckBoxTestoATuttaPagina.Checked = True
                         Pompa(500)
                         F.ButtonConfermaTesto.PerformClick()
                         Assert.Same(F.TabPagePaginaLibro, F.TabControl1.SelectedTab)
                         Assert.True(Vicini(Color.White, Mostrato(F, 400, 600)))
                     End Sub)
    End Sub

    <Fact>
    Public Sub SuonoImportatoSuonaESiEliminaSeNessunAltraPaginaLoUsa()
        SulloSchermo(Sub()
                         Dim F = Apri(False, Color.Red, Color.Blue)
                         Dim Wav As String = ModuloImpostazioni.NomeCartellaDataBaseBibliotecaUtente & "voce.wav"
                         Using W As New BinaryWriter(File.Create(Wav))
                             W.Write("RIFF".ToCharArray()) : W.Write(36 + 800) : W.Write("WAVEfmt ".ToCharArray()) : W.Write(16) : W.Write(&H10001) : W.Write(8000) : W.Write(8000) : W.Write(&H80001)
                             W.Write("data".ToCharArray()) : W.Write(800) : W.Write(Enumerable.Repeat(CByte(128), 800).ToArray())
                         End Using
                         Dim Copia As String = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "prova_audio/voce.wav"
                         For Pagina As Integer = 0 To 1
                             F.LibroDataGridView.CurrentCell = F.LibroDataGridView.Rows(Pagina).Cells(0)
                             F.ButtonModificaPagina.PerformClick()
                             Rispondi(ScegliFile(Wav))
                             If Pagina = 1 Then Rispondi(Premi(DialogResult.Yes))
                             F.ButtonImportaAudio.PerformClick()
                             Assert.True(File.Exists(Copia))
                             Assert.True(F.ButtonRiproduciAudio.Enabled AndAlso Not F.ButtonImportaAudio.Enabled)
                             F.ButtonRiproduciAudio.PerformClick()
                             F.ButtonInterrompSuono.PerformClick()
                             F.ButtonSalvaPaginaChiudi.PerformClick()
                         Next
                         Assert.Equal({"voce.wav", "voce.wav"}, Salvate().Select(Function(r) r.suono))
                         F.LibroDataGridView.CurrentCell = F.LibroDataGridView.Rows(1).Cells(0)
                         F.ButtonModificaPagina.PerformClick()
                         Rispondi(Premi(DialogResult.Yes))
                         F.ButtoneEliminaAudio.PerformClick()
                         Assert.True(File.Exists(Copia))
                         F.ButtonSalvaPaginaChiudi.PerformClick()
                         F.LibroDataGridView.CurrentCell = F.LibroDataGridView.Rows(0).Cells(0)
                         F.ButtonModificaPagina.PerformClick()
                         Rispondi(Premi(DialogResult.Yes))
                         F.ButtoneEliminaAudio.PerformClick()
                         Assert.False(File.Exists(Copia))
                         Assert.True(F.ButtonImportaAudio.Enabled AndAlso Not F.ButtoneEliminaAudio.Enabled)
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub VideoImportatoSiVedeInFormVideoESiElimina()
        SulloSchermo(Sub()
                         Dim F = ApriPagina()
                         Dim Avi As String = ModuloImpostazioni.NomeCartellaDataBaseBibliotecaUtente & "film.avi"
                         File.WriteAllBytes(Avi, New Byte(99) {})
                         Rispondi(ScegliFile(Avi))
                         F.ButtonImportaVideo.PerformClick()
                         Dim Copia As String = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "prova_video/film.avi"
                         Assert.True(File.Exists(Copia))
                         F.ButtonRiproduciVideo.PerformClick()
                         Assert.True(Attendi(Function() Aperta(Of FormVideo)() IsNot Nothing))
                         Assert.Equal(Path.GetFullPath(Copia), Path.GetFullPath(ModuloImpostazioni.NomeFileVideo.Replace("\", "/")))
                         Aperta(Of FormVideo)().Close()
                         Rispondi(Premi(DialogResult.Yes))
                         F.ButtonEliminaVideo.PerformClick()
                         Assert.False(File.Exists(Copia))
                         F.ButtonSalvaPaginaChiudi.PerformClick()
                         Assert.Equal("", Salvate()(0).video)
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    ''' <summary>The book's row in the library as stored.</summary>
    Private Shared Function RigaBiblioteca() As GestioneLibriDataSet.elenco_libriRow
        Dim Elenco As New GestioneLibriDataSet()
        Call New GestioneLibriDataSetTableAdapters.elenco_libriTableAdapter().Fill(Elenco.elenco_libri)
        Return CType(Elenco.elenco_libri.Rows(0), GestioneLibriDataSet.elenco_libriRow)
    End Function

    ''' <summary>The colour at the centre of an image file.</summary>
    Private Shared Function Centro(ByVal Percorso As String) As Color
        Return Punto(File.ReadAllBytes(Percorso), 250, 350)
    End Function

    <Fact>
    Public Sub EsciEsportaLePagineELaCopertinaETornaAGestioneLibri()
        SulloSchermo(Sub()
                         Dim F = Apri(True, Color.Red, Color.Blue)
                         F.EsciToolStripMenuItem.PerformClick()
                         Assert.True(Attendi(Function() Aperta(Of FormGestioneElencoLibri)() IsNot Nothing))
                         Assert.True(F.IsDisposed)
                         Dim Cartella As String = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "prova/"
                         Assert.True(Vicini(Color.Red, Centro(Cartella & "1.jpg")))
                         Assert.True(Vicini(Color.Blue, Centro(Cartella & "2.jpg")))
                         Dim Riga = RigaBiblioteca()
                         Assert.True(Vicini(Color.Red, Punto(Riga.ImmagineCopertina, 250, 350)))
                         Assert.True(Vicini(Color.Red, Centro(ModuloImpostazioni.NomeCartellaCopertine & Riga.ID & ".png")))
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub

    <Fact>
    Public Sub LaCopertinaEQuellaDellaPagina1ESenzaBibliotecaNonHaFile()
        SulloSchermo(Sub()
                         Dim F = Apri(False, Color.Red, Color.Blue)
                         F.TabControl1.SelectedTab = F.TabPageRiordinaPagine
                         F.LibriDataGridView1.CurrentCell = F.LibriDataGridView1.Rows(1).Cells(0)
                         F.ButtonSu.PerformClick()
                         F.EsciToolStripMenuItem.PerformClick()
                         F = CreaLibro.My.MyProject.Forms.FormGestionePagineLibro
                         F.LibroDaModificare = "prova"
                         F.Show()
                         Pompa()
                         F.EsciToolStripMenuItem.PerformClick()
                         Assert.True(Vicini(Color.Blue, Punto(RigaBiblioteca().ImmagineCopertina, 250, 350)))
                         Assert.True(Vicini(Color.Blue, Centro(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "prova/1.jpg")))
                         Assert.False(Directory.Exists(ModuloImpostazioni.NomeCartellaCopertine) AndAlso Directory.GetFiles(ModuloImpostazioni.NomeCartellaCopertine).Length > 0)
                     End Sub)
    End Sub
End Class
