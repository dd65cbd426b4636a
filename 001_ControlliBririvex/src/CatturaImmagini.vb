''' <summary>
''' A control that saves a region of the screen as a PNG file; the page editor places it over the
''' text to capture and reads its screen position.
''' </summary>
Public Class CatturaImmagini
    Inherits UserControl

    ''' <summary>
    ''' Copies the Larghezza by Altezza screen region whose top left corner is X, Y (screen
    ''' coordinates) and saves it as Nome &amp; ".png", scaled so that its longer side is LatoMassimo.
    ''' </summary>
    Public Sub CatturaImmagine(ByVal Nome As String, ByVal Altezza As Integer, ByVal Larghezza As Integer, ByVal LatoMassimo As Integer, ByVal X As Integer, ByVal Y As Integer)
        Dim Scala As Double = LatoMassimo / Math.Max(Altezza, Larghezza)
        Using Schermo As New Bitmap(Larghezza, Altezza)
            Using G As Graphics = Graphics.FromImage(Schermo)
                G.CopyFromScreen(X, Y, 0, 0, Schermo.Size)
            End Using
            Using Salvata As New Bitmap(Schermo, CInt(Larghezza * Scala), CInt(Altezza * Scala))
                Salvata.Save(Nome & ".png", Imaging.ImageFormat.Png)
            End Using
        End Using
    End Sub
End Class
