<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlloAbbinaImmagineTesto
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlloAbbinaImmagineTesto))
        Dim TextShadower1 As gCursorLib.TextShadower = New gCursorLib.TextShadower
        Me.TimerScansione = New System.Windows.Forms.Timer(Me.components)
        Me.GCursorLabel = New gCursorLib.gCursor(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.LabelFerma7 = New System.Windows.Forms.Label
        Me.LabelFerma6 = New System.Windows.Forms.Label
        Me.LabelFerma5 = New System.Windows.Forms.Label
        Me.LabelFerma4 = New System.Windows.Forms.Label
        Me.LabelFerma3 = New System.Windows.Forms.Label
        Me.LabelFerma2 = New System.Windows.Forms.Label
        Me.LabelFerma1 = New System.Windows.Forms.Label
        Me.LabelFerma0 = New System.Windows.Forms.Label
        Me.LabelMobile7 = New System.Windows.Forms.Label
        Me.LabelMobile6 = New System.Windows.Forms.Label
        Me.LabelMobile5 = New System.Windows.Forms.Label
        Me.LabelMobile4 = New System.Windows.Forms.Label
        Me.LabelMobile3 = New System.Windows.Forms.Label
        Me.LabelMobile2 = New System.Windows.Forms.Label
        Me.LabelMobile1 = New System.Windows.Forms.Label
        Me.LabelMobile0 = New System.Windows.Forms.Label
        Me.LabelModello = New System.Windows.Forms.Label
        Me.LabelModelloRidotto = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GCursorLabel
        '
        Me.GCursorLabel.gBlackBitBack = False
        Me.GCursorLabel.gBoxShadow = True
        Me.GCursorLabel.gCursorImage = CType(resources.GetObject("GCursorLabel.gCursorImage"), System.Drawing.Bitmap)
        Me.GCursorLabel.gEffect = gCursorLib.gCursor.eEffect.None
        Me.GCursorLabel.gFont = New System.Drawing.Font("Times New Roman", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GCursorLabel.gHotSpot = System.Drawing.ContentAlignment.MiddleCenter
        Me.GCursorLabel.gIBTransp = 80
        Me.GCursorLabel.gImage = CType(resources.GetObject("GCursorLabel.gImage"), System.Drawing.Bitmap)
        Me.GCursorLabel.gImageBorderColor = System.Drawing.Color.Black
        Me.GCursorLabel.gImageBox = New System.Drawing.Size(75, 56)
        Me.GCursorLabel.gImageBoxColor = System.Drawing.Color.White
        Me.GCursorLabel.gITransp = 0
        Me.GCursorLabel.gScrolling = gCursorLib.gCursor.eScrolling.None
        Me.GCursorLabel.gShowImageBox = False
        Me.GCursorLabel.gShowTextBox = True
        Me.GCursorLabel.gTBTransp = 80
        Me.GCursorLabel.gText = "Drag Me Over There"
        Me.GCursorLabel.gTextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.GCursorLabel.gTextAutoFit = gCursorLib.gCursor.eTextAutoFit.Both
        Me.GCursorLabel.gTextBorderColor = System.Drawing.Color.Red
        Me.GCursorLabel.gTextBox = New System.Drawing.Size(100, 30)
        Me.GCursorLabel.gTextBoxColor = System.Drawing.Color.Blue
        Me.GCursorLabel.gTextColor = System.Drawing.Color.Blue
        Me.GCursorLabel.gTextFade = gCursorLib.gCursor.eTextFade.None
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
        Me.GCursorLabel.gType = gCursorLib.gCursor.eType.[Default]
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(8, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(82, 90)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Location = New System.Drawing.Point(96, 13)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(82, 90)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.Location = New System.Drawing.Point(184, 13)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(82, 90)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.White
        Me.PictureBox4.Location = New System.Drawing.Point(272, 13)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(82, 90)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.White
        Me.PictureBox5.Location = New System.Drawing.Point(360, 13)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(82, 90)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 4
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.White
        Me.PictureBox6.Location = New System.Drawing.Point(448, 13)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(82, 90)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 5
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.White
        Me.PictureBox7.Location = New System.Drawing.Point(536, 13)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(82, 90)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 6
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.White
        Me.PictureBox8.Location = New System.Drawing.Point(624, 13)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(82, 90)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 7
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Visible = False
        '
        'LabelFerma7
        '
        Me.LabelFerma7.AllowDrop = True
        Me.LabelFerma7.BackColor = System.Drawing.Color.White
        Me.LabelFerma7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma7.Location = New System.Drawing.Point(626, 118)
        Me.LabelFerma7.Name = "LabelFerma7"
        Me.LabelFerma7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma7.Size = New System.Drawing.Size(80, 42)
        Me.LabelFerma7.TabIndex = 111
        Me.LabelFerma7.Text = " "
        Me.LabelFerma7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFerma7.Visible = False
        '
        'LabelFerma6
        '
        Me.LabelFerma6.AllowDrop = True
        Me.LabelFerma6.BackColor = System.Drawing.Color.White
        Me.LabelFerma6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma6.Location = New System.Drawing.Point(538, 118)
        Me.LabelFerma6.Name = "LabelFerma6"
        Me.LabelFerma6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma6.Size = New System.Drawing.Size(80, 42)
        Me.LabelFerma6.TabIndex = 110
        Me.LabelFerma6.Text = " "
        Me.LabelFerma6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFerma6.Visible = False
        '
        'LabelFerma5
        '
        Me.LabelFerma5.AllowDrop = True
        Me.LabelFerma5.BackColor = System.Drawing.Color.White
        Me.LabelFerma5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma5.Location = New System.Drawing.Point(450, 118)
        Me.LabelFerma5.Name = "LabelFerma5"
        Me.LabelFerma5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma5.Size = New System.Drawing.Size(80, 42)
        Me.LabelFerma5.TabIndex = 113
        Me.LabelFerma5.Text = " "
        Me.LabelFerma5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFerma5.Visible = False
        '
        'LabelFerma4
        '
        Me.LabelFerma4.AllowDrop = True
        Me.LabelFerma4.BackColor = System.Drawing.Color.White
        Me.LabelFerma4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma4.Location = New System.Drawing.Point(360, 118)
        Me.LabelFerma4.Name = "LabelFerma4"
        Me.LabelFerma4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma4.Size = New System.Drawing.Size(80, 42)
        Me.LabelFerma4.TabIndex = 112
        Me.LabelFerma4.Text = " "
        Me.LabelFerma4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFerma4.Visible = False
        '
        'LabelFerma3
        '
        Me.LabelFerma3.AllowDrop = True
        Me.LabelFerma3.BackColor = System.Drawing.Color.White
        Me.LabelFerma3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma3.Location = New System.Drawing.Point(274, 118)
        Me.LabelFerma3.Name = "LabelFerma3"
        Me.LabelFerma3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma3.Size = New System.Drawing.Size(80, 42)
        Me.LabelFerma3.TabIndex = 107
        Me.LabelFerma3.Text = " "
        Me.LabelFerma3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFerma3.Visible = False
        '
        'LabelFerma2
        '
        Me.LabelFerma2.AllowDrop = True
        Me.LabelFerma2.BackColor = System.Drawing.Color.White
        Me.LabelFerma2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma2.Location = New System.Drawing.Point(186, 118)
        Me.LabelFerma2.Name = "LabelFerma2"
        Me.LabelFerma2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma2.Size = New System.Drawing.Size(80, 42)
        Me.LabelFerma2.TabIndex = 106
        Me.LabelFerma2.Text = " "
        Me.LabelFerma2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFerma2.Visible = False
        '
        'LabelFerma1
        '
        Me.LabelFerma1.AllowDrop = True
        Me.LabelFerma1.BackColor = System.Drawing.Color.White
        Me.LabelFerma1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma1.Location = New System.Drawing.Point(96, 118)
        Me.LabelFerma1.Name = "LabelFerma1"
        Me.LabelFerma1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma1.Size = New System.Drawing.Size(80, 42)
        Me.LabelFerma1.TabIndex = 109
        Me.LabelFerma1.Text = " "
        Me.LabelFerma1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFerma1.Visible = False
        '
        'LabelFerma0
        '
        Me.LabelFerma0.AllowDrop = True
        Me.LabelFerma0.BackColor = System.Drawing.Color.White
        Me.LabelFerma0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelFerma0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFerma0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFerma0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFerma0.Location = New System.Drawing.Point(10, 118)
        Me.LabelFerma0.Name = "LabelFerma0"
        Me.LabelFerma0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFerma0.Size = New System.Drawing.Size(80, 42)
        Me.LabelFerma0.TabIndex = 108
        Me.LabelFerma0.Text = " "
        Me.LabelFerma0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFerma0.Visible = False
        '
        'LabelMobile7
        '
        Me.LabelMobile7.BackColor = System.Drawing.Color.White
        Me.LabelMobile7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile7.Location = New System.Drawing.Point(626, 232)
        Me.LabelMobile7.Name = "LabelMobile7"
        Me.LabelMobile7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile7.Size = New System.Drawing.Size(80, 42)
        Me.LabelMobile7.TabIndex = 100
        Me.LabelMobile7.Text = " "
        Me.LabelMobile7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelMobile7.Visible = False
        '
        'LabelMobile6
        '
        Me.LabelMobile6.BackColor = System.Drawing.Color.White
        Me.LabelMobile6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile6.Location = New System.Drawing.Point(538, 232)
        Me.LabelMobile6.Name = "LabelMobile6"
        Me.LabelMobile6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile6.Size = New System.Drawing.Size(80, 42)
        Me.LabelMobile6.TabIndex = 99
        Me.LabelMobile6.Text = " "
        Me.LabelMobile6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelMobile6.Visible = False
        '
        'LabelMobile5
        '
        Me.LabelMobile5.BackColor = System.Drawing.Color.White
        Me.LabelMobile5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile5.Location = New System.Drawing.Point(450, 232)
        Me.LabelMobile5.Name = "LabelMobile5"
        Me.LabelMobile5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile5.Size = New System.Drawing.Size(80, 42)
        Me.LabelMobile5.TabIndex = 101
        Me.LabelMobile5.Text = " "
        Me.LabelMobile5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelMobile5.Visible = False
        '
        'LabelMobile4
        '
        Me.LabelMobile4.BackColor = System.Drawing.Color.White
        Me.LabelMobile4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile4.Location = New System.Drawing.Point(362, 232)
        Me.LabelMobile4.Name = "LabelMobile4"
        Me.LabelMobile4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile4.Size = New System.Drawing.Size(80, 42)
        Me.LabelMobile4.TabIndex = 98
        Me.LabelMobile4.Text = " "
        Me.LabelMobile4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelMobile4.Visible = False
        '
        'LabelMobile3
        '
        Me.LabelMobile3.BackColor = System.Drawing.Color.White
        Me.LabelMobile3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile3.Location = New System.Drawing.Point(274, 232)
        Me.LabelMobile3.Name = "LabelMobile3"
        Me.LabelMobile3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile3.Size = New System.Drawing.Size(80, 42)
        Me.LabelMobile3.TabIndex = 105
        Me.LabelMobile3.Text = " "
        Me.LabelMobile3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelMobile3.Visible = False
        '
        'LabelMobile2
        '
        Me.LabelMobile2.BackColor = System.Drawing.Color.White
        Me.LabelMobile2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile2.Location = New System.Drawing.Point(186, 232)
        Me.LabelMobile2.Name = "LabelMobile2"
        Me.LabelMobile2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile2.Size = New System.Drawing.Size(80, 42)
        Me.LabelMobile2.TabIndex = 104
        Me.LabelMobile2.Text = " "
        Me.LabelMobile2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelMobile2.Visible = False
        '
        'LabelMobile1
        '
        Me.LabelMobile1.BackColor = System.Drawing.Color.White
        Me.LabelMobile1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile1.Location = New System.Drawing.Point(96, 232)
        Me.LabelMobile1.Name = "LabelMobile1"
        Me.LabelMobile1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile1.Size = New System.Drawing.Size(80, 42)
        Me.LabelMobile1.TabIndex = 102
        Me.LabelMobile1.Text = " "
        Me.LabelMobile1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelMobile1.Visible = False
        '
        'LabelMobile0
        '
        Me.LabelMobile0.BackColor = System.Drawing.Color.White
        Me.LabelMobile0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMobile0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMobile0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMobile0.Location = New System.Drawing.Point(10, 232)
        Me.LabelMobile0.Name = "LabelMobile0"
        Me.LabelMobile0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMobile0.Size = New System.Drawing.Size(80, 42)
        Me.LabelMobile0.TabIndex = 103
        Me.LabelMobile0.Text = " "
        Me.LabelMobile0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelMobile0.Visible = False
        '
        'LabelModello
        '
        Me.LabelModello.BackColor = System.Drawing.Color.White
        Me.LabelModello.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelModello.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelModello.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelModello.Location = New System.Drawing.Point(13, 340)
        Me.LabelModello.Name = "LabelModello"
        Me.LabelModello.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelModello.Size = New System.Drawing.Size(80, 42)
        Me.LabelModello.TabIndex = 115
        Me.LabelModello.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelModello.Visible = False
        '
        'LabelModelloRidotto
        '
        Me.LabelModelloRidotto.BackColor = System.Drawing.Color.White
        Me.LabelModelloRidotto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelModelloRidotto.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelModelloRidotto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelModelloRidotto.Location = New System.Drawing.Point(116, 340)
        Me.LabelModelloRidotto.Name = "LabelModelloRidotto"
        Me.LabelModelloRidotto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelModelloRidotto.Size = New System.Drawing.Size(80, 42)
        Me.LabelModelloRidotto.TabIndex = 116
        Me.LabelModelloRidotto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelModelloRidotto.Visible = False
        '
        'ControlloAbbinaImmagineTesto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelModelloRidotto)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.LabelModello)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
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
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Name = "ControlloAbbinaImmagineTesto"
        Me.Size = New System.Drawing.Size(800, 401)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TimerScansione As System.Windows.Forms.Timer
    Friend WithEvents GCursorLabel As gCursorLib.gCursor
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Public WithEvents LabelFerma7 As System.Windows.Forms.Label
    Public WithEvents LabelFerma6 As System.Windows.Forms.Label
    Public WithEvents LabelFerma5 As System.Windows.Forms.Label
    Public WithEvents LabelFerma4 As System.Windows.Forms.Label
    Public WithEvents LabelFerma3 As System.Windows.Forms.Label
    Public WithEvents LabelFerma2 As System.Windows.Forms.Label
    Public WithEvents LabelFerma1 As System.Windows.Forms.Label
    Public WithEvents LabelFerma0 As System.Windows.Forms.Label
    Public WithEvents LabelMobile7 As System.Windows.Forms.Label
    Public WithEvents LabelMobile6 As System.Windows.Forms.Label
    Public WithEvents LabelMobile5 As System.Windows.Forms.Label
    Public WithEvents LabelMobile4 As System.Windows.Forms.Label
    Public WithEvents LabelMobile3 As System.Windows.Forms.Label
    Public WithEvents LabelMobile2 As System.Windows.Forms.Label
    Public WithEvents LabelMobile1 As System.Windows.Forms.Label
    Public WithEvents LabelMobile0 As System.Windows.Forms.Label
    Public WithEvents LabelModello As System.Windows.Forms.Label
    Public WithEvents LabelModelloRidotto As System.Windows.Forms.Label

End Class
