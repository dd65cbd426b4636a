<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVideo
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Può essere modificata utilizzando Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVideo))
        Me.TableLayoutPanelSfondo = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanelPulsantiera = New System.Windows.Forms.TableLayoutPanel
        Me.ButtonPlay = New System.Windows.Forms.Button
        Me.ButtonRicomincia = New System.Windows.Forms.Button
        Me.ButtonVideoFormatoOriginale = New System.Windows.Forms.Button
        Me.LabelPosizioneVideo = New System.Windows.Forms.Label
        Me.ButtonChiudi = New System.Windows.Forms.Button
        Me.ButtonFullScreen = New System.Windows.Forms.Button
        Me.HScrollBarAudio = New System.Windows.Forms.HScrollBar
        Me.ButtonAudio = New System.Windows.Forms.Button
        Me.PictureBoxVideo = New System.Windows.Forms.PictureBox
        Me.TimerPosizione = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDimensioneVideo = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanelSfondo.SuspendLayout()
        Me.TableLayoutPanelPulsantiera.SuspendLayout()
        CType(Me.PictureBoxVideo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanelSfondo
        '
        Me.TableLayoutPanelSfondo.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanelSfondo.ColumnCount = 1
        Me.TableLayoutPanelSfondo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelSfondo.Controls.Add(Me.TableLayoutPanelPulsantiera, 0, 1)
        Me.TableLayoutPanelSfondo.Controls.Add(Me.PictureBoxVideo, 0, 0)
        Me.TableLayoutPanelSfondo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelSfondo.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelSfondo.Name = "TableLayoutPanelSfondo"
        Me.TableLayoutPanelSfondo.RowCount = 2
        Me.TableLayoutPanelSfondo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TableLayoutPanelSfondo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelSfondo.Size = New System.Drawing.Size(624, 444)
        Me.TableLayoutPanelSfondo.TabIndex = 13
        '
        'TableLayoutPanelPulsantiera
        '
        Me.TableLayoutPanelPulsantiera.ColumnCount = 10
        Me.TableLayoutPanelPulsantiera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.129127!))
        Me.TableLayoutPanelPulsantiera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.29127!))
        Me.TableLayoutPanelPulsantiera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.29127!))
        Me.TableLayoutPanelPulsantiera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.29127!))
        Me.TableLayoutPanelPulsantiera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.70286!))
        Me.TableLayoutPanelPulsantiera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.29127!))
        Me.TableLayoutPanelPulsantiera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.29127!))
        Me.TableLayoutPanelPulsantiera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.29127!))
        Me.TableLayoutPanelPulsantiera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.29127!))
        Me.TableLayoutPanelPulsantiera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.129127!))
        Me.TableLayoutPanelPulsantiera.Controls.Add(Me.ButtonPlay, 1, 0)
        Me.TableLayoutPanelPulsantiera.Controls.Add(Me.ButtonRicomincia, 2, 0)
        Me.TableLayoutPanelPulsantiera.Controls.Add(Me.ButtonVideoFormatoOriginale, 5, 0)
        Me.TableLayoutPanelPulsantiera.Controls.Add(Me.LabelPosizioneVideo, 8, 0)
        Me.TableLayoutPanelPulsantiera.Controls.Add(Me.ButtonChiudi, 7, 0)
        Me.TableLayoutPanelPulsantiera.Controls.Add(Me.ButtonFullScreen, 6, 0)
        Me.TableLayoutPanelPulsantiera.Controls.Add(Me.HScrollBarAudio, 4, 0)
        Me.TableLayoutPanelPulsantiera.Controls.Add(Me.ButtonAudio, 3, 0)
        Me.TableLayoutPanelPulsantiera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelPulsantiera.Location = New System.Drawing.Point(3, 402)
        Me.TableLayoutPanelPulsantiera.Name = "TableLayoutPanelPulsantiera"
        Me.TableLayoutPanelPulsantiera.RowCount = 1
        Me.TableLayoutPanelPulsantiera.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelPulsantiera.Size = New System.Drawing.Size(618, 39)
        Me.TableLayoutPanelPulsantiera.TabIndex = 14
        '
        'ButtonPlay
        '
        Me.ButtonPlay.BackgroundImage = CType(resources.GetObject("ButtonPlay.BackgroundImage"), System.Drawing.Image)
        Me.ButtonPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonPlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonPlay.Location = New System.Drawing.Point(9, 3)
        Me.ButtonPlay.Name = "ButtonPlay"
        Me.ButtonPlay.Size = New System.Drawing.Size(63, 33)
        Me.ButtonPlay.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ButtonPlay, "Play / Pausa")
        Me.ButtonPlay.UseVisualStyleBackColor = True
        '
        'ButtonRicomincia
        '
        Me.ButtonRicomincia.BackgroundImage = CType(resources.GetObject("ButtonRicomincia.BackgroundImage"), System.Drawing.Image)
        Me.ButtonRicomincia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonRicomincia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonRicomincia.Location = New System.Drawing.Point(78, 3)
        Me.ButtonRicomincia.Name = "ButtonRicomincia"
        Me.ButtonRicomincia.Size = New System.Drawing.Size(63, 33)
        Me.ButtonRicomincia.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ButtonRicomincia, "Riavvia video")
        Me.ButtonRicomincia.UseVisualStyleBackColor = True
        '
        'ButtonVideoFormatoOriginale
        '
        Me.ButtonVideoFormatoOriginale.BackgroundImage = CType(resources.GetObject("ButtonVideoFormatoOriginale.BackgroundImage"), System.Drawing.Image)
        Me.ButtonVideoFormatoOriginale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonVideoFormatoOriginale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonVideoFormatoOriginale.Location = New System.Drawing.Point(331, 3)
        Me.ButtonVideoFormatoOriginale.Name = "ButtonVideoFormatoOriginale"
        Me.ButtonVideoFormatoOriginale.Size = New System.Drawing.Size(63, 33)
        Me.ButtonVideoFormatoOriginale.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ButtonVideoFormatoOriginale, "Video dimensione originale")
        Me.ButtonVideoFormatoOriginale.UseVisualStyleBackColor = True
        '
        'LabelPosizioneVideo
        '
        Me.LabelPosizioneVideo.BackColor = System.Drawing.Color.Black
        Me.LabelPosizioneVideo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelPosizioneVideo.ForeColor = System.Drawing.Color.White
        Me.LabelPosizioneVideo.Location = New System.Drawing.Point(538, 0)
        Me.LabelPosizioneVideo.Name = "LabelPosizioneVideo"
        Me.LabelPosizioneVideo.Size = New System.Drawing.Size(63, 39)
        Me.LabelPosizioneVideo.TabIndex = 2
        Me.LabelPosizioneVideo.Text = "00:00" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "00:00"
        Me.LabelPosizioneVideo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.BackgroundImage = CType(resources.GetObject("ButtonChiudi.BackgroundImage"), System.Drawing.Image)
        Me.ButtonChiudi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonChiudi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonChiudi.Location = New System.Drawing.Point(469, 3)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(63, 33)
        Me.ButtonChiudi.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ButtonChiudi, "Chiudi")
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'ButtonFullScreen
        '
        Me.ButtonFullScreen.BackgroundImage = CType(resources.GetObject("ButtonFullScreen.BackgroundImage"), System.Drawing.Image)
        Me.ButtonFullScreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonFullScreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonFullScreen.Location = New System.Drawing.Point(400, 3)
        Me.ButtonFullScreen.Name = "ButtonFullScreen"
        Me.ButtonFullScreen.Size = New System.Drawing.Size(63, 33)
        Me.ButtonFullScreen.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ButtonFullScreen, "Video a tutto schermo")
        Me.ButtonFullScreen.UseVisualStyleBackColor = True
        '
        'HScrollBarAudio
        '
        Me.HScrollBarAudio.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HScrollBarAudio.LargeChange = 5
        Me.HScrollBarAudio.Location = New System.Drawing.Point(213, 22)
        Me.HScrollBarAudio.Maximum = 0
        Me.HScrollBarAudio.Minimum = -3000
        Me.HScrollBarAudio.Name = "HScrollBarAudio"
        Me.HScrollBarAudio.Size = New System.Drawing.Size(115, 17)
        Me.HScrollBarAudio.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.HScrollBarAudio, "Volume  audio")
        '
        'ButtonAudio
        '
        Me.ButtonAudio.BackgroundImage = CType(resources.GetObject("ButtonAudio.BackgroundImage"), System.Drawing.Image)
        Me.ButtonAudio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonAudio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonAudio.Location = New System.Drawing.Point(147, 3)
        Me.ButtonAudio.Name = "ButtonAudio"
        Me.ButtonAudio.Size = New System.Drawing.Size(63, 33)
        Me.ButtonAudio.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.ButtonAudio, "Audio / Muto")
        Me.ButtonAudio.UseVisualStyleBackColor = True
        '
        'PictureBoxVideo
        '
        Me.PictureBoxVideo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxVideo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxVideo.Location = New System.Drawing.Point(3, 3)
        Me.PictureBoxVideo.Name = "PictureBoxVideo"
        Me.PictureBoxVideo.Size = New System.Drawing.Size(618, 393)
        Me.PictureBoxVideo.TabIndex = 12
        Me.PictureBoxVideo.TabStop = False
        '
        'TimerDimensioneVideo
        '
        Me.TimerDimensioneVideo.Interval = 1000
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "pause.png")
        Me.ImageList1.Images.SetKeyName(1, "play.png")
        Me.ImageList1.Images.SetKeyName(2, "AUDIO.png")
        Me.ImageList1.Images.SetKeyName(3, "noAUDIO.png")
        '
        'FormVideo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(624, 444)
        Me.Controls.Add(Me.TableLayoutPanelSfondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(320, 240)
        Me.Name = "FormVideo"
        Me.TableLayoutPanelSfondo.ResumeLayout(False)
        Me.TableLayoutPanelPulsantiera.ResumeLayout(False)
        CType(Me.PictureBoxVideo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelSfondo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelPulsantiera As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ButtonPlay As System.Windows.Forms.Button
    Friend WithEvents ButtonRicomincia As System.Windows.Forms.Button
    Friend WithEvents ButtonVideoFormatoOriginale As System.Windows.Forms.Button
    Friend WithEvents LabelPosizioneVideo As System.Windows.Forms.Label
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
    Friend WithEvents ButtonFullScreen As System.Windows.Forms.Button
    Friend WithEvents HScrollBarAudio As System.Windows.Forms.HScrollBar
    Friend WithEvents ButtonAudio As System.Windows.Forms.Button
    Friend WithEvents PictureBoxVideo As System.Windows.Forms.PictureBox
    Friend WithEvents TimerPosizione As System.Windows.Forms.Timer
    Friend WithEvents TimerDimensioneVideo As System.Windows.Forms.Timer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
