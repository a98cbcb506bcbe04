<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbcEdosFinancieros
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAbcEdosFinancieros))
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdConsultar = New System.Windows.Forms.Button()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtFiltro = New System.Windows.Forms.TextBox()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.TabCaptura = New System.Windows.Forms.TabPage()
        Me.TxtIdrepcont = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.TxtFum = New System.Windows.Forms.TextBox()
        Me.TxtRepCont = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Colid_repcontable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColNumDetCtas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameAcciones.SuspendLayout()
        Me.TabCaptura.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        Me.SSTab.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.BackColor = System.Drawing.Color.White
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Controls.Add(Me.CmdCancela)
        Me.FrameAcciones.Controls.Add(Me.CmdAceptar)
        Me.FrameAcciones.Controls.Add(Me.cmdEliminar)
        Me.FrameAcciones.Controls.Add(Me.cmdConsultar)
        Me.FrameAcciones.Controls.Add(Me.cmdModificar)
        Me.FrameAcciones.Controls.Add(Me.cmdNuevo)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 492)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(941, 68)
        Me.FrameAcciones.TabIndex = 10
        Me.FrameAcciones.TabStop = False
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
        Me.CmdSalir.Location = New System.Drawing.Point(834, 26)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(95, 31)
        Me.CmdSalir.TabIndex = 6
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'CmdCancela
        '
        Me.CmdCancela.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmdCancela.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCancela.Enabled = False
        Me.CmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.CmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmdCancela.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdCancela.Location = New System.Drawing.Point(733, 26)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(95, 31)
        Me.CmdCancela.TabIndex = 6
        Me.CmdCancela.Text = "Cancelar"
        Me.CmdCancela.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancela.UseVisualStyleBackColor = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmdAceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAceptar.Enabled = False
        Me.CmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.CmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAceptar.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.ForeColor = System.Drawing.Color.Green
        Me.CmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdAceptar.Location = New System.Drawing.Point(632, 26)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(95, 31)
        Me.CmdAceptar.TabIndex = 6
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = False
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
        Me.cmdEliminar.Location = New System.Drawing.Point(317, 26)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(95, 31)
        Me.cmdEliminar.TabIndex = 6
        Me.cmdEliminar.Text = "Eliminar"
        Me.cmdEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdEliminar.UseVisualStyleBackColor = False
        '
        'cmdConsultar
        '
        Me.cmdConsultar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdConsultar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdConsultar.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdConsultar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsultar.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConsultar.ForeColor = System.Drawing.Color.Black
        Me.cmdConsultar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdConsultar.Location = New System.Drawing.Point(216, 26)
        Me.cmdConsultar.Name = "cmdConsultar"
        Me.cmdConsultar.Size = New System.Drawing.Size(95, 31)
        Me.cmdConsultar.TabIndex = 6
        Me.cmdConsultar.Text = "Consultar"
        Me.cmdConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdConsultar.UseVisualStyleBackColor = False
        '
        'cmdModificar
        '
        Me.cmdModificar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdModificar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdModificar.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdModificar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdModificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdModificar.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModificar.ForeColor = System.Drawing.Color.Black
        Me.cmdModificar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdModificar.Location = New System.Drawing.Point(115, 26)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Size = New System.Drawing.Size(95, 31)
        Me.cmdModificar.TabIndex = 6
        Me.cmdModificar.Text = "Modificar"
        Me.cmdModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdModificar.UseVisualStyleBackColor = False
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
        Me.cmdNuevo.Location = New System.Drawing.Point(14, 26)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(95, 31)
        Me.cmdNuevo.TabIndex = 6
        Me.cmdNuevo.Text = "Nuevo"
        Me.cmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(13, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(218, 21)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Buscar Concepto por nombre:"
        '
        'TxtFiltro
        '
        Me.TxtFiltro.AcceptsReturn = True
        Me.TxtFiltro.BackColor = System.Drawing.Color.White
        Me.TxtFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFiltro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFiltro.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFiltro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFiltro.Location = New System.Drawing.Point(17, 22)
        Me.TxtFiltro.MaxLength = 50
        Me.TxtFiltro.Name = "TxtFiltro"
        Me.TxtFiltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFiltro.Size = New System.Drawing.Size(271, 27)
        Me.TxtFiltro.TabIndex = 3
        '
        'cmdRefrescar
        '
        Me.cmdRefrescar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdRefrescar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRefrescar.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefrescar.ForeColor = System.Drawing.Color.Black
        Me.cmdRefrescar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRefrescar.Location = New System.Drawing.Point(523, 21)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(95, 31)
        Me.cmdRefrescar.TabIndex = 6
        Me.cmdRefrescar.Text = "Refrescar"
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'TabCaptura
        '
        Me.TabCaptura.Controls.Add(Me.TxtIdrepcont)
        Me.TabCaptura.Controls.Add(Me.Label21)
        Me.TabCaptura.Controls.Add(Me.TxtUsuario)
        Me.TabCaptura.Controls.Add(Me.TxtFum)
        Me.TabCaptura.Controls.Add(Me.TxtRepCont)
        Me.TabCaptura.Controls.Add(Me.Label22)
        Me.TabCaptura.Controls.Add(Me.Label13)
        Me.TabCaptura.Controls.Add(Me.Label12)
        Me.TabCaptura.Location = New System.Drawing.Point(4, 28)
        Me.TabCaptura.Name = "TabCaptura"
        Me.TabCaptura.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCaptura.Size = New System.Drawing.Size(933, 465)
        Me.TabCaptura.TabIndex = 1
        Me.TabCaptura.Text = "Captura de Informacion"
        Me.TabCaptura.UseVisualStyleBackColor = True
        '
        'TxtIdrepcont
        '
        Me.TxtIdrepcont.BackColor = System.Drawing.Color.White
        Me.TxtIdrepcont.Enabled = False
        Me.TxtIdrepcont.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIdrepcont.Location = New System.Drawing.Point(153, 14)
        Me.TxtIdrepcont.MaxLength = 5
        Me.TxtIdrepcont.Name = "TxtIdrepcont"
        Me.TxtIdrepcont.Size = New System.Drawing.Size(191, 24)
        Me.TxtIdrepcont.TabIndex = 682
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(16, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(140, 17)
        Me.Label21.TabIndex = 681
        Me.Label21.Text = "ID Reporte contable: "
        '
        'TxtUsuario
        '
        Me.TxtUsuario.BackColor = System.Drawing.Color.White
        Me.TxtUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtUsuario.Enabled = False
        Me.TxtUsuario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUsuario.Location = New System.Drawing.Point(153, 69)
        Me.TxtUsuario.Multiline = True
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.Size = New System.Drawing.Size(125, 24)
        Me.TxtUsuario.TabIndex = 657
        Me.TxtUsuario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtFum
        '
        Me.TxtFum.BackColor = System.Drawing.Color.White
        Me.TxtFum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFum.Enabled = False
        Me.TxtFum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFum.Location = New System.Drawing.Point(153, 99)
        Me.TxtFum.Multiline = True
        Me.TxtFum.Name = "TxtFum"
        Me.TxtFum.Size = New System.Drawing.Size(125, 24)
        Me.TxtFum.TabIndex = 658
        Me.TxtFum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtRepCont
        '
        Me.TxtRepCont.BackColor = System.Drawing.Color.White
        Me.TxtRepCont.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRepCont.Location = New System.Drawing.Point(153, 42)
        Me.TxtRepCont.MaxLength = 50
        Me.TxtRepCont.Name = "TxtRepCont"
        Me.TxtRepCont.Size = New System.Drawing.Size(191, 24)
        Me.TxtRepCont.TabIndex = 598
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(17, 45)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(118, 17)
        Me.Label22.TabIndex = 597
        Me.Label22.Text = "Reporte contable:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 17)
        Me.Label13.TabIndex = 650
        Me.Label13.Text = "Usuario Fum:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(17, 102)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 17)
        Me.Label12.TabIndex = 649
        Me.Label12.Text = "Fum: "
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 28)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(933, 465)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.White
        Me.FrameConsultas.Controls.Add(Me.TxtFiltro)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.cmdRefrescar)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(3, 402)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Size = New System.Drawing.Size(927, 60)
        Me.FrameConsultas.TabIndex = 11
        Me.FrameConsultas.TabStop = False
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Controls.Add(Me.TabCaptura)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(941, 497)
        Me.SSTab.TabIndex = 0
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.RaisedHorizontal
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Colid_repcontable, Me.DataGridViewTextBoxColumn1, Me.DataGridViewButtonColumn1, Me.ColNumDetCtas, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SteelBlue
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(927, 459)
        Me.Grid.TabIndex = 86
        '
        'Colid_repcontable
        '
        Me.Colid_repcontable.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Colid_repcontable.HeaderText = "ID Reporte contable"
        Me.Colid_repcontable.Name = "Colid_repcontable"
        Me.Colid_repcontable.Width = 161
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn1.HeaderText = "Reporte contable"
        Me.DataGridViewTextBoxColumn1.Name = "Colrepcontable"
        Me.DataGridViewTextBoxColumn1.Width = 145
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewButtonColumn1.HeaderText = "NumConceptos"
        Me.DataGridViewButtonColumn1.Name = "ColNumConceptos"
        Me.DataGridViewButtonColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewButtonColumn1.Width = 146
        '
        'ColNumDetCtas
        '
        Me.ColNumDetCtas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNumDetCtas.HeaderText = "NumDetCtas"
        Me.ColNumDetCtas.Name = "ColNumDetCtas"
        Me.ColNumDetCtas.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColNumDetCtas.Width = 127
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.HeaderText = "FUM"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 73
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.HeaderText = "Usuario"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 93
        '
        'FrmAbcEdosFinancieros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(941, 560)
        Me.ControlBox = False
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmAbcEdosFinancieros"
        Me.Text = "Usuarios del Sistema"
        Me.FrameAcciones.ResumeLayout(False)
        Me.TabCaptura.ResumeLayout(False)
        Me.TabCaptura.PerformLayout()
        Me.TabConsulta.ResumeLayout(False)
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents CmdCancela As System.Windows.Forms.Button
    Private WithEvents CmdAceptar As System.Windows.Forms.Button
    Private WithEvents cmdEliminar As System.Windows.Forms.Button
    Private WithEvents cmdConsultar As System.Windows.Forms.Button
    Private WithEvents cmdModificar As System.Windows.Forms.Button
    Private WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents TabCaptura As System.Windows.Forms.TabPage
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TxtFiltro As System.Windows.Forms.TextBox
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TxtRepCont As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents TxtFum As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtIdrepcont As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Colid_repcontable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColNumDetCtas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
