<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuxCuentasCTB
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAuxCuentasCTB))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboSucursal = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.dpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.dpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.BtnBuscaCuenta2 = New System.Windows.Forms.Button()
        Me.TxtCuentaFinal = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuentaFinal = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.BtnBuscaCuenta1 = New System.Windows.Forms.Button()
        Me.TxtCuentaInicial = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuentaInicial = New System.Windows.Forms.TextBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.BtnReporte = New System.Windows.Forms.Button()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColVerPoliza = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColSerieDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNumeroDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColReferenciaDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoActual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRevertirPoliza = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColPoliza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoInicial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOrden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_CuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.BackColor = System.Drawing.Color.White
        Me.FrameAcciones.Controls.Add(Me.Label4)
        Me.FrameAcciones.Controls.Add(Me.cboSucursal)
        Me.FrameAcciones.Controls.Add(Me.Label1)
        Me.FrameAcciones.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameAcciones.Controls.Add(Me.dpFechaFin)
        Me.FrameAcciones.Controls.Add(Me.dpFechaIni)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaCuenta2)
        Me.FrameAcciones.Controls.Add(Me.TxtCuentaFinal)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreCuentaFinal)
        Me.FrameAcciones.Controls.Add(Me.Label34)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaCuenta1)
        Me.FrameAcciones.Controls.Add(Me.TxtCuentaInicial)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreCuentaInicial)
        Me.FrameAcciones.Controls.Add(Me.Barra)
        Me.FrameAcciones.Controls.Add(Me.BtnReporte)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 302)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(784, 90)
        Me.FrameAcciones.TabIndex = 2
        Me.FrameAcciones.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 315
        Me.Label4.Text = "Sucursal    :"
        '
        'cboSucursal
        '
        Me.cboSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSucursal.FormattingEnabled = True
        Me.cboSucursal.Location = New System.Drawing.Point(76, 14)
        Me.cboSucursal.Name = "cboSucursal"
        Me.cboSucursal.Size = New System.Drawing.Size(136, 21)
        Me.cboSucursal.TabIndex = 314
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 296
        Me.Label1.Text = "Cta Final     :"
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
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(619, 40)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(85, 45)
        Me.BtnExporta_a_Excel.TabIndex = 16
        Me.BtnExporta_a_Excel.Text = "&Exporta Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'dpFechaFin
        '
        Me.dpFechaFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaFin.Location = New System.Drawing.Point(368, 64)
        Me.dpFechaFin.Name = "dpFechaFin"
        Me.dpFechaFin.Size = New System.Drawing.Size(95, 21)
        Me.dpFechaFin.TabIndex = 13
        '
        'dpFechaIni
        '
        Me.dpFechaIni.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaIni.Location = New System.Drawing.Point(368, 40)
        Me.dpFechaIni.Name = "dpFechaIni"
        Me.dpFechaIni.Size = New System.Drawing.Size(95, 21)
        Me.dpFechaIni.TabIndex = 12
        '
        'BtnBuscaCuenta2
        '
        Me.BtnBuscaCuenta2.Image = CType(resources.GetObject("BtnBuscaCuenta2.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta2.Location = New System.Drawing.Point(191, 63)
        Me.BtnBuscaCuenta2.Name = "BtnBuscaCuenta2"
        Me.BtnBuscaCuenta2.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscaCuenta2.TabIndex = 10
        Me.BtnBuscaCuenta2.UseVisualStyleBackColor = True
        '
        'TxtCuentaFinal
        '
        Me.TxtCuentaFinal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaFinal.Location = New System.Drawing.Point(76, 64)
        Me.TxtCuentaFinal.Name = "TxtCuentaFinal"
        Me.TxtCuentaFinal.Size = New System.Drawing.Size(115, 21)
        Me.TxtCuentaFinal.TabIndex = 9
        '
        'TxtNombreCuentaFinal
        '
        Me.TxtNombreCuentaFinal.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuentaFinal.Enabled = False
        Me.TxtNombreCuentaFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuentaFinal.Location = New System.Drawing.Point(213, 64)
        Me.TxtNombreCuentaFinal.Name = "TxtNombreCuentaFinal"
        Me.TxtNombreCuentaFinal.Size = New System.Drawing.Size(150, 21)
        Me.TxtNombreCuentaFinal.TabIndex = 11
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(4, 44)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(67, 13)
        Me.Label34.TabIndex = 295
        Me.Label34.Text = "Cta Inicial   :"
        '
        'BtnBuscaCuenta1
        '
        Me.BtnBuscaCuenta1.Image = CType(resources.GetObject("BtnBuscaCuenta1.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta1.Location = New System.Drawing.Point(191, 39)
        Me.BtnBuscaCuenta1.Name = "BtnBuscaCuenta1"
        Me.BtnBuscaCuenta1.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscaCuenta1.TabIndex = 7
        Me.BtnBuscaCuenta1.UseVisualStyleBackColor = True
        '
        'TxtCuentaInicial
        '
        Me.TxtCuentaInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaInicial.Location = New System.Drawing.Point(76, 40)
        Me.TxtCuentaInicial.Name = "TxtCuentaInicial"
        Me.TxtCuentaInicial.Size = New System.Drawing.Size(115, 21)
        Me.TxtCuentaInicial.TabIndex = 6
        '
        'TxtNombreCuentaInicial
        '
        Me.TxtNombreCuentaInicial.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuentaInicial.Enabled = False
        Me.TxtNombreCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuentaInicial.Location = New System.Drawing.Point(213, 40)
        Me.TxtNombreCuentaInicial.Name = "TxtNombreCuentaInicial"
        Me.TxtNombreCuentaInicial.Size = New System.Drawing.Size(150, 21)
        Me.TxtNombreCuentaInicial.TabIndex = 8
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(368, 14)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(410, 10)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 5
        '
        'BtnReporte
        '
        Me.BtnReporte.BackColor = System.Drawing.Color.White
        Me.BtnReporte.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnReporte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnReporte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReporte.Image = CType(resources.GetObject("BtnReporte.Image"), System.Drawing.Image)
        Me.BtnReporte.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnReporte.Location = New System.Drawing.Point(543, 40)
        Me.BtnReporte.Name = "BtnReporte"
        Me.BtnReporte.Size = New System.Drawing.Size(75, 45)
        Me.BtnReporte.TabIndex = 15
        Me.BtnReporte.Text = "&Reporte"
        Me.BtnReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnReporte.UseVisualStyleBackColor = False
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(467, 40)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(75, 45)
        Me.cmdRefrescar.TabIndex = 14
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
        Me.CmdSalir.Location = New System.Drawing.Point(705, 40)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(75, 45)
        Me.CmdSalir.TabIndex = 17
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
        Me.SSTab.Size = New System.Drawing.Size(784, 295)
        Me.SSTab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 269)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColCuentaCtb, Me.ColSucursal, Me.ColFechaDet, Me.ColVerPoliza, Me.ColSerieDet, Me.ColNumeroDet, Me.ColReferenciaDet, Me.ColConcepto, Me.ColDebe, Me.ColHaber, Me.ColSaldoActual, Me.ColRevertirPoliza, Me.ColPoliza, Me.ColSaldoInicial, Me.ColNombre, Me.ColRenglon, Me.ColOrden, Me.ColId_CuentaCtb})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.Grid.Size = New System.Drawing.Size(770, 263)
        Me.Grid.StandardTab = True
        Me.Grid.TabIndex = 2
        '
        'ColCuentaCtb
        '
        Me.ColCuentaCtb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCuentaCtb.DataPropertyName = "cuentactb"
        Me.ColCuentaCtb.HeaderText = "Cuenta Contable"
        Me.ColCuentaCtb.Name = "ColCuentaCtb"
        Me.ColCuentaCtb.Width = 102
        '
        'ColSucursal
        '
        Me.ColSucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSucursal.DataPropertyName = "sucursal"
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.Name = "ColSucursal"
        Me.ColSucursal.Width = 73
        '
        'ColFechaDet
        '
        Me.ColFechaDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFechaDet.DataPropertyName = "fecha"
        Me.ColFechaDet.HeaderText = "Fecha"
        Me.ColFechaDet.Name = "ColFechaDet"
        Me.ColFechaDet.Width = 62
        '
        'ColVerPoliza
        '
        Me.ColVerPoliza.DataPropertyName = "ver"
        Me.ColVerPoliza.HeaderText = "Ver"
        Me.ColVerPoliza.Name = "ColVerPoliza"
        Me.ColVerPoliza.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColVerPoliza.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColVerPoliza.Width = 35
        '
        'ColSerieDet
        '
        Me.ColSerieDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSerieDet.DataPropertyName = "serie"
        Me.ColSerieDet.HeaderText = "Serie"
        Me.ColSerieDet.Name = "ColSerieDet"
        Me.ColSerieDet.Width = 56
        '
        'ColNumeroDet
        '
        Me.ColNumeroDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNumeroDet.DataPropertyName = "numero"
        Me.ColNumeroDet.HeaderText = "Numero"
        Me.ColNumeroDet.Name = "ColNumeroDet"
        Me.ColNumeroDet.Width = 69
        '
        'ColReferenciaDet
        '
        Me.ColReferenciaDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColReferenciaDet.DataPropertyName = "referencia"
        Me.ColReferenciaDet.HeaderText = "Referencia"
        Me.ColReferenciaDet.Name = "ColReferenciaDet"
        Me.ColReferenciaDet.Width = 84
        '
        'ColConcepto
        '
        Me.ColConcepto.DataPropertyName = "concepto"
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.Width = 210
        '
        'ColDebe
        '
        Me.ColDebe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDebe.DataPropertyName = "debe"
        Me.ColDebe.HeaderText = "Debe"
        Me.ColDebe.Name = "ColDebe"
        Me.ColDebe.Width = 58
        '
        'ColHaber
        '
        Me.ColHaber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColHaber.DataPropertyName = "haber"
        Me.ColHaber.HeaderText = "Haber"
        Me.ColHaber.Name = "ColHaber"
        Me.ColHaber.Width = 61
        '
        'ColSaldoActual
        '
        Me.ColSaldoActual.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSaldoActual.DataPropertyName = "saldoactual"
        Me.ColSaldoActual.HeaderText = "SaldoActual"
        Me.ColSaldoActual.Name = "ColSaldoActual"
        Me.ColSaldoActual.Width = 89
        '
        'ColRevertirPoliza
        '
        Me.ColRevertirPoliza.DataPropertyName = "revertir"
        Me.ColRevertirPoliza.HeaderText = "Revertir"
        Me.ColRevertirPoliza.Name = "ColRevertirPoliza"
        Me.ColRevertirPoliza.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColRevertirPoliza.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColRevertirPoliza.Width = 75
        '
        'ColPoliza
        '
        Me.ColPoliza.DataPropertyName = "poliza"
        Me.ColPoliza.HeaderText = "PolizaDet"
        Me.ColPoliza.Name = "ColPoliza"
        Me.ColPoliza.Visible = False
        Me.ColPoliza.Width = 130
        '
        'ColSaldoInicial
        '
        Me.ColSaldoInicial.DataPropertyName = "SaldoInicial"
        Me.ColSaldoInicial.HeaderText = "Saldo Inicial"
        Me.ColSaldoInicial.Name = "ColSaldoInicial"
        Me.ColSaldoInicial.Visible = False
        '
        'ColNombre
        '
        Me.ColNombre.DataPropertyName = "Nombre"
        Me.ColNombre.HeaderText = "Nombre"
        Me.ColNombre.Name = "ColNombre"
        Me.ColNombre.Visible = False
        '
        'ColRenglon
        '
        Me.ColRenglon.DataPropertyName = "Renglon"
        Me.ColRenglon.HeaderText = "Renglon"
        Me.ColRenglon.Name = "ColRenglon"
        Me.ColRenglon.Visible = False
        '
        'ColOrden
        '
        Me.ColOrden.DataPropertyName = "orden"
        Me.ColOrden.HeaderText = "Orden"
        Me.ColOrden.Name = "ColOrden"
        Me.ColOrden.Visible = False
        '
        'ColId_CuentaCtb
        '
        Me.ColId_CuentaCtb.DataPropertyName = "id_cuentactb"
        Me.ColId_CuentaCtb.HeaderText = "Id Cuenta Ctb"
        Me.ColId_CuentaCtb.Name = "ColId_CuentaCtb"
        Me.ColId_CuentaCtb.Visible = False
        '
        'frmAuxCuentasCTB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAuxCuentasCTB"
        Me.Text = "Auxiliar de Cuentas Contables"
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents BtnBuscaCuenta2 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaFinal As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuentaFinal As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaCuenta1 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaInicial As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuentaInicial As System.Windows.Forms.TextBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Private WithEvents BtnReporte As System.Windows.Forms.Button
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents dpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dpFechaIni As System.Windows.Forms.DateTimePicker
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cboSucursal As ComboBox
    Friend WithEvents Grid As DataGridView
    Friend WithEvents ColCuentaCtb As DataGridViewTextBoxColumn
    Friend WithEvents ColSucursal As DataGridViewTextBoxColumn
    Friend WithEvents ColFechaDet As DataGridViewTextBoxColumn
    Friend WithEvents ColVerPoliza As DataGridViewButtonColumn
    Friend WithEvents ColSerieDet As DataGridViewTextBoxColumn
    Friend WithEvents ColNumeroDet As DataGridViewTextBoxColumn
    Friend WithEvents ColReferenciaDet As DataGridViewTextBoxColumn
    Friend WithEvents ColConcepto As DataGridViewTextBoxColumn
    Friend WithEvents ColDebe As DataGridViewTextBoxColumn
    Friend WithEvents ColHaber As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoActual As DataGridViewTextBoxColumn
    Friend WithEvents ColRevertirPoliza As DataGridViewButtonColumn
    Friend WithEvents ColPoliza As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoInicial As DataGridViewTextBoxColumn
    Friend WithEvents ColNombre As DataGridViewTextBoxColumn
    Friend WithEvents ColRenglon As DataGridViewTextBoxColumn
    Friend WithEvents ColOrden As DataGridViewTextBoxColumn
    Friend WithEvents ColId_CuentaCtb As DataGridViewTextBoxColumn
End Class
