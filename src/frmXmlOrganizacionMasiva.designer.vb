<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmXmlOrganizacionMasiva
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmXmlOrganizacionMasiva))
        Me.TabOrganiza = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabArchivosXml = New System.Windows.Forms.TabPage()
        Me.GridArchivosXml = New System.Windows.Forms.DataGridView()
        Me.ColNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRutaArchivoXml = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDirectorioDestinoRecibidos = New System.Windows.Forms.TextBox()
        Me.TxtDirectorioDestinoEmitidos = New System.Windows.Forms.TextBox()
        Me.BtnBuscarRutaDestinoEmitidos = New System.Windows.Forms.Button()
        Me.BtnBuscarRutaDestinoRecibidos = New System.Windows.Forms.Button()
        Me.ChkEmitidos = New System.Windows.Forms.RadioButton()
        Me.ChkRecibidos = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnBuscarRutaOrigenEmitidos = New System.Windows.Forms.Button()
        Me.BtnBuscarRutaOrigenRecibidos = New System.Windows.Forms.Button()
        Me.TxtDirectorioOrigenRecibidos = New System.Windows.Forms.TextBox()
        Me.TxtDirectorioOrigenEmitidos = New System.Windows.Forms.TextBox()
        Me.PanelParametrosOrganiza = New System.Windows.Forms.Panel()
        Me.LblAvanceDescarga = New System.Windows.Forms.Label()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.LblContadorRepetidos = New System.Windows.Forms.Label()
        Me.BtnValidarArchivosXml = New System.Windows.Forms.Button()
        Me.BtnCargarArchivosXml = New System.Windows.Forms.Button()
        Me.BarraCarga = New System.Windows.Forms.ProgressBar()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.BrowseFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.Dialogo = New System.Windows.Forms.OpenFileDialog()
        Me.TabOrganiza.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabArchivosXml.SuspendLayout()
        CType(Me.GridArchivosXml, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelParametrosOrganiza.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabOrganiza
        '
        Me.TabOrganiza.Controls.Add(Me.TabControl1)
        Me.TabOrganiza.Controls.Add(Me.Panel1)
        Me.TabOrganiza.Controls.Add(Me.PanelParametrosOrganiza)
        Me.TabOrganiza.Location = New System.Drawing.Point(4, 22)
        Me.TabOrganiza.Name = "TabOrganiza"
        Me.TabOrganiza.Size = New System.Drawing.Size(866, 364)
        Me.TabOrganiza.TabIndex = 1
        Me.TabOrganiza.Text = "Orgnizar XML Descargados del SAT"
        Me.TabOrganiza.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabArchivosXml)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 80)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(866, 217)
        Me.TabControl1.TabIndex = 465
        '
        'TabArchivosXml
        '
        Me.TabArchivosXml.Controls.Add(Me.GridArchivosXml)
        Me.TabArchivosXml.Location = New System.Drawing.Point(4, 22)
        Me.TabArchivosXml.Name = "TabArchivosXml"
        Me.TabArchivosXml.Padding = New System.Windows.Forms.Padding(3)
        Me.TabArchivosXml.Size = New System.Drawing.Size(858, 191)
        Me.TabArchivosXml.TabIndex = 0
        Me.TabArchivosXml.Text = "Lista de Archivos Xml Para Importar"
        Me.TabArchivosXml.UseVisualStyleBackColor = True
        '
        'GridArchivosXml
        '
        Me.GridArchivosXml.AllowUserToAddRows = False
        Me.GridArchivosXml.AllowUserToDeleteRows = False
        Me.GridArchivosXml.BackgroundColor = System.Drawing.Color.White
        Me.GridArchivosXml.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridArchivosXml.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridArchivosXml.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNumero, Me.ColRutaArchivoXml})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridArchivosXml.DefaultCellStyle = DataGridViewCellStyle1
        Me.GridArchivosXml.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridArchivosXml.Location = New System.Drawing.Point(3, 3)
        Me.GridArchivosXml.Name = "GridArchivosXml"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridArchivosXml.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridArchivosXml.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridArchivosXml.Size = New System.Drawing.Size(852, 185)
        Me.GridArchivosXml.TabIndex = 3
        '
        'ColNumero
        '
        Me.ColNumero.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNumero.Frozen = True
        Me.ColNumero.HeaderText = "Num"
        Me.ColNumero.Name = "ColNumero"
        Me.ColNumero.ReadOnly = True
        Me.ColNumero.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColNumero.Width = 54
        '
        'ColRutaArchivoXml
        '
        Me.ColRutaArchivoXml.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRutaArchivoXml.HeaderText = "Ruta"
        Me.ColRutaArchivoXml.MinimumWidth = 300
        Me.ColRutaArchivoXml.Name = "ColRutaArchivoXml"
        Me.ColRutaArchivoXml.ReadOnly = True
        Me.ColRutaArchivoXml.Width = 300
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TxtDirectorioDestinoRecibidos)
        Me.Panel1.Controls.Add(Me.TxtDirectorioDestinoEmitidos)
        Me.Panel1.Controls.Add(Me.BtnBuscarRutaDestinoEmitidos)
        Me.Panel1.Controls.Add(Me.BtnBuscarRutaDestinoRecibidos)
        Me.Panel1.Controls.Add(Me.ChkEmitidos)
        Me.Panel1.Controls.Add(Me.ChkRecibidos)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.BtnBuscarRutaOrigenEmitidos)
        Me.Panel1.Controls.Add(Me.BtnBuscarRutaOrigenRecibidos)
        Me.Panel1.Controls.Add(Me.TxtDirectorioOrigenRecibidos)
        Me.Panel1.Controls.Add(Me.TxtDirectorioOrigenEmitidos)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(866, 80)
        Me.Panel1.TabIndex = 464
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(627, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 13)
        Me.Label1.TabIndex = 475
        Me.Label1.Text = "Destino de Archivos XML a Organizar"
        '
        'TxtDirectorioDestinoRecibidos
        '
        Me.TxtDirectorioDestinoRecibidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDirectorioDestinoRecibidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDirectorioDestinoRecibidos.Location = New System.Drawing.Point(630, 25)
        Me.TxtDirectorioDestinoRecibidos.Name = "TxtDirectorioDestinoRecibidos"
        Me.TxtDirectorioDestinoRecibidos.Size = New System.Drawing.Size(230, 21)
        Me.TxtDirectorioDestinoRecibidos.TabIndex = 473
        '
        'TxtDirectorioDestinoEmitidos
        '
        Me.TxtDirectorioDestinoEmitidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDirectorioDestinoEmitidos.Enabled = False
        Me.TxtDirectorioDestinoEmitidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDirectorioDestinoEmitidos.Location = New System.Drawing.Point(630, 52)
        Me.TxtDirectorioDestinoEmitidos.Name = "TxtDirectorioDestinoEmitidos"
        Me.TxtDirectorioDestinoEmitidos.Size = New System.Drawing.Size(230, 21)
        Me.TxtDirectorioDestinoEmitidos.TabIndex = 474
        '
        'BtnBuscarRutaDestinoEmitidos
        '
        Me.BtnBuscarRutaDestinoEmitidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnBuscarRutaDestinoEmitidos.Enabled = False
        Me.BtnBuscarRutaDestinoEmitidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBuscarRutaDestinoEmitidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarRutaDestinoEmitidos.Image = CType(resources.GetObject("BtnBuscarRutaDestinoEmitidos.Image"), System.Drawing.Image)
        Me.BtnBuscarRutaDestinoEmitidos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBuscarRutaDestinoEmitidos.Location = New System.Drawing.Point(468, 49)
        Me.BtnBuscarRutaDestinoEmitidos.Name = "BtnBuscarRutaDestinoEmitidos"
        Me.BtnBuscarRutaDestinoEmitidos.Size = New System.Drawing.Size(158, 24)
        Me.BtnBuscarRutaDestinoEmitidos.TabIndex = 472
        Me.BtnBuscarRutaDestinoEmitidos.Text = "Organizar XML Emitidos En"
        Me.BtnBuscarRutaDestinoEmitidos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBuscarRutaDestinoEmitidos.UseVisualStyleBackColor = False
        '
        'BtnBuscarRutaDestinoRecibidos
        '
        Me.BtnBuscarRutaDestinoRecibidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnBuscarRutaDestinoRecibidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBuscarRutaDestinoRecibidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarRutaDestinoRecibidos.Image = CType(resources.GetObject("BtnBuscarRutaDestinoRecibidos.Image"), System.Drawing.Image)
        Me.BtnBuscarRutaDestinoRecibidos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBuscarRutaDestinoRecibidos.Location = New System.Drawing.Point(468, 24)
        Me.BtnBuscarRutaDestinoRecibidos.Name = "BtnBuscarRutaDestinoRecibidos"
        Me.BtnBuscarRutaDestinoRecibidos.Size = New System.Drawing.Size(158, 24)
        Me.BtnBuscarRutaDestinoRecibidos.TabIndex = 471
        Me.BtnBuscarRutaDestinoRecibidos.Text = "Organizar XML Recibidos En"
        Me.BtnBuscarRutaDestinoRecibidos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBuscarRutaDestinoRecibidos.UseVisualStyleBackColor = False
        '
        'ChkEmitidos
        '
        Me.ChkEmitidos.AutoSize = True
        Me.ChkEmitidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkEmitidos.Location = New System.Drawing.Point(8, 53)
        Me.ChkEmitidos.Name = "ChkEmitidos"
        Me.ChkEmitidos.Size = New System.Drawing.Size(64, 17)
        Me.ChkEmitidos.TabIndex = 470
        Me.ChkEmitidos.Text = "Emitidos"
        Me.ChkEmitidos.UseVisualStyleBackColor = True
        '
        'ChkRecibidos
        '
        Me.ChkRecibidos.AutoSize = True
        Me.ChkRecibidos.Checked = True
        Me.ChkRecibidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRecibidos.Location = New System.Drawing.Point(8, 27)
        Me.ChkRecibidos.Name = "ChkRecibidos"
        Me.ChkRecibidos.Size = New System.Drawing.Size(70, 17)
        Me.ChkRecibidos.TabIndex = 469
        Me.ChkRecibidos.TabStop = True
        Me.ChkRecibidos.Text = "Recibidos"
        Me.ChkRecibidos.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(230, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 13)
        Me.Label2.TabIndex = 468
        Me.Label2.Text = "Origen los Archivos XML a Organizar"
        '
        'BtnBuscarRutaOrigenEmitidos
        '
        Me.BtnBuscarRutaOrigenEmitidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnBuscarRutaOrigenEmitidos.Enabled = False
        Me.BtnBuscarRutaOrigenEmitidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBuscarRutaOrigenEmitidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarRutaOrigenEmitidos.Image = CType(resources.GetObject("BtnBuscarRutaOrigenEmitidos.Image"), System.Drawing.Image)
        Me.BtnBuscarRutaOrigenEmitidos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBuscarRutaOrigenEmitidos.Location = New System.Drawing.Point(85, 50)
        Me.BtnBuscarRutaOrigenEmitidos.Name = "BtnBuscarRutaOrigenEmitidos"
        Me.BtnBuscarRutaOrigenEmitidos.Size = New System.Drawing.Size(145, 24)
        Me.BtnBuscarRutaOrigenEmitidos.TabIndex = 463
        Me.BtnBuscarRutaOrigenEmitidos.Text = "Buscar XML Emitidos En"
        Me.BtnBuscarRutaOrigenEmitidos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBuscarRutaOrigenEmitidos.UseVisualStyleBackColor = False
        '
        'BtnBuscarRutaOrigenRecibidos
        '
        Me.BtnBuscarRutaOrigenRecibidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnBuscarRutaOrigenRecibidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBuscarRutaOrigenRecibidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarRutaOrigenRecibidos.Image = CType(resources.GetObject("BtnBuscarRutaOrigenRecibidos.Image"), System.Drawing.Image)
        Me.BtnBuscarRutaOrigenRecibidos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBuscarRutaOrigenRecibidos.Location = New System.Drawing.Point(85, 24)
        Me.BtnBuscarRutaOrigenRecibidos.Name = "BtnBuscarRutaOrigenRecibidos"
        Me.BtnBuscarRutaOrigenRecibidos.Size = New System.Drawing.Size(145, 24)
        Me.BtnBuscarRutaOrigenRecibidos.TabIndex = 462
        Me.BtnBuscarRutaOrigenRecibidos.Text = "Buscar XML Recibidos En"
        Me.BtnBuscarRutaOrigenRecibidos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBuscarRutaOrigenRecibidos.UseVisualStyleBackColor = False
        '
        'TxtDirectorioOrigenRecibidos
        '
        Me.TxtDirectorioOrigenRecibidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDirectorioOrigenRecibidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDirectorioOrigenRecibidos.Location = New System.Drawing.Point(233, 26)
        Me.TxtDirectorioOrigenRecibidos.Name = "TxtDirectorioOrigenRecibidos"
        Me.TxtDirectorioOrigenRecibidos.Size = New System.Drawing.Size(230, 21)
        Me.TxtDirectorioOrigenRecibidos.TabIndex = 435
        '
        'TxtDirectorioOrigenEmitidos
        '
        Me.TxtDirectorioOrigenEmitidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDirectorioOrigenEmitidos.Enabled = False
        Me.TxtDirectorioOrigenEmitidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDirectorioOrigenEmitidos.Location = New System.Drawing.Point(233, 53)
        Me.TxtDirectorioOrigenEmitidos.Name = "TxtDirectorioOrigenEmitidos"
        Me.TxtDirectorioOrigenEmitidos.Size = New System.Drawing.Size(230, 21)
        Me.TxtDirectorioOrigenEmitidos.TabIndex = 436
        '
        'PanelParametrosOrganiza
        '
        Me.PanelParametrosOrganiza.Controls.Add(Me.LblAvanceDescarga)
        Me.PanelParametrosOrganiza.Controls.Add(Me.CmdSalir)
        Me.PanelParametrosOrganiza.Controls.Add(Me.LblContadorRepetidos)
        Me.PanelParametrosOrganiza.Controls.Add(Me.BtnValidarArchivosXml)
        Me.PanelParametrosOrganiza.Controls.Add(Me.BtnCargarArchivosXml)
        Me.PanelParametrosOrganiza.Controls.Add(Me.BarraCarga)
        Me.PanelParametrosOrganiza.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelParametrosOrganiza.Location = New System.Drawing.Point(0, 304)
        Me.PanelParametrosOrganiza.Name = "PanelParametrosOrganiza"
        Me.PanelParametrosOrganiza.Size = New System.Drawing.Size(866, 60)
        Me.PanelParametrosOrganiza.TabIndex = 462
        '
        'LblAvanceDescarga
        '
        Me.LblAvanceDescarga.BackColor = System.Drawing.Color.Transparent
        Me.LblAvanceDescarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAvanceDescarga.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvanceDescarga.Location = New System.Drawing.Point(534, 6)
        Me.LblAvanceDescarga.Name = "LblAvanceDescarga"
        Me.LblAvanceDescarga.Size = New System.Drawing.Size(220, 22)
        Me.LblAvanceDescarga.TabIndex = 462
        Me.LblAvanceDescarga.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.ForeColor = System.Drawing.Color.Black
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"), System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSalir.Location = New System.Drawing.Point(760, 6)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(98, 47)
        Me.CmdSalir.TabIndex = 13
        Me.CmdSalir.Text = "Cerrar Pantalla"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'LblContadorRepetidos
        '
        Me.LblContadorRepetidos.BackColor = System.Drawing.Color.Transparent
        Me.LblContadorRepetidos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblContadorRepetidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblContadorRepetidos.Location = New System.Drawing.Point(534, 32)
        Me.LblContadorRepetidos.Name = "LblContadorRepetidos"
        Me.LblContadorRepetidos.Size = New System.Drawing.Size(220, 21)
        Me.LblContadorRepetidos.TabIndex = 463
        Me.LblContadorRepetidos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnValidarArchivosXml
        '
        Me.BtnValidarArchivosXml.BackColor = System.Drawing.Color.White
        Me.BtnValidarArchivosXml.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnValidarArchivosXml.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnValidarArchivosXml.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnValidarArchivosXml.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnValidarArchivosXml.ForeColor = System.Drawing.Color.Black
        Me.BtnValidarArchivosXml.Image = CType(resources.GetObject("BtnValidarArchivosXml.Image"), System.Drawing.Image)
        Me.BtnValidarArchivosXml.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnValidarArchivosXml.Location = New System.Drawing.Point(268, 30)
        Me.BtnValidarArchivosXml.Name = "BtnValidarArchivosXml"
        Me.BtnValidarArchivosXml.Size = New System.Drawing.Size(260, 25)
        Me.BtnValidarArchivosXml.TabIndex = 460
        Me.BtnValidarArchivosXml.Text = " &Organizar los Xml  Cargados  en el Grid"
        Me.BtnValidarArchivosXml.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnValidarArchivosXml.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnValidarArchivosXml.UseVisualStyleBackColor = False
        '
        'BtnCargarArchivosXml
        '
        Me.BtnCargarArchivosXml.BackColor = System.Drawing.Color.White
        Me.BtnCargarArchivosXml.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnCargarArchivosXml.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnCargarArchivosXml.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCargarArchivosXml.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCargarArchivosXml.ForeColor = System.Drawing.Color.Black
        Me.BtnCargarArchivosXml.Image = CType(resources.GetObject("BtnCargarArchivosXml.Image"), System.Drawing.Image)
        Me.BtnCargarArchivosXml.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCargarArchivosXml.Location = New System.Drawing.Point(6, 30)
        Me.BtnCargarArchivosXml.Name = "BtnCargarArchivosXml"
        Me.BtnCargarArchivosXml.Size = New System.Drawing.Size(260, 25)
        Me.BtnCargarArchivosXml.TabIndex = 459
        Me.BtnCargarArchivosXml.Text = " &Cargar Lista Archivos XML Para Organizar"
        Me.BtnCargarArchivosXml.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCargarArchivosXml.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnCargarArchivosXml.UseVisualStyleBackColor = False
        '
        'BarraCarga
        '
        Me.BarraCarga.Location = New System.Drawing.Point(6, 6)
        Me.BarraCarga.Name = "BarraCarga"
        Me.BarraCarga.Size = New System.Drawing.Size(522, 20)
        Me.BarraCarga.Step = 1
        Me.BarraCarga.TabIndex = 461
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabOrganiza)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(874, 390)
        Me.SSTab.TabIndex = 9
        '
        'Dialogo
        '
        Me.Dialogo.FileName = "OpenFileDialog1"
        '
        'frmXmlOrganizacionMasiva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 392)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmXmlOrganizacionMasiva"
        Me.Text = "Organizacion Masiva de XML Emitidos y Recibidos"
        Me.TabOrganiza.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabArchivosXml.ResumeLayout(False)
        CType(Me.GridArchivosXml, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelParametrosOrganiza.ResumeLayout(False)
        Me.SSTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabOrganiza As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabArchivosXml As System.Windows.Forms.TabPage
    Friend WithEvents GridArchivosXml As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents BtnValidarArchivosXml As System.Windows.Forms.Button
    Private WithEvents BtnCargarArchivosXml As System.Windows.Forms.Button
    Friend WithEvents PanelParametrosOrganiza As System.Windows.Forms.Panel
    Friend WithEvents BtnBuscarRutaOrigenEmitidos As System.Windows.Forms.Button
    Friend WithEvents BtnBuscarRutaOrigenRecibidos As System.Windows.Forms.Button
    Friend WithEvents TxtDirectorioOrigenRecibidos As System.Windows.Forms.TextBox
    Friend WithEvents BarraCarga As System.Windows.Forms.ProgressBar
    Friend WithEvents TxtDirectorioOrigenEmitidos As System.Windows.Forms.TextBox
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents BrowseFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Dialogo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblAvanceDescarga As System.Windows.Forms.Label
    Friend WithEvents LblContadorRepetidos As System.Windows.Forms.Label
    Friend WithEvents ChkEmitidos As System.Windows.Forms.RadioButton
    Friend WithEvents ChkRecibidos As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtDirectorioDestinoRecibidos As System.Windows.Forms.TextBox
    Friend WithEvents TxtDirectorioDestinoEmitidos As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscarRutaDestinoEmitidos As System.Windows.Forms.Button
    Friend WithEvents BtnBuscarRutaDestinoRecibidos As System.Windows.Forms.Button
    Friend WithEvents ColNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRutaArchivoXml As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
