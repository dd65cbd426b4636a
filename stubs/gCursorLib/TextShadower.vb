' Stand-in for gCursorLib's TextShadower: the text settings of a drag cursor, drawn as a text with a
' soft drop shadow.
Public Class TextShadower
    Public Property Alignment As ContentAlignment = ContentAlignment.MiddleCenter
    Public Property Blur As Single = 2
    Public Property Font As Font = Control.DefaultFont
    Public Property Offset As PointF = New PointF(2, 2)
    Public Property Padding As Padding
    Public Property ShadowColor As Color = Color.Black
    ''' <summary>Shadow transparency, 0 (opaque) to 255 (invisible).</summary>
    Public Property ShadowTransp As Integer = 128
    Public Property Text As String = ""
    Public Property TextColor As Color = Color.Black

    ''' <summary>Sets both shadow offsets to XY.</summary>
    Public Sub OffsetXY(ByVal XY As Single)
        Offset = New PointF(XY, XY)
    End Sub

    ''' <summary>The StringAlignment of one axis of a ContentAlignment: its bit number holds the
    ''' column (Mod 4) and the row (\ 4), each Near, Center or Far.</summary>
    Friend Shared Function Parte(ByVal A As ContentAlignment, ByVal Verticale As Boolean) As StringAlignment
        Dim Bit As Integer = CInt(Math.Log(A, 2))
        Return If(Verticale, Bit \ 4, Bit Mod 4)
    End Function

    ''' <summary>Draws the text in Box less Padding; with Shadow, first the shadow, moved by Offset and
    ''' spread over a square of side 2 * Blur.</summary>
    Friend Sub Draw(ByVal G As Graphics, ByVal Box As RectangleF, ByVal Shadow As Boolean, ByVal Flags As StringFormatFlags)
        Using Fmt As New StringFormat(Flags)
            Fmt.Alignment = Parte(Alignment, False)
            Fmt.LineAlignment = Parte(Alignment, True)
            Box = New RectangleF(Box.X + Padding.Left, Box.Y + Padding.Top, Box.Width - Padding.Horizontal, Box.Height - Padding.Vertical)
            G.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            If Shadow Then
                Dim Passi As Integer = CInt(Math.Ceiling(Blur)) * 2 + 1
                ' Each pass takes the alpha that makes all the passes together, where they overlap, as opaque as
                ' ShadowTransp asks.
                Using B As New SolidBrush(Color.FromArgb(CInt(255 * (1 - (ShadowTransp / 255) ^ (1 / (Passi * Passi)))), ShadowColor))
                    For I As Integer = 0 To Passi * Passi - 1
                        Dim DX As Single = If(Passi = 1, 0, Blur * (2 * (I Mod Passi) / (Passi - 1) - 1))
                        Dim DY As Single = If(Passi = 1, 0, Blur * (2 * (I \ Passi) / (Passi - 1) - 1))
                        G.DrawString(Text, Font, B, New RectangleF(Box.X + Offset.X + DX, Box.Y + Offset.Y + DY, Box.Width, Box.Height), Fmt)
                    Next
                End Using
            End If
            Using B As New SolidBrush(TextColor)
                G.DrawString(Text, Font, B, Box, Fmt)
            End Using
        End Using
    End Sub
End Class
