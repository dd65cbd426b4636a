<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBiblioteca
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBiblioteca))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBoxVaiLibro = New System.Windows.Forms.PictureBox
        Me.PictureBoxEsci = New System.Windows.Forms.PictureBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.GestioneLibriDataSet = New CreaLibro.GestioneLibriDataSet
        Me.Elenco_libriBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Elenco_libriTableAdapter = New CreaLibro.GestioneLibriDataSetTableAdapters.elenco_libriTableAdapter
        Me.TableAdapterManager = New CreaLibro.GestioneLibriDataSetTableAdapters.TableAdapterManager
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanelSfondo = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanelPulsantieraBiblioteca = New System.Windows.Forms.TableLayoutPanel
        Me.PanelSfondoBiblioteca = New System.Windows.Forms.Panel
        Me.TableLayoutPanelGraficaSfondo = New System.Windows.Forms.TableLayoutPanel
        Me.AxImageKitThumbAnteprimaLibri = New AxIMAGEKIT7THUMBLib.AxImageKitThumb
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerperScansione = New System.Windows.Forms.Timer(Me.components)
        Me.TimerScansioneAutomatica = New System.Windows.Forms.Timer(Me.components)
        Me.LibroInUsoDataSet = New CreaLibro.LibroInUsoDataSet
        Me.LibriBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LibriTableAdapter = New CreaLibro.LibroInUsoDataSetTableAdapters.libriTableAdapter
        Me.TableAdapterManager1 = New CreaLibro.LibroInUsoDataSetTableAdapters.TableAdapterManager
        CType(Me.PictureBoxVaiLibro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxEsci, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GestioneLibriDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Elenco_libriBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanelSfondo.SuspendLayout()
        Me.TableLayoutPanelPulsantieraBiblioteca.SuspendLayout()
        Me.PanelSfondoBiblioteca.SuspendLayout()
        Me.TableLayoutPanelGraficaSfondo.SuspendLayout()
        CType(Me.AxImageKitThumbAnteprimaLibri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LibroInUsoDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LibriBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "esci.png")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(3, 43)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(1, 54)
        Me.Button1.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.Button1, "Leggi il libro")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBoxVaiLibro
        '
        Me.PictureBoxVaiLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxVaiLibro.Image = CType(resources.GetObject("PictureBoxVaiLibro.Image"), System.Drawing.Image)
        Me.PictureBoxVaiLibro.Location = New System.Drawing.Point(582, 5)
        Me.PictureBoxVaiLibro.Name = "PictureBoxVaiLibro"
        Me.PictureBoxVaiLibro.Size = New System.Drawing.Size(87, 43)
        Me.PictureBoxVaiLibro.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxVaiLibro.TabIndex = 14
        Me.PictureBoxVaiLibro.TabStop = False
        Me.ToolTip2.SetToolTip(Me.PictureBoxVaiLibro, "Sala di lettura")
        Me.ToolTip1.SetToolTip(Me.PictureBoxVaiLibro, "Leggi il libro")
        '
        'PictureBoxEsci
        '
        Me.PictureBoxEsci.BackgroundImage = CType(resources.GetObject("PictureBoxEsci.BackgroundImage"), System.Drawing.Image)
        Me.PictureBoxEsci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxEsci.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxEsci.Location = New System.Drawing.Point(24, 5)
        Me.PictureBoxEsci.Name = "PictureBoxEsci"
        Me.PictureBoxEsci.Size = New System.Drawing.Size(87, 43)
        Me.PictureBoxEsci.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxEsci.TabIndex = 13
        Me.PictureBoxEsci.TabStop = False
        Me.ToolTip2.SetToolTip(Me.PictureBoxEsci, "Esci")
        Me.ToolTip1.SetToolTip(Me.PictureBoxEsci, "Esci")
        '
        'Button2
        '
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(3, 54)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(15, 1)
        Me.Button2.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.Button2, "Leggi il libro")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GestioneLibriDataSet
        '
        Me.GestioneLibriDataSet.DataSetName = "GestioneLibriDataSet"
        Me.GestioneLibriDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Elenco_libriBindingSource
        '
        Me.Elenco_libriBindingSource.DataMember = "elenco_libri"
        Me.Elenco_libriBindingSource.DataSource = Me.GestioneLibriDataSet
        '
        'Elenco_libriTableAdapter
        '
        Me.Elenco_libriTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.elenco_libriTableAdapter = Me.Elenco_libriTableAdapter
        Me.TableAdapterManager.UpdateOrder = CreaLibro.GestioneLibriDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'TableLayoutPanel2
        '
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
        Me.TableLayoutPanel2.Controls.Add(Me.Button1, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'TableLayoutPanelSfondo
        '
        Me.TableLayoutPanelSfondo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TableLayoutPanelSfondo.ColumnCount = 1
        Me.TableLayoutPanelSfondo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelSfondo.Controls.Add(Me.TableLayoutPanelPulsantieraBiblioteca, 0, 1)
        Me.TableLayoutPanelSfondo.Controls.Add(Me.PanelSfondoBiblioteca, 0, 0)
        Me.TableLayoutPanelSfondo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelSfondo.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelSfondo.Name = "TableLayoutPanelSfondo"
        Me.TableLayoutPanelSfondo.RowCount = 2
        Me.TableLayoutPanelSfondo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TableLayoutPanelSfondo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelSfondo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelSfondo.Size = New System.Drawing.Size(800, 607)
        Me.TableLayoutPanelSfondo.TabIndex = 26
        '
        'TableLayoutPanelPulsantieraBiblioteca
        '
        Me.TableLayoutPanelPulsantieraBiblioteca.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelPulsantieraBiblioteca.ColumnCount = 10
        Me.TableLayoutPanelPulsantieraBiblioteca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.727273!))
        Me.TableLayoutPanelPulsantieraBiblioteca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanelPulsantieraBiblioteca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanelPulsantieraBiblioteca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanelPulsantieraBiblioteca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanelPulsantieraBiblioteca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanelPulsantieraBiblioteca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanelPulsantieraBiblioteca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanelPulsantieraBiblioteca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.81818!))
        Me.TableLayoutPanelPulsantieraBiblioteca.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.727273!))
        Me.TableLayoutPanelPulsantieraBiblioteca.Controls.Add(Me.Button2, 0, 2)
        Me.TableLayoutPanelPulsantieraBiblioteca.Controls.Add(Me.PictureBoxEsci, 1, 1)
        Me.TableLayoutPanelPulsantieraBiblioteca.Controls.Add(Me.PictureBoxVaiLibro, 7, 1)
        Me.TableLayoutPanelPulsantieraBiblioteca.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelPulsantieraBiblioteca.Location = New System.Drawing.Point(3, 549)
        Me.TableLayoutPanelPulsantieraBiblioteca.Name = "TableLayoutPanelPulsantieraBiblioteca"
        Me.TableLayoutPanelPulsantieraBiblioteca.RowCount = 3
        Me.TableLayoutPanelPulsantieraBiblioteca.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelPulsantieraBiblioteca.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TableLayoutPanelPulsantieraBiblioteca.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanelPulsantieraBiblioteca.Size = New System.Drawing.Size(794, 55)
        Me.TableLayoutPanelPulsantieraBiblioteca.TabIndex = 28
        '
        'PanelSfondoBiblioteca
        '
        Me.PanelSfondoBiblioteca.Controls.Add(Me.TableLayoutPanelGraficaSfondo)
        Me.PanelSfondoBiblioteca.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSfondoBiblioteca.Location = New System.Drawing.Point(3, 3)
        Me.PanelSfondoBiblioteca.Name = "PanelSfondoBiblioteca"
        Me.PanelSfondoBiblioteca.Size = New System.Drawing.Size(794, 540)
        Me.PanelSfondoBiblioteca.TabIndex = 29
        '
        'TableLayoutPanelGraficaSfondo
        '
        Me.TableLayoutPanelGraficaSfondo.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelGraficaSfondo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TableLayoutPanelGraficaSfondo.ColumnCount = 3
        Me.TableLayoutPanelGraficaSfondo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelGraficaSfondo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanelGraficaSfondo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelGraficaSfondo.Controls.Add(Me.AxImageKitThumbAnteprimaLibri, 1, 1)
        Me.TableLayoutPanelGraficaSfondo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelGraficaSfondo.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelGraficaSfondo.Name = "TableLayoutPanelGraficaSfondo"
        Me.TableLayoutPanelGraficaSfondo.RowCount = 3
        Me.TableLayoutPanelGraficaSfondo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelGraficaSfondo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanelGraficaSfondo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelGraficaSfondo.Size = New System.Drawing.Size(794, 540)
        Me.TableLayoutPanelGraficaSfondo.TabIndex = 30
        '
        'AxImageKitThumbAnteprimaLibri
        '
        Me.AxImageKitThumbAnteprimaLibri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxImageKitThumbAnteprimaLibri.Location = New System.Drawing.Point(81, 56)
        Me.AxImageKitThumbAnteprimaLibri.Margin = New System.Windows.Forms.Padding(2)
        Me.AxImageKitThumbAnteprimaLibri.Name = "AxImageKitThumbAnteprimaLibri"
        Me.AxImageKitThumbAnteprimaLibri.OcxState = CType(resources.GetObject("AxImageKitThumbAnteprimaLibri.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxImageKitThumbAnteprimaLibri.Size = New System.Drawing.Size(631, 428)
        Me.AxImageKitThumbAnteprimaLibri.TabIndex = 28
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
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
        'TableAdapterManager1
        '
        Me.TableAdapterManager1.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager1.libriTableAdapter = Me.LibriTableAdapter
        Me.TableAdapterManager1.UpdateOrder = CreaLibro.LibroInUsoDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'FormBiblioteca
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(800, 607)
        Me.Controls.Add(Me.TableLayoutPanelSfondo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormBiblioteca"
        Me.Text = "FormBiblioteca"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBoxVaiLibro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxEsci, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GestioneLibriDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Elenco_libriBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanelSfondo.ResumeLayout(False)
        Me.TableLayoutPanelPulsantieraBiblioteca.ResumeLayout(False)
        Me.PanelSfondoBiblioteca.ResumeLayout(False)
        Me.TableLayoutPanelGraficaSfondo.ResumeLayout(False)
        CType(Me.AxImageKitThumbAnteprimaLibri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LibroInUsoDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LibriBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Elenco_libriBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GestioneLibriDataSet As CreaLibro.GestioneLibriDataSet
    Friend WithEvents Elenco_libriTableAdapter As CreaLibro.GestioneLibriDataSetTableAdapters.elenco_libriTableAdapter
    Friend WithEvents TableAdapterManager As CreaLibro.GestioneLibriDataSetTableAdapters.TableAdapterManager
    Friend WithEvents LibroInUsoDataSet As CreaLibro.LibroInUsoDataSet
    Friend WithEvents LibriBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LibriTableAdapter As CreaLibro.LibroInUsoDataSetTableAdapters.libriTableAdapter
    Friend WithEvents TableAdapterManager1 As CreaLibro.LibroInUsoDataSetTableAdapters.TableAdapterManager
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanelSfondo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelPulsantieraBiblioteca As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBoxEsci As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxVaiLibro As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents TimerperScansione As System.Windows.Forms.Timer
    Friend WithEvents TimerScansioneAutomatica As System.Windows.Forms.Timer
    Friend WithEvents PanelSfondoBiblioteca As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanelGraficaSfondo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AxImageKitThumbAnteprimaLibri As AxIMAGEKIT7THUMBLib.AxImageKitThumb
End Class
