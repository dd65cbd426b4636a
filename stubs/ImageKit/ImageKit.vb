' Stand-in for the ImageKit 7 image control (AxIMAGEKIT7Lib.AxImageKit) and its constants
' (IMAGEKIT7Lib): a plain WinForms control drawn with System.Drawing that keeps images by handle,
' loads and saves them (files, byte arrays; JPEG, PNG, TIFF), shows them, lays one over another
' and lets the mouse edit the current image with the tool that Edit.Action selects.

Namespace Global.IMAGEKIT7Lib

    Public Enum LoadFileConstants
        FILE_LOAD_NORMAL = 0
        ikLoadNormal = 0
    End Enum

    Public Enum DispModeConstants
        DISP_DISPLAY = 2
    End Enum

    ''' <summary>The low byte is the format, used when the file name's extension names none;
    ''' the higher bits are flags.</summary>
    Public Enum SaveFileConstants
        FILE_SAVE_JPEG = 2
        FILE_SAVE_TIFF_GROUP4 = 7
        FILE_SAVE_PNG = 12
        ikCreateDirectory = &H100
        ikSaveThumbnail = &H200
    End Enum

    Public Enum AppearanceConstants
        APP_PLAIN_8_BIT_COLORS = 1
    End Enum

    Public Enum EditToolBarModeConstants
        EditToolBarModeSimpleNoUseEdittext = 1
    End Enum

    ''' <summary>Pen and eraser sizes are indexes 0 to 4 into Edit.PenSize1 to PenSize5.</summary>
    Public Enum PenSizeConstants
        PenSizeNormal = 2
    End Enum

    Public Enum EraserSizeConstants
        EraserSizeNormal = 2
    End Enum

    Public Enum SelEditFuncConstants
        ikEditNone = 0
        ikEditPaintFree = 1
        ikEditSelectRectangle = 2
        ikEditSelectLasso = 3
        ikEditPaintLine = 4
        ikEditPaintCurve = 5
        ikEditPaintRectangle = 6
        ikEditPaintEllipse = 7
        ikEditPaintFill = 8
        ikEditErase = 9
        ikEditText = 10
        ikEditFont = 11
        ikEditPickupColor = 12
    End Enum

    Public Class ImageKitLayer
        Public Property ImageHandle As Integer
    End Class

    Public Class ImageKitFile
        Private ReadOnly Owner As AxImageKit
        Private Mem As Byte()
        Friend Sub New(Owner As AxImageKit)
            Me.Owner = Owner
        End Sub

        Public Property FileName As String = ""

        Public Function LoadFile(Optional Mode As Integer = 0) As Boolean
            Try
                Using s As New FileStream(FileName, FileMode.Open, FileAccess.Read)
                    Owner.SetImage(Decode(s))
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Keeps the bytes for LoadFileMem.</summary>
        Public Sub LoadFromStream(Data As Byte())
            Mem = Data
        End Sub

        Public Function LoadFileMem(Optional Mode As Integer = 0) As Boolean
            Try
                Using s As New MemoryStream(Mem)
                    Owner.SetImage(Decode(s))
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function SaveFile(Type As Integer, Optional Param As Integer = 0) As Boolean
            Try
                If (Type And SaveFileConstants.ikCreateDirectory) <> 0 Then
                    Dim i = Math.Max(FileName.LastIndexOf("\"c), FileName.LastIndexOf("/"c))
                    If i > 0 Then Directory.CreateDirectory(FileName.Substring(0, i))
                End If
                If Owner.Picture Is Nothing Then Return False
                Using s As New FileStream(FileName, FileMode.Create)
                    Encode(s, Type, FileName)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Encodes the current image into the bytes that SaveToStream returns.</summary>
        Public Function SaveFileMem(Type As Integer, Optional Param As Integer = 0) As Boolean
            If Owner.Picture Is Nothing Then Return False
            Using s As New MemoryStream()
                Encode(s, Type, "")
                Mem = s.ToArray()
            End Using
            Return True
        End Function

        Public Function SaveToStream() As Byte()
            Return Mem
        End Function

        Friend Shared Function Decode(s As Stream) As Bitmap
            Using i = Image.FromStream(s)
                Return New Bitmap(i)
            End Using
        End Function

        Private Sub Encode(s As Stream, Type As Integer, Name As String)
            Dim f As ImageFormat
            Select Case Path.GetExtension(Name).ToLowerInvariant()
                Case ".jpg", ".jpeg" : f = ImageFormat.Jpeg
                Case ".png" : f = ImageFormat.Png
                Case ".tif", ".tiff" : f = ImageFormat.Tiff
                Case ".bmp" : f = ImageFormat.Bmp
                Case Else
                    Select Case Type And &HFF
                        Case SaveFileConstants.FILE_SAVE_JPEG : f = ImageFormat.Jpeg
                        Case SaveFileConstants.FILE_SAVE_TIFF_GROUP4 : f = ImageFormat.Tiff
                        Case Else : f = ImageFormat.Png
                    End Select
            End Select
            Owner.Picture.Save(s, f)
        End Sub
    End Class

    Public Class ImageKitEffect
        Private ReadOnly Owner As AxImageKit
        Friend Sub New(Owner As AxImageKit)
            Me.Owner = Owner
        End Sub

        ''' <summary>Draws the image LayerHandle over a copy of BaseHandle at X, Y with Opacity
        ''' (0 to 255), leaving out the colour KeyR, KeyG, KeyB when Transparent; the result
        ''' becomes the current image.</summary>
        Public Function LayerImage(BaseHandle As Integer, LayerHandle As Integer, Opacity As Integer, Transparent As Boolean,
                                   KeyB As Integer, KeyG As Integer, KeyR As Integer, R2 As Integer, G2 As Integer, B2 As Integer,
                                   X As Integer, Y As Integer, Flag As Boolean) As Boolean
            Dim b = AxImageKit.ImageOf(BaseHandle), l = AxImageKit.ImageOf(LayerHandle)
            If b Is Nothing OrElse l Is Nothing Then Return False
            Dim r As New Bitmap(b)
            Using top As New Bitmap(l), g = Graphics.FromImage(r), a As New ImageAttributes()
                If Transparent Then top.MakeTransparent(Color.FromArgb(KeyR, KeyG, KeyB))
                a.SetColorMatrix(New ColorMatrix() With {.Matrix33 = Opacity / 255.0F})
                g.DrawImage(top, New Rectangle(X, Y, top.Width, top.Height), 0, 0, top.Width, top.Height, GraphicsUnit.Pixel, a)
            End Using
            Owner.SetImage(r)
            Return True
        End Function
    End Class

    Public Class ImageKitEdit
        Private ReadOnly Owner As AxImageKit
        Private mAction As Integer
        Friend Sub New(Owner As AxImageKit)
            Me.Owner = Owner
        End Sub

        Public Property PenSize As Integer = PenSizeConstants.PenSizeNormal
        Public Property EraserSize As Integer = EraserSizeConstants.EraserSizeNormal
        Public Property PenSize1 As Integer = 1
        Public Property PenSize2 As Integer = 3
        Public Property PenSize3 As Integer = 5
        Public Property PenSize4 As Integer = 7
        Public Property PenSize5 As Integer = 10
        ''' <summary>Win32 colour values (red in the low byte).</summary>
        Public Property ForeColor As Integer
        Public Property BackColor As Integer = &HFFFFFF
        Public Property Text As String = ""
        Public Property EditEnable As Boolean
        Public Property EnableEditPopupMenu As Boolean
        Public Property UndoRasterCountMax As Integer
        ' The toolbar is never shown: its place and mode are only kept.
        Public Property ToolBarCloseBox As Boolean
        Public Property ToolBarLeft As Integer
        Public Property ToolBarTop As Integer
        Public Property ToolBarMode As Integer

        Public Sub ShowToolBar(Mode As Integer)
            ToolBarMode = Mode
        End Sub

        ''' <summary>The tool the mouse applies (SelEditFuncConstants); ikEditFont asks the text font.</summary>
        Public Property Action As Integer
            Get
                Return mAction
            End Get
            Set(value As Integer)
                Owner.EndTool()
                mAction = value
                If value = SelEditFuncConstants.ikEditFont Then
                    Using d As New FontDialog With {.Font = Owner.Font}
                        If d.ShowDialog() = DialogResult.OK Then Owner.Font = d.Font
                    End Using
                End If
            End Set
        End Property

        ''' <summary>Commits the text being typed.</summary>
        Public Sub Modify()
            Owner.CommitText()
        End Sub

        Friend ReadOnly Property PenWidth As Integer
            Get
                Return {PenSize1, PenSize2, PenSize3, PenSize4, PenSize5}(Math.Max(0, Math.Min(4, PenSize)))
            End Get
        End Property
    End Class
End Namespace

Namespace Global.AxIMAGEKIT7Lib

    Public Class _IImageKitEvents_MouseUpEvent
        Inherits EventArgs
        Public button As Short, shift As Short, x As Integer, y As Integer
        Public Sub New(button As Short, shift As Short, x As Integer, y As Integer)
            Me.button = button : Me.shift = shift : Me.x = x : Me.y = y
        End Sub
    End Class

    ''' <summary>Shows the current image at its size from the top left corner, so control and image
    ''' coordinates are the same.</summary>
    Public Class AxImageKit
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Images As New Dictionary(Of Integer, Bitmap)
        Private Shared LastHandle As Integer
        Private mHandle As Integer, mGrid As Integer
        Private ReadOnly Layers As New Dictionary(Of Integer, ImageKitLayer)
        Private Down As MouseButtons, Start As Point, Last As Point, Before As Bitmap, CurveEnds As Point(), Typing As TextBox

        Public ReadOnly Property File As New ImageKitFile(Me)
        Public ReadOnly Property Edit As New ImageKitEdit(Me)
        Public ReadOnly Property Effect As New ImageKitEffect(Me)
        ''' <summary>
        ''' Only kept: the real wrapper, an AxHost, applies this designer-saved state to the ActiveX
        ''' control, while here it changes nothing.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public Property BorderVisible As Boolean
        Public Property Appearance As Integer
        Public Property GridSpace As Integer = 25
        Public Event MouseUpEvent(sender As Object, e As _IImageKitEvents_MouseUpEvent)

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Non-zero draws grid lines GridSpace pixels apart over the image.</summary>
        Public Property Grid As Integer
            Get
                Return mGrid
            End Get
            Set(value As Integer)
                mGrid = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The current image's handle; 0 for none.</summary>
        Public Property ImageHandle As Integer
            Get
                Return mHandle
            End Get
            Set(value As Integer)
                mHandle = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property Layer(Index As Integer) As ImageKitLayer
            Get
                If Not Layers.ContainsKey(Index) Then Layers(Index) = New ImageKitLayer()
                Return Layers(Index)
            End Get
        End Property

        ''' <summary>1 for a full colour image, 0 when none is loaded.</summary>
        Public ReadOnly Property ImageKind As Integer
            Get
                Return If(Picture Is Nothing, 0, 1)
            End Get
        End Property

        Friend Shared Function ImageOf(Handle As Integer) As Bitmap
            Dim b As Bitmap = Nothing
            Images.TryGetValue(Handle, b)
            Return b
        End Function

        Friend ReadOnly Property Picture As Bitmap
            Get
                Return ImageOf(mHandle)
            End Get
        End Property

        Private Shared Function Keep(b As Bitmap) As Integer
            LastHandle += 1
            Images(LastHandle) = b
            Return LastHandle
        End Function

        ''' <summary>Puts b in place of the current image, under a new handle when there is none.</summary>
        Friend Sub SetImage(b As Bitmap)
            EndTool()
            If Images.ContainsKey(mHandle) Then
                Images(mHandle).Dispose()
                Images(mHandle) = b
            Else
                mHandle = Keep(b)
            End If
            Invalidate()
        End Sub

        Public Function CopyImage(Handle As Integer) As Integer
            Dim b = ImageOf(Handle)
            Return If(b Is Nothing, 0, Keep(New Bitmap(b)))
        End Function

        Public Function FreeMemory(Handle As Integer) As Boolean
            Dim b = ImageOf(Handle)
            If b Is Nothing Then Return False
            b.Dispose()
            Images.Remove(Handle)
            If Handle = mHandle Then mHandle = 0
            Invalidate()
            Return True
        End Function

        Public Sub Display(Optional Mode As Integer = 0)
            Refresh()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim b = Picture
            If b IsNot Nothing Then e.Graphics.DrawImage(b, New Rectangle(0, 0, b.Width, b.Height))
            If mGrid <> 0 AndAlso GridSpace > 0 Then
                For x = GridSpace To Width Step GridSpace
                    e.Graphics.DrawLine(Pens.Gray, x, 0, x, Height)
                Next
                For y = GridSpace To Height Step GridSpace
                    e.Graphics.DrawLine(Pens.Gray, 0, y, Width, y)
                Next
            End If
            If BorderVisible Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.Black, ButtonBorderStyle.Solid)
        End Sub

        Private Function Ink(Button As MouseButtons) As Color
            Return ColorTranslator.FromWin32(If(Button = MouseButtons.Right OrElse Edit.Action = SelEditFuncConstants.ikEditErase, Edit.BackColor, Edit.ForeColor))
        End Function

        Private Function NewPen() As Pen
            Dim w = If(Edit.Action = SelEditFuncConstants.ikEditErase, (Math.Max(0, Edit.EraserSize) + 1) * 5, Edit.PenWidth)
            Return New Pen(Ink(Down), w) With {.StartCap = LineCap.Round, .EndCap = LineCap.Round, .LineJoin = LineJoin.Round}
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim b = Picture
            If b Is Nothing OrElse Not Edit.EditEnable Then Return
            Down = e.Button : Start = e.Location : Last = e.Location
            Select Case Edit.Action
                Case SelEditFuncConstants.ikEditPaintFree, SelEditFuncConstants.ikEditErase
                    Stroke(e.Location)
                Case SelEditFuncConstants.ikEditPaintLine, SelEditFuncConstants.ikEditPaintRectangle, SelEditFuncConstants.ikEditPaintEllipse
                    Before = New Bitmap(b)
                Case SelEditFuncConstants.ikEditPaintCurve
                    ' The first drag lays a line, the second bends it through the pointer.
                    If CurveEnds Is Nothing Then Before = New Bitmap(b)
                Case SelEditFuncConstants.ikEditPaintFill
                    FloodFill(b, e.Location, Ink(e.Button))
                Case SelEditFuncConstants.ikEditPickupColor
                    If e.X >= 0 AndAlso e.Y >= 0 AndAlso e.X < b.Width AndAlso e.Y < b.Height Then
                        Dim c = ColorTranslator.ToWin32(b.GetPixel(e.X, e.Y))
                        If e.Button = MouseButtons.Right Then Edit.BackColor = c Else Edit.ForeColor = c
                    End If
                Case SelEditFuncConstants.ikEditText
                    StartText(e.Location)
            End Select
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If Down = MouseButtons.None OrElse Picture Is Nothing Then Return
            If Edit.Action = SelEditFuncConstants.ikEditPaintFree OrElse Edit.Action = SelEditFuncConstants.ikEditErase Then Stroke(e.Location) Else Shape(e.Location)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If Down <> MouseButtons.None AndAlso Picture IsNot Nothing Then
                Select Case Edit.Action
                    Case SelEditFuncConstants.ikEditPaintFree, SelEditFuncConstants.ikEditErase
                        Stroke(e.Location)
                    Case SelEditFuncConstants.ikEditPaintLine, SelEditFuncConstants.ikEditPaintRectangle, SelEditFuncConstants.ikEditPaintEllipse
                        Shape(e.Location)
                        EndTool()
                    Case SelEditFuncConstants.ikEditPaintCurve
                        Shape(e.Location)
                        If CurveEnds Is Nothing Then CurveEnds = {Start, e.Location} Else EndTool()
                End Select
            End If
            Down = MouseButtons.None
            Invalidate()
            RaiseEvent MouseUpEvent(Me, New _IImageKitEvents_MouseUpEvent(CShort(If(e.Button = MouseButtons.Right, 2, If(e.Button = MouseButtons.Middle, 4, 1))), CShort(CInt(ModifierKeys) >> 16), e.X, e.Y))
        End Sub

        Private Sub Stroke(p As Point)
            Using g = Graphics.FromImage(Picture), pen = NewPen()
                If p = Last Then
                    Using br As New SolidBrush(pen.Color)
                        g.FillEllipse(br, p.X - pen.Width / 2, p.Y - pen.Width / 2, pen.Width, pen.Width)
                    End Using
                Else
                    g.DrawLine(pen, Last, p)
                End If
            End Using
            Last = p
        End Sub

        ''' <summary>Redraws the shape from the press point to p over the image as it was before.</summary>
        Private Sub Shape(p As Point)
            If Before Is Nothing Then Return
            Using g = Graphics.FromImage(Picture), pen = NewPen()
                g.CompositingMode = CompositingMode.SourceCopy
                g.DrawImage(Before, New Rectangle(0, 0, Before.Width, Before.Height))
                g.CompositingMode = CompositingMode.SourceOver
                Dim r As New Rectangle(Math.Min(Start.X, p.X), Math.Min(Start.Y, p.Y), Math.Abs(p.X - Start.X), Math.Abs(p.Y - Start.Y))
                Select Case Edit.Action
                    Case SelEditFuncConstants.ikEditPaintRectangle : g.DrawRectangle(pen, r)
                    Case SelEditFuncConstants.ikEditPaintEllipse : g.DrawEllipse(pen, r)
                    Case Else
                        If CurveEnds Is Nothing Then g.DrawLine(pen, Start, p) Else g.DrawCurve(pen, {CurveEnds(0), p, CurveEnds(1)})
                End Select
            End Using
        End Sub

        ''' <summary>Fills the area of like colour around p (each channel near the one at p).</summary>
        Private Shared Sub FloodFill(b As Bitmap, p As Point, c As Color)
            If p.X < 0 OrElse p.Y < 0 OrElse p.X >= b.Width OrElse p.Y >= b.Height Then Return
            Dim w = b.Width
            Dim d = b.LockBits(New Rectangle(0, 0, w, b.Height), ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
            Dim px(w * b.Height - 1) As Integer, seen(px.Length - 1) As Boolean
            Runtime.InteropServices.Marshal.Copy(d.Scan0, px, 0, px.Length)
            Dim old = Color.FromArgb(px(p.Y * w + p.X)), todo As New Stack(Of Integer)
            todo.Push(p.Y * w + p.X)
            While todo.Count > 0
                Dim i = todo.Pop()
                If seen(i) Then Continue While
                seen(i) = True
                Dim q = Color.FromArgb(px(i))
                If Math.Abs(CInt(q.R) - old.R) + Math.Abs(CInt(q.G) - old.G) + Math.Abs(CInt(q.B) - old.B) > 48 Then Continue While
                px(i) = c.ToArgb()
                If i Mod w > 0 Then todo.Push(i - 1)
                If i Mod w < w - 1 Then todo.Push(i + 1)
                If i >= w Then todo.Push(i - w)
                If i + w < px.Length Then todo.Push(i + w)
            End While
            Runtime.InteropServices.Marshal.Copy(px, 0, d.Scan0, px.Length)
            b.UnlockBits(d)
        End Sub

        ''' <summary>Opens a box at p where the text is typed; Enter, Modify or the next tool lays it on the image.</summary>
        Private Sub StartText(p As Point)
            CommitText()
            Typing = New TextBox With {.Location = p, .Width = Math.Max(80, Width - p.X), .Font = Font, .ForeColor = Ink(MouseButtons.Left), .BorderStyle = BorderStyle.FixedSingle}
            AddHandler Typing.KeyDown, Sub(s, k)
                                           If k.KeyCode = Keys.Enter Then k.SuppressKeyPress = True : CommitText()
                                       End Sub
            Controls.Add(Typing)
            Typing.Focus()
        End Sub

        Friend Sub CommitText()
            If Typing Is Nothing Then Return
            Dim t = Typing
            Typing = Nothing
            If t.Text <> "" AndAlso Picture IsNot Nothing Then
                Using g = Graphics.FromImage(Picture), br As New SolidBrush(t.ForeColor)
                    g.DrawString(t.Text, t.Font, br, t.Location)
                End Using
                Edit.Text = t.Text
            End If
            Controls.Remove(t)
            t.Dispose()
            Invalidate()
        End Sub

        ''' <summary>Ends the tool in use: lays typed text, forgets a curve waiting to be bent.</summary>
        Friend Sub EndTool()
            CommitText()
            CurveEnds = Nothing
            If Before IsNot Nothing Then Before.Dispose()
            Before = Nothing
        End Sub
    End Class
End Namespace
