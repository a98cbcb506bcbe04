<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmXmlFacturasDet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmXmlFacturasDet))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.TxtNombreEmisorFiltro = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtNombreReceptorFiltro = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtSerieConsulta = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtConceptoFacturas = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtNoIdentificacion = New System.Windows.Forms.TextBox()
        Me.TxtFolioFiscal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ChkEmitidos = New System.Windows.Forms.RadioButton()
        Me.ChkRecibidos = New System.Windows.Forms.RadioButton()
        Me.TxtFolioConsulta = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CboRfcReceptorConsulta = New System.Windows.Forms.ComboBox()
        Me.cboRfcEmisorConsulta = New System.Windows.Forms.ComboBox()
        Me.CboTipoComprobanteConsulta = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdBuscaReceptor = New System.Windows.Forms.Button()
        Me.txtNombreReceptor = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdBuscaEmisor = New System.Windows.Forms.Button()
        Me.txtNombreEmisor = New System.Windows.Forms.TextBox()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColImpresion = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColXml = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColPdf = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFolio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRfcEmisor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreEmisor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRfcReceptor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreReceptor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConceptos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDescuento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImpuestos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRetenciones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTotalDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoDeComprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMoneda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUnidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNoIdentificacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRutaXml = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRutaPdf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.TxtNombreEmisorFiltro)
        Me.FrameAcciones.Controls.Add(Me.Label13)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreReceptorFiltro)
        Me.FrameAcciones.Controls.Add(Me.Label11)
        Me.FrameAcciones.Controls.Add(Me.Label10)
        Me.FrameAcciones.Controls.Add(Me.TxtSerieConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label9)
        Me.FrameAcciones.Controls.Add(Me.TxtConceptoFacturas)
        Me.FrameAcciones.Controls.Add(Me.Label8)
        Me.FrameAcciones.Controls.Add(Me.TxtNoIdentificacion)
        Me.FrameAcciones.Controls.Add(Me.TxtFolioFiscal)
        Me.FrameAcciones.Controls.Add(Me.Label7)
        Me.FrameAcciones.Controls.Add(Me.ChkEmitidos)
        Me.FrameAcciones.Controls.Add(Me.ChkRecibidos)
        Me.FrameAcciones.Controls.Add(Me.TxtFolioConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label6)
        Me.FrameAcciones.Controls.Add(Me.Label3)
        Me.FrameAcciones.Controls.Add(Me.Label2)
        Me.FrameAcciones.Controls.Add(Me.CboRfcReceptorConsulta)
        Me.FrameAcciones.Controls.Add(Me.cboRfcEmisorConsulta)
        Me.FrameAcciones.Controls.Add(Me.CboTipoComprobanteConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label5)
        Me.FrameAcciones.Controls.Add(Me.DpFechaFin)
        Me.FrameAcciones.Controls.Add(Me.DpFechaIni)
        Me.FrameAcciones.Controls.Add(Me.Label4)
        Me.FrameAcciones.Controls.Add(Me.Label1)
        Me.FrameAcciones.Controls.Add(Me.cmdBuscaReceptor)
        Me.FrameAcciones.Controls.Add(Me.txtNombreReceptor)
        Me.FrameAcciones.Controls.Add(Me.Label12)
        Me.FrameAcciones.Controls.Add(Me.cmdBuscaEmisor)
        Me.FrameAcciones.Controls.Add(Me.txtNombreEmisor)
        Me.FrameAcciones.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameAcciones.Controls.Add(Me.Barra)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 202)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(784, 190)
        Me.FrameAcciones.TabIndex = 2
        Me.FrameAcciones.TabStop = False
        '
        'TxtNombreEmisorFiltro
        '
        Me.TxtNombreEmisorFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNombreEmisorFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreEmisorFiltro.Location = New System.Drawing.Point(110, 39)
        Me.TxtNombreEmisorFiltro.MaxLength = 100
        Me.TxtNombreEmisorFiltro.Name = "TxtNombreEmisorFiltro"
        Me.TxtNombreEmisorFiltro.Size = New System.Drawing.Size(383, 21)
        Me.TxtNombreEmisorFiltro.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 13)
        Me.Label13.TabIndex = 482
        Me.Label13.Text = "Nombre Emisor      :"
        '
        'TxtNombreReceptorFiltro
        '
        Me.TxtNombreReceptorFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNombreReceptorFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreReceptorFiltro.Location = New System.Drawing.Point(110, 63)
        Me.TxtNombreReceptorFiltro.MaxLength = 100
        Me.TxtNombreReceptorFiltro.Name = "TxtNombreReceptorFiltro"
        Me.TxtNombreReceptorFiltro.Size = New System.Drawing.Size(383, 21)
        Me.TxtNombreReceptorFiltro.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 13)
        Me.Label11.TabIndex = 480
        Me.Label11.Text = "Nombre Receptor  :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(529, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(216, 13)
        Me.Label10.TabIndex = 479
        Me.Label10.Text = "Selecciona el Tipo de Facturas a Consultar :"
        '
        'TxtSerieConsulta
        '
        Me.TxtSerieConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSerieConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerieConsulta.Location = New System.Drawing.Point(433, 112)
        Me.TxtSerieConsulta.MaxLength = 30
        Me.TxtSerieConsulta.Name = "TxtSerieConsulta"
        Me.TxtSerieConsulta.Size = New System.Drawing.Size(60, 21)
        Me.TxtSerieConsulta.TabIndex = 8
        Me.TxtSerieConsulta.TextAlign = Global.System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 13)
        Me.Label9.TabIndex = 477
        Me.Label9.Text = "Buscar Concepto   :"
        '
        'TxtConceptoFacturas
        '
        Me.TxtConceptoFacturas.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtConceptoFacturas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtConceptoFacturas.Location = New System.Drawing.Point(110, 87)
        Me.TxtConceptoFacturas.MaxLength = 100
        Me.TxtConceptoFacturas.Name = "TxtConceptoFacturas"
        Me.TxtConceptoFacturas.Size = New System.Drawing.Size(322, 21)
        Me.TxtConceptoFacturas.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(497, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 475
        Me.Label8.Text = "# Identificacion :"
        '
        'TxtNoIdentificacion
        '
        Me.TxtNoIdentificacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNoIdentificacion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNoIdentificacion.Location = New System.Drawing.Point(592, 63)
        Me.TxtNoIdentificacion.MaxLength = 30
        Me.TxtNoIdentificacion.Name = "TxtNoIdentificacion"
        Me.TxtNoIdentificacion.Size = New System.Drawing.Size(188, 21)
        Me.TxtNoIdentificacion.TabIndex = 16
        Me.TxtNoIdentificacion.TextAlign = Global.System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtFolioFiscal
        '
        Me.TxtFolioFiscal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFolioFiscal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFolioFiscal.Location = New System.Drawing.Point(267, 112)
        Me.TxtFolioFiscal.MaxLength = 25
        Me.TxtFolioFiscal.Name = "TxtFolioFiscal"
        Me.TxtFolioFiscal.Size = New System.Drawing.Size(165, 21)
        Me.TxtFolioFiscal.TabIndex = 7
        Me.TxtFolioFiscal.TextAlign = Global.System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(226, 115)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 473
        Me.Label7.Text = "UUID :"
        '
        'ChkEmitidos
        '
        Me.ChkEmitidos.AutoSize = True
        Me.ChkEmitidos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkEmitidos.Location = New System.Drawing.Point(645, 39)
        Me.ChkEmitidos.Name = "ChkEmitidos"
        Me.ChkEmitidos.Size = New System.Drawing.Size(127, 20)
        Me.ChkEmitidos.TabIndex = 15
        Me.ChkEmitidos.Text = "Facturas Emitidas"
        Me.ChkEmitidos.UseVisualStyleBackColor = True
        '
        'ChkRecibidos
        '
        Me.ChkRecibidos.AutoSize = True
        Me.ChkRecibidos.Checked = True
        Me.ChkRecibidos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRecibidos.Location = New System.Drawing.Point(498, 38)
        Me.ChkRecibidos.Name = "ChkRecibidos"
        Me.ChkRecibidos.Size = New System.Drawing.Size(133, 20)
        Me.ChkRecibidos.TabIndex = 15
        Me.ChkRecibidos.TabStop = True
        Me.ChkRecibidos.Text = "Facturas Recibidas"
        Me.ChkRecibidos.UseVisualStyleBackColor = True
        '
        'TxtFolioConsulta
        '
        Me.TxtFolioConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFolioConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFolioConsulta.Location = New System.Drawing.Point(498, 112)
        Me.TxtFolioConsulta.MaxLength = 30
        Me.TxtFolioConsulta.Name = "TxtFolioConsulta"
        Me.TxtFolioConsulta.Size = New System.Drawing.Size(90, 21)
        Me.TxtFolioConsulta.TabIndex = 17
        Me.TxtFolioConsulta.TextAlign = Global.System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(500, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 334
        Me.Label6.Text = "Folio Factura    :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(437, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 332
        Me.Label3.Text = "Serie :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(591, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 331
        Me.Label2.Text = "Fecha Final        :"
        '
        'CboRfcReceptorConsulta
        '
        Me.CboRfcReceptorConsulta.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CboRfcReceptorConsulta.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CboRfcReceptorConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboRfcReceptorConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboRfcReceptorConsulta.FormattingEnabled = True
        Me.CboRfcReceptorConsulta.Location = New System.Drawing.Point(110, 138)
        Me.CboRfcReceptorConsulta.Name = "CboRfcReceptorConsulta"
        Me.CboRfcReceptorConsulta.Size = New System.Drawing.Size(115, 21)
        Me.CboRfcReceptorConsulta.TabIndex = 9
        '
        'cboRfcEmisorConsulta
        '
        Me.cboRfcEmisorConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboRfcEmisorConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRfcEmisorConsulta.FormattingEnabled = True
        Me.cboRfcEmisorConsulta.Items.AddRange(New Object() {"TODOS"})
        Me.cboRfcEmisorConsulta.Location = New System.Drawing.Point(110, 163)
        Me.cboRfcEmisorConsulta.Name = "cboRfcEmisorConsulta"
        Me.cboRfcEmisorConsulta.Size = New System.Drawing.Size(115, 21)
        Me.cboRfcEmisorConsulta.TabIndex = 12
        '
        'CboTipoComprobanteConsulta
        '
        Me.CboTipoComprobanteConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboTipoComprobanteConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboTipoComprobanteConsulta.FormattingEnabled = True
        Me.CboTipoComprobanteConsulta.Items.AddRange(New Object() {"TODOS", "INGRESO", "EGRESO", "TRASLADO"})
        Me.CboTipoComprobanteConsulta.Location = New System.Drawing.Point(110, 112)
        Me.CboTipoComprobanteConsulta.Name = "CboTipoComprobanteConsulta"
        Me.CboTipoComprobanteConsulta.Size = New System.Drawing.Size(115, 21)
        Me.CboTipoComprobanteConsulta.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 13)
        Me.Label5.TabIndex = 326
        Me.Label5.Text = "Tipo Comprobante :"
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(685, 112)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(95, 21)
        Me.DpFechaFin.TabIndex = 19
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(685, 85)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(95, 21)
        Me.DpFechaIni.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(591, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 323
        Me.Label4.Text = "Fecha Inicial      :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 319
        Me.Label1.Text = "RFC Receptor        :"
        '
        'cmdBuscaReceptor
        '
        Me.cmdBuscaReceptor.Image = CType(resources.GetObject("cmdBuscaReceptor.Image"), System.Drawing.Image)
        Me.cmdBuscaReceptor.Location = New System.Drawing.Point(226, 137)
        Me.cmdBuscaReceptor.Name = "cmdBuscaReceptor"
        Me.cmdBuscaReceptor.Size = New System.Drawing.Size(38, 23)
        Me.cmdBuscaReceptor.TabIndex = 10
        Me.cmdBuscaReceptor.UseVisualStyleBackColor = True
        '
        'txtNombreReceptor
        '
        Me.txtNombreReceptor.BackColor = System.Drawing.Color.White
        Me.txtNombreReceptor.Enabled = False
        Me.txtNombreReceptor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreReceptor.Location = New System.Drawing.Point(267, 138)
        Me.txtNombreReceptor.Name = "txtNombreReceptor"
        Me.txtNombreReceptor.Size = New System.Drawing.Size(226, 21)
        Me.txtNombreReceptor.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 166)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 13)
        Me.Label12.TabIndex = 314
        Me.Label12.Text = "RFC Emisor            :"
        '
        'cmdBuscaEmisor
        '
        Me.cmdBuscaEmisor.Image = CType(resources.GetObject("cmdBuscaEmisor.Image"), System.Drawing.Image)
        Me.cmdBuscaEmisor.Location = New System.Drawing.Point(226, 162)
        Me.cmdBuscaEmisor.Name = "cmdBuscaEmisor"
        Me.cmdBuscaEmisor.Size = New System.Drawing.Size(38, 23)
        Me.cmdBuscaEmisor.TabIndex = 13
        Me.cmdBuscaEmisor.UseVisualStyleBackColor = True
        '
        'txtNombreEmisor
        '
        Me.txtNombreEmisor.BackColor = System.Drawing.Color.White
        Me.txtNombreEmisor.Enabled = False
        Me.txtNombreEmisor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreEmisor.Location = New System.Drawing.Point(267, 163)
        Me.txtNombreEmisor.Name = "txtNombreEmisor"
        Me.txtNombreEmisor.Size = New System.Drawing.Size(226, 21)
        Me.txtNombreEmisor.TabIndex = 14
        '
        'BtnExporta_a_Excel
        '
        Me.BtnExporta_a_Excel.BackColor = System.Drawing.Color.White
        Me.BtnExporta_a_Excel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnExporta_a_Excel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnExporta_a_Excel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnExporta_a_Excel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExporta_a_Excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExporta_a_Excel.Image = CType(resources.GetObject("BtnExporta_a_Excel.Image"), System.Drawing.Image)
        Me.BtnExporta_a_Excel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(592, 138)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(90, 45)
        Me.BtnExporta_a_Excel.TabIndex = 21
        Me.BtnExporta_a_Excel.Text = "Exportar Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(7, 13)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(486, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 3
        '
        'cmdRefrescar
        '
        Me.cmdRefrescar.BackColor = System.Drawing.Color.White
        Me.cmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefrescar.Image = CType(resources.GetObject("cmdRefrescar.Image"), System.Drawing.Image)
        Me.cmdRefrescar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRefrescar.Location = New System.Drawing.Point(498, 138)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(90, 45)
        Me.cmdRefrescar.TabIndex = 20
        Me.cmdRefrescar.Text = "&Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.ForeColor = System.Drawing.Color.Black
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"), System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(685, 138)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(95, 45)
        Me.CmdSalir.TabIndex = 22
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(784, 202)
        Me.SSTab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 176)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion de Facturas Electronicas Recibidas"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColImpresion, Me.ColXml, Me.ColPdf, Me.ColFecha, Me.ColUUID, Me.ColSerie, Me.ColFolio, Me.ColRfcEmisor, Me.ColNombreEmisor, Me.ColRfcReceptor, Me.ColNombreReceptor, Me.ColConceptos, Me.ColSubTotal, Me.ColDescuento, Me.ColImpuestos, Me.ColRetenciones, Me.ColTotal, Me.ColTotalDet, Me.ColTipoDeComprobante, Me.ColMoneda, Me.ColRenglon, Me.ColCantidad, Me.ColUnidad, Me.ColNoIdentificacion, Me.ColDescripcion, Me.ColValorUnitario, Me.ColImporte, Me.ColRutaXml, Me.ColRutaPdf})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grid.Size = New System.Drawing.Size(770, 170)
        Me.Grid.StandardTab = True
        Me.Grid.TabIndex = 1
        '
        'ColImpresion
        '
        Me.ColImpresion.Frozen = True
        Me.ColImpresion.HeaderText = "Imp"
        Me.ColImpresion.Name = "ColImpresion"
        Me.ColImpresion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColImpresion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColImpresion.Width = 30
        '
        'ColXml
        '
        Me.ColXml.Frozen = True
        Me.ColXml.HeaderText = "Xml"
        Me.ColXml.Name = "ColXml"
        Me.ColXml.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColXml.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColXml.Width = 50
        '
        'ColPdf
        '
        Me.ColPdf.Frozen = True
        Me.ColPdf.HeaderText = "Pdf"
        Me.ColPdf.Name = "ColPdf"
        Me.ColPdf.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColPdf.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColPdf.Width = 50
        '
        'ColFecha
        '
        Me.ColFecha.Frozen = True
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 135
        '
        'ColUUID
        '
        Me.ColUUID.HeaderText = "Folio Fiscal"
        Me.ColUUID.Name = "ColUUID"
        Me.ColUUID.Width = 240
        '
        'ColSerie
        '
        Me.ColSerie.HeaderText = "Serie"
        Me.ColSerie.Name = "ColSerie"
        Me.ColSerie.Width = 75
        '
        'ColFolio
        '
        Me.ColFolio.HeaderText = "Folio"
        Me.ColFolio.Name = "ColFolio"
        Me.ColFolio.Width = 80
        '
        'ColRfcEmisor
        '
        Me.ColRfcEmisor.HeaderText = "RfcEmisor"
        Me.ColRfcEmisor.Name = "ColRfcEmisor"
        '
        'ColNombreEmisor
        '
        Me.ColNombreEmisor.HeaderText = "Nombre Del Emisor"
        Me.ColNombreEmisor.Name = "ColNombreEmisor"
        Me.ColNombreEmisor.Width = 240
        '
        'ColRfcReceptor
        '
        Me.ColRfcReceptor.HeaderText = "RfcReceptor"
        Me.ColRfcReceptor.Name = "ColRfcReceptor"
        '
        'ColNombreReceptor
        '
        Me.ColNombreReceptor.HeaderText = "Nombre Del Receptor"
        Me.ColNombreReceptor.Name = "ColNombreReceptor"
        Me.ColNombreReceptor.Width = 240
        '
        'ColConceptos
        '
        Me.ColConceptos.HeaderText = "Reng"
        Me.ColConceptos.Name = "ColConceptos"
        Me.ColConceptos.Width = 40
        '
        'ColSubTotal
        '
        Me.ColSubTotal.HeaderText = "SubTotal"
        Me.ColSubTotal.Name = "ColSubTotal"
        Me.ColSubTotal.Width = 85
        '
        'ColDescuento
        '
        Me.ColDescuento.HeaderText = "Descuento"
        Me.ColDescuento.Name = "ColDescuento"
        Me.ColDescuento.Width = 85
        '
        'ColImpuestos
        '
        Me.ColImpuestos.HeaderText = "Impuestos"
        Me.ColImpuestos.Name = "ColImpuestos"
        Me.ColImpuestos.Width = 85
        '
        'ColRetenciones
        '
        Me.ColRetenciones.HeaderText = "Retenciones"
        Me.ColRetenciones.Name = "ColRetenciones"
        Me.ColRetenciones.Width = 85
        '
        'ColTotal
        '
        Me.ColTotal.HeaderText = "Total"
        Me.ColTotal.Name = "ColTotal"
        Me.ColTotal.Width = 85
        '
        'ColTotalDet
        '
        Me.ColTotalDet.HeaderText = "TotalDet"
        Me.ColTotalDet.Name = "ColTotalDet"
        Me.ColTotalDet.Width = 85
        '
        'ColTipoDeComprobante
        '
        Me.ColTipoDeComprobante.HeaderText = "Tipo"
        Me.ColTipoDeComprobante.Name = "ColTipoDeComprobante"
        Me.ColTipoDeComprobante.Width = 65
        '
        'ColMoneda
        '
        Me.ColMoneda.HeaderText = "Moneda"
        Me.ColMoneda.Name = "ColMoneda"
        Me.ColMoneda.Width = 85
        '
        'ColRenglon
        '
        Me.ColRenglon.HeaderText = "Ren"
        Me.ColRenglon.Name = "ColRenglon"
        Me.ColRenglon.Width = 35
        '
        'ColCantidad
        '
        Me.ColCantidad.HeaderText = "Cantidad"
        Me.ColCantidad.Name = "ColCantidad"
        Me.ColCantidad.Width = 75
        '
        'ColUnidad
        '
        Me.ColUnidad.HeaderText = "Unidad"
        Me.ColUnidad.Name = "ColUnidad"
        Me.ColUnidad.Width = 80
        '
        'ColNoIdentificacion
        '
        Me.ColNoIdentificacion.HeaderText = "NoIdentificacion"
        Me.ColNoIdentificacion.Name = "ColNoIdentificacion"
        '
        'ColDescripcion
        '
        Me.ColDescripcion.HeaderText = "Descripcion"
        Me.ColDescripcion.Name = "ColDescripcion"
        Me.ColDescripcion.Width = 300
        '
        'ColValorUnitario
        '
        Me.ColValorUnitario.HeaderText = "ValorUnitario"
        Me.ColValorUnitario.Name = "ColValorUnitario"
        Me.ColValorUnitario.Width = 85
        '
        'ColImporte
        '
        Me.ColImporte.HeaderText = "Importe"
        Me.ColImporte.Name = "ColImporte"
        Me.ColImporte.Width = 85
        '
        'ColRutaXml
        '
        Me.ColRutaXml.HeaderText = "RutaXml"
        Me.ColRutaXml.Name = "ColRutaXml"
        Me.ColRutaXml.Visible = False
        '
        'ColRutaPdf
        '
        Me.ColRutaPdf.HeaderText = "RutaPdf"
        Me.ColRutaPdf.Name = "ColRutaPdf"
        Me.ColRutaPdf.Visible = False
        '
        'frmXmlFacturasDet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmXmlFacturasDet"
        Me.Text = "Detalle de Facturas Electronicas"
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtConceptoFacturas As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtNoIdentificacion As System.Windows.Forms.TextBox
    Friend WithEvents TxtFolioFiscal As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ChkEmitidos As System.Windows.Forms.RadioButton
    Friend WithEvents ChkRecibidos As System.Windows.Forms.RadioButton
    Friend WithEvents TxtFolioConsulta As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CboRfcReceptorConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents cboRfcEmisorConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents CboTipoComprobanteConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents DpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscaReceptor As System.Windows.Forms.Button
    Friend WithEvents txtNombreReceptor As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscaEmisor As System.Windows.Forms.Button
    Friend WithEvents txtNombreEmisor As System.Windows.Forms.TextBox
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents TxtNombreReceptorFiltro As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtSerieConsulta As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreEmisorFiltro As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ColImpresion As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColXml As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColPdf As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSerie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFolio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRfcEmisor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombreEmisor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRfcReceptor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombreReceptor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColConceptos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSubTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDescuento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImpuestos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRetenciones As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTotalDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipoDeComprobante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMoneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRenglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUnidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNoIdentificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColValorUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImporte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRutaXml As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRutaPdf As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
