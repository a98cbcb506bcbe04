<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompulsaAlmDiarioDet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompulsaAlmDiarioDet))
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabGral = New System.Windows.Forms.TabPage()
        Me.GridGral = New System.Windows.Forms.DataGridView()
        Me.TabDet = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.chkDetxSucursal = New System.Windows.Forms.CheckBox()
        Me.CboSucursalConsulta = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.CboOrdenConsulta = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BtnBuscarArticulo = New System.Windows.Forms.Button()
        Me.txtNombreArticulo = New System.Windows.Forms.TextBox()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoDocGenero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovto_Rel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CoArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEntrada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSalida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCostoNeto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPoliza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaPoliza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_CuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebePoliza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaberPoliza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDif_Debe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDif_Haber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColgSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColgSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColgDebeAlmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColgHaberAlmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColgDebeConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColgHaberConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColgDifDebe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColgDifHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SSTab.SuspendLayout()
        Me.TabGral.SuspendLayout()
        CType(Me.GridGral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDet.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameConsultas.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabGral)
        Me.SSTab.Controls.Add(Me.TabDet)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Margin = New System.Windows.Forms.Padding(4)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(1045, 317)
        Me.SSTab.TabIndex = 14
        '
        'TabGral
        '
        Me.TabGral.Controls.Add(Me.GridGral)
        Me.TabGral.Location = New System.Drawing.Point(4, 25)
        Me.TabGral.Name = "TabGral"
        Me.TabGral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGral.Size = New System.Drawing.Size(1037, 288)
        Me.TabGral.TabIndex = 1
        Me.TabGral.Text = "General"
        Me.TabGral.UseVisualStyleBackColor = True
        '
        'GridGral
        '
        Me.GridGral.AllowUserToAddRows = False
        Me.GridGral.AllowUserToDeleteRows = False
        Me.GridGral.BackgroundColor = System.Drawing.Color.White
        Me.GridGral.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridGral.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridGral.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColgSucursal, Me.ColgSerie, Me.ColgDebeAlmacen, Me.ColgHaberAlmacen, Me.ColgDebeConta, Me.ColgHaberConta, Me.ColgDifDebe, Me.ColgDifHaber})
        Me.GridGral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGral.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridGral.Location = New System.Drawing.Point(3, 3)
        Me.GridGral.Margin = New System.Windows.Forms.Padding(4)
        Me.GridGral.Name = "GridGral"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridGral.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridGral.Size = New System.Drawing.Size(1031, 282)
        Me.GridGral.TabIndex = 2
        '
        'TabDet
        '
        Me.TabDet.Controls.Add(Me.Grid)
        Me.TabDet.Location = New System.Drawing.Point(4, 25)
        Me.TabDet.Margin = New System.Windows.Forms.Padding(4)
        Me.TabDet.Name = "TabDet"
        Me.TabDet.Padding = New System.Windows.Forms.Padding(4)
        Me.TabDet.Size = New System.Drawing.Size(1037, 288)
        Me.TabDet.TabIndex = 0
        Me.TabDet.Text = "Detallado"
        Me.TabDet.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColSucursal, Me.ColFecha, Me.ColTipo, Me.ColMovimiento, Me.ColTipoDocGenero, Me.ColMovto_Rel, Me.CoArticulo, Me.ColDescripcion, Me.ColEntrada, Me.ColSalida, Me.ColCostoNeto, Me.ColDebe, Me.ColHaber, Me.ColSerie, Me.ColNumero, Me.ColPoliza, Me.ColFechaPoliza, Me.ColId_CuentaCtb, Me.ColDebePoliza, Me.ColHaberPoliza, Me.ColDif_Debe, Me.ColDif_Haber})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(4, 4)
        Me.Grid.Margin = New System.Windows.Forms.Padding(4)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.Size = New System.Drawing.Size(1029, 280)
        Me.Grid.TabIndex = 1
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.White
        Me.FrameConsultas.Controls.Add(Me.chkDetxSucursal)
        Me.FrameConsultas.Controls.Add(Me.CboSucursalConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label47)
        Me.FrameConsultas.Controls.Add(Me.CboOrdenConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.Label12)
        Me.FrameConsultas.Controls.Add(Me.BtnBuscarArticulo)
        Me.FrameConsultas.Controls.Add(Me.txtNombreArticulo)
        Me.FrameConsultas.Controls.Add(Me.txtArticulo)
        Me.FrameConsultas.Controls.Add(Me.CmdSalir)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.Label14)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.DpFechaFin)
        Me.FrameConsultas.Controls.Add(Me.DpFechaIni)
        Me.FrameConsultas.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameConsultas.Controls.Add(Me.cmdRefrescar)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(0, 313)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(1045, 151)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'chkDetxSucursal
        '
        Me.chkDetxSucursal.AutoSize = True
        Me.chkDetxSucursal.Location = New System.Drawing.Point(4, 6)
        Me.chkDetxSucursal.Name = "chkDetxSucursal"
        Me.chkDetxSucursal.Size = New System.Drawing.Size(158, 21)
        Me.chkDetxSucursal.TabIndex = 567
        Me.chkDetxSucursal.Text = "Detalle por Sucursal"
        Me.chkDetxSucursal.UseVisualStyleBackColor = True
        '
        'CboSucursalConsulta
        '
        Me.CboSucursalConsulta.BackColor = System.Drawing.Color.White
        Me.CboSucursalConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSucursalConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursalConsulta.FormattingEnabled = True
        Me.CboSucursalConsulta.Items.AddRange(New Object() {"TODAS"})
        Me.CboSucursalConsulta.Location = New System.Drawing.Point(68, 30)
        Me.CboSucursalConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.CboSucursalConsulta.Name = "CboSucursalConsulta"
        Me.CboSucursalConsulta.Size = New System.Drawing.Size(248, 25)
        Me.CboSucursalConsulta.TabIndex = 553
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(-4, 34)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(68, 17)
        Me.Label47.TabIndex = 554
        Me.Label47.Text = "Sucursal :"
        '
        'CboOrdenConsulta
        '
        Me.CboOrdenConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboOrdenConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboOrdenConsulta.FormattingEnabled = True
        Me.CboOrdenConsulta.Items.AddRange(New Object() {"SUCURSAL", "CLIENTE"})
        Me.CboOrdenConsulta.Location = New System.Drawing.Point(849, 17)
        Me.CboOrdenConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.CboOrdenConsulta.MaxLength = 20
        Me.CboOrdenConsulta.Name = "CboOrdenConsulta"
        Me.CboOrdenConsulta.Size = New System.Drawing.Size(183, 24)
        Me.CboOrdenConsulta.TabIndex = 466
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(743, 23)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(92, 17)
        Me.Label2.TabIndex = 465
        Me.Label2.Text = "Ordenar Por :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(0, 102)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 17)
        Me.Label12.TabIndex = 462
        Me.Label12.Text = "Articulo :"
        '
        'BtnBuscarArticulo
        '
        Me.BtnBuscarArticulo.Image = CType(resources.GetObject("BtnBuscarArticulo.Image"), System.Drawing.Image)
        Me.BtnBuscarArticulo.Location = New System.Drawing.Point(89, 121)
        Me.BtnBuscarArticulo.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnBuscarArticulo.Name = "BtnBuscarArticulo"
        Me.BtnBuscarArticulo.Size = New System.Drawing.Size(28, 28)
        Me.BtnBuscarArticulo.TabIndex = 460
        Me.BtnBuscarArticulo.UseVisualStyleBackColor = True
        '
        'txtNombreArticulo
        '
        Me.txtNombreArticulo.BackColor = System.Drawing.Color.White
        Me.txtNombreArticulo.Enabled = False
        Me.txtNombreArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreArticulo.Location = New System.Drawing.Point(120, 122)
        Me.txtNombreArticulo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNombreArticulo.Name = "txtNombreArticulo"
        Me.txtNombreArticulo.Size = New System.Drawing.Size(347, 24)
        Me.txtNombreArticulo.TabIndex = 461
        '
        'txtArticulo
        '
        Me.txtArticulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtArticulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArticulo.Location = New System.Drawing.Point(4, 122)
        Me.txtArticulo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtArticulo.MaxLength = 6
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(79, 24)
        Me.txtArticulo.TabIndex = 459
        Me.txtArticulo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.CmdSalir.Location = New System.Drawing.Point(905, 90)
        Me.CmdSalir.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(114, 55)
        Me.CmdSalir.TabIndex = 458
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(624, 0)
        Me.Barra.Margin = New System.Windows.Forms.Padding(4)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(392, 12)
        Me.Barra.TabIndex = 455
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(329, 44)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(74, 17)
        Me.Label14.TabIndex = 453
        Me.Label14.Text = "Fecha Fin :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(329, 18)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(71, 17)
        Me.Label4.TabIndex = 452
        Me.Label4.Text = "Fecha Ini :"
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(418, 41)
        Me.DpFechaFin.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(125, 22)
        Me.DpFechaFin.TabIndex = 451
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(418, 16)
        Me.DpFechaIni.Margin = New System.Windows.Forms.Padding(4)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(125, 22)
        Me.DpFechaIni.TabIndex = 450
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
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(788, 90)
        Me.BtnExporta_a_Excel.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(114, 55)
        Me.BtnExporta_a_Excel.TabIndex = 449
        Me.BtnExporta_a_Excel.Text = "&Exportar Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(524, 90)
        Me.cmdRefrescar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(114, 55)
        Me.cmdRefrescar.TabIndex = 9
        Me.cmdRefrescar.Text = "&Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'ColSucursal
        '
        Me.ColSucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.Name = "ColSucursal"
        Me.ColSucursal.Width = 92
        '
        'ColFecha
        '
        Me.ColFecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColFecha.Width = 76
        '
        'ColTipo
        '
        Me.ColTipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTipo.HeaderText = "Tipo"
        Me.ColTipo.Name = "ColTipo"
        Me.ColTipo.Width = 65
        '
        'ColMovimiento
        '
        Me.ColMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMovimiento.HeaderText = "Movimiento"
        Me.ColMovimiento.Name = "ColMovimiento"
        Me.ColMovimiento.Width = 108
        '
        'ColTipoDocGenero
        '
        Me.ColTipoDocGenero.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTipoDocGenero.HeaderText = "TipoDocGenero"
        Me.ColTipoDocGenero.Name = "ColTipoDocGenero"
        Me.ColTipoDocGenero.Width = 138
        '
        'ColMovto_Rel
        '
        Me.ColMovto_Rel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMovto_Rel.HeaderText = "Movto_Genero"
        Me.ColMovto_Rel.Name = "ColMovto_Rel"
        Me.ColMovto_Rel.Width = 131
        '
        'CoArticulo
        '
        Me.CoArticulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CoArticulo.HeaderText = "Articulo"
        Me.CoArticulo.Name = "CoArticulo"
        Me.CoArticulo.Width = 84
        '
        'ColDescripcion
        '
        Me.ColDescripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDescripcion.HeaderText = "Descripcion"
        Me.ColDescripcion.Name = "ColDescripcion"
        Me.ColDescripcion.Width = 111
        '
        'ColEntrada
        '
        Me.ColEntrada.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEntrada.HeaderText = "Entrada"
        Me.ColEntrada.Name = "ColEntrada"
        Me.ColEntrada.Width = 87
        '
        'ColSalida
        '
        Me.ColSalida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSalida.HeaderText = "Salida"
        Me.ColSalida.Name = "ColSalida"
        Me.ColSalida.Width = 76
        '
        'ColCostoNeto
        '
        Me.ColCostoNeto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCostoNeto.HeaderText = "CostoNeto"
        Me.ColCostoNeto.Name = "ColCostoNeto"
        Me.ColCostoNeto.Width = 103
        '
        'ColDebe
        '
        Me.ColDebe.HeaderText = "Debe A"
        Me.ColDebe.Name = "ColDebe"
        '
        'ColHaber
        '
        Me.ColHaber.HeaderText = "Haber A"
        Me.ColHaber.Name = "ColHaber"
        '
        'ColSerie
        '
        Me.ColSerie.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSerie.HeaderText = "Serie"
        Me.ColSerie.Name = "ColSerie"
        Me.ColSerie.Width = 70
        '
        'ColNumero
        '
        Me.ColNumero.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNumero.HeaderText = "Numero"
        Me.ColNumero.Name = "ColNumero"
        Me.ColNumero.Width = 87
        '
        'ColPoliza
        '
        Me.ColPoliza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPoliza.HeaderText = "Poliza"
        Me.ColPoliza.Name = "ColPoliza"
        Me.ColPoliza.Width = 75
        '
        'ColFechaPoliza
        '
        Me.ColFechaPoliza.HeaderText = "Fecha Poliza"
        Me.ColFechaPoliza.Name = "ColFechaPoliza"
        '
        'ColId_CuentaCtb
        '
        Me.ColId_CuentaCtb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColId_CuentaCtb.HeaderText = "Id_CuentaCtb"
        Me.ColId_CuentaCtb.Name = "ColId_CuentaCtb"
        Me.ColId_CuentaCtb.Width = 122
        '
        'ColDebePoliza
        '
        Me.ColDebePoliza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDebePoliza.HeaderText = "Debe Poliza"
        Me.ColDebePoliza.Name = "ColDebePoliza"
        Me.ColDebePoliza.Width = 104
        '
        'ColHaberPoliza
        '
        Me.ColHaberPoliza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColHaberPoliza.HeaderText = "Haber Poliza"
        Me.ColHaberPoliza.Name = "ColHaberPoliza"
        Me.ColHaberPoliza.Width = 109
        '
        'ColDif_Debe
        '
        Me.ColDif_Debe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDif_Debe.HeaderText = "Dif_Debe"
        Me.ColDif_Debe.Name = "ColDif_Debe"
        Me.ColDif_Debe.Width = 96
        '
        'ColDif_Haber
        '
        Me.ColDif_Haber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDif_Haber.HeaderText = "Dif_Haber"
        Me.ColDif_Haber.Name = "ColDif_Haber"
        Me.ColDif_Haber.Width = 101
        '
        'ColgSucursal
        '
        Me.ColgSucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColgSucursal.HeaderText = "Sucursal"
        Me.ColgSucursal.Name = "ColgSucursal"
        Me.ColgSucursal.Width = 92
        '
        'ColgSerie
        '
        Me.ColgSerie.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColgSerie.HeaderText = "Serie"
        Me.ColgSerie.Name = "ColgSerie"
        Me.ColgSerie.Width = 70
        '
        'ColgDebeAlmacen
        '
        Me.ColgDebeAlmacen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColgDebeAlmacen.HeaderText = "Debe Almacen"
        Me.ColgDebeAlmacen.Name = "ColgDebeAlmacen"
        Me.ColgDebeAlmacen.Width = 129
        '
        'ColgHaberAlmacen
        '
        Me.ColgHaberAlmacen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColgHaberAlmacen.HeaderText = "Haber Almacen"
        Me.ColgHaberAlmacen.Name = "ColgHaberAlmacen"
        Me.ColgHaberAlmacen.Width = 123
        '
        'ColgDebeConta
        '
        Me.ColgDebeConta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColgDebeConta.HeaderText = "Debe Contabilidad"
        Me.ColgDebeConta.Name = "ColgDebeConta"
        Me.ColgDebeConta.Width = 140
        '
        'ColgHaberConta
        '
        Me.ColgHaberConta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColgHaberConta.HeaderText = "Haber Contabilidad"
        Me.ColgHaberConta.Name = "ColgHaberConta"
        Me.ColgHaberConta.Width = 145
        '
        'ColgDifDebe
        '
        Me.ColgDifDebe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColgDifDebe.HeaderText = "Dif Debe"
        Me.ColgDifDebe.Name = "ColgDifDebe"
        Me.ColgDifDebe.Width = 85
        '
        'ColgDifHaber
        '
        Me.ColgDifHaber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColgDifHaber.HeaderText = "Dif Haber"
        Me.ColgDifHaber.Name = "ColgDifHaber"
        Me.ColgDifHaber.Width = 90
        '
        'frmCompulsaAlmDiarioDet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1045, 464)
        Me.Controls.Add(Me.FrameConsultas)
        Me.Controls.Add(Me.SSTab)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmCompulsaAlmDiarioDet"
        Me.Text = "Consulta de Saldos de Clientes"
        Me.SSTab.ResumeLayout(False)
        Me.TabGral.ResumeLayout(False)
        CType(Me.GridGral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDet.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabDet As System.Windows.Forms.TabPage
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents DpFechaIni As System.Windows.Forms.DateTimePicker
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscarArticulo As System.Windows.Forms.Button
    Friend WithEvents txtNombreArticulo As System.Windows.Forms.TextBox
    Friend WithEvents txtArticulo As System.Windows.Forms.TextBox
    Friend WithEvents CboOrdenConsulta As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CboSucursalConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents TabGral As TabPage
    Friend WithEvents GridGral As DataGridView
    Friend WithEvents chkDetxSucursal As CheckBox
    Friend WithEvents ColSucursal As DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As DataGridViewTextBoxColumn
    Friend WithEvents ColTipo As DataGridViewTextBoxColumn
    Friend WithEvents ColMovimiento As DataGridViewTextBoxColumn
    Friend WithEvents ColTipoDocGenero As DataGridViewTextBoxColumn
    Friend WithEvents ColMovto_Rel As DataGridViewTextBoxColumn
    Friend WithEvents CoArticulo As DataGridViewTextBoxColumn
    Friend WithEvents ColDescripcion As DataGridViewTextBoxColumn
    Friend WithEvents ColEntrada As DataGridViewTextBoxColumn
    Friend WithEvents ColSalida As DataGridViewTextBoxColumn
    Friend WithEvents ColCostoNeto As DataGridViewTextBoxColumn
    Friend WithEvents ColDebe As DataGridViewTextBoxColumn
    Friend WithEvents ColHaber As DataGridViewTextBoxColumn
    Friend WithEvents ColSerie As DataGridViewTextBoxColumn
    Friend WithEvents ColNumero As DataGridViewTextBoxColumn
    Friend WithEvents ColPoliza As DataGridViewTextBoxColumn
    Friend WithEvents ColFechaPoliza As DataGridViewTextBoxColumn
    Friend WithEvents ColId_CuentaCtb As DataGridViewTextBoxColumn
    Friend WithEvents ColDebePoliza As DataGridViewTextBoxColumn
    Friend WithEvents ColHaberPoliza As DataGridViewTextBoxColumn
    Friend WithEvents ColDif_Debe As DataGridViewTextBoxColumn
    Friend WithEvents ColDif_Haber As DataGridViewTextBoxColumn
    Friend WithEvents ColgSucursal As DataGridViewTextBoxColumn
    Friend WithEvents ColgSerie As DataGridViewTextBoxColumn
    Friend WithEvents ColgDebeAlmacen As DataGridViewTextBoxColumn
    Friend WithEvents ColgHaberAlmacen As DataGridViewTextBoxColumn
    Friend WithEvents ColgDebeConta As DataGridViewTextBoxColumn
    Friend WithEvents ColgHaberConta As DataGridViewTextBoxColumn
    Friend WithEvents ColgDifDebe As DataGridViewTextBoxColumn
    Friend WithEvents ColgDifHaber As DataGridViewTextBoxColumn
End Class
