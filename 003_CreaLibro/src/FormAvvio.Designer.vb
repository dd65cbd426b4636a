<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAvvio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAvvio))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ConfigurazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestioneLibriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilitàToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RealizzareLePagineConOpenOfficeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RealizzareLePagineConMicrosoftOfficeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentazioneDidatticaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsperienzeDusoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonVaLibro = New System.Windows.Forms.Button()
        Me.ButtonBiblioteca = New System.Windows.Forms.Button()
        Me.ButtonEsci = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanelEsci = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanelBiblioteca = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanelSalaLettura = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TimerScansioneAutomatica = New System.Windows.Forms.Timer(Me.components)
        Me.DocumentazioneDusoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanelEsci.SuspendLayout()
        Me.TableLayoutPanelBiblioteca.SuspendLayout()
        Me.TableLayoutPanelSalaLettura.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurazioniToolStripMenuItem, Me.GestioneLibriToolStripMenuItem, Me.UtilitàToolStripMenuItem, Me.InformazioniToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(782, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ConfigurazioniToolStripMenuItem
        '
        Me.ConfigurazioniToolStripMenuItem.Name = "ConfigurazioniToolStripMenuItem"
        Me.ConfigurazioniToolStripMenuItem.Size = New System.Drawing.Size(97, 20)
        Me.ConfigurazioniToolStripMenuItem.Text = "&Configurazioni"
        '
        'GestioneLibriToolStripMenuItem
        '
        Me.GestioneLibriToolStripMenuItem.Name = "GestioneLibriToolStripMenuItem"
        Me.GestioneLibriToolStripMenuItem.Size = New System.Drawing.Size(91, 20)
        Me.GestioneLibriToolStripMenuItem.Text = "&Gestione Libri"
        '
        'UtilitàToolStripMenuItem
        '
        Me.UtilitàToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RealizzareLePagineConOpenOfficeToolStripMenuItem, Me.RealizzareLePagineConMicrosoftOfficeToolStripMenuItem})
        Me.UtilitàToolStripMenuItem.Name = "UtilitàToolStripMenuItem"
        Me.UtilitàToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.UtilitàToolStripMenuItem.Text = "&Utilità"
        '
        'RealizzareLePagineConOpenOfficeToolStripMenuItem
        '
        Me.RealizzareLePagineConOpenOfficeToolStripMenuItem.Name = "RealizzareLePagineConOpenOfficeToolStripMenuItem"
        Me.RealizzareLePagineConOpenOfficeToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.RealizzareLePagineConOpenOfficeToolStripMenuItem.Text = "Realizzare le pagine con OpenOffice"
        '
        'RealizzareLePagineConMicrosoftOfficeToolStripMenuItem
        '
        Me.RealizzareLePagineConMicrosoftOfficeToolStripMenuItem.Name = "RealizzareLePagineConMicrosoftOfficeToolStripMenuItem"
        Me.RealizzareLePagineConMicrosoftOfficeToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.RealizzareLePagineConMicrosoftOfficeToolStripMenuItem.Text = "Realizzare le pagine con Microsoft Office"
        '
        'InformazioniToolStripMenuItem
        '
        Me.InformazioniToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DocumentazioneDidatticaToolStripMenuItem, Me.EsperienzeDusoToolStripMenuItem, Me.DocumentazioneDusoToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.InformazioniToolStripMenuItem.Name = "InformazioniToolStripMenuItem"
        Me.InformazioniToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.InformazioniToolStripMenuItem.Text = "&Informazioni"
        '
        'DocumentazioneDidatticaToolStripMenuItem
        '
        Me.DocumentazioneDidatticaToolStripMenuItem.Name = "DocumentazioneDidatticaToolStripMenuItem"
        Me.DocumentazioneDidatticaToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.DocumentazioneDidatticaToolStripMenuItem.Text = "Documentazione didattica"
        '
        'EsperienzeDusoToolStripMenuItem
        '
        Me.EsperienzeDusoToolStripMenuItem.Name = "EsperienzeDusoToolStripMenuItem"
        Me.EsperienzeDusoToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.EsperienzeDusoToolStripMenuItem.Text = "Esperienze d'uso"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'ButtonVaLibro
        '
        Me.ButtonVaLibro.BackgroundImage = CType(resources.GetObject("ButtonVaLibro.BackgroundImage"), System.Drawing.Image)
        Me.ButtonVaLibro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonVaLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonVaLibro.FlatAppearance.BorderSize = 0
        Me.ButtonVaLibro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.ButtonVaLibro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButtonVaLibro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonVaLibro.Location = New System.Drawing.Point(3, 3)
        Me.ButtonVaLibro.Name = "ButtonVaLibro"
        Me.ButtonVaLibro.Size = New System.Drawing.Size(81, 37)
        Me.ButtonVaLibro.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ButtonVaLibro, "Sala di lettura")
        Me.ButtonVaLibro.UseVisualStyleBackColor = True
        '
        'ButtonBiblioteca
        '
        Me.ButtonBiblioteca.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBiblioteca.BackgroundImage = CType(resources.GetObject("ButtonBiblioteca.BackgroundImage"), System.Drawing.Image)
        Me.ButtonBiblioteca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonBiblioteca.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonBiblioteca.FlatAppearance.BorderSize = 0
        Me.ButtonBiblioteca.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.ButtonBiblioteca.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButtonBiblioteca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBiblioteca.Location = New System.Drawing.Point(3, 3)
        Me.ButtonBiblioteca.Name = "ButtonBiblioteca"
        Me.ButtonBiblioteca.Size = New System.Drawing.Size(81, 37)
        Me.ButtonBiblioteca.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ButtonBiblioteca, "Biblioteca")
        Me.ButtonBiblioteca.UseVisualStyleBackColor = False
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
        Me.ButtonEsci.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEsci.Location = New System.Drawing.Point(3, 3)
        Me.ButtonEsci.Name = "ButtonEsci"
        Me.ButtonEsci.Size = New System.Drawing.Size(81, 37)
        Me.ButtonEsci.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ButtonEsci, "Esci")
        Me.ButtonEsci.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(782, 533)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.TableLayoutPanel2.ColumnCount = 10
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.385496!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.92748!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.92748!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.92748!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.92748!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.92748!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.92748!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.92748!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.92748!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.194656!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanelEsci, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanelBiblioteca, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanelSalaLettura, 7, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 479)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(782, 54)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'TableLayoutPanelEsci
        '
        Me.TableLayoutPanelEsci.ColumnCount = 1
        Me.TableLayoutPanelEsci.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelEsci.Controls.Add(Me.ButtonEsci, 0, 0)
        Me.TableLayoutPanelEsci.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelEsci.Location = New System.Drawing.Point(21, 3)
        Me.TableLayoutPanelEsci.Name = "TableLayoutPanelEsci"
        Me.TableLayoutPanelEsci.RowCount = 1
        Me.TableLayoutPanelEsci.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelEsci.Size = New System.Drawing.Size(87, 43)
        Me.TableLayoutPanelEsci.TabIndex = 3
        '
        'TableLayoutPanelBiblioteca
        '
        Me.TableLayoutPanelBiblioteca.ColumnCount = 1
        Me.TableLayoutPanelBiblioteca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelBiblioteca.Controls.Add(Me.ButtonBiblioteca, 0, 0)
        Me.TableLayoutPanelBiblioteca.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelBiblioteca.Location = New System.Drawing.Point(486, 3)
        Me.TableLayoutPanelBiblioteca.Name = "TableLayoutPanelBiblioteca"
        Me.TableLayoutPanelBiblioteca.RowCount = 1
        Me.TableLayoutPanelBiblioteca.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelBiblioteca.Size = New System.Drawing.Size(87, 43)
        Me.TableLayoutPanelBiblioteca.TabIndex = 4
        '
        'TableLayoutPanelSalaLettura
        '
        Me.TableLayoutPanelSalaLettura.ColumnCount = 1
        Me.TableLayoutPanelSalaLettura.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelSalaLettura.Controls.Add(Me.ButtonVaLibro, 0, 0)
        Me.TableLayoutPanelSalaLettura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelSalaLettura.Location = New System.Drawing.Point(579, 3)
        Me.TableLayoutPanelSalaLettura.Name = "TableLayoutPanelSalaLettura"
        Me.TableLayoutPanelSalaLettura.RowCount = 1
        Me.TableLayoutPanelSalaLettura.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelSalaLettura.Size = New System.Drawing.Size(87, 43)
        Me.TableLayoutPanelSalaLettura.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(776, 473)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'TimerScansioneAutomatica
        '
        '
        'DocumentazioneDusoToolStripMenuItem
        '
        Me.DocumentazioneDusoToolStripMenuItem.Name = "DocumentazioneDusoToolStripMenuItem"
        Me.DocumentazioneDusoToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.DocumentazioneDusoToolStripMenuItem.Text = "Documentazione d'uso"
        '
        'FormAvvio
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(782, 557)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormAvvio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanelEsci.ResumeLayout(False)
        Me.TableLayoutPanelBiblioteca.ResumeLayout(False)
        Me.TableLayoutPanelSalaLettura.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ConfigurazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ButtonVaLibro As System.Windows.Forms.Button
    Friend WithEvents ButtonBiblioteca As System.Windows.Forms.Button
    Friend WithEvents ButtonEsci As System.Windows.Forms.Button
    Friend WithEvents GestioneLibriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TimerScansioneAutomatica As System.Windows.Forms.Timer
    Friend WithEvents DocumentazioneDidatticaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilitàToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RealizzareLePagineConOpenOfficeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RealizzareLePagineConMicrosoftOfficeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsperienzeDusoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanelEsci As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelBiblioteca As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelSalaLettura As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DocumentazioneDusoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
