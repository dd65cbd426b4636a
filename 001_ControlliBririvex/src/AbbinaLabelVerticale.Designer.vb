<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbbinaLabelVerticale
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione componenti
    'Può essere modificata in Progettazione componenti.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbbinaLabelVerticale))
        Dim TextShadower1 As gCursorLib.TextShadower = New gCursorLib.TextShadower
        Me.LabelMobile0 = New System.Windows.Forms.Label
        Me.GCursorLabel = New gCursorLib.gCursor(Me.components)
        Me.LabelMobile1 = New System.Windows.Forms.Label
        Me.LabelMobile2 = New System.Windows.Forms.Label
        Me.LabelMobile3 = New System.Windows.Forms.Label
        Me.LabelMobile4 = New System.Windows.Forms.Label
        Me.LabelMobile5 = New System.Windows.Forms.Label
        Me.LabelMobile6 = New System.Windows.Forms.Label
        Me.LabelMobile7 = New System.Windows.Forms.Label
        Me.LabelFerma7 = New System.Windows.Forms.Label
        Me.LabelFerma6 = New System.Windows.Forms.Label
        Me.LabelFerma5 = New System.Windows.Forms.Label
        Me.LabelFerma4 = New System.Windows.Forms.Label
        Me.LabelFerma3 = New System.Windows.Forms.Label
        Me.LabelFerma2 = New System.Windows.Forms.Label
        Me.LabelFerma1 = New System.Windows.Forms.Label
        Me.LabelFerma0 = New System.Windows.Forms.Label
        Me.TimerScansione = New System.Windows.Forms.Timer(Me.components)
        Me.LabelModelloFrase = New System.Windows.Forms.Label
        Me.LabelModelloParole = New System.Windows.Forms.Label
        Me.LabelModelloFontRidotto = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LabelMobile0
        '
        Me.LabelMobile0.BackColor = System.Drawing.Color.White
        Me.LabelMobile0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile0.Location = New System.Drawing.Point(14, 45)
        Me.LabelMobile0.Name = "LabelMobile0"
        Me.LabelMobile0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile0.Size = New System.Drawing.Size(210, 42)
        Me.LabelMobile0.TabIndex = 89
        Me.LabelMobile0.Text = " "
        Me.LabelMobile0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GCursorLabel
        '
        Me.GCursorLabel.gBlackBitBack = False
        Me.GCursorLabel.gBoxShadow = True
        Me.GCursorLabel.gCursorImage = CType(resources.GetObject("GCursorLabel.gCursorImage"), System.Drawing.Bitmap)
        Me.GCursorLabel.gEffect = gCursorLib.gCursor.eEffect.No
        Me.GCursorLabel.gFont = New System.Drawing.Font("Times New Roman", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GCursorLabel.gHotSpot = System.Drawing.ContentAlignment.MiddleCenter
        Me.GCursorLabel.gIBTransp = 80
        Me.GCursorLabel.gImage = CType(resources.GetObject("GCursorLabel.gImage"), System.Drawing.Bitmap)
        Me.GCursorLabel.gImageBorderColor = System.Drawing.Color.Black
        Me.GCursorLabel.gImageBox = New System.Drawing.Size(75, 56)
        Me.GCursorLabel.gImageBoxColor = System.Drawing.Color.White
        Me.GCursorLabel.gITransp = 0
        Me.GCursorLabel.gScrolling = gCursorLib.gCursor.eScrolling.No
        Me.GCursorLabel.gShowImageBox = False
        Me.GCursorLabel.gShowTextBox = True
        Me.GCursorLabel.gTBTransp = 80
        Me.GCursorLabel.gText = "Drag Me Over There"
        Me.GCursorLabel.gTextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.GCursorLabel.gTextAutoFit = gCursorLib.gCursor.eTextAutoFit.All
        Me.GCursorLabel.gTextBorderColor = System.Drawing.Color.Red
        Me.GCursorLabel.gTextBox = New System.Drawing.Size(100, 30)
        Me.GCursorLabel.gTextBoxColor = System.Drawing.Color.Blue
        Me.GCursorLabel.gTextColor = System.Drawing.Color.Blue
        Me.GCursorLabel.gTextFade = gCursorLib.gCursor.eTextFade.Solid
        Me.GCursorLabel.gTextMultiline = False
        Me.GCursorLabel.gTextShadow = True
        Me.GCursorLabel.gTextShadowColor = System.Drawing.Color.Black
        TextShadower1.Alignment = System.Drawing.ContentAlignment.TopCenter
        TextShadower1.Blur = 2.0!
        TextShadower1.Font = New System.Drawing.Font("Times New Roman", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextShadower1.Offset = CType(resources.GetObject("TextShadower1.Offset"), System.Drawing.PointF)
        TextShadower1.Padding = New System.Windows.Forms.Padding(0)
        TextShadower1.ShadowColor = System.Drawing.Color.Black
        TextShadower1.ShadowTransp = 128
        TextShadower1.Text = "Drag Me Over There"
        TextShadower1.TextColor = System.Drawing.Color.Blue
        Me.GCursorLabel.gTextShadower = TextShadower1
        Me.GCursorLabel.gTTransp = 0
        Me.GCursorLabel.gType = gCursorLib.gCursor.eType.Text
        '
        'LabelMobile1
        '
        Me.LabelMobile1.BackColor = System.Drawing.Color.White
        Me.LabelMobile1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile1.Location = New System.Drawing.Point(14, 106)
        Me.LabelMobile1.Name = "LabelMobile1"
        Me.LabelMobile1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile1.Size = New System.Drawing.Size(210, 42)
        Me.LabelMobile1.TabIndex = 89
        Me.LabelMobile1.Text = " "
        Me.LabelMobile1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMobile2
        '
        Me.LabelMobile2.BackColor = System.Drawing.Color.White
        Me.LabelMobile2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile2.Location = New System.Drawing.Point(14, 166)
        Me.LabelMobile2.Name = "LabelMobile2"
        Me.LabelMobile2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile2.Size = New System.Drawing.Size(210, 42)
        Me.LabelMobile2.TabIndex = 89
        Me.LabelMobile2.Text = " "
        Me.LabelMobile2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMobile3
        '
        Me.LabelMobile3.BackColor = System.Drawing.Color.White
        Me.LabelMobile3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile3.Location = New System.Drawing.Point(14, 225)
        Me.LabelMobile3.Name = "LabelMobile3"
        Me.LabelMobile3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile3.Size = New System.Drawing.Size(210, 42)
        Me.LabelMobile3.TabIndex = 89
        Me.LabelMobile3.Text = " "
        Me.LabelMobile3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMobile4
        '
        Me.LabelMobile4.BackColor = System.Drawing.Color.White
        Me.LabelMobile4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile4.Location = New System.Drawing.Point(14, 285)
        Me.LabelMobile4.Name = "LabelMobile4"
        Me.LabelMobile4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile4.Size = New System.Drawing.Size(210, 42)
        Me.LabelMobile4.TabIndex = 89
        Me.LabelMobile4.Text = " "
        Me.LabelMobile4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMobile5
        '
        Me.LabelMobile5.BackColor = System.Drawing.Color.White
        Me.LabelMobile5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile5.Location = New System.Drawing.Point(14, 345)
        Me.LabelMobile5.Name = "LabelMobile5"
        Me.LabelMobile5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile5.Size = New System.Drawing.Size(210, 42)
        Me.LabelMobile5.TabIndex = 89
        Me.LabelMobile5.Text = " "
        Me.LabelMobile5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMobile6
        '
        Me.LabelMobile6.BackColor = System.Drawing.Color.White
        Me.LabelMobile6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile6.Location = New System.Drawing.Point(14, 405)
        Me.LabelMobile6.Name = "LabelMobile6"
        Me.LabelMobile6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile6.Size = New System.Drawing.Size(210, 42)
        Me.LabelMobile6.TabIndex = 89
        Me.LabelMobile6.Text = " "
        Me.LabelMobile6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMobile7
        '
        Me.LabelMobile7.BackColor = System.Drawing.Color.White
        Me.LabelMobile7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile7.Location = New System.Drawing.Point(14, 466)
        Me.LabelMobile7.Name = "LabelMobile7"
        Me.LabelMobile7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile7.Size = New System.Drawing.Size(210, 42)
        Me.LabelMobile7.TabIndex = 89
        Me.LabelMobile7.Text = " "
        Me.LabelMobile7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelFerma7
        '
        Me.LabelFerma7.AllowDrop = True
        Me.LabelFerma7.BackColor = System.Drawing.Color.White
        Me.LabelFerma7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma7.Location = New System.Drawing.Point(272, 466)
        Me.LabelFerma7.Name = "LabelFerma7"
        Me.LabelFerma7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma7.Size = New System.Drawing.Size(327, 42)
        Me.LabelFerma7.TabIndex = 95
        Me.LabelFerma7.Text = " "
        Me.LabelFerma7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelFerma6
        '
        Me.LabelFerma6.AllowDrop = True
        Me.LabelFerma6.BackColor = System.Drawing.Color.White
        Me.LabelFerma6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma6.Location = New System.Drawing.Point(272, 405)
        Me.LabelFerma6.Name = "LabelFerma6"
        Me.LabelFerma6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma6.Size = New System.Drawing.Size(327, 42)
        Me.LabelFerma6.TabIndex = 94
        Me.LabelFerma6.Text = " "
        Me.LabelFerma6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelFerma5
        '
        Me.LabelFerma5.AllowDrop = True
        Me.LabelFerma5.BackColor = System.Drawing.Color.White
        Me.LabelFerma5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma5.Location = New System.Drawing.Point(272, 345)
        Me.LabelFerma5.Name = "LabelFerma5"
        Me.LabelFerma5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma5.Size = New System.Drawing.Size(327, 42)
        Me.LabelFerma5.TabIndex = 97
        Me.LabelFerma5.Text = " "
        Me.LabelFerma5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelFerma4
        '
        Me.LabelFerma4.AllowDrop = True
        Me.LabelFerma4.BackColor = System.Drawing.Color.White
        Me.LabelFerma4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma4.Location = New System.Drawing.Point(272, 285)
        Me.LabelFerma4.Name = "LabelFerma4"
        Me.LabelFerma4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma4.Size = New System.Drawing.Size(327, 42)
        Me.LabelFerma4.TabIndex = 96
        Me.LabelFerma4.Text = " "
        Me.LabelFerma4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelFerma3
        '
        Me.LabelFerma3.AllowDrop = True
        Me.LabelFerma3.BackColor = System.Drawing.Color.White
        Me.LabelFerma3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma3.Location = New System.Drawing.Point(272, 225)
        Me.LabelFerma3.Name = "LabelFerma3"
        Me.LabelFerma3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma3.Size = New System.Drawing.Size(327, 42)
        Me.LabelFerma3.TabIndex = 91
        Me.LabelFerma3.Text = " "
        Me.LabelFerma3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelFerma2
        '
        Me.LabelFerma2.AllowDrop = True
        Me.LabelFerma2.BackColor = System.Drawing.Color.White
        Me.LabelFerma2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma2.Location = New System.Drawing.Point(272, 166)
        Me.LabelFerma2.Name = "LabelFerma2"
        Me.LabelFerma2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma2.Size = New System.Drawing.Size(327, 42)
        Me.LabelFerma2.TabIndex = 90
        Me.LabelFerma2.Text = " "
        Me.LabelFerma2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelFerma1
        '
        Me.LabelFerma1.AllowDrop = True
        Me.LabelFerma1.BackColor = System.Drawing.Color.White
        Me.LabelFerma1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma1.Location = New System.Drawing.Point(272, 106)
        Me.LabelFerma1.Name = "LabelFerma1"
        Me.LabelFerma1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma1.Size = New System.Drawing.Size(327, 42)
        Me.LabelFerma1.TabIndex = 93
        Me.LabelFerma1.Text = " "
        Me.LabelFerma1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelFerma0
        '
        Me.LabelFerma0.AllowDrop = True
        Me.LabelFerma0.BackColor = System.Drawing.Color.White
        Me.LabelFerma0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma0.Location = New System.Drawing.Point(272, 45)
        Me.LabelFerma0.Name = "LabelFerma0"
        Me.LabelFerma0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma0.Size = New System.Drawing.Size(327, 42)
        Me.LabelFerma0.TabIndex = 92
        Me.LabelFerma0.Text = " "
        Me.LabelFerma0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelModelloFrase
        '
        Me.LabelModelloFrase.BackColor = System.Drawing.Color.White
        Me.LabelModelloFrase.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelModelloFrase.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelModelloFrase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelModelloFrase.Location = New System.Drawing.Point(186, 10)
        Me.LabelModelloFrase.Name = "LabelModelloFrase"
        Me.LabelModelloFrase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelModelloFrase.Size = New System.Drawing.Size(156, 25)
        Me.LabelModelloFrase.TabIndex = 98
        Me.LabelModelloFrase.Text = " "
        Me.LabelModelloFrase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelModelloFrase.Visible = False
        '
        'LabelModelloParole
        '
        Me.LabelModelloParole.BackColor = System.Drawing.Color.White
        Me.LabelModelloParole.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelModelloParole.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelModelloParole.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelModelloParole.Location = New System.Drawing.Point(361, 10)
        Me.LabelModelloParole.Name = "LabelModelloParole"
        Me.LabelModelloParole.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelModelloParole.Size = New System.Drawing.Size(156, 25)
        Me.LabelModelloParole.TabIndex = 99
        Me.LabelModelloParole.Text = " "
        Me.LabelModelloParole.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelModelloParole.Visible = False
        '
        'LabelModelloFontRidotto
        '
        Me.LabelModelloFontRidotto.BackColor = System.Drawing.Color.White
        Me.LabelModelloFontRidotto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelModelloFontRidotto.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.LabelModelloFontRidotto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelModelloFontRidotto.Location = New System.Drawing.Point(24, 10)
        Me.LabelModelloFontRidotto.Name = "LabelModelloFontRidotto"
        Me.LabelModelloFontRidotto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelModelloFontRidotto.Size = New System.Drawing.Size(156, 25)
        Me.LabelModelloFontRidotto.TabIndex = 101
        Me.LabelModelloFontRidotto.Text = " "
        Me.LabelModelloFontRidotto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelModelloFontRidotto.Visible = False
        '
        'AbbinaLabelVerticale
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelModelloFontRidotto)
        Me.Controls.Add(Me.LabelModelloParole)
        Me.Controls.Add(Me.LabelModelloFrase)
        Me.Controls.Add(Me.LabelFerma7)
        Me.Controls.Add(Me.LabelFerma6)
        Me.Controls.Add(Me.LabelFerma5)
        Me.Controls.Add(Me.LabelFerma4)
        Me.Controls.Add(Me.LabelFerma3)
        Me.Controls.Add(Me.LabelFerma2)
        Me.Controls.Add(Me.LabelFerma1)
        Me.Controls.Add(Me.LabelFerma0)
        Me.Controls.Add(Me.LabelMobile7)
        Me.Controls.Add(Me.LabelMobile6)
        Me.Controls.Add(Me.LabelMobile5)
        Me.Controls.Add(Me.LabelMobile4)
        Me.Controls.Add(Me.LabelMobile3)
        Me.Controls.Add(Me.LabelMobile2)
        Me.Controls.Add(Me.LabelMobile1)
        Me.Controls.Add(Me.LabelMobile0)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "AbbinaLabelVerticale"
        Me.Size = New System.Drawing.Size(624, 538)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents LabelMobile0 As System.Windows.Forms.Label
    Friend WithEvents GCursorLabel As gCursorLib.gCursor
    Public WithEvents LabelMobile1 As System.Windows.Forms.Label
    Public WithEvents LabelMobile2 As System.Windows.Forms.Label
    Public WithEvents LabelMobile3 As System.Windows.Forms.Label
    Public WithEvents LabelMobile4 As System.Windows.Forms.Label
    Public WithEvents LabelMobile5 As System.Windows.Forms.Label
    Public WithEvents LabelMobile6 As System.Windows.Forms.Label
    Public WithEvents LabelMobile7 As System.Windows.Forms.Label
    Public WithEvents LabelFerma7 As System.Windows.Forms.Label
    Public WithEvents LabelFerma6 As System.Windows.Forms.Label
    Public WithEvents LabelFerma5 As System.Windows.Forms.Label
    Public WithEvents LabelFerma4 As System.Windows.Forms.Label
    Public WithEvents LabelFerma3 As System.Windows.Forms.Label
    Public WithEvents LabelFerma2 As System.Windows.Forms.Label
    Public WithEvents LabelFerma1 As System.Windows.Forms.Label
    Public WithEvents LabelFerma0 As System.Windows.Forms.Label
    Friend WithEvents TimerScansione As System.Windows.Forms.Timer
    Public WithEvents LabelModelloFrase As System.Windows.Forms.Label
    Public WithEvents LabelModelloParole As System.Windows.Forms.Label
    Public WithEvents LabelModelloFontRidotto As System.Windows.Forms.Label

End Class
