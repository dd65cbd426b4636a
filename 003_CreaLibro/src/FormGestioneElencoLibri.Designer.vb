<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGestioneElencoLibri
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGestioneElencoLibri))
        Me.Elenco_libriDataGridView = New System.Windows.Forms.DataGridView
        Me.Elenco_libriBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GestioneLibriDataSet = New CreaLibro.GestioneLibriDataSet
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Elenco_libriTableAdapter = New CreaLibro.GestioneLibriDataSetTableAdapters.elenco_libriTableAdapter
        Me.TableAdapterManager = New CreaLibro.GestioneLibriDataSetTableAdapters.TableAdapterManager
        Me.PanelTitoloLibro = New System.Windows.Forms.Panel
        Me.ButtonAnnullaNuovoLibro = New System.Windows.Forms.Button
        Me.ButtonSalvaNuovoLibro = New System.Windows.Forms.Button
        Me.Titolo_libroTextBox = New System.Windows.Forms.TextBox
        Me.ButtonEsportaLibro = New System.Windows.Forms.Button
        Me.ButtonImportaLibro = New System.Windows.Forms.Button
        Me.ButtonEliminaLibro = New System.Windows.Forms.Button
        Me.ButtonModificaLibri = New System.Windows.Forms.Button
        Me.ButtonAnnullaModificheLibro = New System.Windows.Forms.Button
        Me.ButtonSalvaModificheLibro = New System.Windows.Forms.Button
        Me.ButtonNuovoLibro = New System.Windows.Forms.Button
        Me.ButtonPagineLibro = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.LabelNomeCartella = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelNomeDatabase = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TitoloLibroDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BibliotecaDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ImmagineCopertinaDataGridViewImageColumn = New System.Windows.Forms.DataGridViewImageColumn
        Dim Titolo_libroLabel As System.Windows.Forms.Label = New System.Windows.Forms.Label
        CType(Me.Elenco_libriDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Elenco_libriBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GestioneLibriDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.PanelTitoloLibro.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Titolo_libroLabel
        '
        Titolo_libroLabel.AutoSize = True
        Titolo_libroLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Titolo_libroLabel.Location = New System.Drawing.Point(9, 12)
        Titolo_libroLabel.Name = "Titolo_libroLabel"
        Titolo_libroLabel.Size = New System.Drawing.Size(70, 13)
        Titolo_libroLabel.TabIndex = 0
        Titolo_libroLabel.Text = "Titolo libro:"
        '
        'Elenco_libriDataGridView
        '
        Me.Elenco_libriDataGridView.AllowUserToAddRows = False
        Me.Elenco_libriDataGridView.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Elenco_libriDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Elenco_libriDataGridView.AutoGenerateColumns = False
        Me.Elenco_libriDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Elenco_libriDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.TitoloLibroDataGridViewTextBoxColumn, Me.Column1, Me.BibliotecaDataGridViewCheckBoxColumn, Me.ImmagineCopertinaDataGridViewImageColumn})
        Me.Elenco_libriDataGridView.DataSource = Me.Elenco_libriBindingSource
        Me.Elenco_libriDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Elenco_libriDataGridView.Location = New System.Drawing.Point(3, 3)
        Me.Elenco_libriDataGridView.MultiSelect = False
        Me.Elenco_libriDataGridView.Name = "Elenco_libriDataGridView"
        Me.Elenco_libriDataGridView.ReadOnly = True
        Me.Elenco_libriDataGridView.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Elenco_libriDataGridView.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Elenco_libriDataGridView.RowTemplate.Height = 100
        Me.Elenco_libriDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Elenco_libriDataGridView.Size = New System.Drawing.Size(651, 798)
        Me.Elenco_libriDataGridView.TabIndex = 2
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
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EsciToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(939, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EsciToolStripMenuItem.Text = "&Esci"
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
        'PanelTitoloLibro
        '
        Me.PanelTitoloLibro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTitoloLibro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableLayoutPanel3.SetColumnSpan(Me.PanelTitoloLibro, 3)
        Me.PanelTitoloLibro.Controls.Add(Me.ButtonAnnullaNuovoLibro)
        Me.PanelTitoloLibro.Controls.Add(Me.ButtonSalvaNuovoLibro)
        Me.PanelTitoloLibro.Controls.Add(Titolo_libroLabel)
        Me.PanelTitoloLibro.Controls.Add(Me.Titolo_libroTextBox)
        Me.PanelTitoloLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTitoloLibro.Location = New System.Drawing.Point(11, 369)
        Me.PanelTitoloLibro.Name = "PanelTitoloLibro"
        Me.PanelTitoloLibro.Size = New System.Drawing.Size(253, 230)
        Me.PanelTitoloLibro.TabIndex = 35
        Me.PanelTitoloLibro.Visible = False
        '
        'ButtonAnnullaNuovoLibro
        '
        Me.ButtonAnnullaNuovoLibro.Location = New System.Drawing.Point(133, 149)
        Me.ButtonAnnullaNuovoLibro.Name = "ButtonAnnullaNuovoLibro"
        Me.ButtonAnnullaNuovoLibro.Size = New System.Drawing.Size(115, 28)
        Me.ButtonAnnullaNuovoLibro.TabIndex = 6
        Me.ButtonAnnullaNuovoLibro.Text = "Annulla"
        Me.ButtonAnnullaNuovoLibro.UseVisualStyleBackColor = True
        '
        'ButtonSalvaNuovoLibro
        '
        Me.ButtonSalvaNuovoLibro.Location = New System.Drawing.Point(12, 149)
        Me.ButtonSalvaNuovoLibro.Name = "ButtonSalvaNuovoLibro"
        Me.ButtonSalvaNuovoLibro.Size = New System.Drawing.Size(115, 28)
        Me.ButtonSalvaNuovoLibro.TabIndex = 5
        Me.ButtonSalvaNuovoLibro.Text = "Salva"
        Me.ButtonSalvaNuovoLibro.UseVisualStyleBackColor = True
        '
        'Titolo_libroTextBox
        '
        Me.Titolo_libroTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Elenco_libriBindingSource, "Titolo libro", True))
        Me.Titolo_libroTextBox.Location = New System.Drawing.Point(12, 28)
        Me.Titolo_libroTextBox.MaxLength = 255
        Me.Titolo_libroTextBox.Multiline = True
        Me.Titolo_libroTextBox.Name = "Titolo_libroTextBox"
        Me.Titolo_libroTextBox.Size = New System.Drawing.Size(234, 91)
        Me.Titolo_libroTextBox.TabIndex = 1
        '
        'ButtonEsportaLibro
        '
        Me.ButtonEsportaLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonEsportaLibro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEsportaLibro.Location = New System.Drawing.Point(80, 219)
        Me.ButtonEsportaLibro.Name = "ButtonEsportaLibro"
        Me.ButtonEsportaLibro.Size = New System.Drawing.Size(115, 28)
        Me.ButtonEsportaLibro.TabIndex = 34
        Me.ButtonEsportaLibro.Text = "Esporta libro"
        Me.ButtonEsportaLibro.UseVisualStyleBackColor = True
        '
        'ButtonImportaLibro
        '
        Me.ButtonImportaLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonImportaLibro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonImportaLibro.Location = New System.Drawing.Point(80, 169)
        Me.ButtonImportaLibro.Name = "ButtonImportaLibro"
        Me.ButtonImportaLibro.Size = New System.Drawing.Size(115, 28)
        Me.ButtonImportaLibro.TabIndex = 33
        Me.ButtonImportaLibro.Text = "Importa libro"
        Me.ButtonImportaLibro.UseVisualStyleBackColor = True
        '
        'ButtonEliminaLibro
        '
        Me.ButtonEliminaLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonEliminaLibro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEliminaLibro.Location = New System.Drawing.Point(80, 119)
        Me.ButtonEliminaLibro.Name = "ButtonEliminaLibro"
        Me.ButtonEliminaLibro.Size = New System.Drawing.Size(115, 28)
        Me.ButtonEliminaLibro.TabIndex = 32
        Me.ButtonEliminaLibro.Text = "Elimina libro"
        Me.ButtonEliminaLibro.UseVisualStyleBackColor = True
        '
        'ButtonModificaLibri
        '
        Me.ButtonModificaLibri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonModificaLibri.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModificaLibri.Location = New System.Drawing.Point(80, 69)
        Me.ButtonModificaLibri.Name = "ButtonModificaLibri"
        Me.ButtonModificaLibri.Size = New System.Drawing.Size(115, 28)
        Me.ButtonModificaLibri.TabIndex = 31
        Me.ButtonModificaLibri.Text = "Modifica dati libro"
        Me.ButtonModificaLibri.UseVisualStyleBackColor = True
        '
        'ButtonAnnullaModificheLibro
        '
        Me.ButtonAnnullaModificheLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonAnnullaModificheLibro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAnnullaModificheLibro.Location = New System.Drawing.Point(80, 269)
        Me.ButtonAnnullaModificheLibro.Name = "ButtonAnnullaModificheLibro"
        Me.ButtonAnnullaModificheLibro.Size = New System.Drawing.Size(115, 28)
        Me.ButtonAnnullaModificheLibro.TabIndex = 30
        Me.ButtonAnnullaModificheLibro.Text = "Annulla"
        Me.ButtonAnnullaModificheLibro.UseVisualStyleBackColor = True
        '
        'ButtonSalvaModificheLibro
        '
        Me.ButtonSalvaModificheLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonSalvaModificheLibro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSalvaModificheLibro.Location = New System.Drawing.Point(80, 319)
        Me.ButtonSalvaModificheLibro.Name = "ButtonSalvaModificheLibro"
        Me.ButtonSalvaModificheLibro.Size = New System.Drawing.Size(115, 28)
        Me.ButtonSalvaModificheLibro.TabIndex = 29
        Me.ButtonSalvaModificheLibro.Text = "Salva"
        Me.ButtonSalvaModificheLibro.UseVisualStyleBackColor = True
        '
        'ButtonNuovoLibro
        '
        Me.ButtonNuovoLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonNuovoLibro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNuovoLibro.Location = New System.Drawing.Point(80, 19)
        Me.ButtonNuovoLibro.Name = "ButtonNuovoLibro"
        Me.ButtonNuovoLibro.Size = New System.Drawing.Size(115, 28)
        Me.ButtonNuovoLibro.TabIndex = 28
        Me.ButtonNuovoLibro.Text = "Nuovo libro"
        Me.ButtonNuovoLibro.UseVisualStyleBackColor = True
        '
        'ButtonPagineLibro
        '
        Me.ButtonPagineLibro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonPagineLibro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPagineLibro.Location = New System.Drawing.Point(80, 621)
        Me.ButtonPagineLibro.Name = "ButtonPagineLibro"
        Me.ButtonPagineLibro.Size = New System.Drawing.Size(115, 28)
        Me.ButtonPagineLibro.TabIndex = 37
        Me.ButtonPagineLibro.Text = "Modifica Pagine libro"
        Me.ButtonPagineLibro.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(660, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(276, 798)
        Me.Panel1.TabIndex = 38
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 5
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.LabelNomeCartella, 1, 22)
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 1, 19)
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 1, 21)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelNomeDatabase, 1, 20)
        Me.TableLayoutPanel3.Controls.Add(Me.ButtonNuovoLibro, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.ButtonModificaLibri, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.ButtonPagineLibro, 2, 17)
        Me.TableLayoutPanel3.Controls.Add(Me.ButtonSalvaModificheLibro, 2, 13)
        Me.TableLayoutPanel3.Controls.Add(Me.PanelTitoloLibro, 1, 15)
        Me.TableLayoutPanel3.Controls.Add(Me.ButtonEliminaLibro, 2, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.ButtonAnnullaModificheLibro, 2, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.ButtonEsportaLibro, 2, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.ButtonImportaLibro, 2, 7)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 24
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.101492!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.378111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.101493!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.378111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.101493!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.378111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.101493!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.378111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.101493!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.378111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.101493!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.378111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.101493!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.378111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.101493!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 29.68463!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.098561!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.380072!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.378111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.790684!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.160031!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.790684!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.160031!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.098473!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(276, 798)
        Me.TableLayoutPanel3.TabIndex = 38
        '
        'LabelNomeCartella
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.LabelNomeCartella, 3)
        Me.LabelNomeCartella.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelNomeCartella.Location = New System.Drawing.Point(11, 739)
        Me.LabelNomeCartella.Name = "LabelNomeCartella"
        Me.LabelNomeCartella.Size = New System.Drawing.Size(253, 25)
        Me.LabelNomeCartella.TabIndex = 42
        Me.LabelNomeCartella.Text = " "
        '
        'Label1
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label1, 3)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 686)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(253, 14)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Nome database"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label3, 3)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 725)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(253, 14)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Nome cartella"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'LabelNomeDatabase
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.LabelNomeDatabase, 3)
        Me.LabelNomeDatabase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelNomeDatabase.Location = New System.Drawing.Point(11, 700)
        Me.LabelNomeDatabase.Name = "LabelNomeDatabase"
        Me.LabelNomeDatabase.Size = New System.Drawing.Size(253, 25)
        Me.LabelNomeDatabase.TabIndex = 40
        Me.LabelNomeDatabase.Text = " "
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Elenco_libriDataGridView, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(939, 804)
        Me.TableLayoutPanel1.TabIndex = 39
        '
        'ID
        '
        Me.ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ID.DataPropertyName = "ID"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ID.DefaultCellStyle = DataGridViewCellStyle2
        Me.ID.FillWeight = 15.0!
        Me.ID.HeaderText = "Numero libro"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'TitoloLibroDataGridViewTextBoxColumn
        '
        Me.TitoloLibroDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TitoloLibroDataGridViewTextBoxColumn.DataPropertyName = "Titolo libro"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TitoloLibroDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.TitoloLibroDataGridViewTextBoxColumn.HeaderText = "Titolo libro"
        Me.TitoloLibroDataGridViewTextBoxColumn.MaxInputLength = 255
        Me.TitoloLibroDataGridViewTextBoxColumn.Name = "TitoloLibroDataGridViewTextBoxColumn"
        Me.TitoloLibroDataGridViewTextBoxColumn.ReadOnly = True
        Me.TitoloLibroDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1.DataPropertyName = "nomeMDB_Cartella"
        Me.Column1.FillWeight = 30.0!
        Me.Column1.HeaderText = "Nome Cartella materiale"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'BibliotecaDataGridViewCheckBoxColumn
        '
        Me.BibliotecaDataGridViewCheckBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.BibliotecaDataGridViewCheckBoxColumn.DataPropertyName = "biblioteca"
        Me.BibliotecaDataGridViewCheckBoxColumn.FillWeight = 25.0!
        Me.BibliotecaDataGridViewCheckBoxColumn.HeaderText = "Visibile in biblioteca"
        Me.BibliotecaDataGridViewCheckBoxColumn.Name = "BibliotecaDataGridViewCheckBoxColumn"
        Me.BibliotecaDataGridViewCheckBoxColumn.ReadOnly = True
        Me.BibliotecaDataGridViewCheckBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'ImmagineCopertinaDataGridViewImageColumn
        '
        Me.ImmagineCopertinaDataGridViewImageColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ImmagineCopertinaDataGridViewImageColumn.DataPropertyName = "ImmagineCopertina"
        Me.ImmagineCopertinaDataGridViewImageColumn.FillWeight = 50.0!
        Me.ImmagineCopertinaDataGridViewImageColumn.HeaderText = "Copertina"
        Me.ImmagineCopertinaDataGridViewImageColumn.Name = "ImmagineCopertinaDataGridViewIma" & _
            "geColumn"
        Me.ImmagineCopertinaDataGridViewImageColumn.ReadOnly = True
        Me.ImmagineCopertinaDataGridViewImageColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'FormGestioneElencoLibri
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(939, 828)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormGestioneElencoLibri"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Elenco_libriDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Elenco_libriBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GestioneLibriDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelTitoloLibro.ResumeLayout(False)
        Me.PanelTitoloLibro.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Elenco_libriBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GestioneLibriDataSet As CreaLibro.GestioneLibriDataSet
    Friend WithEvents Elenco_libriTableAdapter As CreaLibro.GestioneLibriDataSetTableAdapters.elenco_libriTableAdapter
    Friend WithEvents TableAdapterManager As CreaLibro.GestioneLibriDataSetTableAdapters.TableAdapterManager
    Friend WithEvents Elenco_libriDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents PanelTitoloLibro As System.Windows.Forms.Panel
    Friend WithEvents ButtonAnnullaNuovoLibro As System.Windows.Forms.Button
    Friend WithEvents ButtonSalvaNuovoLibro As System.Windows.Forms.Button
    Friend WithEvents Titolo_libroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ButtonEsportaLibro As System.Windows.Forms.Button
    Friend WithEvents ButtonImportaLibro As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminaLibro As System.Windows.Forms.Button
    Friend WithEvents ButtonModificaLibri As System.Windows.Forms.Button
    Friend WithEvents ButtonAnnullaModificheLibro As System.Windows.Forms.Button
    Friend WithEvents ButtonSalvaModificheLibro As System.Windows.Forms.Button
    Friend WithEvents ButtonNuovoLibro As System.Windows.Forms.Button
    Friend WithEvents ButtonPagineLibro As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelNomeCartella As System.Windows.Forms.Label
    Friend WithEvents LabelNomeDatabase As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TitoloLibroDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BibliotecaDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ImmagineCopertinaDataGridViewImageColumn As System.Windows.Forms.DataGridViewImageColumn
End Class
