Partial Class frmAbcDevoluciones
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbcDevoluciones))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Movto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaFact = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumProve = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombredelProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RFCProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cheque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Subtotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IvaTrasl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImporteTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoMovto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaCobro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurpProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Observaciones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SStab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.cmdReporteSilvia = New System.Windows.Forms.Button()
        Me.txtChequeConsulta = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmdBuscaProvConsulta = New System.Windows.Forms.Button()
        Me.btnReporteProv = New System.Windows.Forms.Button()
        Me.BtnReporteDetallado = New System.Windows.Forms.Button()
        Me.BtnReporteResumen = New System.Windows.Forms.Button()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.txtProveedorConsulta = New System.Windows.Forms.TextBox()
        Me.txtFacturaConsulta = New System.Windows.Forms.TextBox()
        Me.txtProveedor = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CboEstatusConsulta = New System.Windows.Forms.ComboBox()
        Me.CboTipoConsulta = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.dpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColMovto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEmpresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaMovto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaFact = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFactura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRFCProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCheque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIvaTrasl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporteTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoMovto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaCobro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCurp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColObservaciones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabCaptura = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmbTipoMov = New System.Windows.Forms.ComboBox()
        Me.txtMovimiento = New System.Windows.Forms.TextBox()
        Me.dpFechaCob = New System.Windows.Forms.DateTimePicker()
        Me.txtCheque = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtIVA = New System.Windows.Forms.TextBox()
        Me.txtSubtotal = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtFactura = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTasa = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dpFechaFact = New System.Windows.Forms.DateTimePicker()
        Me.txtRFC = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCurp = New System.Windows.Forms.TextBox()
        Me.cmbEmpresa = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmdBuscaProv = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.txtEstatus = New System.Windows.Forms.TextBox()
        Me.txtFum = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNomProveedor = New System.Windows.Forms.TextBox()
        Me.txtCodProveedor = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DpFechaMov = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.FrameOpciones = New System.Windows.Forms.GroupBox()
        Me.CmdDesactualizar = New System.Windows.Forms.Button()
        Me.btnRollback = New System.Windows.Forms.Button()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.cmdCancela = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.CmdActualizar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdConsultar = New System.Windows.Forms.Button()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SStab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCaptura.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FrameOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Movto, Me.Empresa, Me.FechaMov, Me.FechaFact, Me.NumProve, Me.NombredelProveedor, Me.RFCProveedor, Me.Cheque, Me.Tasa, Me.Subtotal, Me.IvaTrasl, Me.ImporteTotal, Me.TipoMovto, Me.FechaCobro, Me.CurpProveedor, Me.Observaciones, Me.Estatus, Me.Fum, Me.idUsuario})
        Me.DataGridView1.Location = New System.Drawing.Point(2, 9)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1032, 312)
        Me.DataGridView1.TabIndex = 0
        '
        'Movto
        '
        Me.Movto.HeaderText = "Movto"
        Me.Movto.Name = "Movto"
        '
        'Empresa
        '
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        '
        'FechaMov
        '
        Me.FechaMov.HeaderText = "FechaMov"
        Me.FechaMov.Name = "FechaMov"
        '
        'FechaFact
        '
        Me.FechaFact.HeaderText = "Fecha Fact."
        Me.FechaFact.Name = "FechaFact"
        '
        'NumProve
        '
        Me.NumProve.HeaderText = "#Prove"
        Me.NumProve.Name = "NumProve"
        '
        'NombredelProveedor
        '
        Me.NombredelProveedor.HeaderText = "NombredelProveedor"
        Me.NombredelProveedor.Name = "NombredelProveedor"
        '
        'RFCProveedor
        '
        Me.RFCProveedor.HeaderText = "RFC Proveedor"
        Me.RFCProveedor.Name = "RFCProveedor"
        '
        'Cheque
        '
        Me.Cheque.HeaderText = "Cheque"
        Me.Cheque.Name = "Cheque"
        '
        'Tasa
        '
        Me.Tasa.HeaderText = "Tasa"
        Me.Tasa.Name = "Tasa"
        '
        'Subtotal
        '
        Me.Subtotal.HeaderText = "Subtotal"
        Me.Subtotal.Name = "Subtotal"
        '
        'IvaTrasl
        '
        Me.IvaTrasl.HeaderText = "Iva Trasl."
        Me.IvaTrasl.Name = "IvaTrasl"
        '
        'ImporteTotal
        '
        Me.ImporteTotal.HeaderText = "Importe Total"
        Me.ImporteTotal.Name = "ImporteTotal"
        '
        'TipoMovto
        '
        Me.TipoMovto.HeaderText = "Tipo Movto."
        Me.TipoMovto.Name = "TipoMovto"
        '
        'FechaCobro
        '
        Me.FechaCobro.HeaderText = "Fecha Cobro"
        Me.FechaCobro.Name = "FechaCobro"
        '
        'CurpProveedor
        '
        Me.CurpProveedor.HeaderText = "Curp Proveedor"
        Me.CurpProveedor.Name = "CurpProveedor"
        '
        'Observaciones
        '
        Me.Observaciones.HeaderText = "Observaciones"
        Me.Observaciones.Name = "Observaciones"
        '
        'Estatus
        '
        Me.Estatus.HeaderText = "Estatus"
        Me.Estatus.Name = "Estatus"
        '
        'Fum
        '
        Me.Fum.HeaderText = "Fum"
        Me.Fum.Name = "Fum"
        '
        'idUsuario
        '
        Me.idUsuario.HeaderText = "Id Usuario"
        Me.idUsuario.Name = "idUsuario"
        '
        'SStab
        '
        Me.SStab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.SStab.Controls.Add(Me.TabConsulta)
        Me.SStab.Controls.Add(Me.TabCaptura)
        Me.SStab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SStab.Location = New System.Drawing.Point(0, 0)
        Me.SStab.Name = "SStab"
        Me.SStab.SelectedIndex = 0
        Me.SStab.Size = New System.Drawing.Size(884, 355)
        Me.SStab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.AutoScroll = True
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabConsulta.Location = New System.Drawing.Point(4, 25)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(876, 326)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Movimientos"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'FrameConsultas
        '
        Me.FrameConsultas.Controls.Add(Me.Label29)
        Me.FrameConsultas.Controls.Add(Me.Label14)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.cmdReporteSilvia)
        Me.FrameConsultas.Controls.Add(Me.txtChequeConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label15)
        Me.FrameConsultas.Controls.Add(Me.cmdBuscaProvConsulta)
        Me.FrameConsultas.Controls.Add(Me.btnReporteProv)
        Me.FrameConsultas.Controls.Add(Me.BtnReporteDetallado)
        Me.FrameConsultas.Controls.Add(Me.BtnReporteResumen)
        Me.FrameConsultas.Controls.Add(Me.cmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.txtProveedorConsulta)
        Me.FrameConsultas.Controls.Add(Me.txtFacturaConsulta)
        Me.FrameConsultas.Controls.Add(Me.txtProveedor)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.Label5)
        Me.FrameConsultas.Controls.Add(Me.CboEstatusConsulta)
        Me.FrameConsultas.Controls.Add(Me.CboTipoConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.dpFechaFin)
        Me.FrameConsultas.Controls.Add(Me.dpFechaIni)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(3, 203)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Size = New System.Drawing.Size(870, 120)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(9, 70)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 13)
        Me.Label29.TabIndex = 23
        Me.Label29.Text = "Fecha Fin  :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 43)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Fecha Ini  :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(75, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Fechas a Consultar"
        '
        'BtnExporta_a_Excel
        '
        Me.BtnExporta_a_Excel.BackColor = System.Drawing.Color.White
        Me.BtnExporta_a_Excel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnExporta_a_Excel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnExporta_a_Excel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnExporta_a_Excel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExporta_a_Excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExporta_a_Excel.Image = CType(resources.GetObject("BtnExporta_a_Excel.Image"), System.Drawing.Image)
        Me.BtnExporta_a_Excel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(473, 68)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(100, 45)
        Me.BtnExporta_a_Excel.TabIndex = 14
        Me.BtnExporta_a_Excel.Text = "&Exportar a Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(369, 15)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(498, 20)
        Me.Barra.TabIndex = 9
        '
        'cmdReporteSilvia
        '
        Me.cmdReporteSilvia.BackColor = System.Drawing.Color.White
        Me.cmdReporteSilvia.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdReporteSilvia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdReporteSilvia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReporteSilvia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReporteSilvia.Image = CType(resources.GetObject("cmdReporteSilvia.Image"), System.Drawing.Image)
        Me.cmdReporteSilvia.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdReporteSilvia.Location = New System.Drawing.Point(797, 68)
        Me.cmdReporteSilvia.Name = "cmdReporteSilvia"
        Me.cmdReporteSilvia.Size = New System.Drawing.Size(70, 45)
        Me.cmdReporteSilvia.TabIndex = 18
        Me.cmdReporteSilvia.Text = "Rep &Sofia"
        Me.cmdReporteSilvia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdReporteSilvia.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdReporteSilvia.UseVisualStyleBackColor = False
        '
        'txtChequeConsulta
        '
        Me.txtChequeConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtChequeConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChequeConsulta.Location = New System.Drawing.Point(293, 15)
        Me.txtChequeConsulta.Name = "txtChequeConsulta"
        Me.txtChequeConsulta.Size = New System.Drawing.Size(70, 21)
        Me.txtChequeConsulta.TabIndex = 6
        Me.txtChequeConsulta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(219, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 13)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "# Cheque  :"
        '
        'cmdBuscaProvConsulta
        '
        Me.cmdBuscaProvConsulta.Image = CType(resources.GetObject("cmdBuscaProvConsulta.Image"), System.Drawing.Image)
        Me.cmdBuscaProvConsulta.Location = New System.Drawing.Point(552, 39)
        Me.cmdBuscaProvConsulta.Name = "cmdBuscaProvConsulta"
        Me.cmdBuscaProvConsulta.Size = New System.Drawing.Size(21, 23)
        Me.cmdBuscaProvConsulta.TabIndex = 11
        Me.cmdBuscaProvConsulta.UseVisualStyleBackColor = True
        '
        'btnReporteProv
        '
        Me.btnReporteProv.BackColor = System.Drawing.Color.White
        Me.btnReporteProv.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnReporteProv.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnReporteProv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReporteProv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReporteProv.Image = CType(resources.GetObject("btnReporteProv.Image"), System.Drawing.Image)
        Me.btnReporteProv.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReporteProv.Location = New System.Drawing.Point(724, 68)
        Me.btnReporteProv.Name = "btnReporteProv"
        Me.btnReporteProv.Size = New System.Drawing.Size(70, 45)
        Me.btnReporteProv.TabIndex = 17
        Me.btnReporteProv.Text = "&Gustavo"
        Me.btnReporteProv.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnReporteProv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnReporteProv.UseVisualStyleBackColor = False
        '
        'BtnReporteDetallado
        '
        Me.BtnReporteDetallado.BackColor = System.Drawing.Color.White
        Me.BtnReporteDetallado.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnReporteDetallado.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnReporteDetallado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReporteDetallado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReporteDetallado.Image = CType(resources.GetObject("BtnReporteDetallado.Image"), System.Drawing.Image)
        Me.BtnReporteDetallado.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnReporteDetallado.Location = New System.Drawing.Point(651, 68)
        Me.BtnReporteDetallado.Name = "BtnReporteDetallado"
        Me.BtnReporteDetallado.Size = New System.Drawing.Size(70, 45)
        Me.BtnReporteDetallado.TabIndex = 16
        Me.BtnReporteDetallado.Text = "&Detallado"
        Me.BtnReporteDetallado.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReporteDetallado.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnReporteDetallado.UseVisualStyleBackColor = False
        '
        'BtnReporteResumen
        '
        Me.BtnReporteResumen.BackColor = System.Drawing.Color.White
        Me.BtnReporteResumen.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnReporteResumen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnReporteResumen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReporteResumen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReporteResumen.Image = CType(resources.GetObject("BtnReporteResumen.Image"), System.Drawing.Image)
        Me.BtnReporteResumen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnReporteResumen.Location = New System.Drawing.Point(577, 68)
        Me.BtnReporteResumen.Name = "BtnReporteResumen"
        Me.BtnReporteResumen.Size = New System.Drawing.Size(70, 45)
        Me.BtnReporteResumen.TabIndex = 15
        Me.BtnReporteResumen.Text = "Resumen"
        Me.BtnReporteResumen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReporteResumen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnReporteResumen.UseVisualStyleBackColor = False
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(369, 68)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(100, 45)
        Me.cmdRefrescar.TabIndex = 13
        Me.cmdRefrescar.Text = "&Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'txtProveedorConsulta
        '
        Me.txtProveedorConsulta.BackColor = System.Drawing.Color.White
        Me.txtProveedorConsulta.Enabled = False
        Me.txtProveedorConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProveedorConsulta.Location = New System.Drawing.Point(577, 41)
        Me.txtProveedorConsulta.Name = "txtProveedorConsulta"
        Me.txtProveedorConsulta.Size = New System.Drawing.Size(290, 21)
        Me.txtProveedorConsulta.TabIndex = 12
        '
        'txtFacturaConsulta
        '
        Me.txtFacturaConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFacturaConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFacturaConsulta.Location = New System.Drawing.Point(293, 42)
        Me.txtFacturaConsulta.Name = "txtFacturaConsulta"
        Me.txtFacturaConsulta.Size = New System.Drawing.Size(70, 21)
        Me.txtFacturaConsulta.TabIndex = 7
        Me.txtFacturaConsulta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtProveedor
        '
        Me.txtProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtProveedor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProveedor.Location = New System.Drawing.Point(473, 41)
        Me.txtProveedor.MaxLength = 6
        Me.txtProveedor.Name = "txtProveedor"
        Me.txtProveedor.Size = New System.Drawing.Size(60, 21)
        Me.txtProveedor.TabIndex = 10
        Me.txtProveedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(216, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "# Factura   :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(372, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Num Proveedor   :"
        '
        'CboEstatusConsulta
        '
        Me.CboEstatusConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEstatusConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEstatusConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEstatusConsulta.FormattingEnabled = True
        Me.CboEstatusConsulta.Items.AddRange(New Object() {"TODOS", "CAPTURA", "CANCELADO", "ACTUALIZAD"})
        Me.CboEstatusConsulta.Location = New System.Drawing.Point(219, 92)
        Me.CboEstatusConsulta.Name = "CboEstatusConsulta"
        Me.CboEstatusConsulta.Size = New System.Drawing.Size(144, 21)
        Me.CboEstatusConsulta.TabIndex = 8
        '
        'CboTipoConsulta
        '
        Me.CboTipoConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboTipoConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTipoConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboTipoConsulta.FormattingEnabled = True
        Me.CboTipoConsulta.Items.AddRange(New Object() {"TODOS", "PROVEEDOR", "SERVICIOS"})
        Me.CboTipoConsulta.Location = New System.Drawing.Point(75, 92)
        Me.CboTipoConsulta.Name = "CboTipoConsulta"
        Me.CboTipoConsulta.Size = New System.Drawing.Size(142, 21)
        Me.CboTipoConsulta.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(219, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Estatus      :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Tipo Movto :"
        '
        'dpFechaFin
        '
        Me.dpFechaFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaFin.Location = New System.Drawing.Point(75, 65)
        Me.dpFechaFin.Name = "dpFechaFin"
        Me.dpFechaFin.Size = New System.Drawing.Size(100, 21)
        Me.dpFechaFin.TabIndex = 4
        '
        'dpFechaIni
        '
        Me.dpFechaIni.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaIni.Location = New System.Drawing.Point(75, 40)
        Me.dpFechaIni.Name = "dpFechaIni"
        Me.dpFechaIni.Size = New System.Drawing.Size(100, 21)
        Me.dpFechaIni.TabIndex = 3
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColMovto, Me.ColEmpresa, Me.ColFechaMovto, Me.ColFechaFact, Me.ColFactura, Me.ColProveedor, Me.ColNombreProveedor, Me.ColRFCProveedor, Me.ColCheque, Me.ColTasa, Me.ColSubTotal, Me.ColIvaTrasl, Me.ColImporteTotal, Me.ColTipoMovto, Me.ColFechaCobro, Me.ColCurp, Me.ColObservaciones, Me.ColEstatus, Me.ColFum, Me.ColUsuario})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(870, 199)
        Me.Grid.StandardTab = True
        Me.Grid.TabIndex = 1
        '
        'ColMovto
        '
        Me.ColMovto.HeaderText = "#Mov"
        Me.ColMovto.Name = "ColMovto"
        Me.ColMovto.Width = 50
        '
        'ColEmpresa
        '
        Me.ColEmpresa.HeaderText = "Empresa"
        Me.ColEmpresa.Name = "ColEmpresa"
        Me.ColEmpresa.Width = 85
        '
        'ColFechaMovto
        '
        Me.ColFechaMovto.HeaderText = "FechaMov"
        Me.ColFechaMovto.Name = "ColFechaMovto"
        Me.ColFechaMovto.Width = 75
        '
        'ColFechaFact
        '
        Me.ColFechaFact.HeaderText = "FechaFac"
        Me.ColFechaFact.Name = "ColFechaFact"
        Me.ColFechaFact.Width = 75
        '
        'ColFactura
        '
        Me.ColFactura.HeaderText = "Folio_Fact"
        Me.ColFactura.Name = "ColFactura"
        Me.ColFactura.Width = 90
        '
        'ColProveedor
        '
        Me.ColProveedor.HeaderText = "Prov"
        Me.ColProveedor.Name = "ColProveedor"
        Me.ColProveedor.Width = 45
        '
        'ColNombreProveedor
        '
        Me.ColNombreProveedor.HeaderText = "Nombre_del_Proveedor"
        Me.ColNombreProveedor.Name = "ColNombreProveedor"
        Me.ColNombreProveedor.Width = 320
        '
        'ColRFCProveedor
        '
        Me.ColRFCProveedor.HeaderText = "RFC_Proveedor"
        Me.ColRFCProveedor.Name = "ColRFCProveedor"
        Me.ColRFCProveedor.Width = 110
        '
        'ColCheque
        '
        Me.ColCheque.HeaderText = "Cheque"
        Me.ColCheque.Name = "ColCheque"
        Me.ColCheque.Width = 50
        '
        'ColTasa
        '
        Me.ColTasa.HeaderText = "Tasa"
        Me.ColTasa.Name = "ColTasa"
        Me.ColTasa.Width = 35
        '
        'ColSubTotal
        '
        Me.ColSubTotal.HeaderText = "Subtotal"
        Me.ColSubTotal.Name = "ColSubTotal"
        Me.ColSubTotal.Width = 85
        '
        'ColIvaTrasl
        '
        Me.ColIvaTrasl.HeaderText = "Iva_Trasl"
        Me.ColIvaTrasl.Name = "ColIvaTrasl"
        Me.ColIvaTrasl.Width = 85
        '
        'ColImporteTotal
        '
        Me.ColImporteTotal.HeaderText = "Importe $"
        Me.ColImporteTotal.Name = "ColImporteTotal"
        Me.ColImporteTotal.Width = 95
        '
        'ColTipoMovto
        '
        Me.ColTipoMovto.HeaderText = "Tipo_Movto"
        Me.ColTipoMovto.Name = "ColTipoMovto"
        Me.ColTipoMovto.Width = 90
        '
        'ColFechaCobro
        '
        Me.ColFechaCobro.HeaderText = "Fecha_Cobro"
        Me.ColFechaCobro.Name = "ColFechaCobro"
        Me.ColFechaCobro.Width = 80
        '
        'ColCurp
        '
        Me.ColCurp.HeaderText = "Curp_Proveedor"
        Me.ColCurp.Name = "ColCurp"
        Me.ColCurp.Width = 135
        '
        'ColObservaciones
        '
        Me.ColObservaciones.HeaderText = "Observaciones"
        Me.ColObservaciones.Name = "ColObservaciones"
        '
        'ColEstatus
        '
        Me.ColEstatus.HeaderText = "Estatus"
        Me.ColEstatus.Name = "ColEstatus"
        Me.ColEstatus.Width = 80
        '
        'ColFum
        '
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 130
        '
        'ColUsuario
        '
        Me.ColUsuario.HeaderText = "Id_Usuario"
        Me.ColUsuario.Name = "ColUsuario"
        Me.ColUsuario.Width = 80
        '
        'TabCaptura
        '
        Me.TabCaptura.Controls.Add(Me.GroupBox5)
        Me.TabCaptura.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabCaptura.Location = New System.Drawing.Point(4, 25)
        Me.TabCaptura.Name = "TabCaptura"
        Me.TabCaptura.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCaptura.Size = New System.Drawing.Size(876, 326)
        Me.TabCaptura.TabIndex = 1
        Me.TabCaptura.Text = "Captura de Informacion"
        Me.TabCaptura.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmbTipoMov)
        Me.GroupBox5.Controls.Add(Me.txtMovimiento)
        Me.GroupBox5.Controls.Add(Me.dpFechaCob)
        Me.GroupBox5.Controls.Add(Me.txtCheque)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.dpFechaFact)
        Me.GroupBox5.Controls.Add(Me.txtRFC)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.txtCurp)
        Me.GroupBox5.Controls.Add(Me.cmbEmpresa)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.cmdBuscaProv)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.GroupBox1)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.txtNomProveedor)
        Me.GroupBox5.Controls.Add(Me.txtCodProveedor)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.DpFechaMov)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(870, 320)
        Me.GroupBox5.TabIndex = 25
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Detalle del Movimiento"
        '
        'cmbTipoMov
        '
        Me.cmbTipoMov.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTipoMov.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoMov.FormattingEnabled = True
        Me.cmbTipoMov.Items.AddRange(New Object() {"PROVEEDOR", "SERVICIOS"})
        Me.cmbTipoMov.Location = New System.Drawing.Point(134, 233)
        Me.cmbTipoMov.Name = "cmbTipoMov"
        Me.cmbTipoMov.Size = New System.Drawing.Size(109, 21)
        Me.cmbTipoMov.TabIndex = 40
        '
        'txtMovimiento
        '
        Me.txtMovimiento.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMovimiento.Enabled = False
        Me.txtMovimiento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMovimiento.Location = New System.Drawing.Point(672, 233)
        Me.txtMovimiento.Name = "txtMovimiento"
        Me.txtMovimiento.Size = New System.Drawing.Size(180, 21)
        Me.txtMovimiento.TabIndex = 43
        Me.txtMovimiento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dpFechaCob
        '
        Me.dpFechaCob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaCob.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaCob.Location = New System.Drawing.Point(493, 233)
        Me.dpFechaCob.Name = "dpFechaCob"
        Me.dpFechaCob.Size = New System.Drawing.Size(173, 21)
        Me.dpFechaCob.TabIndex = 42
        '
        'txtCheque
        '
        Me.txtCheque.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCheque.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheque.Location = New System.Drawing.Point(358, 233)
        Me.txtCheque.Name = "txtCheque"
        Me.txtCheque.Size = New System.Drawing.Size(126, 21)
        Me.txtCheque.TabIndex = 41
        Me.txtCheque.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(676, 216)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 13)
        Me.Label25.TabIndex = 149
        Me.Label25.Text = "Movimiento :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(493, 216)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(147, 13)
        Me.Label26.TabIndex = 150
        Me.Label26.Text = "Fecha de Cobro del Cheque :"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(278, 238)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 13)
        Me.Label27.TabIndex = 151
        Me.Label27.Text = "Num Cheque :"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(26, 238)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(91, 13)
        Me.Label28.TabIndex = 152
        Me.Label28.Text = "Tipo Movimiento :"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtTotal)
        Me.GroupBox6.Controls.Add(Me.txtIVA)
        Me.GroupBox6.Controls.Add(Me.txtSubtotal)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.txtFactura)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.txtTasa)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(14, 148)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(853, 63)
        Me.GroupBox6.TabIndex = 35
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "  Documentos"
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(658, 27)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(180, 21)
        Me.txtTotal.TabIndex = 39
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIVA
        '
        Me.txtIVA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtIVA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIVA.Location = New System.Drawing.Point(571, 27)
        Me.txtIVA.Name = "txtIVA"
        Me.txtIVA.Size = New System.Drawing.Size(81, 21)
        Me.txtIVA.TabIndex = 38
        Me.txtIVA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSubtotal
        '
        Me.txtSubtotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSubtotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubtotal.Location = New System.Drawing.Point(344, 27)
        Me.txtSubtotal.Name = "txtSubtotal"
        Me.txtSubtotal.Size = New System.Drawing.Size(126, 21)
        Me.txtSubtotal.TabIndex = 37
        Me.txtSubtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(568, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 144
        Me.Label20.Text = "Importe IVA :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(656, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 13)
        Me.Label19.TabIndex = 143
        Me.Label19.Text = "Total             :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(264, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 13)
        Me.Label18.TabIndex = 142
        Me.Label18.Text = "Subtotal       :"
        '
        'txtFactura
        '
        Me.txtFactura.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFactura.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFactura.Location = New System.Drawing.Point(120, 27)
        Me.txtFactura.Name = "txtFactura"
        Me.txtFactura.Size = New System.Drawing.Size(109, 21)
        Me.txtFactura.TabIndex = 36
        Me.txtFactura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(11, 30)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 13)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Numero Factura :"
        '
        'txtTasa
        '
        Me.txtTasa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTasa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTasa.FormattingEnabled = True
        Me.txtTasa.Items.AddRange(New Object() {"16", "15", "11"})
        Me.txtTasa.Location = New System.Drawing.Point(479, 27)
        Me.txtTasa.Name = "txtTasa"
        Me.txtTasa.Size = New System.Drawing.Size(81, 21)
        Me.txtTasa.TabIndex = 34
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(479, 11)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(118, 13)
        Me.Label16.TabIndex = 138
        Me.Label16.Text = "Tasa                            :"
        '
        'dpFechaFact
        '
        Me.dpFechaFact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaFact.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaFact.Location = New System.Drawing.Point(134, 76)
        Me.dpFechaFact.Name = "dpFechaFact"
        Me.dpFechaFact.Size = New System.Drawing.Size(109, 21)
        Me.dpFechaFact.TabIndex = 30
        '
        'txtRFC
        '
        Me.txtRFC.BackColor = System.Drawing.Color.White
        Me.txtRFC.Enabled = False
        Me.txtRFC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFC.Location = New System.Drawing.Point(672, 76)
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.Size = New System.Drawing.Size(180, 21)
        Me.txtRFC.TabIndex = 33
        Me.txtRFC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(670, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 135
        Me.Label10.Text = "RFC :"
        '
        'txtCurp
        '
        Me.txtCurp.BackColor = System.Drawing.Color.White
        Me.txtCurp.Enabled = False
        Me.txtCurp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurp.Location = New System.Drawing.Point(493, 76)
        Me.txtCurp.Name = "txtCurp"
        Me.txtCurp.Size = New System.Drawing.Size(173, 21)
        Me.txtCurp.TabIndex = 32
        Me.txtCurp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbEmpresa
        '
        Me.cmbEmpresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbEmpresa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmpresa.FormattingEnabled = True
        Me.cmbEmpresa.Location = New System.Drawing.Point(358, 76)
        Me.cmbEmpresa.Name = "cmbEmpresa"
        Me.cmbEmpresa.Size = New System.Drawing.Size(126, 21)
        Me.cmbEmpresa.TabIndex = 31
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 13)
        Me.Label13.TabIndex = 134
        Me.Label13.Text = "Fecha Factura          : "
        '
        'cmdBuscaProv
        '
        Me.cmdBuscaProv.Image = CType(resources.GetObject("cmdBuscaProv.Image"), System.Drawing.Image)
        Me.cmdBuscaProv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBuscaProv.Location = New System.Drawing.Point(415, 29)
        Me.cmdBuscaProv.Name = "cmdBuscaProv"
        Me.cmdBuscaProv.Size = New System.Drawing.Size(69, 23)
        Me.cmdBuscaProv.TabIndex = 28
        Me.cmdBuscaProv.Text = "Buscar"
        Me.cmdBuscaProv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBuscaProv.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(493, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 82
        Me.Label12.Text = "CURP :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(493, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 13)
        Me.Label11.TabIndex = 81
        Me.Label11.Text = "Nombre del Proveedor :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtObservaciones)
        Me.GroupBox1.Controls.Add(Me.txtEstatus)
        Me.GroupBox1.Controls.Add(Me.txtFum)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.txtUsuario)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(14, 278)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(853, 55)
        Me.GroupBox1.TabIndex = 73
        Me.GroupBox1.TabStop = False
        '
        'txtObservaciones
        '
        Me.txtObservaciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtObservaciones.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservaciones.Location = New System.Drawing.Point(658, 22)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(180, 21)
        Me.txtObservaciones.TabIndex = 47
        Me.txtObservaciones.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEstatus
        '
        Me.txtEstatus.BackColor = System.Drawing.Color.White
        Me.txtEstatus.Enabled = False
        Me.txtEstatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEstatus.Location = New System.Drawing.Point(120, 23)
        Me.txtEstatus.Name = "txtEstatus"
        Me.txtEstatus.Size = New System.Drawing.Size(109, 21)
        Me.txtEstatus.TabIndex = 44
        '
        'txtFum
        '
        Me.txtFum.BackColor = System.Drawing.Color.White
        Me.txtFum.Enabled = False
        Me.txtFum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFum.Location = New System.Drawing.Point(344, 23)
        Me.txtFum.Name = "txtFum"
        Me.txtFum.Size = New System.Drawing.Size(126, 21)
        Me.txtFum.TabIndex = 45
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(117, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 13)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "Estatus :"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(650, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(85, 13)
        Me.Label24.TabIndex = 148
        Me.Label24.Text = "Observaciones :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(479, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 13)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "Usuario :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(341, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 13)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Fum :"
        '
        'txtUsuario
        '
        Me.txtUsuario.BackColor = System.Drawing.Color.White
        Me.txtUsuario.Enabled = False
        Me.txtUsuario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuario.Location = New System.Drawing.Point(479, 22)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(168, 21)
        Me.txtUsuario.TabIndex = 46
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(278, 79)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Empresa     :"
        '
        'txtNomProveedor
        '
        Me.txtNomProveedor.BackColor = System.Drawing.Color.White
        Me.txtNomProveedor.Enabled = False
        Me.txtNomProveedor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomProveedor.Location = New System.Drawing.Point(493, 31)
        Me.txtNomProveedor.Name = "txtNomProveedor"
        Me.txtNomProveedor.Size = New System.Drawing.Size(359, 21)
        Me.txtNomProveedor.TabIndex = 29
        '
        'txtCodProveedor
        '
        Me.txtCodProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCodProveedor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodProveedor.Location = New System.Drawing.Point(358, 30)
        Me.txtCodProveedor.MaxLength = 6
        Me.txtCodProveedor.Name = "txtCodProveedor"
        Me.txtCodProveedor.Size = New System.Drawing.Size(55, 21)
        Me.txtCodProveedor.TabIndex = 27
        Me.txtCodProveedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(278, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Proveedor  :"
        '
        'DpFechaMov
        '
        Me.DpFechaMov.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFechaMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaMov.Location = New System.Drawing.Point(133, 30)
        Me.DpFechaMov.Name = "DpFechaMov"
        Me.DpFechaMov.Size = New System.Drawing.Size(110, 21)
        Me.DpFechaMov.TabIndex = 26
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Fecha Movimiento  :"
        '
        'FrameOpciones
        '
        Me.FrameOpciones.BackColor = System.Drawing.Color.White
        Me.FrameOpciones.Controls.Add(Me.CmdDesactualizar)
        Me.FrameOpciones.Controls.Add(Me.btnRollback)
        Me.FrameOpciones.Controls.Add(Me.cmdSalir)
        Me.FrameOpciones.Controls.Add(Me.cmdCancela)
        Me.FrameOpciones.Controls.Add(Me.cmdAceptar)
        Me.FrameOpciones.Controls.Add(Me.CmdActualizar)
        Me.FrameOpciones.Controls.Add(Me.cmdCancelar)
        Me.FrameOpciones.Controls.Add(Me.cmdEliminar)
        Me.FrameOpciones.Controls.Add(Me.cmdConsultar)
        Me.FrameOpciones.Controls.Add(Me.cmdModificar)
        Me.FrameOpciones.Controls.Add(Me.cmdNuevo)
        Me.FrameOpciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameOpciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameOpciones.Location = New System.Drawing.Point(0, 353)
        Me.FrameOpciones.Name = "FrameOpciones"
        Me.FrameOpciones.Size = New System.Drawing.Size(884, 68)
        Me.FrameOpciones.TabIndex = 19
        Me.FrameOpciones.TabStop = False
        '
        'CmdDesactualizar
        '
        Me.CmdDesactualizar.BackColor = System.Drawing.Color.White
        Me.CmdDesactualizar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdDesactualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdDesactualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDesactualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDesactualizar.Image = CType(resources.GetObject("CmdDesactualizar.Image"), System.Drawing.Image)
        Me.CmdDesactualizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdDesactualizar.Location = New System.Drawing.Point(584, 15)
        Me.CmdDesactualizar.Name = "CmdDesactualizar"
        Me.CmdDesactualizar.Size = New System.Drawing.Size(70, 45)
        Me.CmdDesactualizar.TabIndex = 27
        Me.CmdDesactualizar.Text = "&RollBack"
        Me.CmdDesactualizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdDesactualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdDesactualizar.UseVisualStyleBackColor = False
        '
        'btnRollback
        '
        Me.btnRollback.BackColor = System.Drawing.Color.White
        Me.btnRollback.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRollback.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnRollback.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRollback.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRollback.Image = CType(resources.GetObject("btnRollback.Image"), System.Drawing.Image)
        Me.btnRollback.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRollback.Location = New System.Drawing.Point(480, 15)
        Me.btnRollback.Name = "btnRollback"
        Me.btnRollback.Size = New System.Drawing.Size(100, 45)
        Me.btnRollback.TabIndex = 26
        Me.btnRollback.Text = "Actualizar &Todos "
        Me.btnRollback.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRollback.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRollback.UseVisualStyleBackColor = False
        '
        'cmdSalir
        '
        Me.cmdSalir.BackColor = System.Drawing.Color.White
        Me.cmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalir.Image = CType(resources.GetObject("cmdSalir.Image"), System.Drawing.Image)
        Me.cmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSalir.Location = New System.Drawing.Point(804, 15)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(70, 45)
        Me.cmdSalir.TabIndex = 30
        Me.cmdSalir.Text = "Salir"
        Me.cmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdSalir.UseVisualStyleBackColor = False
        '
        'cmdCancela
        '
        Me.cmdCancela.BackColor = System.Drawing.Color.White
        Me.cmdCancela.Enabled = False
        Me.cmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancela.Image = CType(resources.GetObject("cmdCancela.Image"), System.Drawing.Image)
        Me.cmdCancela.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancela.Location = New System.Drawing.Point(731, 15)
        Me.cmdCancela.Name = "cmdCancela"
        Me.cmdCancela.Size = New System.Drawing.Size(70, 45)
        Me.cmdCancela.TabIndex = 29
        Me.cmdCancela.Text = "Cancelar"
        Me.cmdCancela.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCancela.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdCancela.UseVisualStyleBackColor = False
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.White
        Me.cmdAceptar.Enabled = False
        Me.cmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAceptar.Location = New System.Drawing.Point(658, 15)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(70, 45)
        Me.cmdAceptar.TabIndex = 28
        Me.cmdAceptar.Text = "Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'CmdActualizar
        '
        Me.CmdActualizar.BackColor = System.Drawing.Color.White
        Me.CmdActualizar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdActualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdActualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdActualizar.Image = CType(resources.GetObject("CmdActualizar.Image"), System.Drawing.Image)
        Me.CmdActualizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdActualizar.Location = New System.Drawing.Point(376, 15)
        Me.CmdActualizar.Name = "CmdActualizar"
        Me.CmdActualizar.Size = New System.Drawing.Size(100, 45)
        Me.CmdActualizar.TabIndex = 25
        Me.CmdActualizar.Text = "act&Ualizar"
        Me.CmdActualizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdActualizar.UseVisualStyleBackColor = False
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.White
        Me.cmdCancelar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancelar.Location = New System.Drawing.Point(300, 15)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(70, 45)
        Me.cmdCancelar.TabIndex = 24
        Me.cmdCancelar.Text = "cance&Lar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdEliminar
        '
        Me.cmdEliminar.BackColor = System.Drawing.Color.White
        Me.cmdEliminar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdEliminar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdEliminar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEliminar.Image = CType(resources.GetObject("cmdEliminar.Image"), System.Drawing.Image)
        Me.cmdEliminar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdEliminar.Location = New System.Drawing.Point(226, 15)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(70, 45)
        Me.cmdEliminar.TabIndex = 23
        Me.cmdEliminar.Text = "&Eliminar"
        Me.cmdEliminar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdEliminar.UseVisualStyleBackColor = False
        '
        'cmdConsultar
        '
        Me.cmdConsultar.BackColor = System.Drawing.Color.White
        Me.cmdConsultar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdConsultar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsultar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConsultar.Image = CType(resources.GetObject("cmdConsultar.Image"), System.Drawing.Image)
        Me.cmdConsultar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdConsultar.Location = New System.Drawing.Point(154, 15)
        Me.cmdConsultar.Name = "cmdConsultar"
        Me.cmdConsultar.Size = New System.Drawing.Size(70, 45)
        Me.cmdConsultar.TabIndex = 22
        Me.cmdConsultar.Text = "&Consultar"
        Me.cmdConsultar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdConsultar.UseVisualStyleBackColor = False
        '
        'cmdModificar
        '
        Me.cmdModificar.BackColor = System.Drawing.Color.White
        Me.cmdModificar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdModificar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdModificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdModificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModificar.Image = CType(resources.GetObject("cmdModificar.Image"), System.Drawing.Image)
        Me.cmdModificar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdModificar.Location = New System.Drawing.Point(82, 15)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Size = New System.Drawing.Size(70, 45)
        Me.cmdModificar.TabIndex = 21
        Me.cmdModificar.Text = "&Modificar"
        Me.cmdModificar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdModificar.UseVisualStyleBackColor = False
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.White
        Me.cmdNuevo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdNuevo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevo.Image = CType(resources.GetObject("cmdNuevo.Image"), System.Drawing.Image)
        Me.cmdNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNuevo.Location = New System.Drawing.Point(10, 15)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(70, 45)
        Me.cmdNuevo.TabIndex = 20
        Me.cmdNuevo.Text = "&Nuevo"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'frmAbcDevoluciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 421)
        Me.Controls.Add(Me.FrameOpciones)
        Me.Controls.Add(Me.SStab)
        Me.Controls.Add(Me.DataGridView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAbcDevoluciones"
        Me.Text = "Control de Devoluciones de IVA Albeno Hermanos"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SStab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCaptura.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FrameOpciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
