' Stand-in for gCursorLib's gCursor: a component that draws a drag cursor (a text box and an image
' box, with shadows, transparency and an effect mark) into a bitmap and makes a Cursor of it.
Public Class gCursor
    Inherits System.ComponentModel.Component

    ' The two controls spell some members differently; such pairs share one value.
    Public Enum eEffect
        None = 0
        No = 0
        ''' <summary>A "+" mark at the bottom right corner.</summary>
        Copy
        ''' <summary>A wide soft border around the boxes.</summary>
        Glow
    End Enum
    Public Enum eScrolling
        None = 0
        No = 0
    End Enum
    ''' <summary>The text box is made to fit the text in width and height.</summary>
    Public Enum eTextAutoFit
        Both = 0
        All = 0
    End Enum
    Public Enum eTextFade
        None = 0
        Solid = 0
    End Enum
    Public Enum eType
        ''' <summary>The text box, and the image box when gShowImageBox is set.</summary>
        [Default]
        ''' <summary>The text box only.</summary>
        Text
    End Enum

    Private m_Cursor As Cursor

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        Container.Add(Me)
    End Sub

    Public Property gBlackBitBack As Boolean
    Public Property gBoxShadow As Boolean = True
    Public Property gCursorImage As Bitmap
    Public Property gEffect As eEffect
    Public Property gFont As Font = Control.DefaultFont
    Public Property gHotSpot As ContentAlignment = ContentAlignment.MiddleCenter
    ' Transparencies in percent: image box, image, text box, text.
    Public Property gIBTransp As Integer
    Public Property gITransp As Integer
    Public Property gTBTransp As Integer
    Public Property gTTransp As Integer
    Public Property gImage As Bitmap
    Public Property gImageBorderColor As Color = Color.Black
    Public Property gImageBox As Size = New Size(75, 56)
    Public Property gImageBoxColor As Color = Color.White
    Public Property gScrolling As eScrolling
    Public Property gShowImageBox As Boolean
    Public Property gShowTextBox As Boolean = True
    Public Property gText As String = ""
    Public Property gTextAlignment As ContentAlignment = ContentAlignment.MiddleCenter
    Public Property gTextAutoFit As eTextAutoFit
    Public Property gTextBorderColor As Color = Color.Black
    ''' <summary>Its width is where a multiline text wraps.</summary>
    Public Property gTextBox As Size = New Size(100, 30)
    Public Property gTextBoxColor As Color = Color.White
    Public Property gTextColor As Color = Color.Black
    Public Property gTextFade As eTextFade
    Public Property gTextMultiline As Boolean
    Public Property gTextShadow As Boolean
    Public Property gTextShadowColor As Color = Color.Black
    Public Property gTextShadower As New TextShadower
    Public Property gType As eType

    ''' <summary>A new cursor drawn from the current settings.</summary>
    Public ReadOnly Property gCursor As Cursor
        Get
            Return MakeCursor(True)
        End Get
    End Property

    ''' <summary>Draws gCursorImage anew when Redraw is set (or there is none), and returns a cursor of
    ''' it; the cursor made before is disposed.</summary>
    Public Function MakeCursor(ByVal Redraw As Boolean) As Cursor
        If Redraw OrElse gCursorImage Is Nothing Then gCursorImage = Draw()
        Dim Vecchio As Cursor = m_Cursor
        m_Cursor = New Cursor(New MemoryStream(FileCur(gCursorImage, gHotSpot)))
        If Vecchio IsNot Nothing Then Vecchio.Dispose()
        Return m_Cursor
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso m_Cursor IsNot Nothing Then m_Cursor.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Shared Function Alpha(ByVal C As Color, ByVal Transp As Integer) As Color
        Return Color.FromArgb(255 * (100 - Transp) \ 100, C)
    End Function

    Private Function Draw() As Bitmap
        Const M As Integer = 6 ' room for the glow and the box shadow
        Dim Flags As StringFormatFlags = If(gTextMultiline, 0, StringFormatFlags.NoWrap)
        Dim Pad As Padding = gTextShadower.Padding
        Dim Ombra As Single = If(gTextShadow, Math.Max(Math.Abs(gTextShadower.Offset.X), Math.Abs(gTextShadower.Offset.Y)) + gTextShadower.Blur, 0)
        Dim Misura As SizeF
        Using B As New Bitmap(1, 1), G As Graphics = Graphics.FromImage(B), Fmt As New StringFormat(Flags)
            Misura = G.MeasureString(gText, gFont, If(gTextMultiline, gTextBox.Width, 4096), Fmt)
        End Using
        Dim TB As New Size(CInt(Math.Ceiling(Misura.Width + Ombra)) + Pad.Horizontal + 8, CInt(Math.Ceiling(Misura.Height + Ombra)) + Pad.Vertical + 4)
        Dim ConImmagine As Boolean = gType <> eType.Text AndAlso gShowImageBox AndAlso gImage IsNot Nothing
        Dim IB As Size = If(ConImmagine, gImageBox, Size.Empty)
        Dim Interno As Integer = Math.Max(TB.Width, IB.Width)
        ' A cursor file keeps each side in one byte, so the bitmap is at most 256 square; Mono's
        ' cursors need a width that is a multiple of 8.
        Dim Bmp As New Bitmap(Math.Min(((Interno + 2 * M + 7) \ 8) * 8, 256), Math.Min(TB.Height + IB.Height + If(ConImmagine, 4, 0) + 2 * M, 256), PixelFormat.Format32bppArgb)
        Using G As Graphics = Graphics.FromImage(Bmp)
            G.Clear(If(gBlackBitBack, Color.FromArgb(0, 0, 0, 0), Color.Transparent))
            G.SmoothingMode = SmoothingMode.AntiAlias
            Dim RI As New Rectangle(M + (Interno - IB.Width) \ 2, M, IB.Width, IB.Height)
            Dim RT As New Rectangle(M + (Interno - TB.Width) \ 2, M + IB.Height + If(ConImmagine, 4, 0), TB.Width, TB.Height)
            If ConImmagine Then
                Scatola(G, RI, gImageBoxColor, gImageBorderColor, gIBTransp)
                Dim Scala As Single = Math.Min((RI.Width - 4) / gImage.Width, (RI.Height - 4) / gImage.Height)
                Dim W As Integer = CInt(gImage.Width * Scala), H As Integer = CInt(gImage.Height * Scala)
                Using Att As New ImageAttributes
                    Att.SetColorMatrix(New ColorMatrix With {.Matrix33 = (100 - gITransp) / 100})
                    G.DrawImage(gImage, New Rectangle(RI.X + (RI.Width - W) \ 2, RI.Y + (RI.Height - H) \ 2, W, H), 0, 0, gImage.Width, gImage.Height, GraphicsUnit.Pixel, Att)
                End Using
            End If
            If gShowTextBox Then Scatola(G, RT, gTextBoxColor, gTextBorderColor, gTBTransp)
            With gTextShadower
                .Text = gText
                .Font = gFont
                .Alignment = gTextAlignment
                .TextColor = Alpha(gTextColor, gTTransp)
                .ShadowColor = gTextShadowColor
                .Draw(G, New RectangleF(RT.X + 4, RT.Y + 2, RT.Width - 8, RT.Height - 4), gTextShadow, Flags)
            End With
            If gEffect = eEffect.Copy Then
                Dim R As New Rectangle(Bmp.Width - 13, Bmp.Height - 13, 12, 12)
                G.FillRectangle(Brushes.White, R)
                G.DrawRectangle(Pens.Black, R)
                G.DrawLine(Pens.Black, R.X + 3, R.Y + 6, R.Right - 3, R.Y + 6)
                G.DrawLine(Pens.Black, R.X + 6, R.Y + 3, R.X + 6, R.Bottom - 3)
            End If
        End Using
        Return Bmp
    End Function

    ''' <summary>A box: its shadow, the glow of the effect, the fill and a one-pixel border.</summary>
    Private Sub Scatola(ByVal G As Graphics, ByVal R As Rectangle, ByVal Fondo As Color, ByVal Bordo As Color, ByVal Transp As Integer)
        If gBoxShadow Then
            Using B As New SolidBrush(Color.FromArgb(70, Color.Black))
                G.FillRectangle(B, New Rectangle(R.X + 3, R.Y + 3, R.Width, R.Height))
            End Using
        End If
        If gEffect = eEffect.Glow Then
            Using P As New Pen(Color.FromArgb(90, Bordo), 5)
                G.DrawRectangle(P, R)
            End Using
        End If
        Using B As New SolidBrush(Alpha(Fondo, Transp)), P As New Pen(Bordo)
            G.FillRectangle(B, R)
            G.DrawRectangle(P, R.X, R.Y, R.Width - 1, R.Height - 1)
        End Using
    End Sub

    ''' <summary>The bytes of a .cur file holding Bmp as 32-bit colour plus its AND mask, with the hot
    ''' spot at the HotSpot corner, edge middle or centre.</summary>
    Private Shared Function FileCur(ByVal Bmp As Bitmap, ByVal HotSpot As ContentAlignment) As Byte()
        Dim W As Integer = Bmp.Width, H As Integer = Bmp.Height, Maschera As Integer = ((W + 31) \ 32) * 4
        Dim Dati As Integer = (W * 4 + Maschera) * H
        Using MS As New MemoryStream, O As New BinaryWriter(MS)
            O.Write(0S) : O.Write(2S) : O.Write(1S)
            O.Write(CByte(W And 255)) : O.Write(CByte(H And 255)) : O.Write(0S)
            O.Write(CShort(TextShadower.Parte(HotSpot, False) * (W - 1) \ 2)) : O.Write(CShort(TextShadower.Parte(HotSpot, True) * (H - 1) \ 2))
            O.Write(40 + Dati) : O.Write(22)
            O.Write(40) : O.Write(W) : O.Write(H * 2) : O.Write(1S) : O.Write(32S) : O.Write(0) : O.Write(Dati) : O.Write(0L) : O.Write(0L)
            For Y As Integer = H - 1 To 0 Step -1
                For X As Integer = 0 To W - 1
                    O.Write(Bmp.GetPixel(X, Y).ToArgb())
                Next
            Next
            For Y As Integer = H - 1 To 0 Step -1
                Dim Riga(Maschera - 1) As Byte
                For X As Integer = 0 To W - 1
                    If Bmp.GetPixel(X, Y).A < 128 Then Riga(X \ 8) = Riga(X \ 8) Or CByte(&H80 >> (X Mod 8))
                Next
                O.Write(Riga)
            Next
            O.Flush()
            Return MS.ToArray()
        End Using
    End Function
End Class
