' Stand-in for the ImageKit 7 thumbnail control (AxIMAGEKIT7THUMBLib.AxImageKitThumb): a plain
' WinForms control drawn with System.Drawing showing a folder's pictures in a grid of RowCount x
' ColCount cells, with selection by mouse, SelectImage and arrow keys, and its load, select and key
' events.

Namespace Global.AxIMAGEKIT7THUMBLib

    Public Class _IImageKitThumbEvents_EndLoadFileEvent
        Inherits EventArgs
        Public maxImage As Integer
        Public Sub New(maxImage As Integer)
            Me.maxImage = maxImage
        End Sub
    End Class

    Public Class _IImageKitThumbEvents_SelectFileEvent
        Inherits EventArgs
        Public imageNumber As Integer
        Public Sub New(imageNumber As Integer)
            Me.imageNumber = imageNumber
        End Sub
    End Class

    Public Class _IImageKitThumbEvents_KeyDownEvent
        Inherits EventArgs
        Public keyCode As Short, shift As Short
        Public Sub New(keyCode As Short, shift As Short)
            Me.keyCode = keyCode : Me.shift = shift
        End Sub
    End Class

    Public Class _IImageKitThumbEvents_KeyUpEvent
        Inherits EventArgs
        Public keyCode As Short, shift As Short
        Public Sub New(keyCode As Short, shift As Short)
            Me.keyCode = keyCode : Me.shift = shift
        End Sub
    End Class

    ''' <summary>Images are numbered from 1. The grid shows the page of cells holding the
    ''' selection; BackColor shows between the cells, ForeColorDown behind the selected one.</summary>
    Public Class AxImageKitThumb
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly Names As New List(Of String), Thumbs As New List(Of Bitmap)
        Private Sel As Integer

        ''' <summary>
        ''' OcxState is only stored here and never read. On a control built on AxHost, setting
        ''' OcxState loads the saved ActiveX state into the control.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public Property FilePath As String = ""
        Public Property RowCount As Integer = 3
        Public Property ColCount As Integer = 3
        Public Property ForeColorUp As Color = Color.White
        Public Property ForeColorDown As Color = Color.SteelBlue
        Public Property GapSize As Integer = 2
        Public Property EdgeSize As Integer = 2
        Public Property EnableArrowKeys As Boolean
        Public Property MouseCursorType As Integer
        Public Property MouseCursorFile As String = ""
        Public Event EndLoadFile(sender As Object, e As _IImageKitThumbEvents_EndLoadFileEvent)
        Public Event SelectFile(sender As Object, e As _IImageKitThumbEvents_SelectFileEvent)
        Public Event KeyDownEvent(sender As Object, e As _IImageKitThumbEvents_KeyDownEvent)
        Public Event KeyUpEvent(sender As Object, e As _IImageKitThumbEvents_KeyUpEvent)

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Loads the pictures of FilePath in name order, then raises EndLoadFile with their count.</summary>
        Public Sub GetFiles()
            For Each t In Thumbs
                t.Dispose()
            Next
            Names.Clear() : Thumbs.Clear() : Sel = 0
            Dim files = Directory.GetFiles(FilePath)
            Array.Sort(files, StringComparer.OrdinalIgnoreCase)
            For Each f In files
                If Array.IndexOf({".png", ".jpg", ".jpeg", ".bmp", ".gif", ".tif", ".tiff"}, Path.GetExtension(f).ToLowerInvariant()) < 0 Then Continue For
                Try
                    Using s As New FileStream(f, FileMode.Open, FileAccess.Read), i = Image.FromStream(s)
                        Thumbs.Add(New Bitmap(i))
                    End Using
                    Names.Add(f.Substring(Math.Max(f.LastIndexOf("\"c), f.LastIndexOf("/"c)) + 1))
                Catch ex As Exception
                End Try
            Next
            Invalidate()
            RaiseEvent EndLoadFile(Me, New _IImageKitThumbEvents_EndLoadFileEvent(Names.Count))
        End Sub

        Public Sub Display()
            Refresh()
        End Sub

        ''' <summary>The selected picture's file name, without folder.</summary>
        Public ReadOnly Property FileName As String
            Get
                Return If(Sel > 0, Names(Sel - 1), "")
            End Get
        End Property

        Public Sub SelectImage(Number As Integer)
            If Number < 1 OrElse Number > Names.Count Then Return
            Sel = Number
            Invalidate()
            RaiseEvent SelectFile(Me, New _IImageKitThumbEvents_SelectFileEvent(Number))
        End Sub

        Private ReadOnly Property PerPage As Integer
            Get
                Return Math.Max(1, RowCount) * Math.Max(1, ColCount)
            End Get
        End Property

        Private ReadOnly Property First As Integer
            Get
                Return If(Sel > 0, (Sel - 1) \ PerPage * PerPage, 0)
            End Get
        End Property

        Private Function Cell(k As Integer) As Rectangle
            Dim cols = Math.Max(1, ColCount), rows = Math.Max(1, RowCount)
            Dim w = (Width - 2 * EdgeSize - (cols - 1) * GapSize) / cols, h = (Height - 2 * EdgeSize - (rows - 1) * GapSize) / rows
            Return New Rectangle(CInt(EdgeSize + (k Mod cols) * (w + GapSize)), CInt(EdgeSize + (k \ cols) * (h + GapSize)), CInt(w), CInt(h))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For k = 0 To PerPage - 1
                Dim r = Cell(k), n = First + k
                Using br As New SolidBrush(If(n + 1 = Sel, ForeColorDown, ForeColorUp))
                    e.Graphics.FillRectangle(br, r)
                End Using
                If n < Thumbs.Count AndAlso r.Width > 8 AndAlso r.Height > 8 Then
                    Dim t = Thumbs(n), z = Math.Min((r.Width - 8) / t.Width, (r.Height - 8) / t.Height)
                    Dim w = CInt(t.Width * z), h = CInt(t.Height * z)
                    e.Graphics.DrawImage(t, r.X + (r.Width - w) \ 2, r.Y + (r.Height - h) \ 2, w, h)
                End If
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            For k = 0 To PerPage - 1
                If Cell(k).Contains(e.Location) Then SelectImage(First + k + 1)
            Next
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Return (keyData And Keys.KeyCode) <> Keys.Tab
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            RaiseEvent KeyDownEvent(Me, New _IImageKitThumbEvents_KeyDownEvent(CShort(e.KeyCode), CShort(CInt(e.Modifiers) >> 16)))
            If Not EnableArrowKeys OrElse Names.Count = 0 Then Return
            Dim cols = Math.Max(1, ColCount), n = Sel
            Select Case e.KeyCode
                Case Keys.Left : n -= 1
                Case Keys.Right : n += 1
                Case Keys.Up : n -= cols
                Case Keys.Down : n += cols
                Case Else : Return
            End Select
            n = Math.Max(1, Math.Min(Names.Count, n))
            If n <> Sel Then SelectImage(n)
        End Sub

        Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            RaiseEvent KeyUpEvent(Me, New _IImageKitThumbEvents_KeyUpEvent(CShort(e.KeyCode), CShort(CInt(e.Modifiers) >> 16)))
        End Sub
    End Class
End Namespace
