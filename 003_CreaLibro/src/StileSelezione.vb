''' <summary>
''' The character style of the text selected in the page text editor, kept so that it can be
''' applied again.
''' </summary>
Public Class StileSelezione
    Public FamigliaCaratteri As FontFamily
    Public Dimensione As Single
    Public Grassetto As Boolean
    Public Corsivo As Boolean
    Public Sottolineato As Boolean
    Public Barrato As Boolean
    Public Colore As Color
    Public ColoreSfondo As Color
End Class
