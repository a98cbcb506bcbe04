<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eeff_PresupuestoFlujo
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eeff_PresupuestoFlujo))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.TabDetalle = New System.Windows.Forms.TabPage()
        Me.pIngresos = New System.Windows.Forms.Panel()
        Me.GridIngresosDet = New System.Windows.Forms.DataGridView()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.chkCargaPresupuestoAnterior = New System.Windows.Forms.CheckBox()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.cmdExportarXLS2 = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblEtiqueta = New System.Windows.Forms.Label()
        Me.gp1 = New System.Windows.Forms.GroupBox()
        Me.TxtFiltroNombre = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TxtClienteConsulta = New System.Windows.Forms.TextBox()
        Me.BtnBuscaProv = New System.Windows.Forms.Button()
        Me.txtNombreClienteConsulta = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CboMes = New System.Windows.Forms.ComboBox()
        Me.CboEjercicio = New System.Windows.Forms.ComboBox()
        Me.lblSaldoTotal = New System.Windows.Forms.Label()
        Me.lblNumRegistro = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMovimiento = New System.Windows.Forms.TextBox()
        Me.TabGeneral = New System.Windows.Forms.TabPage()
        Me.GridGral = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CboEjercicioConsulta = New System.Windows.Forms.ComboBox()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.cmdActualizar = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.cmdExportar = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.cmdConsultar = New System.Windows.Forms.Button()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.SStab = New System.Windows.Forms.TabControl()
        Me.ColMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEjercicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIngresos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEgresos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFum1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_Usuario1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Movimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id_Concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id_Grupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clasificacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ENE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ABR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MAY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JUN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JUL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SEP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OCT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabDetalle.SuspendLayout()
        Me.pIngresos.SuspendLayout()
        CType(Me.GridIngresosDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameConsultas.SuspendLayout()
        Me.gp1.SuspendLayout()
        Me.TabGeneral.SuspendLayout()
        CType(Me.GridGral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.FrameAcciones.SuspendLayout()
        Me.SStab.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.Transparent
        Me.ListaImagenes.Images.SetKeyName(0, "LlamdaSaliente.png")
        Me.ListaImagenes.Images.SetKeyName(1, "Cargo.jpg")
        Me.ListaImagenes.Images.SetKeyName(2, "bank.png")
        '
        'TabDetalle
        '
        Me.TabDetalle.Controls.Add(Me.pIngresos)
        Me.TabDetalle.Controls.Add(Me.FrameConsultas)
        Me.TabDetalle.Location = New System.Drawing.Point(4, 25)
        Me.TabDetalle.Margin = New System.Windows.Forms.Padding(4)
        Me.TabDetalle.Name = "TabDetalle"
        Me.TabDetalle.Size = New System.Drawing.Size(1349, 633)
        Me.TabDetalle.TabIndex = 5
        Me.TabDetalle.Text = "Detallado por Sucursal"
        Me.TabDetalle.UseVisualStyleBackColor = True
        '
        'pIngresos
        '
        Me.pIngresos.Controls.Add(Me.GridIngresosDet)
        Me.pIngresos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pIngresos.Location = New System.Drawing.Point(0, 101)
        Me.pIngresos.Name = "pIngresos"
        Me.pIngresos.Size = New System.Drawing.Size(1349, 532)
        Me.pIngresos.TabIndex = 17
        '
        'GridIngresosDet
        '
        Me.GridIngresosDet.AllowUserToAddRows = False
        Me.GridIngresosDet.AllowUserToDeleteRows = False
        Me.GridIngresosDet.BackgroundColor = System.Drawing.Color.White
        Me.GridIngresosDet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridIngresosDet.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridIngresosDet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.GridIngresosDet.ColumnHeadersHeight = 29
        Me.GridIngresosDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridIngresosDet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Movimiento, Me.Id_Concepto, Me.Concepto, Me.Id_Grupo, Me.Grupo, Me.Clasificacion, Me.ENE, Me.FEB, Me.MAR, Me.ABR, Me.MAY, Me.JUN, Me.JUL, Me.AGO, Me.SEP, Me.OCT, Me.NOV, Me.DIC})
        Me.GridIngresosDet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridIngresosDet.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridIngresosDet.EnableHeadersVisualStyles = False
        Me.GridIngresosDet.GridColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.GridIngresosDet.Location = New System.Drawing.Point(0, 0)
        Me.GridIngresosDet.Margin = New System.Windows.Forms.Padding(4)
        Me.GridIngresosDet.Name = "GridIngresosDet"
        Me.GridIngresosDet.RowHeadersVisible = False
        Me.GridIngresosDet.RowHeadersWidth = 51
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial Narrow", 10.8!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.GridIngresosDet.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.GridIngresosDet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridIngresosDet.Size = New System.Drawing.Size(1349, 532)
        Me.GridIngresosDet.TabIndex = 1
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.White
        Me.FrameConsultas.Controls.Add(Me.chkCargaPresupuestoAnterior)
        Me.FrameConsultas.Controls.Add(Me.CmdCancela)
        Me.FrameConsultas.Controls.Add(Me.CmdAceptar)
        Me.FrameConsultas.Controls.Add(Me.cmdExportarXLS2)
        Me.FrameConsultas.Controls.Add(Me.Label23)
        Me.FrameConsultas.Controls.Add(Me.Label24)
        Me.FrameConsultas.Controls.Add(Me.lblEtiqueta)
        Me.FrameConsultas.Controls.Add(Me.gp1)
        Me.FrameConsultas.Controls.Add(Me.Label22)
        Me.FrameConsultas.Controls.Add(Me.Label21)
        Me.FrameConsultas.Controls.Add(Me.CboMes)
        Me.FrameConsultas.Controls.Add(Me.CboEjercicio)
        Me.FrameConsultas.Controls.Add(Me.lblSaldoTotal)
        Me.FrameConsultas.Controls.Add(Me.lblNumRegistro)
        Me.FrameConsultas.Controls.Add(Me.Label7)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.txtMovimiento)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameConsultas.Location = New System.Drawing.Point(0, 0)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameConsultas.Size = New System.Drawing.Size(1349, 101)
        Me.FrameConsultas.TabIndex = 16
        Me.FrameConsultas.TabStop = False
        '
        'chkCargaPresupuestoAnterior
        '
        Me.chkCargaPresupuestoAnterior.AutoSize = True
        Me.chkCargaPresupuestoAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCargaPresupuestoAnterior.Location = New System.Drawing.Point(946, 18)
        Me.chkCargaPresupuestoAnterior.Name = "chkCargaPresupuestoAnterior"
        Me.chkCargaPresupuestoAnterior.Size = New System.Drawing.Size(249, 22)
        Me.chkCargaPresupuestoAnterior.TabIndex = 584
        Me.chkCargaPresupuestoAnterior.Text = " Copiar Presupuesto Anterior"
        Me.chkCargaPresupuestoAnterior.UseVisualStyleBackColor = True
        '
        'CmdCancela
        '
        Me.CmdCancela.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.CmdCancela.FlatAppearance.BorderSize = 0
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.ForeColor = System.Drawing.Color.White
        Me.CmdCancela.Location = New System.Drawing.Point(1215, 45)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(130, 37)
        Me.CmdCancela.TabIndex = 583
        Me.CmdCancela.Text = "Regresar"
        Me.CmdCancela.UseVisualStyleBackColor = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.CmdAceptar.FlatAppearance.BorderSize = 0
        Me.CmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.ForeColor = System.Drawing.Color.White
        Me.CmdAceptar.Location = New System.Drawing.Point(1082, 45)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(130, 37)
        Me.CmdAceptar.TabIndex = 582
        Me.CmdAceptar.Text = "Crear"
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'cmdExportarXLS2
        '
        Me.cmdExportarXLS2.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmdExportarXLS2.FlatAppearance.BorderSize = 0
        Me.cmdExportarXLS2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExportarXLS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExportarXLS2.ForeColor = System.Drawing.Color.White
        Me.cmdExportarXLS2.Location = New System.Drawing.Point(946, 45)
        Me.cmdExportarXLS2.Name = "cmdExportarXLS2"
        Me.cmdExportarXLS2.Size = New System.Drawing.Size(130, 37)
        Me.cmdExportarXLS2.TabIndex = 581
        Me.cmdExportarXLS2.Text = "Exportar XLS"
        Me.cmdExportarXLS2.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Honeydew
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label23.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label23.Location = New System.Drawing.Point(744, 49)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(164, 27)
        Me.Label23.TabIndex = 580
        Me.Label23.Text = "0"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label24.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label24.Location = New System.Drawing.Point(765, 21)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(109, 24)
        Me.Label24.TabIndex = 579
        Me.Label24.Text = "$ Diferencia"
        '
        'lblEtiqueta
        '
        Me.lblEtiqueta.AutoSize = True
        Me.lblEtiqueta.BackColor = System.Drawing.Color.Transparent
        Me.lblEtiqueta.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEtiqueta.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEtiqueta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEtiqueta.Location = New System.Drawing.Point(501, 0)
        Me.lblEtiqueta.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEtiqueta.Name = "lblEtiqueta"
        Me.lblEtiqueta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEtiqueta.Size = New System.Drawing.Size(0, 17)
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
        Me.gp1.Location = New System.Drawing.Point(3, 107)
        Me.gp1.Name = "gp1"
        Me.gp1.Size = New System.Drawing.Size(284, 83)
        Me.gp1.TabIndex = 577
        Me.gp1.TabStop = False
        Me.gp1.Visible = False
        '
        'TxtFiltroNombre
        '
        Me.TxtFiltroNombre.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtFiltroNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFiltroNombre.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFiltroNombre.Location = New System.Drawing.Point(126, 20)
        Me.TxtFiltroNombre.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtFiltroNombre.Name = "TxtFiltroNombre"
        Me.TxtFiltroNombre.Size = New System.Drawing.Size(365, 24)
        Me.TxtFiltroNombre.TabIndex = 2
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label58.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label58.Location = New System.Drawing.Point(3, 52)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(55, 17)
        Me.Label58.TabIndex = 16
        Me.Label58.Text = "Cliente"
        '
        'TxtClienteConsulta
        '
        Me.TxtClienteConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtClienteConsulta.Location = New System.Drawing.Point(126, 49)
        Me.TxtClienteConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtClienteConsulta.MaxLength = 7
        Me.TxtClienteConsulta.Name = "TxtClienteConsulta"
        Me.TxtClienteConsulta.Size = New System.Drawing.Size(85, 22)
        Me.TxtClienteConsulta.TabIndex = 3
        Me.TxtClienteConsulta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnBuscaProv
        '
        Me.BtnBuscaProv.Image = CType(resources.GetObject("BtnBuscaProv.Image"), System.Drawing.Image)
        Me.BtnBuscaProv.Location = New System.Drawing.Point(218, 47)
        Me.BtnBuscaProv.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnBuscaProv.Name = "BtnBuscaProv"
        Me.BtnBuscaProv.Size = New System.Drawing.Size(28, 28)
        Me.BtnBuscaProv.TabIndex = 4
        Me.BtnBuscaProv.UseVisualStyleBackColor = True
        '
        'txtNombreClienteConsulta
        '
        Me.txtNombreClienteConsulta.BackColor = System.Drawing.Color.White
        Me.txtNombreClienteConsulta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombreClienteConsulta.Enabled = False
        Me.txtNombreClienteConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreClienteConsulta.Location = New System.Drawing.Point(248, 49)
        Me.txtNombreClienteConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNombreClienteConsulta.Name = "txtNombreClienteConsulta"
        Me.txtNombreClienteConsulta.Size = New System.Drawing.Size(243, 24)
        Me.txtNombreClienteConsulta.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label19.Location = New System.Drawing.Point(3, 24)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(109, 17)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "Nombre o RFC"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label22.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label22.Location = New System.Drawing.Point(256, 21)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 24)
        Me.Label22.TabIndex = 574
        Me.Label22.Text = "Mes"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label21.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label21.Location = New System.Drawing.Point(55, 21)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 24)
        Me.Label21.TabIndex = 573
        Me.Label21.Text = "Ejercicio"
        '
        'CboMes
        '
        Me.CboMes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboMes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMes.FormattingEnabled = True
        Me.CboMes.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.CboMes.Location = New System.Drawing.Point(211, 52)
        Me.CboMes.Margin = New System.Windows.Forms.Padding(4)
        Me.CboMes.Name = "CboMes"
        Me.CboMes.Size = New System.Drawing.Size(162, 25)
        Me.CboMes.TabIndex = 572
        '
        'CboEjercicio
        '
        Me.CboEjercicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEjercicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEjercicio.FormattingEnabled = True
        Me.CboEjercicio.Location = New System.Drawing.Point(14, 53)
        Me.CboEjercicio.Margin = New System.Windows.Forms.Padding(4)
        Me.CboEjercicio.MaxLength = 4
        Me.CboEjercicio.Name = "CboEjercicio"
        Me.CboEjercicio.Size = New System.Drawing.Size(162, 25)
        Me.CboEjercicio.TabIndex = 571
        '
        'lblSaldoTotal
        '
        Me.lblSaldoTotal.BackColor = System.Drawing.Color.MistyRose
        Me.lblSaldoTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaldoTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.lblSaldoTotal.ForeColor = System.Drawing.Color.Maroon
        Me.lblSaldoTotal.Location = New System.Drawing.Point(572, 50)
        Me.lblSaldoTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSaldoTotal.Name = "lblSaldoTotal"
        Me.lblSaldoTotal.Size = New System.Drawing.Size(164, 27)
        Me.lblSaldoTotal.TabIndex = 560
        Me.lblSaldoTotal.Text = "0"
        Me.lblSaldoTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumRegistro
        '
        Me.lblNumRegistro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNumRegistro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNumRegistro.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.lblNumRegistro.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblNumRegistro.Location = New System.Drawing.Point(400, 50)
        Me.lblNumRegistro.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNumRegistro.Name = "lblNumRegistro"
        Me.lblNumRegistro.Size = New System.Drawing.Size(164, 26)
        Me.lblNumRegistro.TabIndex = 559
        Me.lblNumRegistro.Text = "0"
        Me.lblNumRegistro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(589, 21)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 24)
        Me.Label7.TabIndex = 558
        Me.Label7.Text = "$ Egresos"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label6.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label6.Location = New System.Drawing.Point(406, 21)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 24)
        Me.Label6.TabIndex = 556
        Me.Label6.Text = "$ Ingresos"
        '
        'txtMovimiento
        '
        Me.txtMovimiento.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMovimiento.Location = New System.Drawing.Point(1216, 13)
        Me.txtMovimiento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMovimiento.MaxLength = 7
        Me.txtMovimiento.Name = "txtMovimiento"
        Me.txtMovimiento.Size = New System.Drawing.Size(129, 22)
        Me.txtMovimiento.TabIndex = 570
        Me.txtMovimiento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMovimiento.Visible = False
        '
        'TabGeneral
        '
        Me.TabGeneral.Controls.Add(Me.GridGral)
        Me.TabGeneral.Controls.Add(Me.GroupBox1)
        Me.TabGeneral.Controls.Add(Me.FrameAcciones)
        Me.TabGeneral.Location = New System.Drawing.Point(4, 25)
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGeneral.Size = New System.Drawing.Size(1349, 633)
        Me.TabGeneral.TabIndex = 6
        Me.TabGeneral.Text = "General"
        Me.TabGeneral.UseVisualStyleBackColor = True
        '
        'GridGral
        '
        Me.GridGral.AllowUserToAddRows = False
        Me.GridGral.AllowUserToDeleteRows = False
        Me.GridGral.BackgroundColor = System.Drawing.Color.White
        Me.GridGral.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridGral.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridGral.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.GridGral.ColumnHeadersHeight = 29
        Me.GridGral.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GridGral.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColMovimiento, Me.ColEjercicio, Me.ColEstatus, Me.ColIngresos, Me.ColEgresos, Me.ColFum1, Me.ColId_Usuario1})
        Me.GridGral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGral.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridGral.EnableHeadersVisualStyles = False
        Me.GridGral.GridColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.GridGral.Location = New System.Drawing.Point(3, 138)
        Me.GridGral.Margin = New System.Windows.Forms.Padding(4)
        Me.GridGral.Name = "GridGral"
        Me.GridGral.ReadOnly = True
        Me.GridGral.RowHeadersVisible = False
        Me.GridGral.RowHeadersWidth = 51
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial Narrow", 10.8!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.GridGral.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.GridGral.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridGral.Size = New System.Drawing.Size(1343, 492)
        Me.GridGral.TabIndex = 572
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Barra)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.CboEjercicioConsulta)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(3, 62)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(1343, 76)
        Me.GroupBox1.TabIndex = 567
        Me.GroupBox1.TabStop = False
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(481, 61)
        Me.Barra.Margin = New System.Windows.Forms.Padding(4)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(462, 10)
        Me.Barra.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(42, 26)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 17)
        Me.Label10.TabIndex = 568
        Me.Label10.Text = "Ejercicio"
        '
        'CboEjercicioConsulta
        '
        Me.CboEjercicioConsulta.BackColor = System.Drawing.Color.White
        Me.CboEjercicioConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEjercicioConsulta.FormattingEnabled = True
        Me.CboEjercicioConsulta.Location = New System.Drawing.Point(118, 23)
        Me.CboEjercicioConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.CboEjercicioConsulta.MaxLength = 4
        Me.CboEjercicioConsulta.Name = "CboEjercicioConsulta"
        Me.CboEjercicioConsulta.Size = New System.Drawing.Size(100, 25)
        Me.CboEjercicioConsulta.TabIndex = 566
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.cmdActualizar)
        Me.FrameAcciones.Controls.Add(Me.cmd_Salir)
        Me.FrameAcciones.Controls.Add(Me.cmdExportar)
        Me.FrameAcciones.Controls.Add(Me.cmdEliminar)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.cmdConsultar)
        Me.FrameAcciones.Controls.Add(Me.cmdModificar)
        Me.FrameAcciones.Controls.Add(Me.cmdNuevo)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameAcciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FrameAcciones.Location = New System.Drawing.Point(3, 3)
        Me.FrameAcciones.Margin = New System.Windows.Forms.Padding(4)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Padding = New System.Windows.Forms.Padding(4)
        Me.FrameAcciones.Size = New System.Drawing.Size(1343, 59)
        Me.FrameAcciones.TabIndex = 565
        Me.FrameAcciones.TabStop = False
        '
        'cmdActualizar
        '
        Me.cmdActualizar.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmdActualizar.FlatAppearance.BorderSize = 0
        Me.cmdActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdActualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdActualizar.ForeColor = System.Drawing.Color.White
        Me.cmdActualizar.Location = New System.Drawing.Point(747, 15)
        Me.cmdActualizar.Name = "cmdActualizar"
        Me.cmdActualizar.Size = New System.Drawing.Size(130, 37)
        Me.cmdActualizar.TabIndex = 573
        Me.cmdActualizar.Text = "Actualizar"
        Me.cmdActualizar.UseVisualStyleBackColor = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmd_Salir.FlatAppearance.BorderSize = 0
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.ForeColor = System.Drawing.Color.White
        Me.cmd_Salir.Location = New System.Drawing.Point(1194, 15)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(130, 37)
        Me.cmd_Salir.TabIndex = 572
        Me.cmd_Salir.Text = "Salir"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'cmdExportar
        '
        Me.cmdExportar.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmdExportar.FlatAppearance.BorderSize = 0
        Me.cmdExportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExportar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExportar.ForeColor = System.Drawing.Color.White
        Me.cmdExportar.Location = New System.Drawing.Point(1019, 15)
        Me.cmdExportar.Name = "cmdExportar"
        Me.cmdExportar.Size = New System.Drawing.Size(130, 37)
        Me.cmdExportar.TabIndex = 571
        Me.cmdExportar.Text = "Exportar XLS"
        Me.cmdExportar.UseVisualStyleBackColor = False
        '
        'cmdEliminar
        '
        Me.cmdEliminar.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmdEliminar.FlatAppearance.BorderSize = 0
        Me.cmdEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEliminar.ForeColor = System.Drawing.Color.White
        Me.cmdEliminar.Location = New System.Drawing.Point(324, 10)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(98, 37)
        Me.cmdEliminar.TabIndex = 56
        Me.cmdEliminar.Text = "Cancelar"
        Me.cmdEliminar.UseVisualStyleBackColor = False
        '
        'cmdRefrescar
        '
        Me.cmdRefrescar.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmdRefrescar.FlatAppearance.BorderSize = 0
        Me.cmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefrescar.ForeColor = System.Drawing.Color.White
        Me.cmdRefrescar.Location = New System.Drawing.Point(883, 15)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(130, 37)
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
        Me.cmdConsultar.Location = New System.Drawing.Point(220, 10)
        Me.cmdConsultar.Name = "cmdConsultar"
        Me.cmdConsultar.Size = New System.Drawing.Size(98, 37)
        Me.cmdConsultar.TabIndex = 55
        Me.cmdConsultar.Text = "Consultar"
        Me.cmdConsultar.UseVisualStyleBackColor = False
        '
        'cmdModificar
        '
        Me.cmdModificar.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmdModificar.FlatAppearance.BorderSize = 0
        Me.cmdModificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdModificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModificar.ForeColor = System.Drawing.Color.White
        Me.cmdModificar.Location = New System.Drawing.Point(116, 10)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Size = New System.Drawing.Size(98, 37)
        Me.cmdModificar.TabIndex = 54
        Me.cmdModificar.Text = "Modificar"
        Me.cmdModificar.UseVisualStyleBackColor = False
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.cmdNuevo.FlatAppearance.BorderSize = 0
        Me.cmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevo.ForeColor = System.Drawing.Color.White
        Me.cmdNuevo.Location = New System.Drawing.Point(12, 10)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(98, 37)
        Me.cmdNuevo.TabIndex = 53
        Me.cmdNuevo.Text = "Nuevo"
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'SStab
        '
        Me.SStab.Controls.Add(Me.TabGeneral)
        Me.SStab.Controls.Add(Me.TabDetalle)
        Me.SStab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SStab.Location = New System.Drawing.Point(0, 0)
        Me.SStab.Margin = New System.Windows.Forms.Padding(4)
        Me.SStab.Name = "SStab"
        Me.SStab.SelectedIndex = 0
        Me.SStab.Size = New System.Drawing.Size(1357, 662)
        Me.SStab.TabIndex = 11
        '
        'ColMovimiento
        '
        Me.ColMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMovimiento.HeaderText = "Movimiento"
        Me.ColMovimiento.MinimumWidth = 6
        Me.ColMovimiento.Name = "ColMovimiento"
        Me.ColMovimiento.ReadOnly = True
        Me.ColMovimiento.Width = 121
        '
        'ColEjercicio
        '
        Me.ColEjercicio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEjercicio.HeaderText = "Ejercicio"
        Me.ColEjercicio.MinimumWidth = 6
        Me.ColEjercicio.Name = "ColEjercicio"
        Me.ColEjercicio.ReadOnly = True
        Me.ColEjercicio.Width = 101
        '
        'ColEstatus
        '
        Me.ColEstatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEstatus.HeaderText = "Estatus"
        Me.ColEstatus.MinimumWidth = 6
        Me.ColEstatus.Name = "ColEstatus"
        Me.ColEstatus.ReadOnly = True
        Me.ColEstatus.Width = 93
        '
        'ColIngresos
        '
        Me.ColIngresos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColIngresos.HeaderText = "$ Ingresos"
        Me.ColIngresos.MinimumWidth = 6
        Me.ColIngresos.Name = "ColIngresos"
        Me.ColIngresos.ReadOnly = True
        Me.ColIngresos.Width = 114
        '
        'ColEgresos
        '
        Me.ColEgresos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEgresos.HeaderText = "$ Egresos"
        Me.ColEgresos.MinimumWidth = 6
        Me.ColEgresos.Name = "ColEgresos"
        Me.ColEgresos.ReadOnly = True
        Me.ColEgresos.Width = 112
        '
        'ColFum1
        '
        Me.ColFum1.HeaderText = "Fum"
        Me.ColFum1.MinimumWidth = 6
        Me.ColFum1.Name = "ColFum1"
        Me.ColFum1.ReadOnly = True
        Me.ColFum1.Width = 125
        '
        'ColId_Usuario1
        '
        Me.ColId_Usuario1.HeaderText = "Id_Usuario"
        Me.ColId_Usuario1.MinimumWidth = 6
        Me.ColId_Usuario1.Name = "ColId_Usuario1"
        Me.ColId_Usuario1.ReadOnly = True
        Me.ColId_Usuario1.Width = 125
        '
        'Movimiento
        '
        Me.Movimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Movimiento.HeaderText = "Movimiento"
        Me.Movimiento.Name = "Movimiento"
        Me.Movimiento.ReadOnly = True
        Me.Movimiento.Visible = False
        Me.Movimiento.Width = 121
        '
        'Id_Concepto
        '
        Me.Id_Concepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Id_Concepto.HeaderText = "Id_ConceptoCtb"
        Me.Id_Concepto.MinimumWidth = 6
        Me.Id_Concepto.Name = "Id_Concepto"
        Me.Id_Concepto.ReadOnly = True
        Me.Id_Concepto.Visible = False
        Me.Id_Concepto.Width = 155
        '
        'Concepto
        '
        Me.Concepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Concepto.HeaderText = "CONCEPTO"
        Me.Concepto.MaxInputLength = 70000
        Me.Concepto.MinimumWidth = 6
        Me.Concepto.Name = "Concepto"
        Me.Concepto.ReadOnly = True
        Me.Concepto.Width = 130
        '
        'Id_Grupo
        '
        Me.Id_Grupo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Id_Grupo.HeaderText = "Id_Grupo"
        Me.Id_Grupo.Name = "Id_Grupo"
        Me.Id_Grupo.ReadOnly = True
        Me.Id_Grupo.Visible = False
        Me.Id_Grupo.Width = 104
        '
        'Grupo
        '
        Me.Grupo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Grupo.HeaderText = "GRUPO"
        Me.Grupo.Name = "Grupo"
        Me.Grupo.Width = 97
        '
        'Clasificacion
        '
        Me.Clasificacion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Clasificacion.HeaderText = "Clasificacion"
        Me.Clasificacion.MinimumWidth = 6
        Me.Clasificacion.Name = "Clasificacion"
        Me.Clasificacion.ReadOnly = True
        Me.Clasificacion.Visible = False
        Me.Clasificacion.Width = 132
        '
        'ENE
        '
        Me.ENE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ENE.HeaderText = "ENERO"
        Me.ENE.MinimumWidth = 6
        Me.ENE.Name = "Ene"
        Me.ENE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ENE.Width = 95
        '
        'FEB
        '
        Me.FEB.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.FEB.HeaderText = "FEBRERO"
        Me.FEB.MinimumWidth = 6
        Me.FEB.Name = "Feb"
        Me.FEB.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FEB.Width = 117
        '
        'MAR
        '
        Me.MAR.HeaderText = "MARZO"
        Me.MAR.Name = "Mar"
        Me.MAR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ABR
        '
        Me.ABR.HeaderText = "ABRIL"
        Me.ABR.Name = "Abr"
        Me.ABR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'MAY
        '
        Me.MAY.HeaderText = "MAYO"
        Me.MAY.Name = "May"
        Me.MAY.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'JUN
        '
        Me.JUN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.JUN.HeaderText = "JUNIO"
        Me.JUN.Name = "Jun"
        Me.JUN.Width = 86
        '
        'JUL
        '
        Me.JUL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.JUL.HeaderText = "JULIO"
        Me.JUL.Name = "Jul"
        Me.JUL.Width = 84
        '
        'AGO
        '
        Me.AGO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AGO.HeaderText = "AGOSTO"
        Me.AGO.Name = "Ago"
        Me.AGO.Width = 107
        '
        'SEP
        '
        Me.SEP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.SEP.HeaderText = "SEPTIEMBRE"
        Me.SEP.Name = "Sep"
        Me.SEP.Width = 143
        '
        'OCT
        '
        Me.OCT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.OCT.HeaderText = "OCTUBRE"
        Me.OCT.Name = "Oct"
        Me.OCT.Width = 118
        '
        'NOV
        '
        Me.NOV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.NOV.HeaderText = "NOVIEMRE"
        Me.NOV.Name = "Nov"
        Me.NOV.Width = 124
        '
        'DIC
        '
        Me.DIC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DIC.HeaderText = "DICIEMBRE"
        Me.DIC.Name = "Dic"
        Me.DIC.Width = 129
        '
        'eeff_PresupuestoFlujo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1357, 662)
        Me.Controls.Add(Me.SStab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "eeff_PresupuestoFlujo"
        Me.Text = "Presupuesto de Flujo de Efectivo Mensual"
        Me.TabDetalle.ResumeLayout(False)
        Me.pIngresos.ResumeLayout(False)
        CType(Me.GridIngresosDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.gp1.ResumeLayout(False)
        Me.gp1.PerformLayout()
        Me.TabGeneral.ResumeLayout(False)
        CType(Me.GridGral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FrameAcciones.ResumeLayout(False)
        Me.SStab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents txtInconformidad As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTipo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaEmpleado As System.Windows.Forms.Button
    Friend WithEvents TxtId_Empleado As System.Windows.Forms.TextBox
    Friend WithEvents TxtNomEmpleado As System.Windows.Forms.TextBox
    Friend WithEvents TxtFin As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtInicio As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CboClasificacion As System.Windows.Forms.ComboBox
    Friend WithEvents TxtId_Registro As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents BtnAgregar As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaServicioTaller As System.Windows.Forms.Button
    Friend WithEvents TxtServicio As System.Windows.Forms.TextBox
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents DpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabDetalle As System.Windows.Forms.TabPage
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents CmdCancela As System.Windows.Forms.Button
    Friend WithEvents CmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdExportarXLS2 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents lblEtiqueta As System.Windows.Forms.Label
    Friend WithEvents gp1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtFiltroNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TxtClienteConsulta As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscaProv As System.Windows.Forms.Button
    Friend WithEvents txtNombreClienteConsulta As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CboMes As System.Windows.Forms.ComboBox
    Friend WithEvents CboEjercicio As System.Windows.Forms.ComboBox
    Friend WithEvents lblSaldoTotal As System.Windows.Forms.Label
    Friend WithEvents lblNumRegistro As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMovimiento As System.Windows.Forms.TextBox
    Friend WithEvents TabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents GridGral As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CboEjercicioConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents cmdActualizar As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents cmdExportar As System.Windows.Forms.Button
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents cmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents cmdConsultar As System.Windows.Forms.Button
    Friend WithEvents cmdModificar As System.Windows.Forms.Button
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents SStab As System.Windows.Forms.TabControl
    Friend WithEvents chkCargaPresupuestoAnterior As System.Windows.Forms.CheckBox
    Friend WithEvents pIngresos As System.Windows.Forms.Panel
    Friend WithEvents GridIngresosDet As System.Windows.Forms.DataGridView
    Friend WithEvents ColMovimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEjercicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEstatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIngresos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEgresos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFum1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColId_Usuario1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Movimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Id_Concepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Concepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Id_Grupo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grupo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clasificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ENE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ABR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MAY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JUN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JUL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SEP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OCT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIC As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
