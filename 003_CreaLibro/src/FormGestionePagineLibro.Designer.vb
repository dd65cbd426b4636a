Partial Class FormGestionePagineLibro
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGestionePagineLibro))
        DataGridViewCellStyle17 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle18 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle15 = New System.Windows.Forms.DataGridViewCellStyle
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.UtilitàToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RigeneraLibroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageGestionePagine = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Titolo_libroLabel1 = New System.Windows.Forms.Label
        Me.Elenco_libriBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GestioneLibriDataSet = New CreaLibro.GestioneLibriDataSet
        Me.ButtonModificaTestoPagina = New System.Windows.Forms.Button
        Me.LibroDataGridView = New System.Windows.Forms.DataGridView
        Me.NumeropaginaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TestopaginaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ImmagineDataGridViewImageColumn = New System.Windows.Forms.DataGridViewImageColumn
        Me.ColonnaSuono = New System.Windows.Forms.DataGridViewButtonColumn
        Me.video = New System.Windows.Forms.DataGridViewButtonColumn
        Me.LibriBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LibroInUsoDataSet = New CreaLibro.LibroInUsoDataSet
        Me.ButtonEliminaPagina = New System.Windows.Forms.Button
        Me.ButtonNuovaPagina = New System.Windows.Forms.Button
        Me.ButtonModificaPagina = New System.Windows.Forms.Button
        Me.ButtonAnnullaModifiche = New System.Windows.Forms.Button
        Me.TabPageRiordinaPagine = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonGiu = New System.Windows.Forms.Button
        Me.LibriDataGridView1 = New System.Windows.Forms.DataGridView
        Me.NumeropaginaDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TestopaginaDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ImmagineDataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.ButtonSu = New System.Windows.Forms.Button
        Me.TabPagePaginaLibro = New System.Windows.Forms.TabPage
        Me.TableLayoutPanelImmagineLibro = New System.Windows.Forms.TableLayoutPanel
        Me.AxImageKitPaginaLibro = New AxIMAGEKIT7Lib.AxImageKit
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ButtoneEliminaAudio = New System.Windows.Forms.Button
        Me.ButtonInterrompSuono = New System.Windows.Forms.Button
        Me.ButtonRiproduciAudio = New System.Windows.Forms.Button
        Me.ButtonImportaAudio = New System.Windows.Forms.Button
        Me.ButtonEliminaVideo = New System.Windows.Forms.Button
        Me.ButtonRiproduciVideo = New System.Windows.Forms.Button
        Me.ButtonImportaVideo = New System.Windows.Forms.Button
        Me.ButtonImmagineSfondo = New System.Windows.Forms.Button
        Me.ButtonTesto = New System.Windows.Forms.Button
        Me.ButtonUndo = New System.Windows.Forms.Button
        Me.HScrollBarTrasparenzaImmagine = New System.Windows.Forms.HScrollBar
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.ButtonNuovo = New System.Windows.Forms.Button
        Me.ButtonSalvaPaginaChiudi = New System.Windows.Forms.Button
        Me.CheckBoxTuttaPagina = New System.Windows.Forms.CheckBox
        Me.CheckBoxGriglia = New System.Windows.Forms.CheckBox
        Me.ButtonInserisciImmagine = New System.Windows.Forms.Button
        Me.PanelColorePrimoPiano = New System.Windows.Forms.Panel
        Me.PanelColoreSfondo = New System.Windows.Forms.Panel
        Me.ButtonFontGrafico = New System.Windows.Forms.Button
        Me.ButtonEllisse = New System.Windows.Forms.Button
        Me.ButtonInserisciTestoGrafico = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ButtonRettangolo = New System.Windows.Forms.Button
        Me.ButtonLineaCurva = New System.Windows.Forms.Button
        Me.ButtonLinea = New System.Windows.Forms.Button
        Me.ButtonSelezioneRettangolare = New System.Windows.Forms.Button
        Me.ButtonCatturaColore = New System.Windows.Forms.Button
        Me.ButtonGomma = New System.Windows.Forms.Button
        Me.HScrollBarSpessore = New System.Windows.Forms.HScrollBar
        Me.ButtonMatita = New System.Windows.Forms.Button
        Me.ButtonFill = New System.Windows.Forms.Button
        Me.TabPageTemp = New System.Windows.Forms.TabPage
        Me.PictureBoxCopiaImmagine = New System.Windows.Forms.PictureBox
        Me.TabPageTesto = New System.Windows.Forms.TabPage
        Me.ButtonColoreSfondoTesto = New System.Windows.Forms.Button
        Me.CheckBoxTestoATuttaPagina = New System.Windows.Forms.CheckBox
        Me.CheckBoxTestoTrasparente = New System.Windows.Forms.CheckBox
        Me.ButtonChiudiTesto = New System.Windows.Forms.Button
        Me.ButtonConfermaTesto = New System.Windows.Forms.Button
        Me.ButtonImportaTesto = New System.Windows.Forms.Button
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButtonTaglia = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonCopia = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonIncollatesto = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.StripButtonAnnulla = New System.Windows.Forms.ToolStripButton
        Me.StripButtonRipeti = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.StripButtonGrassetto = New System.Windows.Forms.ToolStripButton
        Me.StripButtonCorsivo = New System.Windows.Forms.ToolStripButton
        Me.StripButtonSottolineato = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.StripButtonImpostaFontCompleto = New System.Windows.Forms.ToolStripButton
        Me.StripButtonColoretesto = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.StripButtonIndenta = New System.Windows.Forms.ToolStripButton
        Me.StripButtonAnnullaIndentazione = New System.Windows.Forms.ToolStripButton
        Me.ToolstripButtonAllineaSinistra = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonAllineaCentro = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonAllineaDestra = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.StripButtonElenchiPuntati = New System.Windows.Forms.ToolStripButton
        Me.PanelTesto = New System.Windows.Forms.Panel
        Me.CatturaImmagini1 = New ControlliBririvex.CatturaImmagini
        Me.RTF_Testo = New System.Windows.Forms.RichTextBox
        Me.Elenco_libriTableAdapter = New CreaLibro.GestioneLibriDataSetTableAdapters.elenco_libriTableAdapter
        Me.TableAdapterManager1 = New CreaLibro.GestioneLibriDataSetTableAdapters.TableAdapterManager
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LibriTableAdapter = New CreaLibro.LibroInUsoDataSetTableAdapters.libriTableAdapter
        Me.TableAdapterManager = New CreaLibro.LibroInUsoDataSetTableAdapters.TableAdapterManager
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageGestionePagine.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Elenco_libriBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GestioneLibriDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LibroDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LibriBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LibroInUsoDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageRiordinaPagine.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.LibriDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePaginaLibro.SuspendLayout()
        Me.TableLayoutPanelImmagineLibro.SuspendLayout()
        CType(Me.AxImageKitPaginaLibro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPageTemp.SuspendLayout()
        CType(Me.PictureBoxCopiaImmagine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageTesto.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelTesto.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UtilitàToolStripMenuItem, Me.EsciToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'UtilitàToolStripMenuItem
        '
        Me.UtilitàToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RigeneraLibroToolStripMenuItem})
        Me.UtilitàToolStripMenuItem.Name = "UtilitàToolStripMenuItem"
        Me.UtilitàToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.UtilitàToolStripMenuItem.Text = "&Utilità"
        '
        'RigeneraLibroToolStripMenuItem
        '
        Me.RigeneraLibroToolStripMenuItem.Name = "RigeneraLibroToolStripMenuItem"
        Me.RigeneraLibroToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.RigeneraLibroToolStripMenuItem.Text = "Rigenera Libro"
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EsciToolStripMenuItem.Text = "&Esci"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageGestionePagine)
        Me.TabControl1.Controls.Add(Me.TabPageRiordinaPagine)
        Me.TabControl1.Controls.Add(Me.TabPagePaginaLibro)
        Me.TabControl1.Controls.Add(Me.TabPageTemp)
        Me.TabControl1.Controls.Add(Me.TabPageTesto)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1000, 726)
        Me.TabControl1.TabIndex = 3
        '
        'TabPageGestionePagine
        '
        Me.TabPageGestionePagine.AutoScroll = True
        Me.TabPageGestionePagine.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPageGestionePagine.Location = New System.Drawing.Point(4, 20)
        Me.TabPageGestionePagine.Name = "TabPageGestionePagine"
        Me.TabPageGestionePagine.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGestionePagine.Size = New System.Drawing.Size(992, 702)
        Me.TabPageGestionePagine.TabIndex = 1
        Me.TabPageGestionePagine.Text = "Gestione pagine"
        Me.TabPageGestionePagine.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 11
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.470562!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.70562!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.882247!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.70562!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.882247!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.70562!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.882247!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.70562!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.884307!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.7068!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.469092!))
        Me.TableLayoutPanel1.Controls.Add(Me.Titolo_libroLabel1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonModificaTestoPagina, 7, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.LibroDataGridView, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonEliminaPagina, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonNuovaPagina, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonModificaPagina, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonAnnullaModifiche, 9, 5)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.960784!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.882353!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.960784!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 78.43137!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.960784!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.843137!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.960784!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(986, 696)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'Titolo_libroLabel1
        '
        Me.Titolo_libroLabel1.BackColor = System.Drawing.Color.DarkBlue
        Me.Titolo_libroLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel1.SetColumnSpan(Me.Titolo_libroLabel1, 9)
        Me.Titolo_libroLabel1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Elenco_libriBindingSource, "Titolo libro", True))
        Me.Titolo_libroLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Titolo_libroLabel1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titolo_libroLabel1.ForeColor = System.Drawing.Color.White
        Me.Titolo_libroLabel1.Location = New System.Drawing.Point(17, 13)
        Me.Titolo_libroLabel1.Name = "Titolo_libroLabel1"
        Me.Titolo_libroLabel1.Size = New System.Drawing.Size(944, 40)
        Me.Titolo_libroLabel1.TabIndex = 1
        Me.Titolo_libroLabel1.Text = "Titolo libro"
        Me.Titolo_libroLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Elenco_libriBindingSource
        '
        Me.Elenco_libriBindingSource.DataMember = "elenco_libri"
        Me.Elenco_libriBindingSource.DataSource = Me.GestioneLibriDataSet
        '
        'GestioneLibriDataSet
        '
        Me.GestioneLibriDataSet.DataSetName = "GestioneLibriDataSet"
        Me.GestioneLibriDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ButtonModificaTestoPagina
        '
        Me.ButtonModificaTestoPagina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonModificaTestoPagina.Location = New System.Drawing.Point(620, 627)
        Me.ButtonModificaTestoPagina.Name = "ButtonModificaTestoPagina"
        Me.ButtonModificaTestoPagina.Size = New System.Drawing.Size(138, 48)
        Me.ButtonModificaTestoPagina.TabIndex = 5
        Me.ButtonModificaTestoPagina.Text = "Modifica testo pagina"
        Me.ButtonModificaTestoPagina.UseVisualStyleBackColor = True
        '
        'LibroDataGridView
        '
        Me.LibroDataGridView.AllowUserToAddRows = False
        Me.LibroDataGridView.AllowUserToDeleteRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.SeaShell
        Me.LibroDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.LibroDataGridView.AutoGenerateColumns = False
        Me.LibroDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LibroDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NumeropaginaDataGridViewTextBoxColumn, Me.TestopaginaDataGridViewTextBoxColumn, Me.ImmagineDataGridViewImageColumn, Me.ColonnaSuono, Me.video})
        Me.TableLayoutPanel1.SetColumnSpan(Me.LibroDataGridView, 9)
        Me.LibroDataGridView.DataSource = Me.LibriBindingSource
        Me.LibroDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LibroDataGridView.Location = New System.Drawing.Point(17, 69)
        Me.LibroDataGridView.MultiSelect = False
        Me.LibroDataGridView.Name = "LibroDataGridView"
        Me.LibroDataGridView.ReadOnly = True
        Me.LibroDataGridView.RowTemplate.Height = 100
        Me.LibroDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LibroDataGridView.Size = New System.Drawing.Size(944, 539)
        Me.LibroDataGridView.TabIndex = 1
        '
        'NumeropaginaDataGridViewTextBoxColumn
        '
        Me.NumeropaginaDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NumeropaginaDataGridViewTextBoxColumn.DataPropertyName = "numero_pagina"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeropaginaDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle19
        Me.NumeropaginaDataGridViewTextBoxColumn.FillWeight = 20.0!
        Me.NumeropaginaDataGridViewTextBoxColumn.HeaderText = "numero pagina"
        Me.NumeropaginaDataGridViewTextBoxColumn.Name = "NumeropaginaDataGridViewTextBoxColumn"
        Me.NumeropaginaDataGridViewTextBoxColumn.ReadOnly = True
        Me.NumeropaginaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TestopaginaDataGridViewTextBoxColumn
        '
        Me.TestopaginaDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TestopaginaDataGridViewTextBoxColumn.DataPropertyName = "testo_pagina"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TestopaginaDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle20
        Me.TestopaginaDataGridViewTextBoxColumn.HeaderText = "testo pagina"
        Me.TestopaginaDataGridViewTextBoxColumn.Name = "TestopaginaDataGridViewTextBoxColumn"
        Me.TestopaginaDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ImmagineDataGridViewImageColumn
        '
        Me.ImmagineDataGridViewImageColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ImmagineDataGridViewImageColumn.DataPropertyName = "immagine"
        Me.ImmagineDataGridViewImageColumn.FillWeight = 50.0!
        Me.ImmagineDataGridViewImageColumn.HeaderText = "immagine"
        Me.ImmagineDataGridViewImageColumn.Name = "ImmagineDataGridViewImageColumn"
        Me.ImmagineDataGridViewImageColumn.ReadOnly = True
        '
        'ColonnaSuono
        '
        Me.ColonnaSuono.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColonnaSuono.DataPropertyName = "suono"
        Me.ColonnaSuono.FillWeight = 30.0!
        Me.ColonnaSuono.HeaderText = "suono"
        Me.ColonnaSuono.Name = "ColonnaSuono"
        Me.ColonnaSuono.ReadOnly = True
        Me.ColonnaSuono.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColonnaSuono.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'video
        '
        Me.video.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.video.DataPropertyName = "video"
        Me.video.FillWeight = 30.0!
        Me.video.HeaderText = "video"
        Me.video.Name = "video"
        Me.video.ReadOnly = True
        Me.video.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.video.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'LibriBindingSource
        '
        Me.LibriBindingSource.DataMember = "libri"
        Me.LibriBindingSource.DataSource = Me.LibroInUsoDataSet
        '
        'LibroInUsoDataSet
        '
        Me.LibroInUsoDataSet.DataSetName = "LibroInUsoDataSet"
        Me.LibroInUsoDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ButtonEliminaPagina
        '
        Me.ButtonEliminaPagina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonEliminaPagina.Location = New System.Drawing.Point(419, 627)
        Me.ButtonEliminaPagina.Name = "ButtonEliminaPagina"
        Me.ButtonEliminaPagina.Size = New System.Drawing.Size(138, 48)
        Me.ButtonEliminaPagina.TabIndex = 4
        Me.ButtonEliminaPagina.Text = "Elimina pagina"
        Me.ButtonEliminaPagina.UseVisualStyleBackColor = True
        '
        'ButtonNuovaPagina
        '
        Me.ButtonNuovaPagina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonNuovaPagina.Location = New System.Drawing.Point(17, 627)
        Me.ButtonNuovaPagina.Name = "ButtonNuovaPagina"
        Me.ButtonNuovaPagina.Size = New System.Drawing.Size(138, 48)
        Me.ButtonNuovaPagina.TabIndex = 2
        Me.ButtonNuovaPagina.Text = "Nuova pagina"
        Me.ButtonNuovaPagina.UseVisualStyleBackColor = True
        '
        'ButtonModificaPagina
        '
        Me.ButtonModificaPagina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonModificaPagina.Location = New System.Drawing.Point(218, 627)
        Me.ButtonModificaPagina.Name = "ButtonModificaPagina"
        Me.ButtonModificaPagina.Size = New System.Drawing.Size(138, 48)
        Me.ButtonModificaPagina.TabIndex = 3
        Me.ButtonModificaPagina.Text = "Modifica pagina"
        Me.ButtonModificaPagina.UseVisualStyleBackColor = True
        '
        'ButtonAnnullaModifiche
        '
        Me.ButtonAnnullaModifiche.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonAnnullaModifiche.Enabled = False
        Me.ButtonAnnullaModifiche.Location = New System.Drawing.Point(822, 627)
        Me.ButtonAnnullaModifiche.Name = "ButtonAnnullaModifiche"
        Me.ButtonAnnullaModifiche.Size = New System.Drawing.Size(139, 48)
        Me.ButtonAnnullaModifiche.TabIndex = 6
        Me.ButtonAnnullaModifiche.Text = "Annulla modifiche"
        Me.ButtonAnnullaModifiche.UseVisualStyleBackColor = True
        '
        'TabPageRiordinaPagine
        '
        Me.TabPageRiordinaPagine.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPageRiordinaPagine.Location = New System.Drawing.Point(4, 20)
        Me.TabPageRiordinaPagine.Name = "TabPageRiordinaPagine"
        Me.TabPageRiordinaPagine.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRiordinaPagine.Size = New System.Drawing.Size(992, 702)
        Me.TabPageRiordinaPagine.TabIndex = 2
        Me.TabPageRiordinaPagine.Text = "Riordina Pagine"
        Me.TabPageRiordinaPagine.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.509223!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 89.43543!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.509223!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.036891!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.509223!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ButtonGiu, 3, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.LibriDataGridView1, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.ButtonSu, 3, 4)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 9
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.724933!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.955959!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.724933!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.24933!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.61711!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.328683!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.61711!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 42.05701!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.724933!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(986, 696)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label2, 3)
        Me.Label2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Elenco_libriBindingSource, "Titolo libro", True))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(17, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(948, 34)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Titolo libro"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonGiu
        '
        Me.ButtonGiu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonGiu.Image = CType(resources.GetObject("ButtonGiu.Image"), System.Drawing.Image)
        Me.ButtonGiu.Location = New System.Drawing.Point(912, 305)
        Me.ButtonGiu.Name = "ButtonGiu"
        Me.ButtonGiu.Size = New System.Drawing.Size(53, 81)
        Me.ButtonGiu.TabIndex = 3
        Me.ButtonGiu.UseVisualStyleBackColor = True
        '
        'LibriDataGridView1
        '
        Me.LibriDataGridView1.AllowUserToAddRows = False
        Me.LibriDataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.Honeydew
        Me.LibriDataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.LibriDataGridView1.AutoGenerateColumns = False
        Me.LibriDataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LibriDataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NumeropaginaDataGridViewTextBoxColumn1, Me.TestopaginaDataGridViewTextBoxColumn1, Me.ImmagineDataGridViewImageColumn1})
        Me.LibriDataGridView1.DataSource = Me.LibriBindingSource
        Me.LibriDataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LibriDataGridView1.Location = New System.Drawing.Point(17, 61)
        Me.LibriDataGridView1.MultiSelect = False
        Me.LibriDataGridView1.Name = "LibriDataGridView1"
        Me.LibriDataGridView1.ReadOnly = True
        Me.TableLayoutPanel2.SetRowSpan(Me.LibriDataGridView1, 5)
        Me.LibriDataGridView1.RowTemplate.Height = 100
        Me.LibriDataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LibriDataGridView1.Size = New System.Drawing.Size(875, 617)
        Me.LibriDataGridView1.TabIndex = 1
        '
        'NumeropaginaDataGridViewTextBoxColumn1
        '
        Me.NumeropaginaDataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NumeropaginaDataGridViewTextBoxColumn1.DataPropertyName = "numero_pagina"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NumeropaginaDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle18
        Me.NumeropaginaDataGridViewTextBoxColumn1.FillWeight = 20.0!
        Me.NumeropaginaDataGridViewTextBoxColumn1.HeaderText = "numero pagina"
        Me.NumeropaginaDataGridViewTextBoxColumn1.Name = "NumeropaginaDataGridViewTextBoxColumn1"
        Me.NumeropaginaDataGridViewTextBoxColumn1.ReadOnly = True
        Me.NumeropaginaDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TestopaginaDataGridViewTextBoxColumn1
        '
        Me.TestopaginaDataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TestopaginaDataGridViewTextBoxColumn1.DataPropertyName = "testo_pagina"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TestopaginaDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle15
        Me.TestopaginaDataGridViewTextBoxColumn1.HeaderText = ""
        Me.TestopaginaDataGridViewTextBoxColumn1.Name = "TestopaginaDataGridViewTextBoxColumn1"
        Me.TestopaginaDataGridViewTextBoxColumn1.ReadOnly = True
        Me.TestopaginaDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ImmagineDataGridViewImageColumn1
        '
        Me.ImmagineDataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ImmagineDataGridViewImageColumn1.DataPropertyName = "immagine"
        Me.ImmagineDataGridViewImageColumn1.FillWeight = 50.0!
        Me.ImmagineDataGridViewImageColumn1.HeaderText = ""
        Me.ImmagineDataGridViewImageColumn1.Name = "ImmagineDataGridViewImageColumn1"
        Me.ImmagineDataGridViewImageColumn1.ReadOnly = True
        '
        'ButtonSu
        '
        Me.ButtonSu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonSu.Image = CType(resources.GetObject("ButtonSu.Image"), System.Drawing.Image)
        Me.ButtonSu.Location = New System.Drawing.Point(912, 181)
        Me.ButtonSu.Name = "ButtonSu"
        Me.ButtonSu.Size = New System.Drawing.Size(53, 81)
        Me.ButtonSu.TabIndex = 2
        Me.ButtonSu.UseVisualStyleBackColor = True
        '
        'TabPagePaginaLibro
        '
        Me.TabPagePaginaLibro.Controls.Add(Me.TableLayoutPanelImmagineLibro)
        Me.TabPagePaginaLibro.Location = New System.Drawing.Point(4, 20)
        Me.TabPagePaginaLibro.Name = "TabPagePaginaLibro"
        Me.TabPagePaginaLibro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePaginaLibro.Size = New System.Drawing.Size(992, 702)
        Me.TabPagePaginaLibro.TabIndex = 5
        Me.TabPagePaginaLibro.Text = "TabPagePaginaLibro"
        Me.TabPagePaginaLibro.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelImmagineLibro
        '
        Me.TableLayoutPanelImmagineLibro.BackColor = System.Drawing.Color.LemonChiffon
        Me.TableLayoutPanelImmagineLibro.ColumnCount = 4
        Me.TableLayoutPanelImmagineLibro.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelImmagineLibro.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelImmagineLibro.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 506.0!))
        Me.TableLayoutPanelImmagineLibro.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelImmagineLibro.Controls.Add(Me.AxImageKitPaginaLibro, 2, 1)
        Me.TableLayoutPanelImmagineLibro.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanelImmagineLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelImmagineLibro.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelImmagineLibro.Name = "TableLayoutPanelImmagineLibro"
        Me.TableLayoutPanelImmagineLibro.RowCount = 3
        Me.TableLayoutPanelImmagineLibro.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelImmagineLibro.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 706.0!))
        Me.TableLayoutPanelImmagineLibro.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelImmagineLibro.Size = New System.Drawing.Size(986, 696)
        Me.TableLayoutPanelImmagineLibro.TabIndex = 5
        '
        'AxImageKitPaginaLibro
        '
        Me.AxImageKitPaginaLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxImageKitPaginaLibro.Location = New System.Drawing.Point(463, -2)
        Me.AxImageKitPaginaLibro.Name = "AxImageKitPaginaLibro"
        Me.AxImageKitPaginaLibro.OcxState = CType(resources.GetObject("AxImageKitPaginaLibro.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxImageKitPaginaLibro.Size = New System.Drawing.Size(500, 700)
        Me.AxImageKitPaginaLibro.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ButtoneEliminaAudio)
        Me.Panel2.Controls.Add(Me.ButtonInterrompSuono)
        Me.Panel2.Controls.Add(Me.ButtonRiproduciAudio)
        Me.Panel2.Controls.Add(Me.ButtonImportaAudio)
        Me.Panel2.Controls.Add(Me.ButtonEliminaVideo)
        Me.Panel2.Controls.Add(Me.ButtonRiproduciVideo)
        Me.Panel2.Controls.Add(Me.ButtonImportaVideo)
        Me.Panel2.Controls.Add(Me.ButtonImmagineSfondo)
        Me.Panel2.Controls.Add(Me.ButtonTesto)
        Me.Panel2.Controls.Add(Me.ButtonUndo)
        Me.Panel2.Controls.Add(Me.HScrollBarTrasparenzaImmagine)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.ButtonNuovo)
        Me.Panel2.Controls.Add(Me.ButtonSalvaPaginaChiudi)
        Me.Panel2.Controls.Add(Me.CheckBoxTuttaPagina)
        Me.Panel2.Controls.Add(Me.CheckBoxGriglia)
        Me.Panel2.Controls.Add(Me.ButtonInserisciImmagine)
        Me.Panel2.Controls.Add(Me.PanelColorePrimoPiano)
        Me.Panel2.Controls.Add(Me.PanelColoreSfondo)
        Me.Panel2.Controls.Add(Me.ButtonFontGrafico)
        Me.Panel2.Controls.Add(Me.ButtonEllisse)
        Me.Panel2.Controls.Add(Me.ButtonInserisciTestoGrafico)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.ButtonRettangolo)
        Me.Panel2.Controls.Add(Me.ButtonLineaCurva)
        Me.Panel2.Controls.Add(Me.ButtonLinea)
        Me.Panel2.Controls.Add(Me.ButtonSelezioneRettangolare)
        Me.Panel2.Controls.Add(Me.ButtonCatturaColore)
        Me.Panel2.Controls.Add(Me.ButtonGomma)
        Me.Panel2.Controls.Add(Me.HScrollBarSpessore)
        Me.Panel2.Controls.Add(Me.ButtonMatita)
        Me.Panel2.Controls.Add(Me.ButtonFill)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, -2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(434, 700)
        Me.Panel2.TabIndex = 1
        '
        'ButtoneEliminaAudio
        '
        Me.ButtoneEliminaAudio.BackgroundImage = CType(resources.GetObject("ButtoneEliminaAudio.BackgroundImage"), System.Drawing.Image)
        Me.ButtoneEliminaAudio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtoneEliminaAudio.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtoneEliminaAudio.Location = New System.Drawing.Point(229, 537)
        Me.ButtoneEliminaAudio.Name = "ButtoneEliminaAudio"
        Me.ButtoneEliminaAudio.Size = New System.Drawing.Size(68, 45)
        Me.ButtoneEliminaAudio.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.ButtoneEliminaAudio, "Elimina audio")
        Me.ButtoneEliminaAudio.UseVisualStyleBackColor = True
        '
        'ButtonInterrompSuono
        '
        Me.ButtonInterrompSuono.BackgroundImage = CType(resources.GetObject("ButtonInterrompSuono.BackgroundImage"), System.Drawing.Image)
        Me.ButtonInterrompSuono.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonInterrompSuono.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonInterrompSuono.Location = New System.Drawing.Point(155, 537)
        Me.ButtonInterrompSuono.Name = "ButtonInterrompSuono"
        Me.ButtonInterrompSuono.Size = New System.Drawing.Size(68, 45)
        Me.ButtonInterrompSuono.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.ButtonInterrompSuono, "Interompi suono")
        Me.ButtonInterrompSuono.UseVisualStyleBackColor = True
        '
        'ButtonRiproduciAudio
        '
        Me.ButtonRiproduciAudio.BackgroundImage = CType(resources.GetObject("ButtonRiproduciAudio.BackgroundImage"), System.Drawing.Image)
        Me.ButtonRiproduciAudio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonRiproduciAudio.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonRiproduciAudio.Location = New System.Drawing.Point(81, 537)
        Me.ButtonRiproduciAudio.Name = "ButtonRiproduciAudio"
        Me.ButtonRiproduciAudio.Size = New System.Drawing.Size(68, 45)
        Me.ButtonRiproduciAudio.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.ButtonRiproduciAudio, "Riproduci audio")
        Me.ButtonRiproduciAudio.UseVisualStyleBackColor = True
        '
        'ButtonImportaAudio
        '
        Me.ButtonImportaAudio.BackgroundImage = CType(resources.GetObject("ButtonImportaAudio.BackgroundImage"), System.Drawing.Image)
        Me.ButtonImportaAudio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonImportaAudio.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonImportaAudio.Location = New System.Drawing.Point(7, 537)
        Me.ButtonImportaAudio.Name = "ButtonImportaAudio"
        Me.ButtonImportaAudio.Size = New System.Drawing.Size(68, 45)
        Me.ButtonImportaAudio.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.ButtonImportaAudio, "Importa audio")
        Me.ButtonImportaAudio.UseVisualStyleBackColor = True
        '
        'ButtonEliminaVideo
        '
        Me.ButtonEliminaVideo.BackgroundImage = CType(resources.GetObject("ButtonEliminaVideo.BackgroundImage"), System.Drawing.Image)
        Me.ButtonEliminaVideo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonEliminaVideo.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonEliminaVideo.Location = New System.Drawing.Point(155, 486)
        Me.ButtonEliminaVideo.Name = "ButtonEliminaVideo"
        Me.ButtonEliminaVideo.Size = New System.Drawing.Size(68, 45)
        Me.ButtonEliminaVideo.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.ButtonEliminaVideo, "Elimina video")
        Me.ButtonEliminaVideo.UseVisualStyleBackColor = True
        '
        'ButtonRiproduciVideo
        '
        Me.ButtonRiproduciVideo.BackgroundImage = CType(resources.GetObject("ButtonRiproduciVideo.BackgroundImage"), System.Drawing.Image)
        Me.ButtonRiproduciVideo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonRiproduciVideo.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonRiproduciVideo.Location = New System.Drawing.Point(81, 486)
        Me.ButtonRiproduciVideo.Name = "ButtonRiproduciVideo"
        Me.ButtonRiproduciVideo.Size = New System.Drawing.Size(68, 45)
        Me.ButtonRiproduciVideo.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.ButtonRiproduciVideo, "Riproduci video")
        Me.ButtonRiproduciVideo.UseVisualStyleBackColor = True
        '
        'ButtonImportaVideo
        '
        Me.ButtonImportaVideo.BackgroundImage = CType(resources.GetObject("ButtonImportaVideo.BackgroundImage"), System.Drawing.Image)
        Me.ButtonImportaVideo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonImportaVideo.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonImportaVideo.Location = New System.Drawing.Point(7, 486)
        Me.ButtonImportaVideo.Name = "ButtonImportaVideo"
        Me.ButtonImportaVideo.Size = New System.Drawing.Size(68, 45)
        Me.ButtonImportaVideo.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.ButtonImportaVideo, "Importa video")
        Me.ButtonImportaVideo.UseVisualStyleBackColor = True
        '
        'ButtonImmagineSfondo
        '
        Me.ButtonImmagineSfondo.BackgroundImage = CType(resources.GetObject("ButtonImmagineSfondo.BackgroundImage"), System.Drawing.Image)
        Me.ButtonImmagineSfondo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonImmagineSfondo.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonImmagineSfondo.Location = New System.Drawing.Point(81, 17)
        Me.ButtonImmagineSfondo.Name = "ButtonImmagineSfondo"
        Me.ButtonImmagineSfondo.Size = New System.Drawing.Size(68, 45)
        Me.ButtonImmagineSfondo.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.ButtonImmagineSfondo, "Immagine a tutto sfondo")
        Me.ButtonImmagineSfondo.UseVisualStyleBackColor = True
        '
        'ButtonTesto
        '
        Me.ButtonTesto.BackgroundImage = CType(resources.GetObject("ButtonTesto.BackgroundImage"), System.Drawing.Image)
        Me.ButtonTesto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonTesto.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonTesto.Location = New System.Drawing.Point(237, 389)
        Me.ButtonTesto.Name = "ButtonTesto"
        Me.ButtonTesto.Size = New System.Drawing.Size(68, 45)
        Me.ButtonTesto.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.ButtonTesto, "Inserisci testo")
        Me.ButtonTesto.UseVisualStyleBackColor = True
        '
        'ButtonUndo
        '
        Me.ButtonUndo.BackgroundImage = CType(resources.GetObject("ButtonUndo.BackgroundImage"), System.Drawing.Image)
        Me.ButtonUndo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonUndo.Location = New System.Drawing.Point(81, 170)
        Me.ButtonUndo.Name = "ButtonUndo"
        Me.ButtonUndo.Size = New System.Drawing.Size(68, 45)
        Me.ButtonUndo.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.ButtonUndo, "Annulla operazione")
        Me.ButtonUndo.UseVisualStyleBackColor = True
        '
        'HScrollBarTrasparenzaImmagine
        '
        Me.HScrollBarTrasparenzaImmagine.LargeChange = 5
        Me.HScrollBarTrasparenzaImmagine.Location = New System.Drawing.Point(237, 115)
        Me.HScrollBarTrasparenzaImmagine.Maximum = 255
        Me.HScrollBarTrasparenzaImmagine.Minimum = 100
        Me.HScrollBarTrasparenzaImmagine.Name = "HScrollBarTrasparenzaImmagine"
        Me.HScrollBarTrasparenzaImmagine.Size = New System.Drawing.Size(194, 20)
        Me.HScrollBarTrasparenzaImmagine.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.HScrollBarTrasparenzaImmagine, "Trasparenza immagine")
        Me.HScrollBarTrasparenzaImmagine.Value = 255
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.RadioButton3)
        Me.Panel4.Controls.Add(Me.RadioButton2)
        Me.Panel4.Controls.Add(Me.RadioButton1)
        Me.Panel4.Location = New System.Drawing.Point(234, 138)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(197, 77)
        Me.Panel4.TabIndex = 37
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(3, 49)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(139, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "colore nero trasparente"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(3, 29)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(148, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "colore bianco trasparente"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(3, 9)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(126, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "nessuna trasparenza"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'ButtonNuovo
        '
        Me.ButtonNuovo.BackgroundImage = CType(resources.GetObject("ButtonNuovo.BackgroundImage"), System.Drawing.Image)
        Me.ButtonNuovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonNuovo.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonNuovo.Location = New System.Drawing.Point(7, 17)
        Me.ButtonNuovo.Name = "ButtonNuovo"
        Me.ButtonNuovo.Size = New System.Drawing.Size(68, 45)
        Me.ButtonNuovo.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.ButtonNuovo, "Nuovo")
        Me.ButtonNuovo.UseVisualStyleBackColor = True
        '
        'ButtonSalvaPaginaChiudi
        '
        Me.ButtonSalvaPaginaChiudi.BackgroundImage = CType(resources.GetObject("ButtonSalvaPaginaChiudi.BackgroundImage"), System.Drawing.Image)
        Me.ButtonSalvaPaginaChiudi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonSalvaPaginaChiudi.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonSalvaPaginaChiudi.Location = New System.Drawing.Point(234, 627)
        Me.ButtonSalvaPaginaChiudi.Name = "ButtonSalvaPaginaChiudi"
        Me.ButtonSalvaPaginaChiudi.Size = New System.Drawing.Size(68, 45)
        Me.ButtonSalvaPaginaChiudi.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.ButtonSalvaPaginaChiudi, "Salva e chiudi")
        Me.ButtonSalvaPaginaChiudi.UseVisualStyleBackColor = True
        '
        'CheckBoxTuttaPagina
        '
        Me.CheckBoxTuttaPagina.Location = New System.Drawing.Point(308, 74)
        Me.CheckBoxTuttaPagina.Name = "CheckBoxTuttaPagina"
        Me.CheckBoxTuttaPagina.Size = New System.Drawing.Size(96, 31)
        Me.CheckBoxTuttaPagina.TabIndex = 34
        Me.CheckBoxTuttaPagina.Text = "Dimensiona a tutta pagina"
        Me.CheckBoxTuttaPagina.UseVisualStyleBackColor = True
        '
        'CheckBoxGriglia
        '
        Me.CheckBoxGriglia.AutoSize = True
        Me.CheckBoxGriglia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxGriglia.Location = New System.Drawing.Point(248, 351)
        Me.CheckBoxGriglia.Name = "CheckBoxGriglia"
        Me.CheckBoxGriglia.Size = New System.Drawing.Size(103, 17)
        Me.CheckBoxGriglia.TabIndex = 33
        Me.CheckBoxGriglia.Text = "Visualizza Griglia"
        Me.CheckBoxGriglia.UseVisualStyleBackColor = True
        '
        'ButtonInserisciImmagine
        '
        Me.ButtonInserisciImmagine.BackgroundImage = CType(resources.GetObject("ButtonInserisciImmagine.BackgroundImage"), System.Drawing.Image)
        Me.ButtonInserisciImmagine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonInserisciImmagine.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonInserisciImmagine.Location = New System.Drawing.Point(234, 68)
        Me.ButtonInserisciImmagine.Name = "ButtonInserisciImmagine"
        Me.ButtonInserisciImmagine.Size = New System.Drawing.Size(68, 45)
        Me.ButtonInserisciImmagine.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.ButtonInserisciImmagine, "Inserisci immagine da file")
        Me.ButtonInserisciImmagine.UseVisualStyleBackColor = True
        '
        'PanelColorePrimoPiano
        '
        Me.PanelColorePrimoPiano.BackColor = System.Drawing.Color.Black
        Me.PanelColorePrimoPiano.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelColorePrimoPiano.Location = New System.Drawing.Point(237, 272)
        Me.PanelColorePrimoPiano.Name = "PanelColorePrimoPiano"
        Me.PanelColorePrimoPiano.Size = New System.Drawing.Size(68, 45)
        Me.PanelColorePrimoPiano.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.PanelColorePrimoPiano, "Colore primo piano")
        '
        'PanelColoreSfondo
        '
        Me.PanelColoreSfondo.BackColor = System.Drawing.Color.White
        Me.PanelColoreSfondo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelColoreSfondo.Location = New System.Drawing.Point(283, 294)
        Me.PanelColoreSfondo.Name = "PanelColoreSfondo"
        Me.PanelColoreSfondo.Size = New System.Drawing.Size(68, 45)
        Me.PanelColoreSfondo.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.PanelColoreSfondo, "Colore di fondo")
        '
        'ButtonFontGrafico
        '
        Me.ButtonFontGrafico.BackgroundImage = CType(resources.GetObject("ButtonFontGrafico.BackgroundImage"), System.Drawing.Image)
        Me.ButtonFontGrafico.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonFontGrafico.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonFontGrafico.Location = New System.Drawing.Point(155, 272)
        Me.ButtonFontGrafico.Name = "ButtonFontGrafico"
        Me.ButtonFontGrafico.Size = New System.Drawing.Size(68, 45)
        Me.ButtonFontGrafico.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.ButtonFontGrafico, "Font")
        Me.ButtonFontGrafico.UseVisualStyleBackColor = True
        '
        'ButtonEllisse
        '
        Me.ButtonEllisse.BackgroundImage = CType(resources.GetObject("ButtonEllisse.BackgroundImage"), System.Drawing.Image)
        Me.ButtonEllisse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonEllisse.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonEllisse.Location = New System.Drawing.Point(155, 323)
        Me.ButtonEllisse.Name = "ButtonEllisse"
        Me.ButtonEllisse.Size = New System.Drawing.Size(68, 45)
        Me.ButtonEllisse.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.ButtonEllisse, "Ellisse")
        Me.ButtonEllisse.UseVisualStyleBackColor = True
        '
        'ButtonInserisciTestoGrafico
        '
        Me.ButtonInserisciTestoGrafico.BackgroundImage = CType(resources.GetObject("ButtonInserisciTestoGrafico.BackgroundImage"), System.Drawing.Image)
        Me.ButtonInserisciTestoGrafico.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonInserisciTestoGrafico.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonInserisciTestoGrafico.Location = New System.Drawing.Point(81, 272)
        Me.ButtonInserisciTestoGrafico.Name = "ButtonInserisciTestoGrafico"
        Me.ButtonInserisciTestoGrafico.Size = New System.Drawing.Size(68, 45)
        Me.ButtonInserisciTestoGrafico.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.ButtonInserisciTestoGrafico, "Testo grafico")
        Me.ButtonInserisciTestoGrafico.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.Button1.Location = New System.Drawing.Point(81, 68)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 45)
        Me.Button1.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.Button1, "Selezione Lazo")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonRettangolo
        '
        Me.ButtonRettangolo.BackgroundImage = CType(resources.GetObject("ButtonRettangolo.BackgroundImage"), System.Drawing.Image)
        Me.ButtonRettangolo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonRettangolo.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonRettangolo.Location = New System.Drawing.Point(81, 323)
        Me.ButtonRettangolo.Name = "ButtonRettangolo"
        Me.ButtonRettangolo.Size = New System.Drawing.Size(68, 45)
        Me.ButtonRettangolo.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.ButtonRettangolo, "Rettangolo")
        Me.ButtonRettangolo.UseVisualStyleBackColor = True
        '
        'ButtonLineaCurva
        '
        Me.ButtonLineaCurva.BackgroundImage = CType(resources.GetObject("ButtonLineaCurva.BackgroundImage"), System.Drawing.Image)
        Me.ButtonLineaCurva.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonLineaCurva.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonLineaCurva.Location = New System.Drawing.Point(7, 323)
        Me.ButtonLineaCurva.Name = "ButtonLineaCurva"
        Me.ButtonLineaCurva.Size = New System.Drawing.Size(68, 45)
        Me.ButtonLineaCurva.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.ButtonLineaCurva, "Linea curva")
        Me.ButtonLineaCurva.UseVisualStyleBackColor = True
        '
        'ButtonLinea
        '
        Me.ButtonLinea.BackgroundImage = CType(resources.GetObject("ButtonLinea.BackgroundImage"), System.Drawing.Image)
        Me.ButtonLinea.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonLinea.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonLinea.Location = New System.Drawing.Point(7, 272)
        Me.ButtonLinea.Name = "ButtonLinea"
        Me.ButtonLinea.Size = New System.Drawing.Size(68, 45)
        Me.ButtonLinea.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.ButtonLinea, "Linea")
        Me.ButtonLinea.UseVisualStyleBackColor = True
        '
        'ButtonSelezioneRettangolare
        '
        Me.ButtonSelezioneRettangolare.BackgroundImage = CType(resources.GetObject("ButtonSelezioneRettangolare.BackgroundImage"), System.Drawing.Image)
        Me.ButtonSelezioneRettangolare.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonSelezioneRettangolare.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonSelezioneRettangolare.Location = New System.Drawing.Point(7, 68)
        Me.ButtonSelezioneRettangolare.Name = "ButtonSelezioneRettangolare"
        Me.ButtonSelezioneRettangolare.Size = New System.Drawing.Size(68, 45)
        Me.ButtonSelezioneRettangolare.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.ButtonSelezioneRettangolare, "Selezione rettangolare")
        Me.ButtonSelezioneRettangolare.UseVisualStyleBackColor = True
        '
        'ButtonCatturaColore
        '
        Me.ButtonCatturaColore.BackgroundImage = CType(resources.GetObject("ButtonCatturaColore.BackgroundImage"), System.Drawing.Image)
        Me.ButtonCatturaColore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonCatturaColore.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonCatturaColore.Location = New System.Drawing.Point(7, 221)
        Me.ButtonCatturaColore.Name = "ButtonCatturaColore"
        Me.ButtonCatturaColore.Size = New System.Drawing.Size(68, 45)
        Me.ButtonCatturaColore.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.ButtonCatturaColore, "Cattura colore")
        Me.ButtonCatturaColore.UseVisualStyleBackColor = True
        '
        'ButtonGomma
        '
        Me.ButtonGomma.BackgroundImage = CType(resources.GetObject("ButtonGomma.BackgroundImage"), System.Drawing.Image)
        Me.ButtonGomma.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonGomma.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonGomma.Location = New System.Drawing.Point(7, 170)
        Me.ButtonGomma.Name = "ButtonGomma"
        Me.ButtonGomma.Size = New System.Drawing.Size(68, 45)
        Me.ButtonGomma.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.ButtonGomma, "Gomma")
        Me.ButtonGomma.UseVisualStyleBackColor = True
        '
        'HScrollBarSpessore
        '
        Me.HScrollBarSpessore.LargeChange = 1
        Me.HScrollBarSpessore.Location = New System.Drawing.Point(81, 132)
        Me.HScrollBarSpessore.Maximum = 4
        Me.HScrollBarSpessore.Name = "HScrollBarSpessore"
        Me.HScrollBarSpessore.Size = New System.Drawing.Size(138, 21)
        Me.HScrollBarSpessore.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.HScrollBarSpessore, "Spessore pennello")
        Me.HScrollBarSpessore.Value = 2
        '
        'ButtonMatita
        '
        Me.ButtonMatita.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMatita.Image = CType(resources.GetObject("ButtonMatita.Image"), System.Drawing.Image)
        Me.ButtonMatita.Location = New System.Drawing.Point(7, 119)
        Me.ButtonMatita.Name = "ButtonMatita"
        Me.ButtonMatita.Size = New System.Drawing.Size(68, 45)
        Me.ButtonMatita.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.ButtonMatita, "Pennello")
        Me.ButtonMatita.UseVisualStyleBackColor = True
        '
        'ButtonFill
        '
        Me.ButtonFill.BackgroundImage = CType(resources.GetObject("ButtonFill.BackgroundImage"), System.Drawing.Image)
        Me.ButtonFill.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonFill.Font = New System.Drawing.Font("Tahoma", 5.0!)
        Me.ButtonFill.Location = New System.Drawing.Point(81, 221)
        Me.ButtonFill.Name = "ButtonFill"
        Me.ButtonFill.Size = New System.Drawing.Size(68, 45)
        Me.ButtonFill.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.ButtonFill, "Riempi")
        Me.ButtonFill.UseVisualStyleBackColor = True
        '
        'TabPageTemp
        '
        Me.TabPageTemp.BackColor = System.Drawing.Color.Khaki
        Me.TabPageTemp.Controls.Add(Me.PictureBoxCopiaImmagine)
        Me.TabPageTemp.Location = New System.Drawing.Point(4, 20)
        Me.TabPageTemp.Name = "TabPageTemp"
        Me.TabPageTemp.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTemp.Size = New System.Drawing.Size(992, 702)
        Me.TabPageTemp.TabIndex = 6
        Me.TabPageTemp.Text = "TabPageTemp"
        '
        'PictureBoxCopiaImmagine
        '
        Me.PictureBoxCopiaImmagine.BackColor = System.Drawing.Color.White
        Me.PictureBoxCopiaImmagine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxCopiaImmagine.Location = New System.Drawing.Point(456, 0)
        Me.PictureBoxCopiaImmagine.Name = "PictureBoxCopiaImmagine"
        Me.PictureBoxCopiaImmagine.Size = New System.Drawing.Size(500, 700)
        Me.PictureBoxCopiaImmagine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxCopiaImmagine.TabIndex = 40
        Me.PictureBoxCopiaImmagine.TabStop = False
        '
        'TabPageTesto
        '
        Me.TabPageTesto.BackColor = System.Drawing.Color.BurlyWood
        Me.TabPageTesto.Controls.Add(Me.ButtonColoreSfondoTesto)
        Me.TabPageTesto.Controls.Add(Me.CheckBoxTestoATuttaPagina)
        Me.TabPageTesto.Controls.Add(Me.CheckBoxTestoTrasparente)
        Me.TabPageTesto.Controls.Add(Me.ButtonChiudiTesto)
        Me.TabPageTesto.Controls.Add(Me.ButtonConfermaTesto)
        Me.TabPageTesto.Controls.Add(Me.ButtonImportaTesto)
        Me.TabPageTesto.Controls.Add(Me.ToolStrip1)
        Me.TabPageTesto.Controls.Add(Me.PanelTesto)
        Me.TabPageTesto.Location = New System.Drawing.Point(4, 20)
        Me.TabPageTesto.Name = "TabPageTesto"
        Me.TabPageTesto.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTesto.Size = New System.Drawing.Size(992, 702)
        Me.TabPageTesto.TabIndex = 7
        Me.TabPageTesto.Text = "TabPageTesto"
        '
        'ButtonColoreSfondoTesto
        '
        Me.ButtonColoreSfondoTesto.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonColoreSfondoTesto.Location = New System.Drawing.Point(53, 39)
        Me.ButtonColoreSfondoTesto.Name = "ButtonColoreSfondoTesto"
        Me.ButtonColoreSfondoTesto.Size = New System.Drawing.Size(133, 56)
        Me.ButtonColoreSfondoTesto.TabIndex = 39
        Me.ButtonColoreSfondoTesto.Text = "Colore sfondo testo"
        Me.ButtonColoreSfondoTesto.UseVisualStyleBackColor = True
        '
        'CheckBoxTestoATuttaPagina
        '
        Me.CheckBoxTestoATuttaPagina.AutoSize = True
        Me.CheckBoxTestoATuttaPagina.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxTestoATuttaPagina.Location = New System.Drawing.Point(53, 282)
        Me.CheckBoxTestoATuttaPagina.Name = "CheckBoxTestoATuttaPagina"
        Me.CheckBoxTestoATuttaPagina.Size = New System.Drawing.Size(341, 22)
        Me.CheckBoxTestoATuttaPagina.TabIndex = 38
        Me.CheckBoxTestoATuttaPagina.Text = "Inserisci automaticamente il testo a tutta pagina"
        Me.CheckBoxTestoATuttaPagina.UseVisualStyleBackColor = True
        '
        'CheckBoxTestoTrasparente
        '
        Me.CheckBoxTestoTrasparente.AutoSize = True
        Me.CheckBoxTestoTrasparente.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxTestoTrasparente.Location = New System.Drawing.Point(53, 207)
        Me.CheckBoxTestoTrasparente.Name = "CheckBoxTestoTrasparente"
        Me.CheckBoxTestoTrasparente.Size = New System.Drawing.Size(332, 22)
        Me.CheckBoxTestoTrasparente.TabIndex = 37
        Me.CheckBoxTestoTrasparente.Text = "Elimina lo sfondo del testo (solo sfondo bianco)"
        Me.CheckBoxTestoTrasparente.UseVisualStyleBackColor = True
        '
        'ButtonChiudiTesto
        '
        Me.ButtonChiudiTesto.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonChiudiTesto.Location = New System.Drawing.Point(238, 356)
        Me.ButtonChiudiTesto.Name = "ButtonChiudiTesto"
        Me.ButtonChiudiTesto.Size = New System.Drawing.Size(133, 56)
        Me.ButtonChiudiTesto.TabIndex = 36
        Me.ButtonChiudiTesto.Text = "Chiudi senza inserire  testo nell'immagine"
        Me.ButtonChiudiTesto.UseVisualStyleBackColor = True
        '
        'ButtonConfermaTesto
        '
        Me.ButtonConfermaTesto.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonConfermaTesto.Location = New System.Drawing.Point(53, 356)
        Me.ButtonConfermaTesto.Name = "ButtonConfermaTesto"
        Me.ButtonConfermaTesto.Size = New System.Drawing.Size(133, 56)
        Me.ButtonConfermaTesto.TabIndex = 35
        Me.ButtonConfermaTesto.Text = "Inserisci testo nell'immagine"
        Me.ButtonConfermaTesto.UseVisualStyleBackColor = True
        '
        'ButtonImportaTesto
        '
        Me.ButtonImportaTesto.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonImportaTesto.Location = New System.Drawing.Point(53, 113)
        Me.ButtonImportaTesto.Name = "ButtonImportaTesto"
        Me.ButtonImportaTesto.Size = New System.Drawing.Size(133, 56)
        Me.ButtonImportaTesto.TabIndex = 34
        Me.ButtonImportaTesto.Text = "Importa testo"
        Me.ButtonImportaTesto.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonTaglia, Me.ToolStripButtonCopia, Me.ToolStripButtonIncollatesto, Me.toolStripSeparator7, Me.StripButtonAnnulla, Me.StripButtonRipeti, Me.ToolStripSeparator10, Me.StripButtonGrassetto, Me.StripButtonCorsivo, Me.StripButtonSottolineato, Me.ToolStripSeparator8, Me.StripButtonImpostaFontCompleto, Me.StripButtonColoretesto, Me.ToolStripSeparator9, Me.StripButtonIndenta, Me.StripButtonAnnullaIndentazione, Me.ToolstripButtonAllineaSinistra, Me.ToolStripButtonAllineaCentro, Me.ToolStripButtonAllineaDestra, Me.ToolStripSeparator11, Me.StripButtonElenchiPuntati})
        Me.ToolStrip1.Location = New System.Drawing.Point(5, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(401, 25)
        Me.ToolStrip1.TabIndex = 33
        Me.ToolStrip1.Visible = False
        '
        'ToolStripButtonTaglia
        '
        Me.ToolStripButtonTaglia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTaglia.Image = CType(resources.GetObject("ToolStripButtonTaglia.Image"), System.Drawing.Image)
        Me.ToolStripButtonTaglia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTaglia.Name = "ToolStripButtonTaglia"
        Me.ToolStripButtonTaglia.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripButtonCopia
        '
        Me.ToolStripButtonCopia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonCopia.Image = CType(resources.GetObject("ToolStripButtonCopia.Image"), System.Drawing.Image)
        Me.ToolStripButtonCopia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCopia.Name = "ToolStripButtonCopia"
        Me.ToolStripButtonCopia.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripButtonIncollatesto
        '
        Me.ToolStripButtonIncollatesto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonIncollatesto.Image = CType(resources.GetObject("ToolStripButtonIncollatesto.Image"), System.Drawing.Image)
        Me.ToolStripButtonIncollatesto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonIncollatesto.Name = "ToolStripButtonIncollatesto"
        Me.ToolStripButtonIncollatesto.Size = New System.Drawing.Size(23, 22)
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        Me.toolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'StripButtonAnnulla
        '
        Me.StripButtonAnnulla.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StripButtonAnnulla.Image = CType(resources.GetObject("StripButtonAnnulla.Image"), System.Drawing.Image)
        Me.StripButtonAnnulla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripButtonAnnulla.Name = "StripButtonAnnulla"
        Me.StripButtonAnnulla.Size = New System.Drawing.Size(23, 22)
        '
        'StripButtonRipeti
        '
        Me.StripButtonRipeti.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StripButtonRipeti.Image = CType(resources.GetObject("StripButtonRipeti.Image"), System.Drawing.Image)
        Me.StripButtonRipeti.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripButtonRipeti.Name = "StripButtonRipeti"
        Me.StripButtonRipeti.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'StripButtonGrassetto
        '
        Me.StripButtonGrassetto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StripButtonGrassetto.Image = CType(resources.GetObject("StripButtonGrassetto.Image"), System.Drawing.Image)
        Me.StripButtonGrassetto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripButtonGrassetto.Name = "StripButtonGrassetto"
        Me.StripButtonGrassetto.Size = New System.Drawing.Size(23, 22)
        '
        'StripButtonCorsivo
        '
        Me.StripButtonCorsivo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StripButtonCorsivo.Image = CType(resources.GetObject("StripButtonCorsivo.Image"), System.Drawing.Image)
        Me.StripButtonCorsivo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripButtonCorsivo.Name = "StripButtonCorsivo"
        Me.StripButtonCorsivo.Size = New System.Drawing.Size(23, 22)
        '
        'StripButtonSottolineato
        '
        Me.StripButtonSottolineato.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StripButtonSottolineato.Image = CType(resources.GetObject("StripButtonSottolineato.Image"), System.Drawing.Image)
        Me.StripButtonSottolineato.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripButtonSottolineato.Name = "StripButtonSottolineato"
        Me.StripButtonSottolineato.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'StripButtonImpostaFontCompleto
        '
        Me.StripButtonImpostaFontCompleto.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.StripButtonImpostaFontCompleto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StripButtonImpostaFontCompleto.Image = CType(resources.GetObject("StripButtonImpostaFontCompleto.Image"), System.Drawing.Image)
        Me.StripButtonImpostaFontCompleto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripButtonImpostaFontCompleto.Name = "StripButtonImpostaFontCompleto"
        Me.StripButtonImpostaFontCompleto.Size = New System.Drawing.Size(23, 22)
        Me.StripButtonImpostaFontCompleto.Text = "&?"
        '
        'StripButtonColoretesto
        '
        Me.StripButtonColoretesto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StripButtonColoretesto.Image = CType(resources.GetObject("StripButtonColoretesto.Image"), System.Drawing.Image)
        Me.StripButtonColoretesto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripButtonColoretesto.Name = "StripButtonColoretesto"
        Me.StripButtonColoretesto.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'StripButtonIndenta
        '
        Me.StripButtonIndenta.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StripButtonIndenta.Image = CType(resources.GetObject("StripButtonIndenta.Image"), System.Drawing.Image)
        Me.StripButtonIndenta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripButtonIndenta.Name = "StripButtonIndenta"
        Me.StripButtonIndenta.Size = New System.Drawing.Size(23, 22)
        '
        'StripButtonAnnullaIndentazione
        '
        Me.StripButtonAnnullaIndentazione.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StripButtonAnnullaIndentazione.Image = CType(resources.GetObject("StripButtonAnnullaIndentazione.Image"), System.Drawing.Image)
        Me.StripButtonAnnullaIndentazione.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripButtonAnnullaIndentazione.Name = "StripButtonAnnullaIndentazione"
        Me.StripButtonAnnullaIndentazione.Size = New System.Drawing.Size(23, 22)
        '
        'ToolstripButtonAllineaSinistra
        '
        Me.ToolstripButtonAllineaSinistra.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolstripButtonAllineaSinistra.Image = CType(resources.GetObject("ToolstripButtonAllineaSinistra.Image"), System.Drawing.Image)
        Me.ToolstripButtonAllineaSinistra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolstripButtonAllineaSinistra.Name = "ToolstripButtonAllineaSinistra"
        Me.ToolstripButtonAllineaSinistra.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripButtonAllineaCentro
        '
        Me.ToolStripButtonAllineaCentro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAllineaCentro.Image = CType(resources.GetObject("ToolStripButtonAllineaCentro.Image"), System.Drawing.Image)
        Me.ToolStripButtonAllineaCentro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAllineaCentro.Name = "ToolStripButtonAllineaCentro"
        Me.ToolStripButtonAllineaCentro.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripButtonAllineaDestra
        '
        Me.ToolStripButtonAllineaDestra.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAllineaDestra.Image = CType(resources.GetObject("ToolStripButtonAllineaDestra.Image"), System.Drawing.Image)
        Me.ToolStripButtonAllineaDestra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAllineaDestra.Name = "ToolStripButtonAllineaDestra"
        Me.ToolStripButtonAllineaDestra.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'StripButtonElenchiPuntati
        '
        Me.StripButtonElenchiPuntati.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StripButtonElenchiPuntati.Image = CType(resources.GetObject("StripButtonElenchiPuntati.Image"), System.Drawing.Image)
        Me.StripButtonElenchiPuntati.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripButtonElenchiPuntati.Name = "StripButtonElenchiPuntati"
        Me.StripButtonElenchiPuntati.Size = New System.Drawing.Size(23, 22)
        '
        'PanelTesto
        '
        Me.PanelTesto.BackColor = System.Drawing.Color.White
        Me.PanelTesto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTesto.Controls.Add(Me.CatturaImmagini1)
        Me.PanelTesto.Controls.Add(Me.RTF_Testo)
        Me.PanelTesto.Location = New System.Drawing.Point(489, 3)
        Me.PanelTesto.Name = "PanelTesto"
        Me.PanelTesto.Size = New System.Drawing.Size(504, 704)
        Me.PanelTesto.TabIndex = 0
        '
        'CatturaImmagini1
        '
        Me.CatturaImmagini1.Location = New System.Drawing.Point(2, -3)
        Me.CatturaImmagini1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.CatturaImmagini1.Name = "CatturaImmagini1"
        Me.CatturaImmagini1.Size = New System.Drawing.Size(27, 47)
        Me.CatturaImmagini1.TabIndex = 29
        Me.CatturaImmagini1.Visible = False
        '
        'RTF_Testo
        '
        Me.RTF_Testo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTF_Testo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LibriBindingSource, "testo_pagina", True))
        Me.RTF_Testo.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "FontTestoPagina", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RTF_Testo.DataBindings.Add(New System.Windows.Forms.Binding("ForeColor", My.MySettings.Default, "ForeColorTestoPagina", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RTF_Testo.Font = My.MySettings.Default.FontTestoPagina
        Me.RTF_Testo.ForeColor = My.MySettings.Default.ForeColorTestoPagina
        Me.RTF_Testo.Location = New System.Drawing.Point(28, 34)
        Me.RTF_Testo.Name = "RTF_Testo"
        Me.RTF_Testo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RTF_Testo.Size = New System.Drawing.Size(452, 645)
        Me.RTF_Testo.TabIndex = 28
        Me.RTF_Testo.Text = ""
        '
        'Elenco_libriTableAdapter
        '
        Me.Elenco_libriTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager1
        '
        Me.TableAdapterManager1.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager1.elenco_libriTableAdapter = Me.Elenco_libriTableAdapter
        Me.TableAdapterManager1.UpdateOrder = CreaLibro.GestioneLibriDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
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
        'FormGestionePagineLibro
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1000, 750)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormGestionePagineLibro"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageGestionePagine.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.Elenco_libriBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GestioneLibriDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LibroDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LibriBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LibroInUsoDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageRiordinaPagine.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.LibriDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePaginaLibro.ResumeLayout(False)
        Me.TableLayoutPanelImmagineLibro.ResumeLayout(False)
        CType(Me.AxImageKitPaginaLibro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPageTemp.ResumeLayout(False)
        CType(Me.PictureBoxCopiaImmagine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageTesto.ResumeLayout(False)
        Me.TabPageTesto.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelTesto.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
