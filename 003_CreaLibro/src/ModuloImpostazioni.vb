''' <summary>
''' Folders and files shared by the forms, and the small routines they call. Folder names end with
''' a path separator, because the callers join file names to them directly.
''' </summary>
Module ModuloImpostazioni

    Public NomeCartellaDataBaseLibriUtente As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\CreaLibro\DB_Libri\"
    Public NomeCartellaDataBaseBibliotecaUtente As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\CreaLibro\Biblioteca\"
    Public NomeFileBiblioteca As String = NomeCartellaDataBaseBibliotecaUtente & "libri.mdb"
    Public NomeCartellaCopertine As String = NomeCartellaDataBaseBibliotecaUtente & "copertine\"
    Public NomeCartellaImmaginiLibreria As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "immagini", "libreria") & IO.Path.DirectorySeparatorChar
    Public NomeCartellaImmaginiSfondo As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "immagini", "sfondi") & IO.Path.DirectorySeparatorChar
    Public NomeCartellaTemporanea As String = IO.Path.GetTempPath()
    ' The book description that the reading room's movie reads, beside the movie in the program folder.
    Public NomeFileXML As String = My.Application.Info.DirectoryPath & "\libro.xml"

    ' The page video that FormVideo plays.
    Public NomeFileVideo As String

    ' The number of the last undo snapshot saved in the temporary folder.
    Public NumeroUndo As Integer

    ' Filled by ConvertiColoreInRGB.
    Public ColoreRosso, ColoreVerde, ColoreBlu As Integer

    ''' <summary>
    ''' Copies every file and subfolder of Origine into Destinazione, creating what is missing.
    ''' </summary>
    Public Sub CopiaCartellaEContenuto(ByVal Origine As String, ByVal Destinazione As String)
        IO.Directory.CreateDirectory(Destinazione)
        For Each NomeFile As String In IO.Directory.GetFiles(Origine)
            IO.File.Copy(NomeFile, IO.Path.Combine(Destinazione, IO.Path.GetFileName(NomeFile)), True)
        Next
        For Each NomeSottoCartella As String In IO.Directory.GetDirectories(Origine)
            CopiaCartellaEContenuto(NomeSottoCartella, IO.Path.Combine(Destinazione, IO.Path.GetFileName(NomeSottoCartella)))
        Next
    End Sub

    ''' <summary>
    ''' Writes the description of the book in LibroInUso (its folder, page count and page images
    ''' N.jpg) into NomeFileXML. With no book in use the description has no pages.
    ''' </summary>
    Public Sub CreaXML()
        Dim Pagine As Integer = 0
        Dim Cartella As String = NomeCartellaDataBaseLibriUtente & My.Settings.LibroInUso & "\"
        If My.Settings.LibroInUso <> "Nuovo" Then Pagine = My.Settings.QuantePagineLibroCorrente
        Dim Libro As New XElement("libro", New XAttribute("cartella", Cartella), New XAttribute("pagine", Pagine))
        For i As Integer = 1 To Pagine
            Libro.Add(New XElement("pagina", New XAttribute("numero", i), New XAttribute("immagine", Cartella & i & ".jpg")))
        Next
        Try
            Libro.Save(NomeFileXML)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the undo, resize and work images that the page editor leaves in the temporary folder.
    ''' </summary>
    Public Sub EliminaFileTemporanei()
        For Each NomeFile As String In IO.Directory.GetFiles(NomeCartellaTemporanea)
            If IO.Path.GetFileName(NomeFile).ToLower.StartsWith("crealibro_") Then
                Try
                    IO.File.Delete(NomeFile)
                Catch ex As Exception
                End Try
            End If
        Next
        NumeroUndo = 0
    End Sub

    ''' <summary>
    ''' Splits a Win32 colour (red in the low byte) into ColoreRosso, ColoreVerde and ColoreBlu.
    ''' </summary>
    Public Sub ConvertiColoreInRGB(ByVal Colore As Integer)
        ColoreRosso = Colore And &HFF
        ColoreVerde = (Colore >> 8) And &HFF
        ColoreBlu = (Colore >> 16) And &HFF
    End Sub

End Module
