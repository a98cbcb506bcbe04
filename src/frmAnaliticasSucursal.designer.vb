<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnaliticasSucursal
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
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlFiltros = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblEmpresa = New System.Windows.Forms.Label()
        Me.cboEmpresa = New System.Windows.Forms.ComboBox()
        Me.lblEjercicio = New System.Windows.Forms.Label()
        Me.nudEjercicio = New System.Windows.Forms.NumericUpDown()
        Me.lblMes = New System.Windows.Forms.Label()
        Me.cboMes = New System.Windows.Forms.ComboBox()
        Me.lblTipoGasto = New System.Windows.Forms.Label()
        Me.cboTipoGasto = New System.Windows.Forms.ComboBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.btnExportarExcel = New System.Windows.Forms.Button()
        Me.btnExportarEmpleado = New System.Windows.Forms.Button()
        Me.btnExportarPoliza = New System.Windows.Forms.Button()
        Me.btnExpandirTodo = New System.Windows.Forms.Button()
        Me.btnColapsarTodo = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.chkMostrarCeros = New System.Windows.Forms.CheckBox()
        Me.dgvAnaliticas = New System.Windows.Forms.DataGridView()
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.pnlSeparador = New System.Windows.Forms.Panel()
        Me.pnlFiltros.SuspendLayout()
        CType(Me.nudEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAnaliticas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFiltros
        '
        Me.pnlFiltros.BackColor = System.Drawing.Color.White
        Me.pnlFiltros.Controls.Add(Me.lblTitulo)
        Me.pnlFiltros.Controls.Add(Me.lblEmpresa)
        Me.pnlFiltros.Controls.Add(Me.cboEmpresa)
        Me.pnlFiltros.Controls.Add(Me.lblEjercicio)
        Me.pnlFiltros.Controls.Add(Me.nudEjercicio)
        Me.pnlFiltros.Controls.Add(Me.lblMes)
        Me.pnlFiltros.Controls.Add(Me.cboMes)
        Me.pnlFiltros.Controls.Add(Me.lblTipoGasto)
        Me.pnlFiltros.Controls.Add(Me.cboTipoGasto)
        Me.pnlFiltros.Controls.Add(Me.btnBuscar)
        Me.pnlFiltros.Controls.Add(Me.btnExportarExcel)
        Me.pnlFiltros.Controls.Add(Me.btnExportarEmpleado)
        Me.pnlFiltros.Controls.Add(Me.btnExportarPoliza)
        Me.pnlFiltros.Controls.Add(Me.btnExpandirTodo)
        Me.pnlFiltros.Controls.Add(Me.btnColapsarTodo)
        Me.pnlFiltros.Controls.Add(Me.btnSalir)
        Me.pnlFiltros.Controls.Add(Me.chkMostrarCeros)
        Me.pnlFiltros.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFiltros.Location = New System.Drawing.Point(0, 0)
        Me.pnlFiltros.Name = "pnlFiltros"
        Me.pnlFiltros.Size = New System.Drawing.Size(1250, 95)
        Me.pnlFiltros.TabIndex = 0
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(210, 20)
        Me.lblTitulo.TabIndex = 99
        Me.lblTitulo.Text = "Analiticas por Sucursal"
        '
        'lblEmpresa
        '
        Me.lblEmpresa.AutoSize = True
        Me.lblEmpresa.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblEmpresa.Location = New System.Drawing.Point(12, 40)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(54, 15)
        Me.lblEmpresa.TabIndex = 0
        Me.lblEmpresa.Text = "Empresa:"
        '
        'cboEmpresa
        '
        Me.cboEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpresa.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cboEmpresa.Location = New System.Drawing.Point(72, 37)
        Me.cboEmpresa.Name = "cboEmpresa"
        Me.cboEmpresa.Size = New System.Drawing.Size(140, 23)
        Me.cboEmpresa.TabIndex = 1
        '
        'lblEjercicio
        '
        Me.lblEjercicio.AutoSize = True
        Me.lblEjercicio.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblEjercicio.Location = New System.Drawing.Point(225, 40)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(55, 15)
        Me.lblEjercicio.TabIndex = 2
        Me.lblEjercicio.Text = "Ejercicio:"
        '
        'nudEjercicio
        '
        Me.nudEjercicio.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.nudEjercicio.Location = New System.Drawing.Point(286, 37)
        Me.nudEjercicio.Maximum = New Decimal(New Integer() {2099, 0, 0, 0})
        Me.nudEjercicio.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.nudEjercicio.Name = "nudEjercicio"
        Me.nudEjercicio.Size = New System.Drawing.Size(65, 23)
        Me.nudEjercicio.TabIndex = 3
        Me.nudEjercicio.Value = New Decimal(New Integer() {2026, 0, 0, 0})
        '
        'lblMes
        '
        Me.lblMes.AutoSize = True
        Me.lblMes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblMes.Location = New System.Drawing.Point(365, 40)
        Me.lblMes.Name = "lblMes"
        Me.lblMes.Size = New System.Drawing.Size(30, 15)
        Me.lblMes.TabIndex = 4
        Me.lblMes.Text = "Mes:"
        '
        'cboMes
        '
        Me.cboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cboMes.Location = New System.Drawing.Point(400, 37)
        Me.cboMes.Name = "cboMes"
        Me.cboMes.Size = New System.Drawing.Size(120, 23)
        Me.cboMes.TabIndex = 5
        '
        'lblTipoGasto
        '
        Me.lblTipoGasto.AutoSize = True
        Me.lblTipoGasto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTipoGasto.Location = New System.Drawing.Point(535, 40)
        Me.lblTipoGasto.Name = "lblTipoGasto"
        Me.lblTipoGasto.Size = New System.Drawing.Size(33, 15)
        Me.lblTipoGasto.TabIndex = 6
        Me.lblTipoGasto.Text = "Tipo:"
        '
        'cboTipoGasto
        '
        Me.cboTipoGasto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoGasto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cboTipoGasto.Location = New System.Drawing.Point(573, 37)
        Me.cboTipoGasto.Name = "cboTipoGasto"
        Me.cboTipoGasto.Size = New System.Drawing.Size(195, 23)
        Me.cboTipoGasto.TabIndex = 7
        '
        'btnBuscar
        '
        Me.btnBuscar.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.btnBuscar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBuscar.FlatAppearance.BorderSize = 0
        Me.btnBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnBuscar.ForeColor = System.Drawing.Color.White
        Me.btnBuscar.Location = New System.Drawing.Point(12, 66)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(100, 25)
        Me.btnBuscar.TabIndex = 8
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.UseVisualStyleBackColor = False
        '
        'btnExportarExcel
        '
        Me.btnExportarExcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.btnExportarExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExportarExcel.FlatAppearance.BorderSize = 0
        Me.btnExportarExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportarExcel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnExportarExcel.ForeColor = System.Drawing.Color.White
        Me.btnExportarExcel.Location = New System.Drawing.Point(120, 66)
        Me.btnExportarExcel.Name = "btnExportarExcel"
        Me.btnExportarExcel.Size = New System.Drawing.Size(125, 25)
        Me.btnExportarExcel.TabIndex = 9
        Me.btnExportarExcel.Text = "Exportar Sucursal"
        Me.btnExportarExcel.UseVisualStyleBackColor = False
        '
        'btnExportarEmpleado
        '
        Me.btnExportarEmpleado.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.btnExportarEmpleado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExportarEmpleado.FlatAppearance.BorderSize = 0
        Me.btnExportarEmpleado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportarEmpleado.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnExportarEmpleado.ForeColor = System.Drawing.Color.White
        Me.btnExportarEmpleado.Location = New System.Drawing.Point(249, 66)
        Me.btnExportarEmpleado.Name = "btnExportarEmpleado"
        Me.btnExportarEmpleado.Size = New System.Drawing.Size(130, 25)
        Me.btnExportarEmpleado.TabIndex = 10
        Me.btnExportarEmpleado.Text = "Exportar Empleado"
        Me.btnExportarEmpleado.UseVisualStyleBackColor = False
        '
        'btnExportarPoliza
        '
        Me.btnExportarPoliza.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.btnExportarPoliza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExportarPoliza.FlatAppearance.BorderSize = 0
        Me.btnExportarPoliza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportarPoliza.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnExportarPoliza.ForeColor = System.Drawing.Color.White
        Me.btnExportarPoliza.Location = New System.Drawing.Point(383, 66)
        Me.btnExportarPoliza.Name = "btnExportarPoliza"
        Me.btnExportarPoliza.Size = New System.Drawing.Size(120, 25)
        Me.btnExportarPoliza.TabIndex = 11
        Me.btnExportarPoliza.Text = "Exportar Poliza"
        Me.btnExportarPoliza.UseVisualStyleBackColor = False
        '
        'btnExpandirTodo
        '
        Me.btnExpandirTodo.BackColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.btnExpandirTodo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExpandirTodo.FlatAppearance.BorderSize = 0
        Me.btnExpandirTodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExpandirTodo.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnExpandirTodo.ForeColor = System.Drawing.Color.White
        Me.btnExpandirTodo.Location = New System.Drawing.Point(515, 66)
        Me.btnExpandirTodo.Name = "btnExpandirTodo"
        Me.btnExpandirTodo.Size = New System.Drawing.Size(95, 25)
        Me.btnExpandirTodo.TabIndex = 12
        Me.btnExpandirTodo.Text = "Expandir Todo"
        Me.btnExpandirTodo.UseVisualStyleBackColor = False
        '
        'btnColapsarTodo
        '
        Me.btnColapsarTodo.BackColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.btnColapsarTodo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnColapsarTodo.FlatAppearance.BorderSize = 0
        Me.btnColapsarTodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColapsarTodo.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnColapsarTodo.ForeColor = System.Drawing.Color.White
        Me.btnColapsarTodo.Location = New System.Drawing.Point(615, 66)
        Me.btnColapsarTodo.Name = "btnColapsarTodo"
        Me.btnColapsarTodo.Size = New System.Drawing.Size(95, 25)
        Me.btnColapsarTodo.TabIndex = 13
        Me.btnColapsarTodo.Text = "Colapsar Todo"
        Me.btnColapsarTodo.UseVisualStyleBackColor = False
        '
        'chkMostrarCeros
        '
        Me.chkMostrarCeros.AutoSize = True
        Me.chkMostrarCeros.Font = New System.Drawing.Font("Segoe UI", 8.5!)
        Me.chkMostrarCeros.Location = New System.Drawing.Point(725, 69)
        Me.chkMostrarCeros.Name = "chkMostrarCeros"
        Me.chkMostrarCeros.Size = New System.Drawing.Size(211, 19)
        Me.chkMostrarCeros.TabIndex = 14
        Me.chkMostrarCeros.Text = "Incluir sucursales sin movimiento"
        Me.chkMostrarCeros.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalir.FlatAppearance.BorderSize = 0
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSalir.ForeColor = System.Drawing.Color.White
        Me.btnSalir.Location = New System.Drawing.Point(1165, 66)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(75, 25)
        Me.btnSalir.TabIndex = 15
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'pnlSeparador
        '
        Me.pnlSeparador.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.pnlSeparador.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSeparador.Location = New System.Drawing.Point(0, 95)
        Me.pnlSeparador.Name = "pnlSeparador"
        Me.pnlSeparador.Size = New System.Drawing.Size(1250, 3)
        Me.pnlSeparador.TabIndex = 1
        '
        'dgvAnaliticas
        '
        Me.dgvAnaliticas.AllowUserToAddRows = False
        Me.dgvAnaliticas.AllowUserToDeleteRows = False
        Me.dgvAnaliticas.AllowUserToResizeRows = False
        Me.dgvAnaliticas.BackgroundColor = System.Drawing.Color.White
        Me.dgvAnaliticas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAnaliticas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.5!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvAnaliticas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAnaliticas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvAnaliticas.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvAnaliticas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAnaliticas.EnableHeadersVisualStyles = False
        Me.dgvAnaliticas.GridColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.dgvAnaliticas.Location = New System.Drawing.Point(0, 98)
        Me.dgvAnaliticas.Name = "dgvAnaliticas"
        Me.dgvAnaliticas.ReadOnly = True
        Me.dgvAnaliticas.RowHeadersVisible = False
        Me.dgvAnaliticas.RowTemplate.Height = 22
        Me.dgvAnaliticas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAnaliticas.Size = New System.Drawing.Size(1250, 552)
        Me.dgvAnaliticas.TabIndex = 2
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlInfo.Controls.Add(Me.lblInfo)
        Me.pnlInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlInfo.Location = New System.Drawing.Point(0, 650)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(1250, 25)
        Me.pnlInfo.TabIndex = 3
        '
        'lblInfo
        '
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInfo.Font = New System.Drawing.Font("Segoe UI", 8.5!)
        Me.lblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lblInfo.Location = New System.Drawing.Point(0, 0)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblInfo.Size = New System.Drawing.Size(1250, 25)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Listo"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmAnaliticasSucursal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1250, 675)
        Me.Controls.Add(Me.dgvAnaliticas)
        Me.Controls.Add(Me.pnlSeparador)
        Me.Controls.Add(Me.pnlFiltros)
        Me.Controls.Add(Me.pnlInfo)
        Me.MinimumSize = New System.Drawing.Size(900, 500)
        Me.Name = "frmAnaliticasSucursal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analiticas por Sucursal"
        Me.pnlFiltros.ResumeLayout(False)
        Me.pnlFiltros.PerformLayout()
        CType(Me.nudEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAnaliticas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlFiltros As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents lblEmpresa As System.Windows.Forms.Label
    Friend WithEvents cboEmpresa As System.Windows.Forms.ComboBox
    Friend WithEvents lblEjercicio As System.Windows.Forms.Label
    Friend WithEvents nudEjercicio As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMes As System.Windows.Forms.Label
    Friend WithEvents cboMes As System.Windows.Forms.ComboBox
    Friend WithEvents lblTipoGasto As System.Windows.Forms.Label
    Friend WithEvents cboTipoGasto As System.Windows.Forms.ComboBox
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents btnExportarExcel As System.Windows.Forms.Button
    Friend WithEvents btnExportarEmpleado As System.Windows.Forms.Button
    Friend WithEvents btnExportarPoliza As System.Windows.Forms.Button
    Friend WithEvents btnExpandirTodo As System.Windows.Forms.Button
    Friend WithEvents btnColapsarTodo As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents chkMostrarCeros As System.Windows.Forms.CheckBox
    Friend WithEvents dgvAnaliticas As System.Windows.Forms.DataGridView
    Friend WithEvents pnlSeparador As System.Windows.Forms.Panel
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents lblInfo As System.Windows.Forms.Label
End Class
