<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmAbcEdosFinancierosCtas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAbcEdosFinancierosCtas))
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbSucursalFiltro = New System.Windows.Forms.ComboBox()
        Me.CmdActualizar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtFiltro = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtConcepto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNomReporte = New System.Windows.Forms.TextBox()
        Me.TxtReporteID = New System.Windows.Forms.TextBox()
        Me.TxtIDconcepto = New System.Windows.Forms.TextBox()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Colid_ctactb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColReporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colusuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colfum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gpT1 = New System.Windows.Forms.GroupBox()
        Me.BtnBuscaCuenta1 = New System.Windows.Forms.Button()
        Me.TxtCuentaInicial = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuentaInicial = New System.Windows.Forms.TextBox()
        Me.CmbSucursal = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.FrameAcciones.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpT1.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.BackColor = System.Drawing.Color.White
        Me.FrameAcciones.Controls.Add(Me.Label5)
        Me.FrameAcciones.Controls.Add(Me.CmbSucursalFiltro)
        Me.FrameAcciones.Controls.Add(Me.CmdActualizar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Controls.Add(Me.Label4)
        Me.FrameAcciones.Controls.Add(Me.TxtFiltro)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 474)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(941, 86)
        Me.FrameAcciones.TabIndex = 10
        Me.FrameAcciones.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(13, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(73, 21)
        Me.Label5.TabIndex = 693
        Me.Label5.Text = "Sucursal:"
        '
        'CmbSucursalFiltro
        '
        Me.CmbSucursalFiltro.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbSucursalFiltro.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSucursalFiltro.FormattingEnabled = True
        Me.CmbSucursalFiltro.Location = New System.Drawing.Point(89, 51)
        Me.CmbSucursalFiltro.Name = "CmbSucursalFiltro"
        Me.CmbSucursalFiltro.Size = New System.Drawing.Size(170, 27)
        Me.CmbSucursalFiltro.TabIndex = 691
        '
        'CmdActualizar
        '
        Me.CmdActualizar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmdActualizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdActualizar.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.CmdActualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmdActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdActualizar.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdActualizar.ForeColor = System.Drawing.Color.Green
        Me.CmdActualizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdActualizar.Location = New System.Drawing.Point(720, 22)
        Me.CmdActualizar.Name = "CmdActualizar"
        Me.CmdActualizar.Size = New System.Drawing.Size(95, 31)
        Me.CmdActualizar.TabIndex = 80
        Me.CmdActualizar.Text = "Refrescar"
        Me.CmdActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdActualizar.UseVisualStyleBackColor = False
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmdSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.ForeColor = System.Drawing.Color.Black
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(834, 22)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(95, 31)
        Me.CmdSalir.TabIndex = 6
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(23, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(59, 21)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Cuenta"
        '
        'TxtFiltro
        '
        Me.TxtFiltro.AcceptsReturn = True
        Me.TxtFiltro.BackColor = System.Drawing.Color.White
        Me.TxtFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFiltro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFiltro.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFiltro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFiltro.Location = New System.Drawing.Point(89, 22)
        Me.TxtFiltro.MaxLength = 10
        Me.TxtFiltro.Name = "TxtFiltro"
        Me.TxtFiltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFiltro.Size = New System.Drawing.Size(150, 27)
        Me.TxtFiltro.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(0, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(142, 21)
        Me.Label6.TabIndex = 701
        Me.Label6.Text = "Concepto Contable"
        '
        'txtConcepto
        '
        Me.txtConcepto.AcceptsReturn = True
        Me.txtConcepto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtConcepto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtConcepto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtConcepto.Enabled = False
        Me.txtConcepto.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtConcepto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtConcepto.Location = New System.Drawing.Point(164, 44)
        Me.txtConcepto.MaxLength = 50
        Me.txtConcepto.Name = "txtConcepto"
        Me.txtConcepto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConcepto.Size = New System.Drawing.Size(469, 28)
        Me.txtConcepto.TabIndex = 700
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(13, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(131, 21)
        Me.Label3.TabIndex = 699
        Me.Label3.Text = "Reporte Contable"
        '
        'txtNomReporte
        '
        Me.txtNomReporte.AcceptsReturn = True
        Me.txtNomReporte.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNomReporte.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomReporte.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNomReporte.Enabled = False
        Me.txtNomReporte.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtNomReporte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNomReporte.Location = New System.Drawing.Point(164, 13)
        Me.txtNomReporte.MaxLength = 50
        Me.txtNomReporte.Name = "txtNomReporte"
        Me.txtNomReporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNomReporte.Size = New System.Drawing.Size(469, 28)
        Me.txtNomReporte.TabIndex = 698
        '
        'TxtReporteID
        '
        Me.TxtReporteID.AcceptsReturn = True
        Me.TxtReporteID.BackColor = System.Drawing.Color.White
        Me.TxtReporteID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtReporteID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtReporteID.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtReporteID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtReporteID.Location = New System.Drawing.Point(636, 13)
        Me.TxtReporteID.MaxLength = 10
        Me.TxtReporteID.Name = "TxtReporteID"
        Me.TxtReporteID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtReporteID.Size = New System.Drawing.Size(122, 27)
        Me.TxtReporteID.TabIndex = 697
        Me.TxtReporteID.Visible = False
        '
        'TxtIDconcepto
        '
        Me.TxtIDconcepto.AcceptsReturn = True
        Me.TxtIDconcepto.BackColor = System.Drawing.Color.White
        Me.TxtIDconcepto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIDconcepto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtIDconcepto.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIDconcepto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtIDconcepto.Location = New System.Drawing.Point(636, 40)
        Me.TxtIDconcepto.MaxLength = 10
        Me.TxtIDconcepto.Name = "TxtIDconcepto"
        Me.TxtIDconcepto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtIDconcepto.Size = New System.Drawing.Size(122, 27)
        Me.TxtIDconcepto.TabIndex = 696
        Me.TxtIDconcepto.Visible = False
        '
        'cmdEliminar
        '
        Me.cmdEliminar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdEliminar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEliminar.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdEliminar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEliminar.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEliminar.ForeColor = System.Drawing.Color.Black
        Me.cmdEliminar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdEliminar.Location = New System.Drawing.Point(778, 42)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(95, 31)
        Me.cmdEliminar.TabIndex = 6
        Me.cmdEliminar.Text = "Eliminar"
        Me.cmdEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdEliminar.UseVisualStyleBackColor = False
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdNuevo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdNuevo.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdNuevo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevo.ForeColor = System.Drawing.Color.Black
        Me.cmdNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNuevo.Location = New System.Drawing.Point(778, 9)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(95, 31)
        Me.cmdNuevo.TabIndex = 6
        Me.cmdNuevo.Text = "Agregar"
        Me.cmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 28)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(933, 445)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'FrameConsultas
        '
        Me.FrameConsultas.AutoSize = True
        Me.FrameConsultas.Controls.Add(Me.Grid)
        Me.FrameConsultas.Controls.Add(Me.gpT1)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameConsultas.Location = New System.Drawing.Point(3, 3)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(927, 439)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.RaisedHorizontal
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Colid_ctactb, Me.ColCuenta, Me.ColConCtb, Me.ColReporte, Me.ColSucursal, Me.Colusuario, Me.Colfum})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 176)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SteelBlue
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(921, 260)
        Me.Grid.TabIndex = 84
        '
        'Colid_ctactb
        '
        Me.Colid_ctactb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Colid_ctactb.HeaderText = "ID Cuenta contable"
        Me.Colid_ctactb.Name = "Colid_ctactb"
        Me.Colid_ctactb.Width = 155
        '
        'ColCuenta
        '
        Me.ColCuenta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCuenta.HeaderText = "Cuenta"
        Me.ColCuenta.Name = "ColCuenta"
        Me.ColCuenta.Width = 88
        '
        'ColConCtb
        '
        Me.ColConCtb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColConCtb.HeaderText = "ID Concepto contable"
        Me.ColConCtb.Name = "ColConCtb"
        Me.ColConCtb.Visible = False
        '
        'ColReporte
        '
        Me.ColReporte.HeaderText = "ID Reporte contable"
        Me.ColReporte.Name = "ColReporte"
        Me.ColReporte.Visible = False
        '
        'ColSucursal
        '
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.Name = "ColSucursal"
        '
        'Colusuario
        '
        Me.Colusuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Colusuario.HeaderText = "FUM"
        Me.Colusuario.Name = "Colusuario"
        Me.Colusuario.Width = 73
        '
        'Colfum
        '
        Me.Colfum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Colfum.HeaderText = "Usuario"
        Me.Colfum.Name = "Colfum"
        Me.Colfum.Width = 93
        '
        'gpT1
        '
        Me.gpT1.Controls.Add(Me.BtnBuscaCuenta1)
        Me.gpT1.Controls.Add(Me.TxtCuentaInicial)
        Me.gpT1.Controls.Add(Me.TxtNombreCuentaInicial)
        Me.gpT1.Controls.Add(Me.CmbSucursal)
        Me.gpT1.Controls.Add(Me.Label2)
        Me.gpT1.Controls.Add(Me.Label1)
        Me.gpT1.Controls.Add(Me.TxtReporteID)
        Me.gpT1.Controls.Add(Me.Label6)
        Me.gpT1.Controls.Add(Me.TxtIDconcepto)
        Me.gpT1.Controls.Add(Me.txtConcepto)
        Me.gpT1.Controls.Add(Me.txtNomReporte)
        Me.gpT1.Controls.Add(Me.Label3)
        Me.gpT1.Controls.Add(Me.cmdEliminar)
        Me.gpT1.Controls.Add(Me.cmdNuevo)
        Me.gpT1.Dock = System.Windows.Forms.DockStyle.Top
        Me.gpT1.Location = New System.Drawing.Point(3, 23)
        Me.gpT1.Name = "gpT1"
        Me.gpT1.Size = New System.Drawing.Size(921, 153)
        Me.gpT1.TabIndex = 87
        Me.gpT1.TabStop = False
        '
        'BtnBuscaCuenta1
        '
        Me.BtnBuscaCuenta1.Image = CType(resources.GetObject("BtnBuscaCuenta1.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta1.Location = New System.Drawing.Point(318, 73)
        Me.BtnBuscaCuenta1.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnBuscaCuenta1.Name = "BtnBuscaCuenta1"
        Me.BtnBuscaCuenta1.Size = New System.Drawing.Size(28, 28)
        Me.BtnBuscaCuenta1.TabIndex = 707
        Me.BtnBuscaCuenta1.UseVisualStyleBackColor = True
        '
        'TxtCuentaInicial
        '
        Me.TxtCuentaInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaInicial.Location = New System.Drawing.Point(164, 74)
        Me.TxtCuentaInicial.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCuentaInicial.Name = "TxtCuentaInicial"
        Me.TxtCuentaInicial.Size = New System.Drawing.Size(152, 24)
        Me.TxtCuentaInicial.TabIndex = 706
        '
        'TxtNombreCuentaInicial
        '
        Me.TxtNombreCuentaInicial.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuentaInicial.Enabled = False
        Me.TxtNombreCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuentaInicial.Location = New System.Drawing.Point(354, 74)
        Me.TxtNombreCuentaInicial.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtNombreCuentaInicial.Name = "TxtNombreCuentaInicial"
        Me.TxtNombreCuentaInicial.Size = New System.Drawing.Size(279, 24)
        Me.TxtNombreCuentaInicial.TabIndex = 708
        '
        'CmbSucursal
        '
        Me.CmbSucursal.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbSucursal.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSucursal.FormattingEnabled = True
        Me.CmbSucursal.Location = New System.Drawing.Point(164, 102)
        Me.CmbSucursal.Name = "CmbSucursal"
        Me.CmbSucursal.Size = New System.Drawing.Size(192, 27)
        Me.CmbSucursal.TabIndex = 705
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(78, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 17)
        Me.Label2.TabIndex = 704
        Me.Label2.Text = "Sucursal"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(17, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 17)
        Me.Label1.TabIndex = 702
        Me.Label1.Text = "ID cuenta contable"
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(941, 477)
        Me.SSTab.TabIndex = 0
        '
        'FrmAbcEdosFinancierosCtas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(941, 560)
        Me.ControlBox = False
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmAbcEdosFinancierosCtas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Usuarios del Sistema"
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.TabConsulta.ResumeLayout(False)
        Me.TabConsulta.PerformLayout()
        Me.FrameConsultas.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpT1.ResumeLayout(False)
        Me.gpT1.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents cmdEliminar As System.Windows.Forms.Button
    Private WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TxtFiltro As System.Windows.Forms.TextBox
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Private WithEvents CmdActualizar As System.Windows.Forms.Button
    Public WithEvents Label5 As Label
    Friend WithEvents CmbSucursalFiltro As ComboBox
    Public WithEvents TxtIDconcepto As TextBox
    Public WithEvents TxtReporteID As TextBox
    Public WithEvents Label6 As Label
    Public WithEvents txtConcepto As TextBox
    Public WithEvents Label3 As Label
    Public WithEvents txtNomReporte As TextBox
    Friend WithEvents gpT1 As GroupBox
    Friend WithEvents CmbSucursal As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents BtnBuscaCuenta1 As Button
    Friend WithEvents TxtCuentaInicial As TextBox
    Friend WithEvents TxtNombreCuentaInicial As TextBox
    Friend WithEvents Colid_ctactb As DataGridViewTextBoxColumn
    Friend WithEvents ColCuenta As DataGridViewTextBoxColumn
    Friend WithEvents ColConCtb As DataGridViewTextBoxColumn
    Friend WithEvents ColReporte As DataGridViewTextBoxColumn
    Friend WithEvents ColSucursal As DataGridViewTextBoxColumn
    Friend WithEvents Colusuario As DataGridViewTextBoxColumn
    Friend WithEvents Colfum As DataGridViewTextBoxColumn
End Class
