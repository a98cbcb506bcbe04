<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComprobantesRecibidos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComprobantesRecibidos))
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColImpresion = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColXml = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColPdf = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFolio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRfcEmisor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreEmisor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDescuento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImpuestos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRetenciones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTotalDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColVersion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoDeComprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColLugarExpedicion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMetodoDePago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNumCtaPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFormaDePago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCondicionesDePago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMoneda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoCambio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColnoCertificado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColnoCertificadoSat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaTimbrado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaFact = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colid_Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRfcReceptor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRutaXml = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRutaPdf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.txtRfcEmisor = New System.Windows.Forms.TextBox()
        Me.TxtNombreEmisorFiltro = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtSerieConsulta = New System.Windows.Forms.TextBox()
        Me.TxtFolioFiscal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtFolioConsulta = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CboTipoComprobanteConsulta = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdBuscaEmisor = New System.Windows.Forms.Button()
        Me.txtNombreEmisor = New System.Windows.Forms.TextBox()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameAcciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(784, 271)
        Me.SSTab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 245)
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
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColImpresion, Me.ColXml, Me.ColPdf, Me.ColFecha, Me.ColSerie, Me.ColFolio, Me.ColRfcEmisor, Me.ColNombreEmisor, Me.ColSubTotal, Me.ColDescuento, Me.ColImpuestos, Me.ColRetenciones, Me.ColTotal, Me.ColTotalDet, Me.ColVersion, Me.ColTipoDeComprobante, Me.ColUUID, Me.ColLugarExpedicion, Me.ColMetodoDePago, Me.ColNumCtaPago, Me.ColFormaDePago, Me.ColCondicionesDePago, Me.ColMoneda, Me.ColTipoCambio, Me.ColnoCertificado, Me.ColnoCertificadoSat, Me.ColFechaTimbrado, Me.ColFechaFact, Me.Colid_Usuario, Me.ColRfcReceptor, Me.ColRutaXml, Me.ColRutaPdf})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.Size = New System.Drawing.Size(770, 239)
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
        Me.ColFecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 62
        '
        'ColSerie
        '
        Me.ColSerie.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSerie.HeaderText = "Serie"
        Me.ColSerie.Name = "ColSerie"
        Me.ColSerie.Width = 56
        '
        'ColFolio
        '
        Me.ColFolio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFolio.HeaderText = "Folio"
        Me.ColFolio.Name = "ColFolio"
        Me.ColFolio.Width = 54
        '
        'ColRfcEmisor
        '
        Me.ColRfcEmisor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRfcEmisor.HeaderText = "RfcEmisor"
        Me.ColRfcEmisor.Name = "ColRfcEmisor"
        Me.ColRfcEmisor.Width = 80
        '
        'ColNombreEmisor
        '
        Me.ColNombreEmisor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNombreEmisor.HeaderText = "Nombre Del Emisor"
        Me.ColNombreEmisor.Name = "ColNombreEmisor"
        Me.ColNombreEmisor.Width = 84
        '
        'ColSubTotal
        '
        Me.ColSubTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSubTotal.HeaderText = "SubTotal"
        Me.ColSubTotal.Name = "ColSubTotal"
        Me.ColSubTotal.Width = 75
        '
        'ColDescuento
        '
        Me.ColDescuento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDescuento.HeaderText = "Descuento"
        Me.ColDescuento.Name = "ColDescuento"
        Me.ColDescuento.Width = 84
        '
        'ColImpuestos
        '
        Me.ColImpuestos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColImpuestos.HeaderText = "Impuestos"
        Me.ColImpuestos.Name = "ColImpuestos"
        Me.ColImpuestos.Width = 80
        '
        'ColRetenciones
        '
        Me.ColRetenciones.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRetenciones.HeaderText = "Retenciones"
        Me.ColRetenciones.Name = "ColRetenciones"
        Me.ColRetenciones.Width = 92
        '
        'ColTotal
        '
        Me.ColTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTotal.HeaderText = "Total"
        Me.ColTotal.Name = "ColTotal"
        Me.ColTotal.Width = 56
        '
        'ColTotalDet
        '
        Me.ColTotalDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTotalDet.HeaderText = "TotalDet"
        Me.ColTotalDet.Name = "ColTotalDet"
        Me.ColTotalDet.Width = 73
        '
        'ColVersion
        '
        Me.ColVersion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColVersion.HeaderText = "Version"
        Me.ColVersion.Name = "ColVersion"
        Me.ColVersion.Width = 67
        '
        'ColTipoDeComprobante
        '
        Me.ColTipoDeComprobante.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTipoDeComprobante.HeaderText = "Tipo"
        Me.ColTipoDeComprobante.Name = "ColTipoDeComprobante"
        Me.ColTipoDeComprobante.Width = 53
        '
        'ColUUID
        '
        Me.ColUUID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColUUID.HeaderText = "Folio Fiscal"
        Me.ColUUID.Name = "ColUUID"
        Me.ColUUID.Width = 78
        '
        'ColLugarExpedicion
        '
        Me.ColLugarExpedicion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColLugarExpedicion.HeaderText = "Lugar de Expedicion"
        Me.ColLugarExpedicion.Name = "ColLugarExpedicion"
        Me.ColLugarExpedicion.Width = 118
        '
        'ColMetodoDePago
        '
        Me.ColMetodoDePago.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMetodoDePago.HeaderText = "Metodo de Pago"
        Me.ColMetodoDePago.Name = "ColMetodoDePago"
        Me.ColMetodoDePago.Width = 79
        '
        'ColNumCtaPago
        '
        Me.ColNumCtaPago.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNumCtaPago.HeaderText = "NumCtaPago"
        Me.ColNumCtaPago.Name = "ColNumCtaPago"
        Me.ColNumCtaPago.Width = 95
        '
        'ColFormaDePago
        '
        Me.ColFormaDePago.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFormaDePago.HeaderText = "Forma Pago"
        Me.ColFormaDePago.Name = "ColFormaDePago"
        Me.ColFormaDePago.Width = 82
        '
        'ColCondicionesDePago
        '
        Me.ColCondicionesDePago.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCondicionesDePago.HeaderText = "Condiciones Pago"
        Me.ColCondicionesDePago.Name = "ColCondicionesDePago"
        Me.ColCondicionesDePago.Width = 108
        '
        'ColMoneda
        '
        Me.ColMoneda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMoneda.HeaderText = "Moneda"
        Me.ColMoneda.Name = "ColMoneda"
        Me.ColMoneda.Width = 71
        '
        'ColTipoCambio
        '
        Me.ColTipoCambio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTipoCambio.HeaderText = "T.C."
        Me.ColTipoCambio.Name = "ColTipoCambio"
        Me.ColTipoCambio.Width = 52
        '
        'ColnoCertificado
        '
        Me.ColnoCertificado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColnoCertificado.HeaderText = "NumCertificado"
        Me.ColnoCertificado.Name = "ColnoCertificado"
        Me.ColnoCertificado.Width = 104
        '
        'ColnoCertificadoSat
        '
        Me.ColnoCertificadoSat.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColnoCertificadoSat.HeaderText = "NumCertificadoSat"
        Me.ColnoCertificadoSat.Name = "ColnoCertificadoSat"
        Me.ColnoCertificadoSat.Width = 120
        '
        'ColFechaTimbrado
        '
        Me.ColFechaTimbrado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFechaTimbrado.HeaderText = "Fecha De Timbrado"
        Me.ColFechaTimbrado.Name = "ColFechaTimbrado"
        Me.ColFechaTimbrado.Width = 115
        '
        'ColFechaFact
        '
        Me.ColFechaFact.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFechaFact.HeaderText = "Fecha Carga Xml"
        Me.ColFechaFact.Name = "ColFechaFact"
        Me.ColFechaFact.Width = 88
        '
        'Colid_Usuario
        '
        Me.Colid_Usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Colid_Usuario.HeaderText = "id_Usuario"
        Me.Colid_Usuario.Name = "Colid_Usuario"
        Me.Colid_Usuario.Width = 82
        '
        'ColRfcReceptor
        '
        Me.ColRfcReceptor.HeaderText = "RfcReceptor"
        Me.ColRfcReceptor.Name = "ColRfcReceptor"
        Me.ColRfcReceptor.Visible = False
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
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.txtRfcEmisor)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreEmisorFiltro)
        Me.FrameAcciones.Controls.Add(Me.Label13)
        Me.FrameAcciones.Controls.Add(Me.TxtSerieConsulta)
        Me.FrameAcciones.Controls.Add(Me.TxtFolioFiscal)
        Me.FrameAcciones.Controls.Add(Me.Label7)
        Me.FrameAcciones.Controls.Add(Me.TxtFolioConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label6)
        Me.FrameAcciones.Controls.Add(Me.Label3)
        Me.FrameAcciones.Controls.Add(Me.Label2)
        Me.FrameAcciones.Controls.Add(Me.CboTipoComprobanteConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label5)
        Me.FrameAcciones.Controls.Add(Me.DpFechaFin)
        Me.FrameAcciones.Controls.Add(Me.DpFechaIni)
        Me.FrameAcciones.Controls.Add(Me.Label4)
        Me.FrameAcciones.Controls.Add(Me.Label12)
        Me.FrameAcciones.Controls.Add(Me.cmdBuscaEmisor)
        Me.FrameAcciones.Controls.Add(Me.txtNombreEmisor)
        Me.FrameAcciones.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameAcciones.Controls.Add(Me.Barra)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 275)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(784, 117)
        Me.FrameAcciones.TabIndex = 3
        Me.FrameAcciones.TabStop = False
        '
        'txtRfcEmisor
        '
        Me.txtRfcEmisor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRfcEmisor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRfcEmisor.Location = New System.Drawing.Point(111, 76)
        Me.txtRfcEmisor.MaxLength = 30
        Me.txtRfcEmisor.Name = "txtRfcEmisor"
        Me.txtRfcEmisor.Size = New System.Drawing.Size(109, 21)
        Me.txtRfcEmisor.TabIndex = 483
        Me.txtRfcEmisor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNombreEmisorFiltro
        '
        Me.TxtNombreEmisorFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNombreEmisorFiltro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreEmisorFiltro.Location = New System.Drawing.Point(110, 6)
        Me.TxtNombreEmisorFiltro.MaxLength = 100
        Me.TxtNombreEmisorFiltro.Name = "TxtNombreEmisorFiltro"
        Me.TxtNombreEmisorFiltro.Size = New System.Drawing.Size(322, 21)
        Me.TxtNombreEmisorFiltro.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 13)
        Me.Label13.TabIndex = 482
        Me.Label13.Text = "Nombre Emisor      :"
        '
        'TxtSerieConsulta
        '
        Me.TxtSerieConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSerieConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerieConsulta.Location = New System.Drawing.Point(277, 49)
        Me.TxtSerieConsulta.MaxLength = 30
        Me.TxtSerieConsulta.Name = "TxtSerieConsulta"
        Me.TxtSerieConsulta.Size = New System.Drawing.Size(60, 21)
        Me.TxtSerieConsulta.TabIndex = 8
        Me.TxtSerieConsulta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtFolioFiscal
        '
        Me.TxtFolioFiscal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFolioFiscal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFolioFiscal.Location = New System.Drawing.Point(110, 49)
        Me.TxtFolioFiscal.MaxLength = 25
        Me.TxtFolioFiscal.Name = "TxtFolioFiscal"
        Me.TxtFolioFiscal.Size = New System.Drawing.Size(165, 21)
        Me.TxtFolioFiscal.TabIndex = 7
        Me.TxtFolioFiscal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(67, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 473
        Me.Label7.Text = "UUID :"
        '
        'TxtFolioConsulta
        '
        Me.TxtFolioConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFolioConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFolioConsulta.Location = New System.Drawing.Point(342, 49)
        Me.TxtFolioConsulta.MaxLength = 30
        Me.TxtFolioConsulta.Name = "TxtFolioConsulta"
        Me.TxtFolioConsulta.Size = New System.Drawing.Size(90, 21)
        Me.TxtFolioConsulta.TabIndex = 17
        Me.TxtFolioConsulta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(347, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 334
        Me.Label6.Text = "Folio Factura    :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(284, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 332
        Me.Label3.Text = "Serie :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(572, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 331
        Me.Label2.Text = "Fecha Final        :"
        '
        'CboTipoComprobanteConsulta
        '
        Me.CboTipoComprobanteConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboTipoComprobanteConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboTipoComprobanteConsulta.FormattingEnabled = True
        Me.CboTipoComprobanteConsulta.Items.AddRange(New Object() {"TODOS", "INGRESO", "EGRESO", "TRASLADO"})
        Me.CboTipoComprobanteConsulta.Location = New System.Drawing.Point(110, 28)
        Me.CboTipoComprobanteConsulta.Name = "CboTipoComprobanteConsulta"
        Me.CboTipoComprobanteConsulta.Size = New System.Drawing.Size(115, 21)
        Me.CboTipoComprobanteConsulta.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 13)
        Me.Label5.TabIndex = 326
        Me.Label5.Text = "Tipo Comprobante :"
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(666, 42)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(95, 21)
        Me.DpFechaFin.TabIndex = 19
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(666, 15)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(95, 21)
        Me.DpFechaIni.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(572, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 323
        Me.Label4.Text = "Fecha Inicial      :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(37, 77)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 13)
        Me.Label12.TabIndex = 314
        Me.Label12.Text = "RFC Emisor :"
        '
        'cmdBuscaEmisor
        '
        Me.cmdBuscaEmisor.Image = CType(resources.GetObject("cmdBuscaEmisor.Image"), System.Drawing.Image)
        Me.cmdBuscaEmisor.Location = New System.Drawing.Point(226, 72)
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
        Me.txtNombreEmisor.Location = New System.Drawing.Point(267, 73)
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
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(596, 67)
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
        Me.Barra.Location = New System.Drawing.Point(499, 2)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(280, 10)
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(502, 67)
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
        Me.CmdSalir.Location = New System.Drawing.Point(689, 67)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(95, 45)
        Me.CmdSalir.TabIndex = 22
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'frmComprobantesRecibidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmComprobantesRecibidos"
        Me.Text = "Facturas Electronicas Recibidas"
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SSTab As TabControl
    Friend WithEvents TabConsulta As TabPage
    Friend WithEvents Grid As DataGridView
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents FrameAcciones As GroupBox
    Friend WithEvents TxtNombreEmisorFiltro As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TxtSerieConsulta As TextBox
    Friend WithEvents TxtFolioFiscal As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TxtFolioConsulta As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents CboTipoComprobanteConsulta As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents DpFechaFin As DateTimePicker
    Friend WithEvents DpFechaIni As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents cmdBuscaEmisor As Button
    Friend WithEvents txtNombreEmisor As TextBox
    Private WithEvents BtnExporta_a_Excel As Button
    Friend WithEvents Barra As ProgressBar
    Private WithEvents cmdRefrescar As Button
    Private WithEvents CmdSalir As Button
    Friend WithEvents txtRfcEmisor As TextBox
    Friend WithEvents ColImpresion As DataGridViewButtonColumn
    Friend WithEvents ColXml As DataGridViewButtonColumn
    Friend WithEvents ColPdf As DataGridViewButtonColumn
    Friend WithEvents ColFecha As DataGridViewTextBoxColumn
    Friend WithEvents ColSerie As DataGridViewTextBoxColumn
    Friend WithEvents ColFolio As DataGridViewTextBoxColumn
    Friend WithEvents ColRfcEmisor As DataGridViewTextBoxColumn
    Friend WithEvents ColNombreEmisor As DataGridViewTextBoxColumn
    Friend WithEvents ColSubTotal As DataGridViewTextBoxColumn
    Friend WithEvents ColDescuento As DataGridViewTextBoxColumn
    Friend WithEvents ColImpuestos As DataGridViewTextBoxColumn
    Friend WithEvents ColRetenciones As DataGridViewTextBoxColumn
    Friend WithEvents ColTotal As DataGridViewTextBoxColumn
    Friend WithEvents ColTotalDet As DataGridViewTextBoxColumn
    Friend WithEvents ColVersion As DataGridViewTextBoxColumn
    Friend WithEvents ColTipoDeComprobante As DataGridViewTextBoxColumn
    Friend WithEvents ColUUID As DataGridViewTextBoxColumn
    Friend WithEvents ColLugarExpedicion As DataGridViewTextBoxColumn
    Friend WithEvents ColMetodoDePago As DataGridViewTextBoxColumn
    Friend WithEvents ColNumCtaPago As DataGridViewTextBoxColumn
    Friend WithEvents ColFormaDePago As DataGridViewTextBoxColumn
    Friend WithEvents ColCondicionesDePago As DataGridViewTextBoxColumn
    Friend WithEvents ColMoneda As DataGridViewTextBoxColumn
    Friend WithEvents ColTipoCambio As DataGridViewTextBoxColumn
    Friend WithEvents ColnoCertificado As DataGridViewTextBoxColumn
    Friend WithEvents ColnoCertificadoSat As DataGridViewTextBoxColumn
    Friend WithEvents ColFechaTimbrado As DataGridViewTextBoxColumn
    Friend WithEvents ColFechaFact As DataGridViewTextBoxColumn
    Friend WithEvents Colid_Usuario As DataGridViewTextBoxColumn
    Friend WithEvents ColRfcReceptor As DataGridViewTextBoxColumn
    Friend WithEvents ColRutaXml As DataGridViewTextBoxColumn
    Friend WithEvents ColRutaPdf As DataGridViewTextBoxColumn
End Class
