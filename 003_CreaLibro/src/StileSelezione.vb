''' <summary>
''' The character style of the text selected in the page text editor, kept so that it can be
''' applied again.
''' </summary>
Public Class StileSelezione
    Public ImpostazioniCompleteCaratteri As FontFamily
    Public taille As Single
    Public Grassetto As Boolean
    Public Corsivo As Boolean
    Public Sottolineato As Boolean
    Public barre As Boolean
    Public couleur As Color
    Public couleur_fond As Color
End Class
