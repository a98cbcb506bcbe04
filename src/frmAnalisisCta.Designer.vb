<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnalisisCta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalisisCta))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.txtSucursal = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CboSucursal = New System.Windows.Forms.ComboBox()
        Me.CmdDetCuentas = New System.Windows.Forms.Button()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CboMesConsulta = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CboEjercicioConsulta = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.BtnBuscaCuenta1 = New System.Windows.Forms.Button()
        Me.TxtCuentaInicial = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuentaInicial = New System.Windows.Forms.TextBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColDetalle = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPeriodo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovimientoNeto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPresupuesto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColVariacionMes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPorcentaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPresupuestoAcumulado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColVariacionTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPorcentaje2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.txtSucursal)
        Me.FrameAcciones.Controls.Add(Me.Label26)
        Me.FrameAcciones.Controls.Add(Me.CboSucursal)
        Me.FrameAcciones.Controls.Add(Me.CmdDetCuentas)
        Me.FrameAcciones.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameAcciones.Controls.Add(Me.Label2)
        Me.FrameAcciones.Controls.Add(Me.CboMesConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label1)
        Me.FrameAcciones.Controls.Add(Me.CboEjercicioConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label34)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaCuenta1)
        Me.FrameAcciones.Controls.Add(Me.TxtCuentaInicial)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreCuentaInicial)
        Me.FrameAcciones.Controls.Add(Me.Barra)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 287)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(784, 90)
        Me.FrameAcciones.TabIndex = 2
        Me.FrameAcciones.TabStop = False
        '
        'txtSucursal
        '
        Me.txtSucursal.BackColor = System.Drawing.Color.White
        Me.txtSucursal.Enabled = False
        Me.txtSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSucursal.Location = New System.Drawing.Point(283, 39)
        Me.txtSucursal.Name = "txtSucursal"
        Me.txtSucursal.Size = New System.Drawing.Size(84, 21)
        Me.txtSucursal.TabIndex = 321
        Me.txtSucursal.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(280, 45)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 13)
        Me.Label26.TabIndex = 320
        Me.Label26.Text = "Sucursal  :"
        '
        'CboSucursal
        '
        Me.CboSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSucursal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CboSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursal.FormattingEnabled = True
        Me.CboSucursal.Location = New System.Drawing.Point(280, 61)
        Me.CboSucursal.Name = "CboSucursal"
        Me.CboSucursal.Size = New System.Drawing.Size(100, 21)
        Me.CboSucursal.TabIndex = 319
        '
        'CmdDetCuentas
        '
        Me.CmdDetCuentas.BackColor = System.Drawing.Color.White
        Me.CmdDetCuentas.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdDetCuentas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdDetCuentas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDetCuentas.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDetCuentas.Image = CType(resources.GetObject("CmdDetCuentas.Image"), System.Drawing.Image)
        Me.CmdDetCuentas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdDetCuentas.Location = New System.Drawing.Point(567, 39)
        Me.CmdDetCuentas.Name = "CmdDetCuentas"
        Me.CmdDetCuentas.Size = New System.Drawing.Size(70, 45)
        Me.CmdDetCuentas.TabIndex = 11
        Me.CmdDetCuentas.Text = "&Detalle Cta"
        Me.CmdDetCuentas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdDetCuentas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdDetCuentas.UseVisualStyleBackColor = False
        '
        'BtnExporta_a_Excel
        '
        Me.BtnExporta_a_Excel.BackColor = System.Drawing.Color.White
        Me.BtnExporta_a_Excel.BackgroundImage = CType(resources.GetObject("BtnExporta_a_Excel.BackgroundImage"), System.Drawing.Image)
        Me.BtnExporta_a_Excel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnExporta_a_Excel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnExporta_a_Excel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnExporta_a_Excel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExporta_a_Excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(639, 39)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(70, 45)
        Me.BtnExporta_a_Excel.TabIndex = 12
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(442, 44)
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
        Me.CboMesConsulta.Location = New System.Drawing.Point(445, 62)
        Me.CboMesConsulta.Name = "CboMesConsulta"
        Me.CboMesConsulta.Size = New System.Drawing.Size(45, 21)
        Me.CboMesConsulta.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(383, 44)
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
        Me.CboEjercicioConsulta.Location = New System.Drawing.Point(386, 62)
        Me.CboEjercicioConsulta.MaxLength = 4
        Me.CboEjercicioConsulta.Name = "CboEjercicioConsulta"
        Me.CboEjercicioConsulta.Size = New System.Drawing.Size(55, 21)
        Me.CboEjercicioConsulta.TabIndex = 8
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 44)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(99, 13)
        Me.Label34.TabIndex = 295
        Me.Label34.Text = "Cuenta a Analizar :"
        '
        'BtnBuscaCuenta1
        '
        Me.BtnBuscaCuenta1.Image = CType(resources.GetObject("BtnBuscaCuenta1.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta1.Location = New System.Drawing.Point(115, 61)
        Me.BtnBuscaCuenta1.Name = "BtnBuscaCuenta1"
        Me.BtnBuscaCuenta1.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscaCuenta1.TabIndex = 5
        Me.BtnBuscaCuenta1.UseVisualStyleBackColor = True
        '
        'TxtCuentaInicial
        '
        Me.TxtCuentaInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaInicial.Location = New System.Drawing.Point(8, 62)
        Me.TxtCuentaInicial.Name = "TxtCuentaInicial"
        Me.TxtCuentaInicial.Size = New System.Drawing.Size(105, 21)
        Me.TxtCuentaInicial.TabIndex = 4
        '
        'TxtNombreCuentaInicial
        '
        Me.TxtNombreCuentaInicial.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuentaInicial.Enabled = False
        Me.TxtNombreCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuentaInicial.Location = New System.Drawing.Point(138, 62)
        Me.TxtNombreCuentaInicial.Name = "TxtNombreCuentaInicial"
        Me.TxtNombreCuentaInicial.Size = New System.Drawing.Size(140, 21)
        Me.TxtNombreCuentaInicial.TabIndex = 6
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(8, 12)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(773, 21)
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(495, 39)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(70, 45)
        Me.cmdRefrescar.TabIndex = 10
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
        Me.CmdSalir.TabIndex = 13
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
        Me.SSTab.Size = New System.Drawing.Size(784, 281)
        Me.SSTab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 255)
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
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColDetalle, Me.ColSucursal, Me.ColPeriodo, Me.ColDebe, Me.ColHaber, Me.ColMovimientoNeto, Me.ColSaldo, Me.ColPresupuesto, Me.ColVariacionMes, Me.ColPorcentaje, Me.ColPresupuestoAcumulado, Me.ColVariacionTotal, Me.ColPorcentaje2})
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
        Me.Grid.Size = New System.Drawing.Size(770, 249)
        Me.Grid.TabIndex = 1
        '
        'ColDetalle
        '
        Me.ColDetalle.HeaderText = "Det"
        Me.ColDetalle.Name = "ColDetalle"
        Me.ColDetalle.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColDetalle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColDetalle.Width = 30
        '
        'ColSucursal
        '
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.Name = "ColSucursal"
        '
        'ColPeriodo
        '
        Me.ColPeriodo.HeaderText = "Periodo"
        Me.ColPeriodo.Name = "ColPeriodo"
        Me.ColPeriodo.Width = 80
        '
        'ColDebe
        '
        Me.ColDebe.HeaderText = "Debe"
        Me.ColDebe.Name = "ColDebe"
        Me.ColDebe.Width = 95
        '
        'ColHaber
        '
        Me.ColHaber.HeaderText = "Haber"
        Me.ColHaber.Name = "ColHaber"
        Me.ColHaber.Width = 95
        '
        'ColMovimientoNeto
        '
        Me.ColMovimientoNeto.HeaderText = "Mov_Neto"
        Me.ColMovimientoNeto.Name = "ColMovimientoNeto"
        Me.ColMovimientoNeto.Width = 95
        '
        'ColSaldo
        '
        Me.ColSaldo.HeaderText = "Saldo"
        Me.ColSaldo.Name = "ColSaldo"
        Me.ColSaldo.Width = 95
        '
        'ColPresupuesto
        '
        Me.ColPresupuesto.HeaderText = "Presupuesto"
        Me.ColPresupuesto.Name = "ColPresupuesto"
        Me.ColPresupuesto.Width = 75
        '
        'ColVariacionMes
        '
        Me.ColVariacionMes.HeaderText = "VariacionMes"
        Me.ColVariacionMes.Name = "ColVariacionMes"
        Me.ColVariacionMes.Width = 75
        '
        'ColPorcentaje
        '
        Me.ColPorcentaje.HeaderText = "Porcent_Mes"
        Me.ColPorcentaje.Name = "ColPorcentaje"
        Me.ColPorcentaje.Width = 75
        '
        'ColPresupuestoAcumulado
        '
        Me.ColPresupuestoAcumulado.HeaderText = "Pres_Acum"
        Me.ColPresupuestoAcumulado.Name = "ColPresupuestoAcumulado"
        Me.ColPresupuestoAcumulado.Width = 75
        '
        'ColVariacionTotal
        '
        Me.ColVariacionTotal.HeaderText = "Variacion"
        Me.ColVariacionTotal.Name = "ColVariacionTotal"
        Me.ColVariacionTotal.Width = 75
        '
        'ColPorcentaje2
        '
        Me.ColPorcentaje2.HeaderText = "Porcentaje"
        Me.ColPorcentaje2.Name = "ColPorcentaje2"
        Me.ColPorcentaje2.Width = 75
        '
        'frmAnalisisCta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 377)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Name = "frmAnalisisCta"
        Me.Text = "Analisis de una Cuenta Contable"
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
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaCuenta1 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaInicial As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuentaInicial As System.Windows.Forms.TextBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Private WithEvents CmdDetCuentas As System.Windows.Forms.Button
    Friend WithEvents txtSucursal As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents ColDetalle As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPeriodo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHaber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMovimientoNeto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPresupuesto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColVariacionMes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPorcentaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPresupuestoAcumulado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColVariacionTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPorcentaje2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
