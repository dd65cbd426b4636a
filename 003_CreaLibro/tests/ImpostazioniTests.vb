''' <summary>The routines and the table adapters that the screens rest on.</summary>
<Collection("Schermo")>
Public Class ImpostazioniTests
    ''' <summary>
    ''' The settings default instance, which the table adapters and CreaXML read.
    ''' </summary>
    Private Shared ReadOnly Impostazioni As CreaLibro.My.MySettings = CreaLibro.My.MySettings.Default

    <Fact>
    Public Sub CopiaCartellaEContenutoCopiaAncheLeSottocartelle()
        ' The result is joined directly with names, so it ends with a separator.
        Dim Origine As String = NuovaCartellaUtente() & "origine/"
        Directory.CreateDirectory(Origine & "a/b")
        File.WriteAllText(Origine & "uno.txt", "1")
        File.WriteAllText(Origine & "a/b/due.txt", "2")
        Dim Destinazione As String = ModuloImpostazioni.NomeCartellaDataBaseLibriUtente
        ' The copy keeps relative paths, subfolders included.
        ModuloImpostazioni.CopiaCartellaEContenuto(Origine, Destinazione)
        Assert.Equal("1", File.ReadAllText(Destinazione & "uno.txt"))
        Assert.Equal("2", File.ReadAllText(Destinazione & "a/b/due.txt"))
    End Sub

    <Fact>
    Public Sub ConvertiColoreInRGBSeparaIlColoreWin32()
        ' ToWin32 packs blue, green, red into 0x00BBGGRR; ConvertiColoreInRGB splits it into the
        ' three shared fields, here 255, 128, 0.
        ModuloImpostazioni.ConvertiColoreInRGB(ColorTranslator.ToWin32(Color.FromArgb(255, 128, 0)))
        Assert.Equal({255, 128, 0}, {ModuloImpostazioni.ColoreRosso, ModuloImpostazioni.ColoreVerde, ModuloImpostazioni.ColoreBlu})
        ' As FormLibro hands it to the movie: &HRRGGBB.
        Assert.Equal(&HFF8000, RGB(ModuloImpostazioni.ColoreBlu, ModuloImpostazioni.ColoreVerde, ModuloImpostazioni.ColoreRosso))
    End Sub

    <Fact>
    Public Sub CreaXMLDescriveLePagineDelLibroInUsoENessunaSenzaLibro()
        NuovaCartellaUtente()
        ModuloImpostazioni.CreaXML()
        ' Before a book is set, the XML reports pagine="0".
        Assert.Equal("0", XElement.Load(ModuloImpostazioni.NomeFileXML).@pagine)
        Impostazioni.LibroInUso = "Gatto_1"
        Impostazioni.QuantePagineLibroCorrente = 3
        ModuloImpostazioni.CreaXML()
        Dim Libro As XElement = XElement.Load(ModuloImpostazioni.NomeFileXML)
        Assert.Equal("3", Libro.@pagine)
        ' Element 2 is the third page, whose image is the book folder's "3.jpg", joined with a
        ' backslash.
        Assert.Equal(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente & "Gatto_1\3.jpg", Libro.<pagina>(2).@immagine)
    End Sub

    <Fact>
    Public Sub EliminaFileTemporaneiTogliSoloQuelliDelProgramma()
        Dim Cartella As String = NuovaCartellaUtente()
        Directory.CreateDirectory(Cartella)
        Dim Vecchia As String = ModuloImpostazioni.NomeCartellaTemporanea
        ModuloImpostazioni.NomeCartellaTemporanea = Cartella
        Try
            ' Both spellings of the program's prefix are removed, while the unrelated file is
            ' kept.
            File.WriteAllText(Cartella & "crealibro_undo_1.png", "")
            File.WriteAllText(Cartella & "CreaLibro_ridim_2.png", "")
            File.WriteAllText(Cartella & "altro.png", "")
            ModuloImpostazioni.NumeroUndo = 4
            ModuloImpostazioni.EliminaFileTemporanei()
            Assert.Equal({Cartella & "altro.png"}, Directory.GetFiles(Cartella))
            ' Clearing the temporary files also resets the undo count.
            Assert.Equal(0, ModuloImpostazioni.NumeroUndo)
        Finally
            ' The shared folder is restored whatever the assertions did, so later tests see the
            ' usual one.
            ModuloImpostazioni.NomeCartellaTemporanea = Vecchia
        End Try
    End Sub

    <Fact>
    Public Sub LeTabelleLeggonoEScrivonoIlFileDelleImpostazioni()
        Dim Cartella As String = NuovaCartellaUtente()
        Directory.CreateDirectory(Cartella)
        ' The template database sits in the test output folder.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ModelloLibro.mdb"), Cartella & "Libro_1.mdb")
        Impostazioni.RunTimeLibroInUsoConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & Cartella & "Libro_1.mdb"
        Dim Pagine As New LibroInUsoDataSet, Tabella As New LibroInUsoDataSetTableAdapters.libriTableAdapter
        ' Rows are added out of page order to show that Fill sorts them.
        Pagine.libri.AddlibriRow(2, "un gatto", Nothing, Nothing, "m.wav")
        Pagine.libri.AddlibriRow(1, "C'era una volta", New Byte() {9, 8}, "v.avi", Nothing)
        Tabella.Update(Pagine.libri)
        ' The pages come back in page order.
        Tabella.Fill(Pagine.libri)
        ' numero_pagina is a Short, hence 1S and 2S.
        Assert.Equal({1S, 2S}, {Pagine.libri(0).numero_pagina, Pagine.libri(1).numero_pagina})
        Pagine.libri(0).testo_pagina = "Cambiato"
        ' Delete only marks the row; the next Update removes it from the database.
        Pagine.libri(1).Delete()
        Tabella.Update(Pagine.libri)
        Dim Letto As New LibroInUsoDataSet
        Tabella.Fill(Letto.libri)
        Assert.Equal(1, Letto.libri.Count)
        Assert.Equal("Cambiato", Letto.libri(0).testo_pagina)
        ' The image bytes come back unchanged.
        Assert.Equal(New Byte() {9, 8}, Letto.libri(0).immagine)
        ' A book whose database is missing is an error, and no empty file is made in its place.
        Impostazioni.RunTimeLibroInUsoConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & Cartella & "Manca.mdb"
        Assert.ThrowsAny(Of Exception)(Sub() Tabella.Fill(Letto.libri))
        Assert.False(File.Exists(Cartella & "Manca.mdb"))
    End Sub
End Class
