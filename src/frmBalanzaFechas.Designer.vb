<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBalanzaFechas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBalanzaFechas))
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CboMesConsulta = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CboEjercicioConsulta = New System.Windows.Forms.ComboBox()
        Me.OptDetallada = New System.Windows.Forms.RadioButton()
        Me.OptSumarizada = New System.Windows.Forms.RadioButton()
        Me.BtnBuscaCuenta2 = New System.Windows.Forms.Button()
        Me.TxtCuentaFinal = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuentaFinal = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.BtnBuscaCuenta1 = New System.Windows.Forms.Button()
        Me.TxtCuentaInicial = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuentaInicial = New System.Windows.Forms.TextBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Chk_SaldoCero = New System.Windows.Forms.CheckBox()
        Me.BtnReporte = New System.Windows.Forms.Button()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebeDelMes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaberDelMes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovimientoNeto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoDeudor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoAcreedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.Label2)
        Me.FrameAcciones.Controls.Add(Me.CboMesConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label1)
        Me.FrameAcciones.Controls.Add(Me.CboEjercicioConsulta)
        Me.FrameAcciones.Controls.Add(Me.OptDetallada)
        Me.FrameAcciones.Controls.Add(Me.OptSumarizada)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaCuenta2)
        Me.FrameAcciones.Controls.Add(Me.TxtCuentaFinal)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreCuentaFinal)
        Me.FrameAcciones.Controls.Add(Me.Label34)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaCuenta1)
        Me.FrameAcciones.Controls.Add(Me.TxtCuentaInicial)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreCuentaInicial)
        Me.FrameAcciones.Controls.Add(Me.Barra)
        Me.FrameAcciones.Controls.Add(Me.Chk_SaldoCero)
        Me.FrameAcciones.Controls.Add(Me.BtnReporte)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 277)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(784, 115)
        Me.FrameAcciones.TabIndex = 14
        Me.FrameAcciones.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(447, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 309
        Me.Label2.Text = "Mes :"
        '
        'CboMesConsulta
        '
        Me.CboMesConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboMesConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMesConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMesConsulta.FormattingEnabled = True
        Me.CboMesConsulta.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.CboMesConsulta.Location = New System.Drawing.Point(450, 87)
        Me.CboMesConsulta.Name = "CboMesConsulta"
        Me.CboMesConsulta.Size = New System.Drawing.Size(60, 21)
        Me.CboMesConsulta.TabIndex = 307
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(371, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 308
        Me.Label1.Text = "Ejercicio :"
        '
        'CboEjercicioConsulta
        '
        Me.CboEjercicioConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEjercicioConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEjercicioConsulta.FormattingEnabled = True
        Me.CboEjercicioConsulta.Items.AddRange(New Object() {"TODAS"})
        Me.CboEjercicioConsulta.Location = New System.Drawing.Point(374, 87)
        Me.CboEjercicioConsulta.MaxLength = 4
        Me.CboEjercicioConsulta.Name = "CboEjercicioConsulta"
        Me.CboEjercicioConsulta.Size = New System.Drawing.Size(70, 21)
        Me.CboEjercicioConsulta.TabIndex = 306
        '
        'OptDetallada
        '
        Me.OptDetallada.AutoSize = True
        Me.OptDetallada.BackColor = System.Drawing.Color.Transparent
        Me.OptDetallada.ForeColor = System.Drawing.Color.Blue
        Me.OptDetallada.Location = New System.Drawing.Point(605, 38)
        Me.OptDetallada.Name = "OptDetallada"
        Me.OptDetallada.Size = New System.Drawing.Size(149, 17)
        Me.OptDetallada.TabIndex = 297
        Me.OptDetallada.Text = "Mostrar Balanza Detallada"
        Me.OptDetallada.UseVisualStyleBackColor = False
        '
        'OptSumarizada
        '
        Me.OptSumarizada.AutoSize = True
        Me.OptSumarizada.BackColor = System.Drawing.Color.Transparent
        Me.OptSumarizada.Checked = True
        Me.OptSumarizada.ForeColor = System.Drawing.Color.Blue
        Me.OptSumarizada.Location = New System.Drawing.Point(605, 15)
        Me.OptSumarizada.Name = "OptSumarizada"
        Me.OptSumarizada.Size = New System.Drawing.Size(159, 17)
        Me.OptSumarizada.TabIndex = 296
        Me.OptSumarizada.TabStop = True
        Me.OptSumarizada.Text = "Mostrar Balanza Sumarizada"
        Me.OptSumarizada.UseVisualStyleBackColor = False
        '
        'BtnBuscaCuenta2
        '
        Me.BtnBuscaCuenta2.Image = CType(resources.GetObject("BtnBuscaCuenta2.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta2.Location = New System.Drawing.Point(135, 87)
        Me.BtnBuscaCuenta2.Name = "BtnBuscaCuenta2"
        Me.BtnBuscaCuenta2.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscaCuenta2.TabIndex = 7
        Me.BtnBuscaCuenta2.UseVisualStyleBackColor = True
        '
        'TxtCuentaFinal
        '
        Me.TxtCuentaFinal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaFinal.Location = New System.Drawing.Point(8, 88)
        Me.TxtCuentaFinal.Name = "TxtCuentaFinal"
        Me.TxtCuentaFinal.Size = New System.Drawing.Size(125, 21)
        Me.TxtCuentaFinal.TabIndex = 6
        Me.TxtCuentaFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNombreCuentaFinal
        '
        Me.TxtNombreCuentaFinal.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuentaFinal.Enabled = False
        Me.TxtNombreCuentaFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuentaFinal.Location = New System.Drawing.Point(159, 88)
        Me.TxtNombreCuentaFinal.Name = "TxtNombreCuentaFinal"
        Me.TxtNombreCuentaFinal.Size = New System.Drawing.Size(190, 21)
        Me.TxtNombreCuentaFinal.TabIndex = 8
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 47)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(103, 13)
        Me.Label34.TabIndex = 295
        Me.Label34.Text = "Rango de Cuentas :"
        '
        'BtnBuscaCuenta1
        '
        Me.BtnBuscaCuenta1.Image = CType(resources.GetObject("BtnBuscaCuenta1.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta1.Location = New System.Drawing.Point(135, 64)
        Me.BtnBuscaCuenta1.Name = "BtnBuscaCuenta1"
        Me.BtnBuscaCuenta1.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscaCuenta1.TabIndex = 4
        Me.BtnBuscaCuenta1.UseVisualStyleBackColor = True
        '
        'TxtCuentaInicial
        '
        Me.TxtCuentaInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaInicial.Location = New System.Drawing.Point(8, 65)
        Me.TxtCuentaInicial.Name = "TxtCuentaInicial"
        Me.TxtCuentaInicial.Size = New System.Drawing.Size(125, 21)
        Me.TxtCuentaInicial.TabIndex = 3
        Me.TxtCuentaInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNombreCuentaInicial
        '
        Me.TxtNombreCuentaInicial.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuentaInicial.Enabled = False
        Me.TxtNombreCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuentaInicial.Location = New System.Drawing.Point(159, 65)
        Me.TxtNombreCuentaInicial.Name = "TxtNombreCuentaInicial"
        Me.TxtNombreCuentaInicial.Size = New System.Drawing.Size(190, 21)
        Me.TxtNombreCuentaInicial.TabIndex = 5
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(8, 13)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(594, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 275
        '
        'Chk_SaldoCero
        '
        Me.Chk_SaldoCero.AutoSize = True
        Me.Chk_SaldoCero.Location = New System.Drawing.Point(140, 46)
        Me.Chk_SaldoCero.Name = "Chk_SaldoCero"
        Me.Chk_SaldoCero.Size = New System.Drawing.Size(157, 17)
        Me.Chk_SaldoCero.TabIndex = 2
        Me.Chk_SaldoCero.Text = "Incluir Cuentas Con Saldo 0"
        Me.Chk_SaldoCero.UseVisualStyleBackColor = True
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
        Me.BtnReporte.Location = New System.Drawing.Point(605, 65)
        Me.BtnReporte.Name = "BtnReporte"
        Me.BtnReporte.Size = New System.Drawing.Size(85, 45)
        Me.BtnReporte.TabIndex = 13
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(517, 65)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(85, 45)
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
        Me.CmdSalir.Location = New System.Drawing.Point(694, 65)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(85, 45)
        Me.CmdSalir.TabIndex = 14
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
        Me.SSTab.Size = New System.Drawing.Size(784, 275)
        Me.SSTab.TabIndex = 13
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 249)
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
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColCuentaCtb, Me.ColNombreCuentaCtb, Me.ColSaldoAnterior, Me.ColDebeDelMes, Me.ColHaberDelMes, Me.ColMovimientoNeto, Me.ColSaldoDeudor, Me.ColSaldoAcreedor})
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle47
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle48
        Me.Grid.Size = New System.Drawing.Size(770, 243)
        Me.Grid.TabIndex = 1
        '
        'ColCuentaCtb
        '
        Me.ColCuentaCtb.HeaderText = "Cuenta"
        Me.ColCuentaCtb.Name = "ColCuentaCtb"
        Me.ColCuentaCtb.Width = 105
        '
        'ColNombreCuentaCtb
        '
        Me.ColNombreCuentaCtb.HeaderText = "Nombre_Cuenta_Ctb"
        Me.ColNombreCuentaCtb.Name = "ColNombreCuentaCtb"
        Me.ColNombreCuentaCtb.Width = 260
        '
        'ColSaldoAnterior
        '
        Me.ColSaldoAnterior.HeaderText = "Saldo_Anterior"
        Me.ColSaldoAnterior.Name = "ColSaldoAnterior"
        Me.ColSaldoAnterior.Width = 95
        '
        'ColDebeDelMes
        '
        Me.ColDebeDelMes.HeaderText = "Debe_Del_Mes"
        Me.ColDebeDelMes.Name = "ColDebeDelMes"
        Me.ColDebeDelMes.Width = 95
        '
        'ColHaberDelMes
        '
        Me.ColHaberDelMes.HeaderText = "Haber_Del_Mes"
        Me.ColHaberDelMes.Name = "ColHaberDelMes"
        Me.ColHaberDelMes.Width = 95
        '
        'ColMovimientoNeto
        '
        Me.ColMovimientoNeto.HeaderText = "Movimiento_Neto"
        Me.ColMovimientoNeto.Name = "ColMovimientoNeto"
        Me.ColMovimientoNeto.Width = 95
        '
        'ColSaldoDeudor
        '
        Me.ColSaldoDeudor.HeaderText = "Saldo_Deudor"
        Me.ColSaldoDeudor.Name = "ColSaldoDeudor"
        Me.ColSaldoDeudor.Width = 95
        '
        'ColSaldoAcreedor
        '
        Me.ColSaldoAcreedor.HeaderText = "Saldo_Acreedor"
        Me.ColSaldoAcreedor.Name = "ColSaldoAcreedor"
        Me.ColSaldoAcreedor.Width = 95
        '
        'frmBalanzaFechas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBalanzaFechas"
        Me.Text = "Balanza de Comprobacion Por Rango de Fechas"
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CboMesConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CboEjercicioConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents OptDetallada As System.Windows.Forms.RadioButton
    Friend WithEvents OptSumarizada As System.Windows.Forms.RadioButton
    Friend WithEvents BtnBuscaCuenta2 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaFinal As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuentaFinal As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaCuenta1 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaInicial As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuentaInicial As System.Windows.Forms.TextBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Chk_SaldoCero As System.Windows.Forms.CheckBox
    Private WithEvents BtnReporte As System.Windows.Forms.Button
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents ColCuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombreCuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebeDelMes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHaberDelMes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMovimientoNeto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoDeudor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoAcreedor As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
