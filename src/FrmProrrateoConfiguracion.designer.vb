<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProrrateoConfiguracion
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProrrateoConfiguracion))
        Me.tlp_Base = New System.Windows.Forms.TableLayoutPanel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dgv_prorrateos = New System.Windows.Forms.DataGridView()
        Me.Prorrateo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Editar = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.tlpCuentas = New System.Windows.Forms.TableLayoutPanel()
        Me.dgv_cuentas = New System.Windows.Forms.DataGridView()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnl_AgregarCuenta = New System.Windows.Forms.Panel()
        Me.btn_quitarcuenta = New System.Windows.Forms.Button()
        Me.btn_agregarcuenta = New System.Windows.Forms.Button()
        Me.BtnBuscaCuenta1 = New System.Windows.Forms.Button()
        Me.TxtNombreCuentaInicial = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtCuentaInicial = New System.Windows.Forms.TextBox()
        Me.pnl_filtros = New System.Windows.Forms.Panel()
        Me.btn_NuevoProrrateo = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.tlp_Base.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgv_prorrateos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpCuentas.SuspendLayout()
        CType(Me.dgv_cuentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_AgregarCuenta.SuspendLayout()
        Me.pnl_filtros.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlp_Base
        '
        Me.tlp_Base.ColumnCount = 1
        Me.tlp_Base.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp_Base.Controls.Add(Me.SplitContainer1, 0, 0)
        Me.tlp_Base.Controls.Add(Me.pnl_filtros, 0, 1)
        Me.tlp_Base.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp_Base.Location = New System.Drawing.Point(0, 0)
        Me.tlp_Base.Name = "tlp_Base"
        Me.tlp_Base.RowCount = 2
        Me.tlp_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp_Base.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlp_Base.Size = New System.Drawing.Size(1098, 591)
        Me.tlp_Base.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgv_prorrateos)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tlpCuentas)
        Me.SplitContainer1.Size = New System.Drawing.Size(1092, 505)
        Me.SplitContainer1.SplitterDistance = 364
        Me.SplitContainer1.TabIndex = 0
        '
        'dgv_prorrateos
        '
        Me.dgv_prorrateos.AllowUserToAddRows = False
        Me.dgv_prorrateos.AllowUserToDeleteRows = False
        Me.dgv_prorrateos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv_prorrateos.BackgroundColor = System.Drawing.Color.White
        Me.dgv_prorrateos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_prorrateos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_prorrateos.ColumnHeadersHeight = 29
        Me.dgv_prorrateos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_prorrateos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Prorrateo, Me.Editar})
        Me.dgv_prorrateos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_prorrateos.EnableHeadersVisualStyles = False
        Me.dgv_prorrateos.GridColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.dgv_prorrateos.Location = New System.Drawing.Point(0, 0)
        Me.dgv_prorrateos.Name = "dgv_prorrateos"
        Me.dgv_prorrateos.RowHeadersVisible = False
        Me.dgv_prorrateos.RowHeadersWidth = 51
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial Narrow", 10.8!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.dgv_prorrateos.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_prorrateos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv_prorrateos.Size = New System.Drawing.Size(364, 505)
        Me.dgv_prorrateos.TabIndex = 576
        '
        'Prorrateo
        '
        Me.Prorrateo.HeaderText = "Prorrateo"
        Me.Prorrateo.Name = "Prorrateo"
        Me.Prorrateo.Width = 91
        '
        'Editar
        '
        Me.Editar.HeaderText = "Editar"
        Me.Editar.Name = "Editar"
        Me.Editar.Width = 49
        '
        'tlpCuentas
        '
        Me.tlpCuentas.ColumnCount = 1
        Me.tlpCuentas.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCuentas.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCuentas.Controls.Add(Me.dgv_cuentas, 0, 0)
        Me.tlpCuentas.Controls.Add(Me.pnl_AgregarCuenta, 0, 1)
        Me.tlpCuentas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpCuentas.Location = New System.Drawing.Point(0, 0)
        Me.tlpCuentas.Name = "tlpCuentas"
        Me.tlpCuentas.RowCount = 2
        Me.tlpCuentas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCuentas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpCuentas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCuentas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCuentas.Size = New System.Drawing.Size(724, 505)
        Me.tlpCuentas.TabIndex = 0
        '
        'dgv_cuentas
        '
        Me.dgv_cuentas.AllowUserToAddRows = False
        Me.dgv_cuentas.AllowUserToDeleteRows = False
        Me.dgv_cuentas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv_cuentas.BackgroundColor = System.Drawing.Color.White
        Me.dgv_cuentas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_cuentas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_cuentas.ColumnHeadersHeight = 29
        Me.dgv_cuentas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_cuentas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Empresa, Me.IdCuenta, Me.Nombre})
        Me.dgv_cuentas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_cuentas.EnableHeadersVisualStyles = False
        Me.dgv_cuentas.GridColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.dgv_cuentas.Location = New System.Drawing.Point(3, 3)
        Me.dgv_cuentas.Name = "dgv_cuentas"
        Me.dgv_cuentas.RowHeadersVisible = False
        Me.dgv_cuentas.RowHeadersWidth = 51
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial Narrow", 10.8!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.dgv_cuentas.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_cuentas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv_cuentas.Size = New System.Drawing.Size(718, 449)
        Me.dgv_cuentas.TabIndex = 577
        '
        'Empresa
        '
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.Width = 87
        '
        'IdCuenta
        '
        Me.IdCuenta.HeaderText = "Id Cuenta"
        Me.IdCuenta.Name = "IdCuenta"
        Me.IdCuenta.Width = 91
        '
        'Nombre
        '
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.Width = 81
        '
        'pnl_AgregarCuenta
        '
        Me.pnl_AgregarCuenta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_AgregarCuenta.Controls.Add(Me.btn_quitarcuenta)
        Me.pnl_AgregarCuenta.Controls.Add(Me.btn_agregarcuenta)
        Me.pnl_AgregarCuenta.Controls.Add(Me.BtnBuscaCuenta1)
        Me.pnl_AgregarCuenta.Controls.Add(Me.TxtNombreCuentaInicial)
        Me.pnl_AgregarCuenta.Controls.Add(Me.Label34)
        Me.pnl_AgregarCuenta.Controls.Add(Me.TxtCuentaInicial)
        Me.pnl_AgregarCuenta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_AgregarCuenta.Location = New System.Drawing.Point(3, 458)
        Me.pnl_AgregarCuenta.Name = "pnl_AgregarCuenta"
        Me.pnl_AgregarCuenta.Size = New System.Drawing.Size(718, 44)
        Me.pnl_AgregarCuenta.TabIndex = 0
        '
        'btn_quitarcuenta
        '
        Me.btn_quitarcuenta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_quitarcuenta.BackColor = System.Drawing.Color.Brown
        Me.btn_quitarcuenta.FlatAppearance.BorderSize = 0
        Me.btn_quitarcuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_quitarcuenta.ForeColor = System.Drawing.Color.White
        Me.btn_quitarcuenta.Location = New System.Drawing.Point(607, 6)
        Me.btn_quitarcuenta.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_quitarcuenta.Name = "btn_quitarcuenta"
        Me.btn_quitarcuenta.Size = New System.Drawing.Size(103, 33)
        Me.btn_quitarcuenta.TabIndex = 725
        Me.btn_quitarcuenta.Text = "QUITAR"
        Me.btn_quitarcuenta.UseVisualStyleBackColor = False
        '
        'btn_agregarcuenta
        '
        Me.btn_agregarcuenta.BackColor = System.Drawing.Color.Brown
        Me.btn_agregarcuenta.FlatAppearance.BorderSize = 0
        Me.btn_agregarcuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_agregarcuenta.ForeColor = System.Drawing.Color.White
        Me.btn_agregarcuenta.Location = New System.Drawing.Point(438, 6)
        Me.btn_agregarcuenta.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_agregarcuenta.Name = "btn_agregarcuenta"
        Me.btn_agregarcuenta.Size = New System.Drawing.Size(103, 33)
        Me.btn_agregarcuenta.TabIndex = 724
        Me.btn_agregarcuenta.Text = "AGREGAR"
        Me.btn_agregarcuenta.UseVisualStyleBackColor = False
        '
        'BtnBuscaCuenta1
        '
        Me.BtnBuscaCuenta1.Image = CType(resources.GetObject("BtnBuscaCuenta1.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta1.Location = New System.Drawing.Point(179, 12)
        Me.BtnBuscaCuenta1.Name = "BtnBuscaCuenta1"
        Me.BtnBuscaCuenta1.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscaCuenta1.TabIndex = 298
        Me.BtnBuscaCuenta1.UseVisualStyleBackColor = True
        '
        'TxtNombreCuentaInicial
        '
        Me.TxtNombreCuentaInicial.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuentaInicial.Enabled = False
        Me.TxtNombreCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuentaInicial.Location = New System.Drawing.Point(201, 13)
        Me.TxtNombreCuentaInicial.Name = "TxtNombreCuentaInicial"
        Me.TxtNombreCuentaInicial.Size = New System.Drawing.Size(232, 21)
        Me.TxtNombreCuentaInicial.TabIndex = 299
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(8, 17)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(49, 13)
        Me.Label34.TabIndex = 297
        Me.Label34.Text = "Cuenta :"
        '
        'TxtCuentaInicial
        '
        Me.TxtCuentaInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaInicial.Location = New System.Drawing.Point(61, 13)
        Me.TxtCuentaInicial.Name = "TxtCuentaInicial"
        Me.TxtCuentaInicial.Size = New System.Drawing.Size(115, 21)
        Me.TxtCuentaInicial.TabIndex = 296
        '
        'pnl_filtros
        '
        Me.pnl_filtros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_filtros.Controls.Add(Me.btn_NuevoProrrateo)
        Me.pnl_filtros.Controls.Add(Me.CmdSalir)
        Me.pnl_filtros.Controls.Add(Me.btnBuscar)
        Me.pnl_filtros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_filtros.Location = New System.Drawing.Point(3, 514)
        Me.pnl_filtros.Name = "pnl_filtros"
        Me.pnl_filtros.Size = New System.Drawing.Size(1092, 74)
        Me.pnl_filtros.TabIndex = 1
        '
        'btn_NuevoProrrateo
        '
        Me.btn_NuevoProrrateo.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.btn_NuevoProrrateo.FlatAppearance.BorderSize = 0
        Me.btn_NuevoProrrateo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_NuevoProrrateo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_NuevoProrrateo.ForeColor = System.Drawing.Color.White
        Me.btn_NuevoProrrateo.Location = New System.Drawing.Point(8, 23)
        Me.btn_NuevoProrrateo.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_NuevoProrrateo.Name = "btn_NuevoProrrateo"
        Me.btn_NuevoProrrateo.Size = New System.Drawing.Size(176, 33)
        Me.btn_NuevoProrrateo.TabIndex = 723
        Me.btn_NuevoProrrateo.Text = "Nuevo Tipo Prorrateo"
        Me.btn_NuevoProrrateo.UseVisualStyleBackColor = False
        '
        'CmdSalir
        '
        Me.CmdSalir.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"), System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(1029, 8)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(50, 52)
        Me.CmdSalir.TabIndex = 722
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'btnBuscar
        '
        Me.btnBuscar.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnBuscar.BackColor = System.Drawing.Color.White
        Me.btnBuscar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnBuscar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
        Me.btnBuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBuscar.Location = New System.Drawing.Point(920, 8)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(103, 52)
        Me.btnBuscar.TabIndex = 720
        Me.btnBuscar.Text = "Consultar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBuscar.UseVisualStyleBackColor = False
        '
        'FrmProrrateoConfiguracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1098, 591)
        Me.Controls.Add(Me.tlp_Base)
        Me.Name = "FrmProrrateoConfiguracion"
        Me.Text = "FrmProrrateoConfiguracion"
        Me.tlp_Base.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgv_prorrateos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpCuentas.ResumeLayout(False)
        CType(Me.dgv_cuentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_AgregarCuenta.ResumeLayout(False)
        Me.pnl_AgregarCuenta.PerformLayout()
        Me.pnl_filtros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlp_Base As TableLayoutPanel
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents pnl_filtros As Panel
    Friend WithEvents dgv_prorrateos As DataGridView
    Friend WithEvents Prorrateo As DataGridViewTextBoxColumn
    Friend WithEvents Editar As DataGridViewButtonColumn
    Friend WithEvents tlpCuentas As TableLayoutPanel
    Private WithEvents CmdSalir As Button
    Private WithEvents btnBuscar As Button
    Friend WithEvents btn_NuevoProrrateo As Button
    Friend WithEvents pnl_AgregarCuenta As Panel
    Friend WithEvents Label34 As Label
    Friend WithEvents TxtCuentaInicial As TextBox
    Friend WithEvents btn_quitarcuenta As Button
    Friend WithEvents btn_agregarcuenta As Button
    Friend WithEvents BtnBuscaCuenta1 As Button
    Friend WithEvents TxtNombreCuentaInicial As TextBox
    Friend WithEvents dgv_cuentas As DataGridView
    Friend WithEvents Empresa As DataGridViewTextBoxColumn
    Friend WithEvents IdCuenta As DataGridViewTextBoxColumn
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
End Class
