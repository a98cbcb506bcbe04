<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelCuentasCtbFechas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelCuentasCtbFechas))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.dpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.dpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Cmd_Analisis = New System.Windows.Forms.Button()
        Me.BtnBuscaCuenta2 = New System.Windows.Forms.Button()
        Me.TxtCuentaFinal = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuentaFinal = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.BtnBuscaCuenta1 = New System.Windows.Forms.Button()
        Me.TxtCuentaInicial = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuentaInicial = New System.Windows.Forms.TextBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CboEmpresaConsulta = New System.Windows.Forms.ComboBox()
        Me.Chk_SoloSaldo = New System.Windows.Forms.CheckBox()
        Me.BtnReporte = New System.Windows.Forms.Button()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColDetalle = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebeDelMes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaberDelMes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovimientoNeto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoDeudor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoAcreedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAfectable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.dpFechaFin)
        Me.FrameAcciones.Controls.Add(Me.dpFechaIni)
        Me.FrameAcciones.Controls.Add(Me.Cmd_Analisis)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaCuenta2)
        Me.FrameAcciones.Controls.Add(Me.TxtCuentaFinal)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreCuentaFinal)
        Me.FrameAcciones.Controls.Add(Me.Label34)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaCuenta1)
        Me.FrameAcciones.Controls.Add(Me.TxtCuentaInicial)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreCuentaInicial)
        Me.FrameAcciones.Controls.Add(Me.Barra)
        Me.FrameAcciones.Controls.Add(Me.Label26)
        Me.FrameAcciones.Controls.Add(Me.CboEmpresaConsulta)
        Me.FrameAcciones.Controls.Add(Me.Chk_SoloSaldo)
        Me.FrameAcciones.Controls.Add(Me.BtnReporte)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 304)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(784, 87)
        Me.FrameAcciones.TabIndex = 4
        Me.FrameAcciones.TabStop = False
        '
        'dpFechaFin
        '
        Me.dpFechaFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaFin.Location = New System.Drawing.Point(389, 62)
        Me.dpFechaFin.Name = "dpFechaFin"
        Me.dpFechaFin.Size = New System.Drawing.Size(101, 21)
        Me.dpFechaFin.TabIndex = 297
        '
        'dpFechaIni
        '
        Me.dpFechaIni.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaIni.Location = New System.Drawing.Point(389, 39)
        Me.dpFechaIni.Name = "dpFechaIni"
        Me.dpFechaIni.Size = New System.Drawing.Size(101, 21)
        Me.dpFechaIni.TabIndex = 296
        '
        'Cmd_Analisis
        '
        Me.Cmd_Analisis.BackColor = System.Drawing.Color.White
        Me.Cmd_Analisis.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cmd_Analisis.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cmd_Analisis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Analisis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Analisis.Image = CType(resources.GetObject("Cmd_Analisis.Image"), System.Drawing.Image)
        Me.Cmd_Analisis.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cmd_Analisis.Location = New System.Drawing.Point(567, 39)
        Me.Cmd_Analisis.Name = "Cmd_Analisis"
        Me.Cmd_Analisis.Size = New System.Drawing.Size(70, 45)
        Me.Cmd_Analisis.TabIndex = 13
        Me.Cmd_Analisis.Text = "&Detalle"
        Me.Cmd_Analisis.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Cmd_Analisis.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Cmd_Analisis.UseVisualStyleBackColor = False
        '
        'BtnBuscaCuenta2
        '
        Me.BtnBuscaCuenta2.Image = CType(resources.GetObject("BtnBuscaCuenta2.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta2.Location = New System.Drawing.Point(114, 61)
        Me.BtnBuscaCuenta2.Name = "BtnBuscaCuenta2"
        Me.BtnBuscaCuenta2.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscaCuenta2.TabIndex = 9
        Me.BtnBuscaCuenta2.UseVisualStyleBackColor = True
        '
        'TxtCuentaFinal
        '
        Me.TxtCuentaFinal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaFinal.Location = New System.Drawing.Point(8, 62)
        Me.TxtCuentaFinal.Name = "TxtCuentaFinal"
        Me.TxtCuentaFinal.Size = New System.Drawing.Size(105, 21)
        Me.TxtCuentaFinal.TabIndex = 8
        '
        'TxtNombreCuentaFinal
        '
        Me.TxtNombreCuentaFinal.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuentaFinal.Enabled = False
        Me.TxtNombreCuentaFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuentaFinal.Location = New System.Drawing.Point(136, 62)
        Me.TxtNombreCuentaFinal.Name = "TxtNombreCuentaFinal"
        Me.TxtNombreCuentaFinal.Size = New System.Drawing.Size(140, 21)
        Me.TxtNombreCuentaFinal.TabIndex = 10
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 18)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(103, 13)
        Me.Label34.TabIndex = 295
        Me.Label34.Text = "Rango de Cuentas :"
        '
        'BtnBuscaCuenta1
        '
        Me.BtnBuscaCuenta1.Image = CType(resources.GetObject("BtnBuscaCuenta1.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta1.Location = New System.Drawing.Point(114, 38)
        Me.BtnBuscaCuenta1.Name = "BtnBuscaCuenta1"
        Me.BtnBuscaCuenta1.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscaCuenta1.TabIndex = 6
        Me.BtnBuscaCuenta1.UseVisualStyleBackColor = True
        '
        'TxtCuentaInicial
        '
        Me.TxtCuentaInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaInicial.Location = New System.Drawing.Point(8, 39)
        Me.TxtCuentaInicial.Name = "TxtCuentaInicial"
        Me.TxtCuentaInicial.Size = New System.Drawing.Size(105, 21)
        Me.TxtCuentaInicial.TabIndex = 5
        '
        'TxtNombreCuentaInicial
        '
        Me.TxtNombreCuentaInicial.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuentaInicial.Enabled = False
        Me.TxtNombreCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuentaInicial.Location = New System.Drawing.Point(136, 39)
        Me.TxtNombreCuentaInicial.Name = "TxtNombreCuentaInicial"
        Me.TxtNombreCuentaInicial.Size = New System.Drawing.Size(140, 21)
        Me.TxtNombreCuentaInicial.TabIndex = 7
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(281, 12)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(500, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(278, 43)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 13)
        Me.Label26.TabIndex = 270
        Me.Label26.Text = "Empresa       :"
        '
        'CboEmpresaConsulta
        '
        Me.CboEmpresaConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEmpresaConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEmpresaConsulta.FormattingEnabled = True
        Me.CboEmpresaConsulta.Location = New System.Drawing.Point(281, 62)
        Me.CboEmpresaConsulta.Name = "CboEmpresaConsulta"
        Me.CboEmpresaConsulta.Size = New System.Drawing.Size(100, 21)
        Me.CboEmpresaConsulta.TabIndex = 11
        '
        'Chk_SoloSaldo
        '
        Me.Chk_SoloSaldo.AutoSize = True
        Me.Chk_SoloSaldo.Checked = True
        Me.Chk_SoloSaldo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_SoloSaldo.Location = New System.Drawing.Point(136, 17)
        Me.Chk_SoloSaldo.Name = "Chk_SoloSaldo"
        Me.Chk_SoloSaldo.Size = New System.Drawing.Size(141, 17)
        Me.Chk_SoloSaldo.TabIndex = 3
        Me.Chk_SoloSaldo.Text = "Solo Cuentas Con Saldo"
        Me.Chk_SoloSaldo.UseVisualStyleBackColor = True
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
        Me.BtnReporte.Location = New System.Drawing.Point(639, 39)
        Me.BtnReporte.Name = "BtnReporte"
        Me.BtnReporte.Size = New System.Drawing.Size(70, 45)
        Me.BtnReporte.TabIndex = 14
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(495, 39)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(70, 45)
        Me.cmdRefrescar.TabIndex = 12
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
        Me.CmdSalir.Location = New System.Drawing.Point(711, 39)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(70, 45)
        Me.CmdSalir.TabIndex = 15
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
        Me.SSTab.Size = New System.Drawing.Size(784, 304)
        Me.SSTab.TabIndex = 3
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 278)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Relacion de Cuentas Contables"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColDetalle, Me.ColCuentaCtb, Me.ColNombreCuentaCtb, Me.ColSaldoAnterior, Me.ColDebeDelMes, Me.ColHaberDelMes, Me.ColMovimientoNeto, Me.ColSaldoDeudor, Me.ColSaldoAcreedor, Me.ColAfectable})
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
        Me.Grid.Size = New System.Drawing.Size(770, 272)
        Me.Grid.TabIndex = 1
        '
        'ColDetalle
        '
        Me.ColDetalle.HeaderText = "Det"
        Me.ColDetalle.Name = "ColDetalle"
        Me.ColDetalle.Width = 30
        '
        'ColCuentaCtb
        '
        Me.ColCuentaCtb.HeaderText = "Cuenta"
        Me.ColCuentaCtb.Name = "ColCuentaCtb"
        Me.ColCuentaCtb.Width = 98
        '
        'ColNombreCuentaCtb
        '
        Me.ColNombreCuentaCtb.HeaderText = "Nombre_Cuenta_Ctb"
        Me.ColNombreCuentaCtb.Name = "ColNombreCuentaCtb"
        Me.ColNombreCuentaCtb.Width = 230
        '
        'ColSaldoAnterior
        '
        Me.ColSaldoAnterior.HeaderText = "Saldo_Anterior"
        Me.ColSaldoAnterior.Name = "ColSaldoAnterior"
        Me.ColSaldoAnterior.Width = 92
        '
        'ColDebeDelMes
        '
        Me.ColDebeDelMes.HeaderText = "Debe_Del_Mes"
        Me.ColDebeDelMes.Name = "ColDebeDelMes"
        Me.ColDebeDelMes.Width = 92
        '
        'ColHaberDelMes
        '
        Me.ColHaberDelMes.HeaderText = "Haber_Del_Mes"
        Me.ColHaberDelMes.Name = "ColHaberDelMes"
        Me.ColHaberDelMes.Width = 92
        '
        'ColMovimientoNeto
        '
        Me.ColMovimientoNeto.HeaderText = "Movto_Neto"
        Me.ColMovimientoNeto.Name = "ColMovimientoNeto"
        Me.ColMovimientoNeto.Width = 92
        '
        'ColSaldoDeudor
        '
        Me.ColSaldoDeudor.HeaderText = "Saldo_Deudor"
        Me.ColSaldoDeudor.Name = "ColSaldoDeudor"
        Me.ColSaldoDeudor.Width = 92
        '
        'ColSaldoAcreedor
        '
        Me.ColSaldoAcreedor.HeaderText = "Saldo_Acreedor"
        Me.ColSaldoAcreedor.Name = "ColSaldoAcreedor"
        Me.ColSaldoAcreedor.Width = 92
        '
        'ColAfectable
        '
        Me.ColAfectable.HeaderText = "Afe"
        Me.ColAfectable.Name = "ColAfectable"
        Me.ColAfectable.Width = 30
        '
        'frmRelCuentasCtbFechas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 391)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Name = "frmRelCuentasCtbFechas"
        Me.Text = "frmRelCuentasCtbFechas"
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Private WithEvents Cmd_Analisis As System.Windows.Forms.Button
    Friend WithEvents BtnBuscaCuenta2 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaFinal As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuentaFinal As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaCuenta1 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaInicial As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuentaInicial As System.Windows.Forms.TextBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CboEmpresaConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_SoloSaldo As System.Windows.Forms.CheckBox
    Private WithEvents BtnReporte As System.Windows.Forms.Button
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents SSTab As TabControl
    Friend WithEvents TabConsulta As TabPage
    Friend WithEvents Grid As DataGridView
    Friend WithEvents ColDetalle As DataGridViewButtonColumn
    Friend WithEvents ColCuentaCtb As DataGridViewTextBoxColumn
    Friend WithEvents ColNombreCuentaCtb As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoAnterior As DataGridViewTextBoxColumn
    Friend WithEvents ColDebeDelMes As DataGridViewTextBoxColumn
    Friend WithEvents ColHaberDelMes As DataGridViewTextBoxColumn
    Friend WithEvents ColMovimientoNeto As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoDeudor As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoAcreedor As DataGridViewTextBoxColumn
    Friend WithEvents ColAfectable As DataGridViewTextBoxColumn
    Friend WithEvents dpFechaFin As DateTimePicker
    Friend WithEvents dpFechaIni As DateTimePicker
End Class
