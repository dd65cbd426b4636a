<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormLibro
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
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormLibro))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelNumeroPagina = New System.Windows.Forms.Label()
        Me.TableLayoutPanelEsci = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonEsci = New System.Windows.Forms.Button()
        Me.TableLayoutPanelBiblioteca = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonBiblioteca = New System.Windows.Forms.Button()
        Me.TableLayoutPanelVideo = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonVideo = New System.Windows.Forms.Button()
        Me.TableLayoutPanelLeggi = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonLeggi = New System.Windows.Forms.Button()
        Me.TableLayoutPanelPrimaPagina = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonPrimaPagina = New System.Windows.Forms.Button()
        Me.TableLayoutPanelPaginaPrecedente = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonIndietroPagina = New System.Windows.Forms.Button()
        Me.TableLayoutPanelPaginaSuccessiva = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonAvantiPagina = New System.Windows.Forms.Button()
        Me.AxShockwaveFlash1 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerScansioneAutomatica = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCopertura = New System.Windows.Forms.Timer(Me.components)
        Me.TimerControllaVideo = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAvviaVideo = New System.Windows.Forms.Timer(Me.components)
        Me.LibroInUsoDataSet = New CreaLibro.LibroInUsoDataSet()
        Me.LibriBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LibriTableAdapter = New CreaLibro.LibroInUsoDataSetTableAdapters.libriTableAdapter()
        Me.TableAdapterManager = New CreaLibro.LibroInUsoDataSetTableAdapters.TableAdapterManager()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanelEsci.SuspendLayout()
        Me.TableLayoutPanelBiblioteca.SuspendLayout()
        Me.TableLayoutPanelVideo.SuspendLayout()
        Me.TableLayoutPanelLeggi.SuspendLayout()
        Me.TableLayoutPanelPrimaPagina.SuspendLayout()
        Me.TableLayoutPanelPaginaPrecedente.SuspendLayout()
        Me.TableLayoutPanelPaginaSuccessiva.SuspendLayout()
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LibroInUsoDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LibriBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.AxShockwaveFlash1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 88.88889!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(800, 600)
        Me.TableLayoutPanel1.TabIndex = 2
        Me.TableLayoutPanel1.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoScroll = True
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 10
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.727273!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.727273!))
        Me.TableLayoutPanel2.Controls.Add(Me.LabelNumeroPagina, 8, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanelEsci, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanelBiblioteca, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanelVideo, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanelLeggi, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanelPrimaPagina, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanelPaginaPrecedente, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanelPaginaSuccessiva, 7, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 518)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(794, 58)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'LabelNumeroPagina
        '
        Me.LabelNumeroPagina.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelNumeroPagina.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroPagina.Location = New System.Drawing.Point(675, 31)
        Me.LabelNumeroPagina.Name = "LabelNumeroPagina"
        Me.LabelNumeroPagina.Size = New System.Drawing.Size(87, 23)
        Me.LabelNumeroPagina.TabIndex = 13
        Me.LabelNumeroPagina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanelEsci
        '
        Me.TableLayoutPanelEsci.ColumnCount = 1
        Me.TableLayoutPanelEsci.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelEsci.Controls.Add(Me.ButtonEsci, 0, 0)
        Me.TableLayoutPanelEsci.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelEsci.Location = New System.Drawing.Point(24, 5)
        Me.TableLayoutPanelEsci.Name = "TableLayoutPanelEsci"
        Me.TableLayoutPanelEsci.RowCount = 1
        Me.TableLayoutPanelEsci.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelEsci.Size = New System.Drawing.Size(87, 46)
        Me.TableLayoutPanelEsci.TabIndex = 14
        '
        'ButtonEsci
        '
        Me.ButtonEsci.BackgroundImage = CType(resources.GetObject("ButtonEsci.BackgroundImage"), System.Drawing.Image)
        Me.ButtonEsci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonEsci.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonEsci.FlatAppearance.BorderSize = 0
        Me.ButtonEsci.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.ButtonEsci.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButtonEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonEsci.Location = New System.Drawing.Point(3, 3)
        Me.ButtonEsci.Name = "ButtonEsci"
        Me.ButtonEsci.Size = New System.Drawing.Size(81, 40)
        Me.ButtonEsci.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.ButtonEsci, "Esci")
        Me.ButtonEsci.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelBiblioteca
        '
        Me.TableLayoutPanelBiblioteca.ColumnCount = 1
        Me.TableLayoutPanelBiblioteca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelBiblioteca.Controls.Add(Me.ButtonBiblioteca, 0, 0)
        Me.TableLayoutPanelBiblioteca.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelBiblioteca.Location = New System.Drawing.Point(117, 5)
        Me.TableLayoutPanelBiblioteca.Name = "TableLayoutPanelBiblioteca"
        Me.TableLayoutPanelBiblioteca.RowCount = 1
        Me.TableLayoutPanelBiblioteca.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelBiblioteca.Size = New System.Drawing.Size(87, 46)
        Me.TableLayoutPanelBiblioteca.TabIndex = 15
        '
        'ButtonBiblioteca
        '
        Me.ButtonBiblioteca.BackgroundImage = CType(resources.GetObject("ButtonBiblioteca.BackgroundImage"), System.Drawing.Image)
        Me.ButtonBiblioteca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonBiblioteca.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonBiblioteca.FlatAppearance.BorderSize = 0
        Me.ButtonBiblioteca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBiblioteca.Location = New System.Drawing.Point(3, 3)
        Me.ButtonBiblioteca.Name = "ButtonBiblioteca"
        Me.ButtonBiblioteca.Size = New System.Drawing.Size(81, 40)
        Me.ButtonBiblioteca.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.ButtonBiblioteca, "Biblioteca")
        Me.ButtonBiblioteca.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelVideo
        '
        Me.TableLayoutPanelVideo.ColumnCount = 1
        Me.TableLayoutPanelVideo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelVideo.Controls.Add(Me.ButtonVideo, 0, 0)
        Me.TableLayoutPanelVideo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelVideo.Location = New System.Drawing.Point(210, 5)
        Me.TableLayoutPanelVideo.Name = "TableLayoutPanelVideo"
        Me.TableLayoutPanelVideo.RowCount = 1
        Me.TableLayoutPanelVideo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelVideo.Size = New System.Drawing.Size(87, 46)
        Me.TableLayoutPanelVideo.TabIndex = 16
        '
        'ButtonVideo
        '
        Me.ButtonVideo.BackgroundImage = CType(resources.GetObject("ButtonVideo.BackgroundImage"), System.Drawing.Image)
        Me.ButtonVideo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonVideo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonVideo.FlatAppearance.BorderSize = 0
        Me.ButtonVideo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonVideo.Location = New System.Drawing.Point(3, 3)
        Me.ButtonVideo.Name = "ButtonVideo"
        Me.ButtonVideo.Size = New System.Drawing.Size(81, 40)
        Me.ButtonVideo.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ButtonVideo, "Video")
        Me.ButtonVideo.UseVisualStyleBackColor = True
        Me.ButtonVideo.Visible = False
        '
        'TableLayoutPanelLeggi
        '
        Me.TableLayoutPanelLeggi.ColumnCount = 1
        Me.TableLayoutPanelLeggi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelLeggi.Controls.Add(Me.ButtonLeggi, 0, 0)
        Me.TableLayoutPanelLeggi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelLeggi.Location = New System.Drawing.Point(303, 5)
        Me.TableLayoutPanelLeggi.Name = "TableLayoutPanelLeggi"
        Me.TableLayoutPanelLeggi.RowCount = 1
        Me.TableLayoutPanelLeggi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelLeggi.Size = New System.Drawing.Size(87, 46)
        Me.TableLayoutPanelLeggi.TabIndex = 17
        '
        'ButtonLeggi
        '
        Me.ButtonLeggi.BackgroundImage = CType(resources.GetObject("ButtonLeggi.BackgroundImage"), System.Drawing.Image)
        Me.ButtonLeggi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonLeggi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonLeggi.FlatAppearance.BorderSize = 0
        Me.ButtonLeggi.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.ButtonLeggi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButtonLeggi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLeggi.Location = New System.Drawing.Point(3, 3)
        Me.ButtonLeggi.Name = "ButtonLeggi"
        Me.ButtonLeggi.Size = New System.Drawing.Size(81, 40)
        Me.ButtonLeggi.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.ButtonLeggi, "Leggi per me")
        Me.ButtonLeggi.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelPrimaPagina
        '
        Me.TableLayoutPanelPrimaPagina.ColumnCount = 1
        Me.TableLayoutPanelPrimaPagina.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelPrimaPagina.Controls.Add(Me.ButtonPrimaPagina, 0, 0)
        Me.TableLayoutPanelPrimaPagina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelPrimaPagina.Location = New System.Drawing.Point(396, 5)
        Me.TableLayoutPanelPrimaPagina.Name = "TableLayoutPanelPrimaPagina"
        Me.TableLayoutPanelPrimaPagina.RowCount = 1
        Me.TableLayoutPanelPrimaPagina.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelPrimaPagina.Size = New System.Drawing.Size(87, 46)
        Me.TableLayoutPanelPrimaPagina.TabIndex = 18
        '
        'ButtonPrimaPagina
        '
        Me.ButtonPrimaPagina.BackgroundImage = CType(resources.GetObject("ButtonPrimaPagina.BackgroundImage"), System.Drawing.Image)
        Me.ButtonPrimaPagina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonPrimaPagina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonPrimaPagina.FlatAppearance.BorderSize = 0
        Me.ButtonPrimaPagina.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.ButtonPrimaPagina.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButtonPrimaPagina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonPrimaPagina.Location = New System.Drawing.Point(3, 3)
        Me.ButtonPrimaPagina.Name = "ButtonPrimaPagina"
        Me.ButtonPrimaPagina.Size = New System.Drawing.Size(81, 40)
        Me.ButtonPrimaPagina.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.ButtonPrimaPagina, "Prima pagina")
        Me.ButtonPrimaPagina.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelPaginaPrecedente
        '
        Me.TableLayoutPanelPaginaPrecedente.ColumnCount = 1
        Me.TableLayoutPanelPaginaPrecedente.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelPaginaPrecedente.Controls.Add(Me.ButtonIndietroPagina, 0, 0)
        Me.TableLayoutPanelPaginaPrecedente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelPaginaPrecedente.Location = New System.Drawing.Point(489, 5)
        Me.TableLayoutPanelPaginaPrecedente.Name = "TableLayoutPanelPaginaPrecedente"
        Me.TableLayoutPanelPaginaPrecedente.RowCount = 1
        Me.TableLayoutPanelPaginaPrecedente.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelPaginaPrecedente.Size = New System.Drawing.Size(87, 46)
        Me.TableLayoutPanelPaginaPrecedente.TabIndex = 19
        '
        'ButtonIndietroPagina
        '
        Me.ButtonIndietroPagina.BackgroundImage = CType(resources.GetObject("ButtonIndietroPagina.BackgroundImage"), System.Drawing.Image)
        Me.ButtonIndietroPagina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonIndietroPagina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonIndietroPagina.FlatAppearance.BorderSize = 0
        Me.ButtonIndietroPagina.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.ButtonIndietroPagina.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButtonIndietroPagina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonIndietroPagina.Location = New System.Drawing.Point(3, 3)
        Me.ButtonIndietroPagina.Name = "ButtonIndietroPagina"
        Me.ButtonIndietroPagina.Size = New System.Drawing.Size(81, 40)
        Me.ButtonIndietroPagina.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.ButtonIndietroPagina, "Pagina precedente")
        Me.ButtonIndietroPagina.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelPaginaSuccessiva
        '
        Me.TableLayoutPanelPaginaSuccessiva.ColumnCount = 1
        Me.TableLayoutPanelPaginaSuccessiva.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelPaginaSuccessiva.Controls.Add(Me.ButtonAvantiPagina, 0, 0)
        Me.TableLayoutPanelPaginaSuccessiva.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelPaginaSuccessiva.Location = New System.Drawing.Point(582, 5)
        Me.TableLayoutPanelPaginaSuccessiva.Name = "TableLayoutPanelPaginaSuccessiva"
        Me.TableLayoutPanelPaginaSuccessiva.RowCount = 1
        Me.TableLayoutPanelPaginaSuccessiva.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelPaginaSuccessiva.Size = New System.Drawing.Size(87, 46)
        Me.TableLayoutPanelPaginaSuccessiva.TabIndex = 20
        '
        'ButtonAvantiPagina
        '
        Me.ButtonAvantiPagina.BackgroundImage = CType(resources.GetObject("ButtonAvantiPagina.BackgroundImage"), System.Drawing.Image)
        Me.ButtonAvantiPagina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonAvantiPagina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonAvantiPagina.FlatAppearance.BorderSize = 0
        Me.ButtonAvantiPagina.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.ButtonAvantiPagina.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButtonAvantiPagina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAvantiPagina.Location = New System.Drawing.Point(3, 3)
        Me.ButtonAvantiPagina.Name = "ButtonAvantiPagina"
        Me.ButtonAvantiPagina.Size = New System.Drawing.Size(81, 40)
        Me.ButtonAvantiPagina.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.ButtonAvantiPagina, "Pagina successiva")
        Me.ButtonAvantiPagina.UseVisualStyleBackColor = True
        '
        'AxShockwaveFlash1
        '
        Me.AxShockwaveFlash1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxShockwaveFlash1.Enabled = True
        Me.AxShockwaveFlash1.Location = New System.Drawing.Point(3, 3)
        Me.AxShockwaveFlash1.Name = "AxShockwaveFlash1"
        Me.AxShockwaveFlash1.OcxState = CType(resources.GetObject("AxShockwaveFlash1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxShockwaveFlash1.Size = New System.Drawing.Size(794, 509)
        Me.AxShockwaveFlash1.TabIndex = 2
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'TimerScansioneAutomatica
        '
        '
        'TimerCopertura
        '
        '
        'TimerControllaVideo
        '
        Me.TimerControllaVideo.Interval = 500
        '
        'TimerAvviaVideo
        '
        Me.TimerAvviaVideo.Interval = 500
        '
        'LibroInUsoDataSet
        '
        Me.LibroInUsoDataSet.DataSetName = "LibroInUsoDataSet"
        Me.LibroInUsoDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'LibriBindingSource
        '
        Me.LibriBindingSource.DataMember = "libri"
        Me.LibriBindingSource.DataSource = Me.LibroInUsoDataSet
        '
        'LibriTableAdapter
        '
        Me.LibriTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.libriTableAdapter = Me.LibriTableAdapter
        Me.TableAdapterManager.UpdateOrder = CreaLibro.LibroInUsoDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'FormLibro
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormLibro"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanelEsci.ResumeLayout(False)
        Me.TableLayoutPanelBiblioteca.ResumeLayout(False)
        Me.TableLayoutPanelVideo.ResumeLayout(False)
        Me.TableLayoutPanelLeggi.ResumeLayout(False)
        Me.TableLayoutPanelPrimaPagina.ResumeLayout(False)
        Me.TableLayoutPanelPaginaPrecedente.ResumeLayout(False)
        Me.TableLayoutPanelPaginaSuccessiva.ResumeLayout(False)
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LibroInUsoDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LibriBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AxShockwaveFlash1 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents ButtonVideo As System.Windows.Forms.Button
    Friend WithEvents ButtonLeggi As System.Windows.Forms.Button
    Friend WithEvents ButtonIndietroPagina As System.Windows.Forms.Button
    Friend WithEvents ButtonAvantiPagina As System.Windows.Forms.Button
    Friend WithEvents ButtonPrimaPagina As System.Windows.Forms.Button
    Friend WithEvents ButtonEsci As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonBiblioteca As System.Windows.Forms.Button
    Friend WithEvents LibroInUsoDataSet As CreaLibro.LibroInUsoDataSet
    Friend WithEvents LibriBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LibriTableAdapter As CreaLibro.LibroInUsoDataSetTableAdapters.libriTableAdapter
    Friend WithEvents TableAdapterManager As CreaLibro.LibroInUsoDataSetTableAdapters.TableAdapterManager
    Friend WithEvents TimerScansioneAutomatica As System.Windows.Forms.Timer
    Friend WithEvents TimerCopertura As System.Windows.Forms.Timer
    Friend WithEvents TimerControllaVideo As System.Windows.Forms.Timer
    Friend WithEvents LabelNumeroPagina As System.Windows.Forms.Label
    Friend WithEvents TimerAvviaVideo As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanelEsci As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelBiblioteca As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelVideo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelLeggi As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelPrimaPagina As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelPaginaPrecedente As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelPaginaSuccessiva As System.Windows.Forms.TableLayoutPanel
End Class
