Imports System.IO.Compression

''' <summary>
''' A .libro archive: a zip file written or read through System.IO.Compression.
''' </summary>
Public Class ZipFile
    Private Archivio As ZipArchive
    Private LivelloCompressione As CompressionLevel = CompressionLevel.Optimal

    ''' <summary>Opens an existing archive for reading.</summary>
    Public Sub New(ByVal NomeFile As String)
        Archivio = New ZipArchive(IO.File.OpenRead(NomeFile), ZipArchiveMode.Read)
    End Sub

    ''' <summary>Creates an archive; a level above 0 compresses the files added.</summary>
    Public Sub New(ByVal NomeFile As String, ByVal Livello As Integer, ByVal Modo As IO.FileMode)
        Archivio = New ZipArchive(New IO.FileStream(NomeFile, Modo), ZipArchiveMode.Create)
        If Livello = 0 Then LivelloCompressione = CompressionLevel.NoCompression
    End Sub

    ''' <summary>Adds the file NomeFile under the name NomeNellArchivio.</summary>
    Public Sub Add(ByVal NomeFile As String, ByVal NomeNellArchivio As String)
        Using Origine As IO.Stream = IO.File.OpenRead(NomeFile), Destinazione As IO.Stream = Archivio.CreateEntry(NomeNellArchivio, LivelloCompressione).Open()
            Origine.CopyTo(Destinazione)
        End Using
    End Sub

    ''' <summary>Writes every file of the archive into Cartella, replacing files of the same name.</summary>
    Public Sub ExtractAll(ByVal Cartella As String)
        IO.Directory.CreateDirectory(Cartella)
        For Each Voce As ZipArchiveEntry In Archivio.Entries
            Using Origine As IO.Stream = Voce.Open(), Destinazione As IO.Stream = IO.File.Create(IO.Path.Combine(Cartella, Voce.Name))
                Origine.CopyTo(Destinazione)
            End Using
        Next
    End Sub

    Public Sub Close()
        Archivio.Dispose()
    End Sub
End Class
