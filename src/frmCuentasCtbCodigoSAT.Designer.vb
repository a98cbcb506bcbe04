<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCuentasCtbCodigoSAT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCuentasCtbCodigoSAT))
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColId_Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_CuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNivel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCodigoSAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColBuscar = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CboCuentasMostrar = New System.Windows.Forms.ComboBox()
        Me.ChkSoloPendientes = New System.Windows.Forms.CheckBox()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.txtFiltroNombre = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CboBajaConsulta = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CboNivelConsulta = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFiltroCuenta = New System.Windows.Forms.TextBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.CmdCancelar = New System.Windows.Forms.Button()
        Me.CmdGuardar = New System.Windows.Forms.Button()
        Me.CmdActivarEdicion = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameConsultas.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 362)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToOrderColumns = True
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColId_Empresa, Me.ColId_CuentaCtb, Me.ColNombre, Me.ColNivel, Me.ColCodigoSAT, Me.ColBuscar, Me.ColDescripcion})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(770, 258)
        Me.Grid.StandardTab = True
        Me.Grid.TabIndex = 79
        '
        'ColId_Empresa
        '
        Me.ColId_Empresa.Frozen = True
        Me.ColId_Empresa.HeaderText = "Empresa"
        Me.ColId_Empresa.Name = "ColId_Empresa"
        Me.ColId_Empresa.ReadOnly = True
        Me.ColId_Empresa.Width = 85
        '
        'ColId_CuentaCtb
        '
        Me.ColId_CuentaCtb.Frozen = True
        Me.ColId_CuentaCtb.HeaderText = "Cuenta"
        Me.ColId_CuentaCtb.Name = "ColId_CuentaCtb"
        Me.ColId_CuentaCtb.ReadOnly = True
        '
        'ColNombre
        '
        Me.ColNombre.Frozen = True
        Me.ColNombre.HeaderText = "Nombre"
        Me.ColNombre.Name = "ColNombre"
        Me.ColNombre.ReadOnly = True
        Me.ColNombre.Width = 180
        '
        'ColNivel
        '
        Me.ColNivel.HeaderText = "Nivel"
        Me.ColNivel.Name = "ColNivel"
        Me.ColNivel.ReadOnly = True
        Me.ColNivel.Width = 35
        '
        'ColCodigoSAT
        '
        Me.ColCodigoSAT.HeaderText = "Codigo_SAT"
        Me.ColCodigoSAT.Name = "ColCodigoSAT"
        Me.ColCodigoSAT.Width = 80
        '
        'ColBuscar
        '
        Me.ColBuscar.HeaderText = "..."
        Me.ColBuscar.Name = "ColBuscar"
        Me.ColBuscar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColBuscar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColBuscar.Width = 25
        '
        'ColDescripcion
        '
        Me.ColDescripcion.HeaderText = "Descripcion"
        Me.ColDescripcion.Name = "ColDescripcion"
        Me.ColDescripcion.ReadOnly = True
        Me.ColDescripcion.Width = 200
        '
        'FrameConsultas
        '
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.CboCuentasMostrar)
        Me.FrameConsultas.Controls.Add(Me.ChkSoloPendientes)
        Me.FrameConsultas.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameConsultas.Controls.Add(Me.txtFiltroNombre)
        Me.FrameConsultas.Controls.Add(Me.Label28)
        Me.FrameConsultas.Controls.Add(Me.CboBajaConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label12)
        Me.FrameConsultas.Controls.Add(Me.CboNivelConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.Label1)
        Me.FrameConsultas.Controls.Add(Me.txtFiltroCuenta)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.CmdCancelar)
        Me.FrameConsultas.Controls.Add(Me.CmdGuardar)
        Me.FrameConsultas.Controls.Add(Me.CmdActivarEdicion)
        Me.FrameConsultas.Controls.Add(Me.CmdSalir)
        Me.FrameConsultas.Controls.Add(Me.cmdRefrescar)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(3, 261)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(770, 98)
        Me.FrameConsultas.TabIndex = 1
        Me.FrameConsultas.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(329, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 303
        Me.Label3.Text = "Baja   :"
        '
        'CboCuentasMostrar
        '
        Me.CboCuentasMostrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboCuentasMostrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboCuentasMostrar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboCuentasMostrar.FormattingEnabled = True
        Me.CboCuentasMostrar.Items.AddRange(New Object() {"TODAS", "ASIGNADAS", "DESASIGNADAS"})
        Me.CboCuentasMostrar.Location = New System.Drawing.Point(332, 30)
        Me.CboCuentasMostrar.Name = "CboCuentasMostrar"
        Me.CboCuentasMostrar.Size = New System.Drawing.Size(188, 21)
        Me.CboCuentasMostrar.TabIndex = 302
        '
        'ChkSoloPendientes
        '
        Me.ChkSoloPendientes.AutoSize = True
        Me.ChkSoloPendientes.Location = New System.Drawing.Point(524, 10)
        Me.ChkSoloPendientes.Name = "ChkSoloPendientes"
        Me.ChkSoloPendientes.Size = New System.Drawing.Size(175, 17)
        Me.ChkSoloPendientes.TabIndex = 301
        Me.ChkSoloPendientes.Text = "Ver Solo Pendientes de Asignar"
        Me.ChkSoloPendientes.UseVisualStyleBackColor = True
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
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(604, 57)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(85, 40)
        Me.BtnExporta_a_Excel.TabIndex = 11
        Me.BtnExporta_a_Excel.Text = "&Exporta Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'txtFiltroNombre
        '
        Me.txtFiltroNombre.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFiltroNombre.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltroNombre.Location = New System.Drawing.Point(3, 74)
        Me.txtFiltroNombre.MaxLength = 30
        Me.txtFiltroNombre.Name = "txtFiltroNombre"
        Me.txtFiltroNombre.Size = New System.Drawing.Size(180, 21)
        Me.txtFiltroNombre.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(5, 57)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(89, 13)
        Me.Label28.TabIndex = 300
        Me.Label28.Text = "Nombre Cuenta :"
        '
        'CboBajaConsulta
        '
        Me.CboBajaConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboBajaConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboBajaConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboBajaConsulta.FormattingEnabled = True
        Me.CboBajaConsulta.Items.AddRange(New Object() {"TODAS", "SI", "NO"})
        Me.CboBajaConsulta.Location = New System.Drawing.Point(249, 30)
        Me.CboBajaConsulta.Name = "CboBajaConsulta"
        Me.CboBajaConsulta.Size = New System.Drawing.Size(80, 21)
        Me.CboBajaConsulta.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(252, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 299
        Me.Label12.Text = "Baja   :"
        '
        'CboNivelConsulta
        '
        Me.CboNivelConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboNivelConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboNivelConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboNivelConsulta.FormattingEnabled = True
        Me.CboNivelConsulta.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.CboNivelConsulta.Location = New System.Drawing.Point(186, 30)
        Me.CboNivelConsulta.Name = "CboNivelConsulta"
        Me.CboNivelConsulta.Size = New System.Drawing.Size(60, 21)
        Me.CboNivelConsulta.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(189, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 297
        Me.Label2.Text = "Nivel :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 296
        Me.Label1.Text = "Numero Cuenta :"
        '
        'txtFiltroCuenta
        '
        Me.txtFiltroCuenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFiltroCuenta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltroCuenta.Location = New System.Drawing.Point(3, 30)
        Me.txtFiltroCuenta.MaxLength = 30
        Me.txtFiltroCuenta.Name = "txtFiltroCuenta"
        Me.txtFiltroCuenta.Size = New System.Drawing.Size(180, 21)
        Me.txtFiltroCuenta.TabIndex = 2
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(522, 30)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(244, 21)
        Me.Barra.TabIndex = 6
        '
        'CmdCancelar
        '
        Me.CmdCancelar.BackColor = System.Drawing.Color.White
        Me.CmdCancelar.Enabled = False
        Me.CmdCancelar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancelar.Image = CType(resources.GetObject("CmdCancelar.Image"), System.Drawing.Image)
        Me.CmdCancelar.Location = New System.Drawing.Point(522, 57)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(80, 40)
        Me.CmdCancelar.TabIndex = 10
        Me.CmdCancelar.Text = "Cancelar"
        Me.CmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdCancelar.UseVisualStyleBackColor = False
        '
        'CmdGuardar
        '
        Me.CmdGuardar.BackColor = System.Drawing.Color.White
        Me.CmdGuardar.Enabled = False
        Me.CmdGuardar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdGuardar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdGuardar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdGuardar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGuardar.Image = CType(resources.GetObject("CmdGuardar.Image"), System.Drawing.Image)
        Me.CmdGuardar.Location = New System.Drawing.Point(440, 57)
        Me.CmdGuardar.Name = "CmdGuardar"
        Me.CmdGuardar.Size = New System.Drawing.Size(80, 40)
        Me.CmdGuardar.TabIndex = 9
        Me.CmdGuardar.Text = "Guardar"
        Me.CmdGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdGuardar.UseVisualStyleBackColor = False
        '
        'CmdActivarEdicion
        '
        Me.CmdActivarEdicion.BackColor = System.Drawing.Color.White
        Me.CmdActivarEdicion.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdActivarEdicion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdActivarEdicion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdActivarEdicion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdActivarEdicion.Image = CType(resources.GetObject("CmdActivarEdicion.Image"), System.Drawing.Image)
        Me.CmdActivarEdicion.Location = New System.Drawing.Point(332, 57)
        Me.CmdActivarEdicion.Name = "CmdActivarEdicion"
        Me.CmdActivarEdicion.Size = New System.Drawing.Size(105, 40)
        Me.CmdActivarEdicion.TabIndex = 8
        Me.CmdActivarEdicion.Text = "Modo Edicion :"
        Me.CmdActivarEdicion.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdActivarEdicion.UseVisualStyleBackColor = False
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
        Me.CmdSalir.Location = New System.Drawing.Point(691, 57)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(75, 40)
        Me.CmdSalir.TabIndex = 12
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(249, 57)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(80, 40)
        Me.cmdRefrescar.TabIndex = 7
        Me.cmdRefrescar.Text = "&Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(784, 388)
        Me.SSTab.TabIndex = 0
        '
        'frmCuentasCtbCodigoSAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 391)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCuentasCtbCodigoSAT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asignacion de Codigos Agupadores del SAT Cuentas Contables"
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Private WithEvents CmdCancelar As System.Windows.Forms.Button
    Private WithEvents CmdGuardar As System.Windows.Forms.Button
    Private WithEvents CmdActivarEdicion As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Public WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents txtFiltroNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents CboBajaConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CboNivelConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFiltroCuenta As System.Windows.Forms.TextBox
    Friend WithEvents ColId_Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColId_CuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNivel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCodigoSAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColBuscar As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents BtnExporta_a_Excel As Button
    Friend WithEvents ChkSoloPendientes As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents CboCuentasMostrar As ComboBox
End Class
