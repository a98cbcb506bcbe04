<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbcAfeContable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbcAfeContable))
        Me.FrameOpciones = New System.Windows.Forms.GroupBox()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.CmdEliminar = New System.Windows.Forms.Button()
        Me.CmdConsultar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.CmdModificar = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColEmpresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAfeContable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCuentaContable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebeoHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOrden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColClave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFiltroCuenta = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CboAfectacionContableConsulta = New System.Windows.Forms.ComboBox()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.BtnReporte = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFiltroTipo = New System.Windows.Forms.TextBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        Me.TabCaptura = New System.Windows.Forms.TabPage()
        Me.TxtAfectable = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BtnBuscaCuenta = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Txt_NombreCuenta = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_Clave5 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_Clave4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_Clave = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_Descripcion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_Cuenta = New System.Windows.Forms.TextBox()
        Me.Cbo_DebeHaber = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_Orden = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Cbo_AfContable = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_Tipo = New System.Windows.Forms.TextBox()
        Me.FrameOpciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameConsultas.SuspendLayout()
        Me.TabCaptura.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrameOpciones
        '
        Me.FrameOpciones.Controls.Add(Me.CmdCancela)
        Me.FrameOpciones.Controls.Add(Me.CmdSalir)
        Me.FrameOpciones.Controls.Add(Me.CmdAceptar)
        Me.FrameOpciones.Controls.Add(Me.CmdEliminar)
        Me.FrameOpciones.Controls.Add(Me.CmdConsultar)
        Me.FrameOpciones.Controls.Add(Me.cmdNuevo)
        Me.FrameOpciones.Controls.Add(Me.CmdModificar)
        Me.FrameOpciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameOpciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameOpciones.Location = New System.Drawing.Point(0, 495)
        Me.FrameOpciones.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameOpciones.Name = "FrameOpciones"
        Me.FrameOpciones.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameOpciones.Size = New System.Drawing.Size(1045, 80)
        Me.FrameOpciones.TabIndex = 6
        Me.FrameOpciones.TabStop = False
        '
        'CmdCancela
        '
        Me.CmdCancela.BackColor = System.Drawing.Color.White
        Me.CmdCancela.Enabled = False
        Me.CmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.Image = CType(resources.GetObject("CmdCancela.Image"), System.Drawing.Image)
        Me.CmdCancela.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdCancela.Location = New System.Drawing.Point(797, 17)
        Me.CmdCancela.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(113, 55)
        Me.CmdCancela.TabIndex = 15
        Me.CmdCancela.Text = "Cancelar"
        Me.CmdCancela.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdCancela.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancela.UseVisualStyleBackColor = False
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"), System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(915, 17)
        Me.CmdSalir.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(113, 55)
        Me.CmdSalir.TabIndex = 16
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.BackColor = System.Drawing.Color.White
        Me.CmdAceptar.Enabled = False
        Me.CmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.Image = CType(resources.GetObject("CmdAceptar.Image"), System.Drawing.Image)
        Me.CmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdAceptar.Location = New System.Drawing.Point(680, 17)
        Me.CmdAceptar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(113, 55)
        Me.CmdAceptar.TabIndex = 14
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.BackColor = System.Drawing.Color.White
        Me.CmdEliminar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdEliminar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdEliminar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdEliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdEliminar.Image = CType(resources.GetObject("CmdEliminar.Image"), System.Drawing.Image)
        Me.CmdEliminar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdEliminar.Location = New System.Drawing.Point(364, 17)
        Me.CmdEliminar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdEliminar.Name = "CmdEliminar"
        Me.CmdEliminar.Size = New System.Drawing.Size(113, 55)
        Me.CmdEliminar.TabIndex = 13
        Me.CmdEliminar.Text = "&Eliminar"
        Me.CmdEliminar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdEliminar.UseVisualStyleBackColor = False
        '
        'CmdConsultar
        '
        Me.CmdConsultar.BackColor = System.Drawing.Color.White
        Me.CmdConsultar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdConsultar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdConsultar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdConsultar.Image = CType(resources.GetObject("CmdConsultar.Image"), System.Drawing.Image)
        Me.CmdConsultar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdConsultar.Location = New System.Drawing.Point(248, 17)
        Me.CmdConsultar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdConsultar.Name = "CmdConsultar"
        Me.CmdConsultar.Size = New System.Drawing.Size(113, 55)
        Me.CmdConsultar.TabIndex = 12
        Me.CmdConsultar.Text = "&Consultar"
        Me.CmdConsultar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdConsultar.UseVisualStyleBackColor = False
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
        Me.cmdNuevo.Location = New System.Drawing.Point(16, 17)
        Me.cmdNuevo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(113, 55)
        Me.cmdNuevo.TabIndex = 10
        Me.cmdNuevo.Text = "&Nuevo"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'CmdModificar
        '
        Me.CmdModificar.BackColor = System.Drawing.Color.White
        Me.CmdModificar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdModificar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdModificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdModificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdModificar.Image = CType(resources.GetObject("CmdModificar.Image"), System.Drawing.Image)
        Me.CmdModificar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdModificar.Location = New System.Drawing.Point(132, 17)
        Me.CmdModificar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdModificar.Name = "CmdModificar"
        Me.CmdModificar.Size = New System.Drawing.Size(113, 55)
        Me.CmdModificar.TabIndex = 11
        Me.CmdModificar.Text = "&Modificar"
        Me.CmdModificar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdModificar.UseVisualStyleBackColor = False
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Controls.Add(Me.TabCaptura)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(1045, 487)
        Me.SSTab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 25)
        Me.TabConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabConsulta.Size = New System.Drawing.Size(1037, 458)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColEmpresa, Me.ColAfeContable, Me.ColTipo, Me.ColDescripcion, Me.ColCuentaContable, Me.ColDebeoHaber, Me.ColOrden, Me.ColClave, Me.ColFum, Me.ColId_Usuario})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(4, 4)
        Me.Grid.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid.Name = "Grid"
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(1029, 337)
        Me.Grid.TabIndex = 1
        '
        'ColEmpresa
        '
        Me.ColEmpresa.Frozen = True
        Me.ColEmpresa.HeaderText = "Empresa"
        Me.ColEmpresa.Name = "ColEmpresa"
        '
        'ColAfeContable
        '
        Me.ColAfeContable.HeaderText = "AfeContable"
        Me.ColAfeContable.Name = "ColAfeContable"
        Me.ColAfeContable.Width = 90
        '
        'ColTipo
        '
        Me.ColTipo.HeaderText = "Tipo"
        Me.ColTipo.Name = "ColTipo"
        Me.ColTipo.Width = 80
        '
        'ColDescripcion
        '
        Me.ColDescripcion.HeaderText = "Descripcion"
        Me.ColDescripcion.Name = "ColDescripcion"
        Me.ColDescripcion.Width = 150
        '
        'ColCuentaContable
        '
        Me.ColCuentaContable.HeaderText = "Cuenta_Contable"
        Me.ColCuentaContable.Name = "ColCuentaContable"
        Me.ColCuentaContable.Width = 110
        '
        'ColDebeoHaber
        '
        Me.ColDebeoHaber.HeaderText = "Debe/Haber"
        Me.ColDebeoHaber.Name = "ColDebeoHaber"
        Me.ColDebeoHaber.Width = 75
        '
        'ColOrden
        '
        Me.ColOrden.HeaderText = "Orden"
        Me.ColOrden.Name = "ColOrden"
        Me.ColOrden.Width = 45
        '
        'ColClave
        '
        Me.ColClave.HeaderText = "Clave"
        Me.ColClave.Name = "ColClave"
        Me.ColClave.Width = 80
        '
        'ColFum
        '
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 120
        '
        'ColId_Usuario
        '
        Me.ColId_Usuario.HeaderText = "Id_Usuario"
        Me.ColId_Usuario.Name = "ColId_Usuario"
        Me.ColId_Usuario.Width = 80
        '
        'FrameConsultas
        '
        Me.FrameConsultas.Controls.Add(Me.Label12)
        Me.FrameConsultas.Controls.Add(Me.txtFiltroCuenta)
        Me.FrameConsultas.Controls.Add(Me.Label13)
        Me.FrameConsultas.Controls.Add(Me.CboAfectacionContableConsulta)
        Me.FrameConsultas.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameConsultas.Controls.Add(Me.BtnReporte)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.txtFiltroTipo)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.CmdRefrescar)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(4, 341)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(1029, 113)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(280, 54)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 17)
        Me.Label12.TabIndex = 330
        Me.Label12.Text = "Cuenta"
        '
        'txtFiltroCuenta
        '
        Me.txtFiltroCuenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFiltroCuenta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltroCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltroCuenta.Location = New System.Drawing.Point(237, 74)
        Me.txtFiltroCuenta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFiltroCuenta.Name = "txtFiltroCuenta"
        Me.txtFiltroCuenta.Size = New System.Drawing.Size(228, 23)
        Me.txtFiltroCuenta.TabIndex = 329
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(472, 54)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(138, 17)
        Me.Label13.TabIndex = 328
        Me.Label13.Text = "Afectacion Contable :"
        '
        'CboAfectacionContableConsulta
        '
        Me.CboAfectacionContableConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboAfectacionContableConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboAfectacionContableConsulta.ForeColor = System.Drawing.Color.Black
        Me.CboAfectacionContableConsulta.FormattingEnabled = True
        Me.CboAfectacionContableConsulta.Location = New System.Drawing.Point(476, 74)
        Me.CboAfectacionContableConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CboAfectacionContableConsulta.Name = "CboAfectacionContableConsulta"
        Me.CboAfectacionContableConsulta.Size = New System.Drawing.Size(185, 24)
        Me.CboAfectacionContableConsulta.TabIndex = 6
        '
        'BtnExporta_a_Excel
        '
        Me.BtnExporta_a_Excel.BackColor = System.Drawing.Color.White
        Me.BtnExporta_a_Excel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnExporta_a_Excel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnExporta_a_Excel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnExporta_a_Excel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExporta_a_Excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExporta_a_Excel.Image = CType(resources.GetObject("BtnExporta_a_Excel.Image"), System.Drawing.Image)
        Me.BtnExporta_a_Excel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(907, 49)
        Me.BtnExporta_a_Excel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(113, 55)
        Me.BtnExporta_a_Excel.TabIndex = 9
        Me.BtnExporta_a_Excel.Text = "Exportar Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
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
        Me.BtnReporte.Location = New System.Drawing.Point(789, 49)
        Me.BtnReporte.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnReporte.Name = "BtnReporte"
        Me.BtnReporte.Size = New System.Drawing.Size(113, 55)
        Me.BtnReporte.TabIndex = 8
        Me.BtnReporte.Text = "&Reporte"
        Me.BtnReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnReporte.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 54)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 17)
        Me.Label2.TabIndex = 292
        Me.Label2.Text = "Tipo"
        '
        'txtFiltroTipo
        '
        Me.txtFiltroTipo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFiltroTipo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltroTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltroTipo.Location = New System.Drawing.Point(8, 74)
        Me.txtFiltroTipo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFiltroTipo.Name = "txtFiltroTipo"
        Me.txtFiltroTipo.Size = New System.Drawing.Size(221, 23)
        Me.txtFiltroTipo.TabIndex = 5
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(7, 15)
        Me.Barra.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(1013, 26)
        Me.Barra.TabIndex = 3
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(672, 49)
        Me.CmdRefrescar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(113, 55)
        Me.CmdRefrescar.TabIndex = 7
        Me.CmdRefrescar.Tag = ""
        Me.CmdRefrescar.Text = "&Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
        '
        'TabCaptura
        '
        Me.TabCaptura.Controls.Add(Me.TxtAfectable)
        Me.TabCaptura.Controls.Add(Me.Label15)
        Me.TabCaptura.Controls.Add(Me.BtnBuscaCuenta)
        Me.TabCaptura.Controls.Add(Me.Label14)
        Me.TabCaptura.Controls.Add(Me.Txt_NombreCuenta)
        Me.TabCaptura.Controls.Add(Me.ListBox1)
        Me.TabCaptura.Controls.Add(Me.TextBox6)
        Me.TabCaptura.Controls.Add(Me.Label11)
        Me.TabCaptura.Controls.Add(Me.Txt_Clave5)
        Me.TabCaptura.Controls.Add(Me.Label8)
        Me.TabCaptura.Controls.Add(Me.Txt_Clave4)
        Me.TabCaptura.Controls.Add(Me.Label7)
        Me.TabCaptura.Controls.Add(Me.Txt_Clave)
        Me.TabCaptura.Controls.Add(Me.Label6)
        Me.TabCaptura.Controls.Add(Me.Txt_Descripcion)
        Me.TabCaptura.Controls.Add(Me.Label4)
        Me.TabCaptura.Controls.Add(Me.Txt_Cuenta)
        Me.TabCaptura.Controls.Add(Me.Cbo_DebeHaber)
        Me.TabCaptura.Controls.Add(Me.Label5)
        Me.TabCaptura.Controls.Add(Me.Txt_Orden)
        Me.TabCaptura.Controls.Add(Me.Label3)
        Me.TabCaptura.Controls.Add(Me.Label10)
        Me.TabCaptura.Controls.Add(Me.Cbo_AfContable)
        Me.TabCaptura.Controls.Add(Me.Label9)
        Me.TabCaptura.Controls.Add(Me.Txt_Tipo)
        Me.TabCaptura.Location = New System.Drawing.Point(4, 25)
        Me.TabCaptura.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabCaptura.Name = "TabCaptura"
        Me.TabCaptura.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabCaptura.Size = New System.Drawing.Size(1037, 458)
        Me.TabCaptura.TabIndex = 1
        Me.TabCaptura.Text = "Captura de Informacion"
        Me.TabCaptura.UseVisualStyleBackColor = True
        '
        'TxtAfectable
        '
        Me.TxtAfectable.BackColor = System.Drawing.Color.White
        Me.TxtAfectable.Enabled = False
        Me.TxtAfectable.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAfectable.Location = New System.Drawing.Point(489, 98)
        Me.TxtAfectable.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtAfectable.MaxLength = 3
        Me.TxtAfectable.Name = "TxtAfectable"
        Me.TxtAfectable.Size = New System.Drawing.Size(44, 24)
        Me.TxtAfectable.TabIndex = 24
        Me.TxtAfectable.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(391, 103)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 17)
        Me.Label15.TabIndex = 341
        Me.Label15.Text = "Afectable  :"
        '
        'BtnBuscaCuenta
        '
        Me.BtnBuscaCuenta.Image = CType(resources.GetObject("BtnBuscaCuenta.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta.Location = New System.Drawing.Point(359, 97)
        Me.BtnBuscaCuenta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnBuscaCuenta.Name = "BtnBuscaCuenta"
        Me.BtnBuscaCuenta.Size = New System.Drawing.Size(28, 28)
        Me.BtnBuscaCuenta.TabIndex = 23
        Me.BtnBuscaCuenta.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(12, 144)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 17)
        Me.Label14.TabIndex = 326
        Me.Label14.Text = "Nom Cuenta :"
        '
        'Txt_NombreCuenta
        '
        Me.Txt_NombreCuenta.BackColor = System.Drawing.Color.White
        Me.Txt_NombreCuenta.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.Txt_NombreCuenta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NombreCuenta.ForeColor = System.Drawing.Color.Black
        Me.Txt_NombreCuenta.Location = New System.Drawing.Point(127, 140)
        Me.Txt_NombreCuenta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Txt_NombreCuenta.MaxLength = 50
        Me.Txt_NombreCuenta.Name = "Txt_NombreCuenta"
        Me.Txt_NombreCuenta.ReadOnly = True
        Me.Txt_NombreCuenta.Size = New System.Drawing.Size(544, 24)
        Me.Txt_NombreCuenta.TabIndex = 25
        Me.Txt_NombreCuenta.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 17
        Me.ListBox1.Items.AddRange(New Object() {"@cta1prov", "@cta2prov", "@prov", "@ctabanco1", "@ctabanco2", "@ctaacr1", "@ctaacr2", "@ctaacli1", "@ctaacli2", "@ce", "@cs", "@zona", "@eje", "@mes", "@pventa", "@cp", "@super", "@vta", "@cta1art", "@division", "@depto", "@familia", "@articulo", "@ctacco1", "@ctacco2", "@ctacco3", "@ctauni1", "@ctauni2", "@ctauni3", "@ctaflu1", "@ctaflu2", "@ctaflu3", "@ccostocta1", "@ccostocta2", "@ccostocta3", "@ctafamilia", "@ctadepto", "@ctadivision", "@ctaarticulo", ""})
        Me.ListBox1.Location = New System.Drawing.Point(489, 181)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(532, 174)
        Me.ListBox1.TabIndex = 31
        Me.ListBox1.TabStop = False
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(675, 17)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox6.MaxLength = 12
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(347, 148)
        Me.TextBox6.TabIndex = 30
        Me.TextBox6.TabStop = False
        Me.TextBox6.Text = resources.GetString("TextBox6.Text")
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(11, 314)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(98, 17)
        Me.Label11.TabIndex = 324
        Me.Label11.Text = "Clave 5          :"
        '
        'Txt_Clave5
        '
        Me.Txt_Clave5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_Clave5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_Clave5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Clave5.ForeColor = System.Drawing.Color.Black
        Me.Txt_Clave5.Location = New System.Drawing.Point(127, 309)
        Me.Txt_Clave5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Txt_Clave5.MaxLength = 12
        Me.Txt_Clave5.Name = "Txt_Clave5"
        Me.Txt_Clave5.Size = New System.Drawing.Size(344, 24)
        Me.Txt_Clave5.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(11, 271)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 17)
        Me.Label8.TabIndex = 322
        Me.Label8.Text = "Clave 4          :"
        '
        'Txt_Clave4
        '
        Me.Txt_Clave4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_Clave4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_Clave4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Clave4.ForeColor = System.Drawing.Color.Black
        Me.Txt_Clave4.Location = New System.Drawing.Point(127, 266)
        Me.Txt_Clave4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Txt_Clave4.MaxLength = 12
        Me.Txt_Clave4.Name = "Txt_Clave4"
        Me.Txt_Clave4.Size = New System.Drawing.Size(344, 24)
        Me.Txt_Clave4.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(11, 229)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 17)
        Me.Label7.TabIndex = 320
        Me.Label7.Text = "Clave             :"
        '
        'Txt_Clave
        '
        Me.Txt_Clave.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_Clave.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_Clave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Clave.ForeColor = System.Drawing.Color.Black
        Me.Txt_Clave.Location = New System.Drawing.Point(127, 224)
        Me.Txt_Clave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Txt_Clave.MaxLength = 12
        Me.Txt_Clave.Name = "Txt_Clave"
        Me.Txt_Clave.Size = New System.Drawing.Size(344, 24)
        Me.Txt_Clave.TabIndex = 27
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(12, 186)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 17)
        Me.Label6.TabIndex = 318
        Me.Label6.Text = "Descripcion   :"
        '
        'Txt_Descripcion
        '
        Me.Txt_Descripcion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_Descripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_Descripcion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Descripcion.ForeColor = System.Drawing.Color.Black
        Me.Txt_Descripcion.Location = New System.Drawing.Point(127, 181)
        Me.Txt_Descripcion.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Txt_Descripcion.MaxLength = 40
        Me.Txt_Descripcion.Name = "Txt_Descripcion"
        Me.Txt_Descripcion.Size = New System.Drawing.Size(344, 24)
        Me.Txt_Descripcion.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 103)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 17)
        Me.Label4.TabIndex = 316
        Me.Label4.Text = "Cuenta         :"
        '
        'Txt_Cuenta
        '
        Me.Txt_Cuenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_Cuenta.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.Txt_Cuenta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Cuenta.ForeColor = System.Drawing.Color.Black
        Me.Txt_Cuenta.Location = New System.Drawing.Point(127, 98)
        Me.Txt_Cuenta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Txt_Cuenta.MaxLength = 50
        Me.Txt_Cuenta.Name = "Txt_Cuenta"
        Me.Txt_Cuenta.Size = New System.Drawing.Size(228, 24)
        Me.Txt_Cuenta.TabIndex = 22
        '
        'Cbo_DebeHaber
        '
        Me.Cbo_DebeHaber.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cbo_DebeHaber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_DebeHaber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_DebeHaber.ForeColor = System.Drawing.Color.Black
        Me.Cbo_DebeHaber.FormattingEnabled = True
        Me.Cbo_DebeHaber.Items.AddRange(New Object() {"DEBE", "HABER"})
        Me.Cbo_DebeHaber.Location = New System.Drawing.Point(489, 58)
        Me.Cbo_DebeHaber.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Cbo_DebeHaber.Name = "Cbo_DebeHaber"
        Me.Cbo_DebeHaber.Size = New System.Drawing.Size(181, 25)
        Me.Cbo_DebeHaber.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(369, 63)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 17)
        Me.Label5.TabIndex = 313
        Me.Label5.Text = "Debe / Haber :"
        '
        'Txt_Orden
        '
        Me.Txt_Orden.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_Orden.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Txt_Orden.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Orden.ForeColor = System.Drawing.Color.Black
        Me.Txt_Orden.FormattingEnabled = True
        Me.Txt_Orden.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.Txt_Orden.Location = New System.Drawing.Point(296, 57)
        Me.Txt_Orden.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Txt_Orden.Name = "Txt_Orden"
        Me.Txt_Orden.Size = New System.Drawing.Size(59, 25)
        Me.Txt_Orden.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(5, 12)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 17)
        Me.Label3.TabIndex = 307
        Me.Label3.Text = "Afe Contable :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(12, 63)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 17)
        Me.Label10.TabIndex = 309
        Me.Label10.Text = "Tipo              :"
        '
        'Cbo_AfContable
        '
        Me.Cbo_AfContable.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Cbo_AfContable.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cbo_AfContable.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cbo_AfContable.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_AfContable.ForeColor = System.Drawing.Color.Black
        Me.Cbo_AfContable.FormattingEnabled = True
        Me.Cbo_AfContable.Items.AddRange(New Object() {"ACTIVO", "INACTIVO"})
        Me.Cbo_AfContable.Location = New System.Drawing.Point(127, 7)
        Me.Cbo_AfContable.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Cbo_AfContable.Name = "Cbo_AfContable"
        Me.Cbo_AfContable.Size = New System.Drawing.Size(181, 25)
        Me.Cbo_AfContable.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(243, 62)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 17)
        Me.Label9.TabIndex = 304
        Me.Label9.Text = "Orden"
        '
        'Txt_Tipo
        '
        Me.Txt_Tipo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_Tipo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_Tipo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tipo.ForeColor = System.Drawing.Color.Black
        Me.Txt_Tipo.Location = New System.Drawing.Point(127, 58)
        Me.Txt_Tipo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Txt_Tipo.MaxLength = 12
        Me.Txt_Tipo.Name = "Txt_Tipo"
        Me.Txt_Tipo.Size = New System.Drawing.Size(112, 24)
        Me.Txt_Tipo.TabIndex = 19
        '
        'frmAbcAfeContable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1045, 575)
        Me.Controls.Add(Me.FrameOpciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmAbcAfeContable"
        Me.Text = "Afectacion Contable"
        Me.FrameOpciones.ResumeLayout(False)
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.TabCaptura.ResumeLayout(False)
        Me.TabCaptura.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameOpciones As System.Windows.Forms.GroupBox
    Private WithEvents CmdCancela As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents CmdAceptar As System.Windows.Forms.Button
    Private WithEvents CmdEliminar As System.Windows.Forms.Button
    Private WithEvents CmdConsultar As System.Windows.Forms.Button
    Private WithEvents cmdNuevo As System.Windows.Forms.Button
    Private WithEvents CmdModificar As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Private WithEvents BtnReporte As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFiltroTipo As System.Windows.Forms.TextBox
    Public WithEvents Barra As System.Windows.Forms.ProgressBar
    Private WithEvents CmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents TabCaptura As System.Windows.Forms.TabPage
    Friend WithEvents Cbo_AfContable As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Tipo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_Orden As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_Clave5 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_Clave4 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txt_Clave As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_Descripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_Cuenta As System.Windows.Forms.TextBox
    Friend WithEvents Cbo_DebeHaber As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CboAfectacionContableConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Txt_NombreCuenta As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscaCuenta As System.Windows.Forms.Button
    Friend WithEvents TxtAfectable As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtFiltroCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ColEmpresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAfeContable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCuentaContable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebeoHaber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColOrden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColClave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColId_Usuario As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
