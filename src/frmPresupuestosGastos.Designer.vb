<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPresupuestosGastos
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPresupuestosGastos))
        Me.SStab = New System.Windows.Forms.TabControl()
        Me.TabGeneral = New System.Windows.Forms.TabPage()
        Me.GridGral = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ejercicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nivel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdb_Empleado = New System.Windows.Forms.RadioButton()
        Me.rdb_Sucursal = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.cmdConsultar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.TabDetalle = New System.Windows.Forms.TabPage()
        Me.pIngresos = New System.Windows.Forms.Panel()
        Me.dgvDetalle = New System.Windows.Forms.DataGridView()
        Me.Ejercicio_D = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Agrupacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Suc_Emp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Enero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Febrero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Marzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Abril = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mayo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Junio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Julio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Agosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Septiembre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Octubre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Noviembre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Diciembre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.cmdExportarXLS2 = New System.Windows.Forms.Button()
        Me.lblEtiqueta = New System.Windows.Forms.Label()
        Me.gp1 = New System.Windows.Forms.GroupBox()
        Me.TxtFiltroNombre = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TxtClienteConsulta = New System.Windows.Forms.TextBox()
        Me.BtnBuscaProv = New System.Windows.Forms.Button()
        Me.txtNombreClienteConsulta = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblNumRegistro = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nupd = New System.Windows.Forms.NumericUpDown()
        Me.TxtEjercicio = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dgv_Plantilla = New System.Windows.Forms.DataGridView()
        Me.SStab.SuspendLayout()
        Me.TabGeneral.SuspendLayout()
        CType(Me.GridGral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.FrameAcciones.SuspendLayout()
        Me.TabDetalle.SuspendLayout()
        Me.pIngresos.SuspendLayout()
        CType(Me.dgvDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameConsultas.SuspendLayout()
        Me.gp1.SuspendLayout()
        CType(Me.nupd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Plantilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SStab
        '
        Me.SStab.Controls.Add(Me.TabGeneral)
        Me.SStab.Controls.Add(Me.TabDetalle)
        Me.SStab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SStab.Location = New System.Drawing.Point(0, 0)
        Me.SStab.Name = "SStab"
        Me.SStab.SelectedIndex = 0
        Me.SStab.Size = New System.Drawing.Size(1018, 538)
        Me.SStab.TabIndex = 12
        '
        'TabGeneral
        '
        Me.TabGeneral.Controls.Add(Me.GridGral)
        Me.TabGeneral.Controls.Add(Me.GroupBox1)
        Me.TabGeneral.Controls.Add(Me.FrameAcciones)
        Me.TabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TabGeneral.Margin = New System.Windows.Forms.Padding(2)
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.Padding = New System.Windows.Forms.Padding(2)
        Me.TabGeneral.Size = New System.Drawing.Size(1010, 512)
        Me.TabGeneral.TabIndex = 6
        Me.TabGeneral.Text = "General"
        Me.TabGeneral.UseVisualStyleBackColor = True
        '
        'GridGral
        '
        Me.GridGral.AllowUserToAddRows = False
        Me.GridGral.AllowUserToDeleteRows = False
        Me.GridGral.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.GridGral.BackgroundColor = System.Drawing.Color.White
        Me.GridGral.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridGral.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridGral.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.GridGral.ColumnHeadersHeight = 29
        Me.GridGral.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridGral.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Ejercicio, Me.Nivel, Me.Importe})
        Me.GridGral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGral.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridGral.EnableHeadersVisualStyles = False
        Me.GridGral.GridColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.GridGral.Location = New System.Drawing.Point(2, 112)
        Me.GridGral.Name = "GridGral"
        Me.GridGral.ReadOnly = True
        Me.GridGral.RowHeadersVisible = False
        Me.GridGral.RowHeadersWidth = 51
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial Narrow", 10.8!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.GridGral.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.GridGral.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridGral.Size = New System.Drawing.Size(1006, 398)
        Me.GridGral.TabIndex = 572
        '
        'Id
        '
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Width = 42
        '
        'Ejercicio
        '
        Me.Ejercicio.HeaderText = "Ejercicio"
        Me.Ejercicio.Name = "Ejercicio"
        Me.Ejercicio.ReadOnly = True
        Me.Ejercicio.Width = 84
        '
        'Nivel
        '
        Me.Nivel.HeaderText = "Nivel"
        Me.Nivel.Name = "Nivel"
        Me.Nivel.ReadOnly = True
        Me.Nivel.Width = 62
        '
        'Importe
        '
        Me.Importe.HeaderText = "$ Importe"
        Me.Importe.Name = "Importe"
        Me.Importe.ReadOnly = True
        Me.Importe.Width = 90
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.nupd)
        Me.GroupBox1.Controls.Add(Me.rdb_Empleado)
        Me.GroupBox1.Controls.Add(Me.rdb_Sucursal)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(2, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(1006, 62)
        Me.GroupBox1.TabIndex = 567
        Me.GroupBox1.TabStop = False
        '
        'rdb_Empleado
        '
        Me.rdb_Empleado.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdb_Empleado.AutoSize = True
        Me.rdb_Empleado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdb_Empleado.Location = New System.Drawing.Point(282, 20)
        Me.rdb_Empleado.Name = "rdb_Empleado"
        Me.rdb_Empleado.Size = New System.Drawing.Size(107, 20)
        Me.rdb_Empleado.TabIndex = 574
        Me.rdb_Empleado.Text = "EMPLEADO"
        Me.rdb_Empleado.UseVisualStyleBackColor = True
        '
        'rdb_Sucursal
        '
        Me.rdb_Sucursal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdb_Sucursal.AutoSize = True
        Me.rdb_Sucursal.Checked = True
        Me.rdb_Sucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdb_Sucursal.Location = New System.Drawing.Point(170, 20)
        Me.rdb_Sucursal.Name = "rdb_Sucursal"
        Me.rdb_Sucursal.Size = New System.Drawing.Size(106, 20)
        Me.rdb_Sucursal.TabIndex = 573
        Me.rdb_Sucursal.TabStop = True
        Me.rdb_Sucursal.Text = "SUCURSAL"
        Me.rdb_Sucursal.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 568
        Me.Label10.Text = "Ejercicio"
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.cmd_Salir)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.cmdConsultar)
        Me.FrameAcciones.Controls.Add(Me.cmdNuevo)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameAcciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FrameAcciones.Location = New System.Drawing.Point(2, 2)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(1006, 48)
        Me.FrameAcciones.TabIndex = 565
        Me.FrameAcciones.TabStop = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmd_Salir.FlatAppearance.BorderSize = 0
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.ForeColor = System.Drawing.Color.White
        Me.cmd_Salir.Location = New System.Drawing.Point(896, 12)
        Me.cmd_Salir.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(98, 30)
        Me.cmd_Salir.TabIndex = 572
        Me.cmd_Salir.Text = "Salir"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'cmdRefrescar
        '
        Me.cmdRefrescar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefrescar.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmdRefrescar.FlatAppearance.BorderSize = 0
        Me.cmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefrescar.ForeColor = System.Drawing.Color.White
        Me.cmdRefrescar.Location = New System.Drawing.Point(794, 12)
        Me.cmdRefrescar.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(98, 30)
        Me.cmdRefrescar.TabIndex = 570
        Me.cmdRefrescar.Text = "Mostrar"
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'cmdConsultar
        '
        Me.cmdConsultar.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmdConsultar.FlatAppearance.BorderSize = 0
        Me.cmdConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsultar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConsultar.ForeColor = System.Drawing.Color.White
        Me.cmdConsultar.Location = New System.Drawing.Point(87, 8)
        Me.cmdConsultar.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdConsultar.Name = "cmdConsultar"
        Me.cmdConsultar.Size = New System.Drawing.Size(74, 30)
        Me.cmdConsultar.TabIndex = 55
        Me.cmdConsultar.Text = "Consultar"
        Me.cmdConsultar.UseVisualStyleBackColor = False
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmdNuevo.FlatAppearance.BorderSize = 0
        Me.cmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevo.ForeColor = System.Drawing.Color.White
        Me.cmdNuevo.Location = New System.Drawing.Point(9, 8)
        Me.cmdNuevo.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(74, 30)
        Me.cmdNuevo.TabIndex = 53
        Me.cmdNuevo.Text = "Nuevo"
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'TabDetalle
        '
        Me.TabDetalle.Controls.Add(Me.pIngresos)
        Me.TabDetalle.Controls.Add(Me.FrameConsultas)
        Me.TabDetalle.Location = New System.Drawing.Point(4, 22)
        Me.TabDetalle.Name = "TabDetalle"
        Me.TabDetalle.Size = New System.Drawing.Size(1010, 512)
        Me.TabDetalle.TabIndex = 5
        Me.TabDetalle.Text = "Detallado por Sucursal"
        Me.TabDetalle.UseVisualStyleBackColor = True
        '
        'pIngresos
        '
        Me.pIngresos.Controls.Add(Me.dgvDetalle)
        Me.pIngresos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pIngresos.Location = New System.Drawing.Point(0, 82)
        Me.pIngresos.Margin = New System.Windows.Forms.Padding(2)
        Me.pIngresos.Name = "pIngresos"
        Me.pIngresos.Size = New System.Drawing.Size(1010, 430)
        Me.pIngresos.TabIndex = 17
        '
        'dgvDetalle
        '
        Me.dgvDetalle.AllowUserToAddRows = False
        Me.dgvDetalle.AllowUserToDeleteRows = False
        Me.dgvDetalle.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvDetalle.BackgroundColor = System.Drawing.Color.White
        Me.dgvDetalle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDetalle.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetalle.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvDetalle.ColumnHeadersHeight = 29
        Me.dgvDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ejercicio_D, Me.Agrupacion, Me.Tipo, Me.Suc_Emp, Me.Nombre, Me.Cuenta, Me.Concepto, Me.Enero, Me.Febrero, Me.Marzo, Me.Abril, Me.Mayo, Me.Junio, Me.Julio, Me.Agosto, Me.Septiembre, Me.Octubre, Me.Noviembre, Me.Diciembre, Me.Usuario, Me.Fum})
        Me.dgvDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetalle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDetalle.EnableHeadersVisualStyles = False
        Me.dgvDetalle.GridColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.dgvDetalle.Location = New System.Drawing.Point(0, 0)
        Me.dgvDetalle.Name = "dgvDetalle"
        Me.dgvDetalle.ReadOnly = True
        Me.dgvDetalle.RowHeadersVisible = False
        Me.dgvDetalle.RowHeadersWidth = 51
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial Narrow", 10.8!)
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvDetalle.RowsDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvDetalle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDetalle.Size = New System.Drawing.Size(1010, 430)
        Me.dgvDetalle.TabIndex = 573
        '
        'Ejercicio_D
        '
        Me.Ejercicio_D.HeaderText = "Ejercicio"
        Me.Ejercicio_D.Name = "Ejercicio_D"
        Me.Ejercicio_D.ReadOnly = True
        Me.Ejercicio_D.Width = 84
        '
        'Agrupacion
        '
        Me.Agrupacion.HeaderText = "Agrupacion"
        Me.Agrupacion.Name = "Agrupacion"
        Me.Agrupacion.ReadOnly = True
        Me.Agrupacion.Width = 103
        '
        'Tipo
        '
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.ReadOnly = True
        Me.Tipo.Width = 59
        '
        'Suc_Emp
        '
        Me.Suc_Emp.HeaderText = "Suc_Emp"
        Me.Suc_Emp.Name = "Suc_Emp"
        Me.Suc_Emp.ReadOnly = True
        Me.Suc_Emp.Width = 91
        '
        'Nombre
        '
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 81
        '
        'Cuenta
        '
        Me.Cuenta.HeaderText = "Cuenta"
        Me.Cuenta.Name = "Cuenta"
        Me.Cuenta.ReadOnly = True
        Me.Cuenta.Width = 76
        '
        'Concepto
        '
        Me.Concepto.HeaderText = "Concepto"
        Me.Concepto.Name = "Concepto"
        Me.Concepto.ReadOnly = True
        Me.Concepto.Width = 91
        '
        'Enero
        '
        Me.Enero.HeaderText = "Enero"
        Me.Enero.Name = "Enero"
        Me.Enero.ReadOnly = True
        Me.Enero.Width = 69
        '
        'Febrero
        '
        Me.Febrero.HeaderText = "Febrero"
        Me.Febrero.Name = "Febrero"
        Me.Febrero.ReadOnly = True
        Me.Febrero.Width = 81
        '
        'Marzo
        '
        Me.Marzo.HeaderText = "Marzo"
        Me.Marzo.Name = "Marzo"
        Me.Marzo.ReadOnly = True
        Me.Marzo.Width = 70
        '
        'Abril
        '
        Me.Abril.HeaderText = "Abril"
        Me.Abril.Name = "Abril"
        Me.Abril.ReadOnly = True
        Me.Abril.Width = 59
        '
        'Mayo
        '
        Me.Mayo.HeaderText = "Mayo"
        Me.Mayo.Name = "Mayo"
        Me.Mayo.ReadOnly = True
        Me.Mayo.Width = 65
        '
        'Junio
        '
        Me.Junio.HeaderText = "Junio"
        Me.Junio.Name = "Junio"
        Me.Junio.ReadOnly = True
        Me.Junio.Width = 65
        '
        'Julio
        '
        Me.Julio.HeaderText = "Julio"
        Me.Julio.Name = "Julio"
        Me.Julio.ReadOnly = True
        Me.Julio.Width = 60
        '
        'Agosto
        '
        Me.Agosto.HeaderText = "Agosto"
        Me.Agosto.Name = "Agosto"
        Me.Agosto.ReadOnly = True
        Me.Agosto.Width = 75
        '
        'Septiembre
        '
        Me.Septiembre.HeaderText = "Septiembre"
        Me.Septiembre.Name = "Septiembre"
        Me.Septiembre.ReadOnly = True
        Me.Septiembre.Width = 103
        '
        'Octubre
        '
        Me.Octubre.HeaderText = "Octubre"
        Me.Octubre.Name = "Octubre"
        Me.Octubre.ReadOnly = True
        Me.Octubre.Width = 82
        '
        'Noviembre
        '
        Me.Noviembre.HeaderText = "Noviembre"
        Me.Noviembre.Name = "Noviembre"
        Me.Noviembre.ReadOnly = True
        Me.Noviembre.Width = 99
        '
        'Diciembre
        '
        Me.Diciembre.HeaderText = "Diciembre"
        Me.Diciembre.Name = "Diciembre"
        Me.Diciembre.ReadOnly = True
        Me.Diciembre.Width = 94
        '
        'Usuario
        '
        Me.Usuario.HeaderText = "Usuario"
        Me.Usuario.Name = "Usuario"
        Me.Usuario.ReadOnly = True
        Me.Usuario.Width = 80
        '
        'Fum
        '
        Me.Fum.HeaderText = "Fum"
        Me.Fum.Name = "Fum"
        Me.Fum.ReadOnly = True
        Me.Fum.Width = 58
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.White
        Me.FrameConsultas.Controls.Add(Me.dgv_Plantilla)
        Me.FrameConsultas.Controls.Add(Me.Button1)
        Me.FrameConsultas.Controls.Add(Me.TxtEjercicio)
        Me.FrameConsultas.Controls.Add(Me.CmdCancela)
        Me.FrameConsultas.Controls.Add(Me.CmdAceptar)
        Me.FrameConsultas.Controls.Add(Me.cmdExportarXLS2)
        Me.FrameConsultas.Controls.Add(Me.lblEtiqueta)
        Me.FrameConsultas.Controls.Add(Me.gp1)
        Me.FrameConsultas.Controls.Add(Me.Label21)
        Me.FrameConsultas.Controls.Add(Me.lblNumRegistro)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameConsultas.Location = New System.Drawing.Point(0, 0)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Size = New System.Drawing.Size(1010, 82)
        Me.FrameConsultas.TabIndex = 16
        Me.FrameConsultas.TabStop = False
        '
        'CmdCancela
        '
        Me.CmdCancela.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdCancela.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.CmdCancela.FlatAppearance.BorderSize = 0
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.ForeColor = System.Drawing.Color.White
        Me.CmdCancela.Location = New System.Drawing.Point(701, 43)
        Me.CmdCancela.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(98, 30)
        Me.CmdCancela.TabIndex = 583
        Me.CmdCancela.Text = "Regresar"
        Me.CmdCancela.UseVisualStyleBackColor = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.CmdAceptar.FlatAppearance.BorderSize = 0
        Me.CmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.ForeColor = System.Drawing.Color.White
        Me.CmdAceptar.Location = New System.Drawing.Point(803, 43)
        Me.CmdAceptar.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(98, 30)
        Me.CmdAceptar.TabIndex = 582
        Me.CmdAceptar.Text = "Importar"
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'cmdExportarXLS2
        '
        Me.cmdExportarXLS2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExportarXLS2.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmdExportarXLS2.FlatAppearance.BorderSize = 0
        Me.cmdExportarXLS2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExportarXLS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExportarXLS2.ForeColor = System.Drawing.Color.White
        Me.cmdExportarXLS2.Location = New System.Drawing.Point(905, 43)
        Me.cmdExportarXLS2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdExportarXLS2.Name = "cmdExportarXLS2"
        Me.cmdExportarXLS2.Size = New System.Drawing.Size(98, 30)
        Me.cmdExportarXLS2.TabIndex = 581
        Me.cmdExportarXLS2.Text = "Exportar"
        Me.cmdExportarXLS2.UseVisualStyleBackColor = False
        '
        'lblEtiqueta
        '
        Me.lblEtiqueta.AutoSize = True
        Me.lblEtiqueta.BackColor = System.Drawing.Color.Transparent
        Me.lblEtiqueta.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEtiqueta.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEtiqueta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEtiqueta.Location = New System.Drawing.Point(376, 0)
        Me.lblEtiqueta.Name = "lblEtiqueta"
        Me.lblEtiqueta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEtiqueta.Size = New System.Drawing.Size(0, 13)
        Me.lblEtiqueta.TabIndex = 578
        '
        'gp1
        '
        Me.gp1.Controls.Add(Me.TxtFiltroNombre)
        Me.gp1.Controls.Add(Me.Label58)
        Me.gp1.Controls.Add(Me.TxtClienteConsulta)
        Me.gp1.Controls.Add(Me.BtnBuscaProv)
        Me.gp1.Controls.Add(Me.txtNombreClienteConsulta)
        Me.gp1.Controls.Add(Me.Label19)
        Me.gp1.Location = New System.Drawing.Point(2, 87)
        Me.gp1.Margin = New System.Windows.Forms.Padding(2)
        Me.gp1.Name = "gp1"
        Me.gp1.Padding = New System.Windows.Forms.Padding(2)
        Me.gp1.Size = New System.Drawing.Size(213, 67)
        Me.gp1.TabIndex = 577
        Me.gp1.TabStop = False
        Me.gp1.Visible = False
        '
        'TxtFiltroNombre
        '
        Me.TxtFiltroNombre.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtFiltroNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFiltroNombre.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFiltroNombre.Location = New System.Drawing.Point(94, 16)
        Me.TxtFiltroNombre.Name = "TxtFiltroNombre"
        Me.TxtFiltroNombre.Size = New System.Drawing.Size(275, 21)
        Me.TxtFiltroNombre.TabIndex = 2
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label58.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label58.Location = New System.Drawing.Point(2, 42)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(46, 13)
        Me.Label58.TabIndex = 16
        Me.Label58.Text = "Cliente"
        '
        'TxtClienteConsulta
        '
        Me.TxtClienteConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtClienteConsulta.Location = New System.Drawing.Point(94, 40)
        Me.TxtClienteConsulta.MaxLength = 7
        Me.TxtClienteConsulta.Name = "TxtClienteConsulta"
        Me.TxtClienteConsulta.Size = New System.Drawing.Size(65, 20)
        Me.TxtClienteConsulta.TabIndex = 3
        Me.TxtClienteConsulta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnBuscaProv
        '
        Me.BtnBuscaProv.Image = CType(resources.GetObject("BtnBuscaProv.Image"), System.Drawing.Image)
        Me.BtnBuscaProv.Location = New System.Drawing.Point(164, 38)
        Me.BtnBuscaProv.Name = "BtnBuscaProv"
        Me.BtnBuscaProv.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscaProv.TabIndex = 4
        Me.BtnBuscaProv.UseVisualStyleBackColor = True
        '
        'txtNombreClienteConsulta
        '
        Me.txtNombreClienteConsulta.BackColor = System.Drawing.Color.White
        Me.txtNombreClienteConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombreClienteConsulta.Enabled = False
        Me.txtNombreClienteConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreClienteConsulta.Location = New System.Drawing.Point(186, 40)
        Me.txtNombreClienteConsulta.Name = "txtNombreClienteConsulta"
        Me.txtNombreClienteConsulta.Size = New System.Drawing.Size(183, 21)
        Me.txtNombreClienteConsulta.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label19.Location = New System.Drawing.Point(2, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 13)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "Nombre o RFC"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label21.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label21.Location = New System.Drawing.Point(41, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 18)
        Me.Label21.TabIndex = 573
        Me.Label21.Text = "Ejercicio"
        '
        'lblNumRegistro
        '
        Me.lblNumRegistro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNumRegistro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumRegistro.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.lblNumRegistro.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblNumRegistro.Location = New System.Drawing.Point(436, 41)
        Me.lblNumRegistro.Name = "lblNumRegistro"
        Me.lblNumRegistro.Size = New System.Drawing.Size(123, 21)
        Me.lblNumRegistro.TabIndex = 559
        Me.lblNumRegistro.Text = "0"
        Me.lblNumRegistro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label6.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label6.Location = New System.Drawing.Point(463, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 18)
        Me.Label6.TabIndex = 556
        Me.Label6.Text = "$ Importe"
        '
        'nupd
        '
        Me.nupd.Location = New System.Drawing.Point(62, 20)
        Me.nupd.Maximum = New Decimal(New Integer() {3025, 0, 0, 0})
        Me.nupd.Name = "nupd"
        Me.nupd.Size = New System.Drawing.Size(85, 20)
        Me.nupd.TabIndex = 575
        '
        'TxtEjercicio
        '
        Me.TxtEjercicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtEjercicio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEjercicio.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TxtEjercicio.Location = New System.Drawing.Point(19, 43)
        Me.TxtEjercicio.Name = "TxtEjercicio"
        Me.TxtEjercicio.ReadOnly = True
        Me.TxtEjercicio.Size = New System.Drawing.Size(117, 21)
        Me.TxtEjercicio.TabIndex = 584
        Me.TxtEjercicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(803, 12)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(200, 30)
        Me.Button1.TabIndex = 585
        Me.Button1.Text = "Exportar Plantilla"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'dgv_Plantilla
        '
        Me.dgv_Plantilla.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Plantilla.Location = New System.Drawing.Point(167, 16)
        Me.dgv_Plantilla.Name = "dgv_Plantilla"
        Me.dgv_Plantilla.Size = New System.Drawing.Size(141, 57)
        Me.dgv_Plantilla.TabIndex = 586
        Me.dgv_Plantilla.Visible = False
        '
        'frmPresupuestosGastos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1018, 538)
        Me.Controls.Add(Me.SStab)
        Me.Name = "frmPresupuestosGastos"
        Me.Text = "frmPresupuestosGastos"
        Me.SStab.ResumeLayout(False)
        Me.TabGeneral.ResumeLayout(False)
        CType(Me.GridGral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FrameAcciones.ResumeLayout(False)
        Me.TabDetalle.ResumeLayout(False)
        Me.pIngresos.ResumeLayout(False)
        CType(Me.dgvDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.gp1.ResumeLayout(False)
        Me.gp1.PerformLayout()
        CType(Me.nupd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Plantilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SStab As TabControl
    Friend WithEvents TabGeneral As TabPage
    Friend WithEvents GridGral As DataGridView
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label10 As Label
    Friend WithEvents FrameAcciones As GroupBox
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents cmdRefrescar As Button
    Friend WithEvents cmdConsultar As Button
    Friend WithEvents cmdNuevo As Button
    Friend WithEvents TabDetalle As TabPage
    Friend WithEvents pIngresos As Panel
    Friend WithEvents FrameConsultas As GroupBox
    Friend WithEvents CmdCancela As Button
    Friend WithEvents CmdAceptar As Button
    Friend WithEvents cmdExportarXLS2 As Button
    Public WithEvents lblEtiqueta As Label
    Friend WithEvents gp1 As GroupBox
    Friend WithEvents TxtFiltroNombre As TextBox
    Friend WithEvents Label58 As Label
    Friend WithEvents TxtClienteConsulta As TextBox
    Friend WithEvents BtnBuscaProv As Button
    Friend WithEvents txtNombreClienteConsulta As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents lblNumRegistro As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents rdb_Empleado As RadioButton
    Friend WithEvents rdb_Sucursal As RadioButton
    Friend WithEvents dgvDetalle As DataGridView
    Friend WithEvents Id As DataGridViewTextBoxColumn
    Friend WithEvents Ejercicio As DataGridViewTextBoxColumn
    Friend WithEvents Nivel As DataGridViewTextBoxColumn
    Friend WithEvents Importe As DataGridViewTextBoxColumn
    Friend WithEvents Ejercicio_D As DataGridViewTextBoxColumn
    Friend WithEvents Agrupacion As DataGridViewTextBoxColumn
    Friend WithEvents Tipo As DataGridViewTextBoxColumn
    Friend WithEvents Suc_Emp As DataGridViewTextBoxColumn
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
    Friend WithEvents Cuenta As DataGridViewTextBoxColumn
    Friend WithEvents Concepto As DataGridViewTextBoxColumn
    Friend WithEvents Enero As DataGridViewTextBoxColumn
    Friend WithEvents Febrero As DataGridViewTextBoxColumn
    Friend WithEvents Marzo As DataGridViewTextBoxColumn
    Friend WithEvents Abril As DataGridViewTextBoxColumn
    Friend WithEvents Mayo As DataGridViewTextBoxColumn
    Friend WithEvents Junio As DataGridViewTextBoxColumn
    Friend WithEvents Julio As DataGridViewTextBoxColumn
    Friend WithEvents Agosto As DataGridViewTextBoxColumn
    Friend WithEvents Septiembre As DataGridViewTextBoxColumn
    Friend WithEvents Octubre As DataGridViewTextBoxColumn
    Friend WithEvents Noviembre As DataGridViewTextBoxColumn
    Friend WithEvents Diciembre As DataGridViewTextBoxColumn
    Friend WithEvents Usuario As DataGridViewTextBoxColumn
    Friend WithEvents Fum As DataGridViewTextBoxColumn
    Friend WithEvents nupd As NumericUpDown
    Friend WithEvents TxtEjercicio As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents dgv_Plantilla As DataGridView
End Class
