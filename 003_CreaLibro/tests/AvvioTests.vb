''' <summary>The start screen (FormAvvio) as the program opens it.</summary>
<Collection("Schermo")>
Public Class AvvioTests

    ''' <summary>Shows the start screen as the program does, answering its two first-start messages.</summary>
    Private Shared Function Avvia() As FormAvvio
        Rispondi(Premi(DialogResult.OK), Premi(DialogResult.OK))
        CreaLibro.My.MyProject.Forms.FormAvvio.Show()
        Assert.True(Attendi(Function() Aperta(Of FormAvvio)() IsNot Nothing))
        Pompa()
        Return Aperta(Of FormAvvio)()
    End Function

    <Fact>
    Public Sub LaPrimaAperturaCopiaArchivioEBiblioteca()
        SulloSchermo(Sub()
                         Avvia()
                         Assert.True(File.Exists(ModuloImpostazioni.NomeFileBiblioteca))
                         Assert.True(Directory.Exists(ModuloImpostazioni.NomeCartellaDataBaseLibriUtente))
                         Assert.Empty(DialoghiInattesi)
                     End Sub)
    End Sub
End Class
