<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbcEdosFinConceptos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAbcEdosFinConceptos))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.TxtIDedocta = New System.Windows.Forms.TextBox()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtFiltro = New System.Windows.Forms.TextBox()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.TxtReporteID = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNomReporte = New System.Windows.Forms.TextBox()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Colid_conrepctb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colconrepctb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_idreporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOperacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOrden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colusuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colfum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCtas = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtConRepCont = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtIdconrepcont = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CboOrden = New System.Windows.Forms.ComboBox()
        Me.CboOperacion = New System.Windows.Forms.ComboBox()
        Me.FrameAcciones.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.TxtIDedocta)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Controls.Add(Me.Label4)
        Me.FrameAcciones.Controls.Add(Me.TxtFiltro)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 501)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(941, 59)
        Me.FrameAcciones.TabIndex = 10
        Me.FrameAcciones.TabStop = False
        '
        'TxtIDedocta
        '
        Me.TxtIDedocta.AcceptsReturn = True
        Me.TxtIDedocta.BackColor = System.Drawing.Color.White
        Me.TxtIDedocta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIDedocta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtIDedocta.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIDedocta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtIDedocta.Location = New System.Drawing.Point(20, 21)
        Me.TxtIDedocta.MaxLength = 50
        Me.TxtIDedocta.Name = "TxtIDedocta"
        Me.TxtIDedocta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtIDedocta.Size = New System.Drawing.Size(67, 27)
        Me.TxtIDedocta.TabIndex = 695
        Me.TxtIDedocta.Visible = False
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
        Me.CmdSalir.Location = New System.Drawing.Point(834, 17)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(95, 31)
        Me.CmdSalir.TabIndex = 6
        Me.CmdSalir.Text = "Regresar"
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        Me.CmdSalir.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(17, 3)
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
        Me.TxtFiltro.Location = New System.Drawing.Point(20, 22)
        Me.TxtFiltro.MaxLength = 50
        Me.TxtFiltro.Name = "TxtFiltro"
        Me.TxtFiltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFiltro.Size = New System.Drawing.Size(297, 27)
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(643, 16)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(95, 31)
        Me.cmdRefrescar.TabIndex = 6
        Me.cmdRefrescar.Text = "Refrescar"
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'TxtReporteID
        '
        Me.TxtReporteID.AcceptsReturn = True
        Me.TxtReporteID.BackColor = System.Drawing.Color.White
        Me.TxtReporteID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtReporteID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtReporteID.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtReporteID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtReporteID.Location = New System.Drawing.Point(632, 3)
        Me.TxtReporteID.MaxLength = 10
        Me.TxtReporteID.Name = "TxtReporteID"
        Me.TxtReporteID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtReporteID.Size = New System.Drawing.Size(122, 27)
        Me.TxtReporteID.TabIndex = 698
        Me.TxtReporteID.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(20, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(131, 21)
        Me.Label5.TabIndex = 697
        Me.Label5.Text = "Reporte Contable"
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
        Me.txtNomReporte.Location = New System.Drawing.Point(157, 3)
        Me.txtNomReporte.MaxLength = 50
        Me.txtNomReporte.Name = "txtNomReporte"
        Me.txtNomReporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNomReporte.Size = New System.Drawing.Size(469, 28)
        Me.txtNomReporte.TabIndex = 696
        '
        'CmdCancela
        '
        Me.CmdCancela.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmdCancela.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.CmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmdCancela.Image = CType(resources.GetObject("CmdCancela.Image"), System.Drawing.Image)
        Me.CmdCancela.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdCancela.Location = New System.Drawing.Point(816, 138)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(113, 31)
        Me.CmdCancela.TabIndex = 6
        Me.CmdCancela.Text = "Eliminar"
        Me.CmdCancela.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdCancela.UseVisualStyleBackColor = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmdAceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.CmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAceptar.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.ForeColor = System.Drawing.Color.Green
        Me.CmdAceptar.Image = CType(resources.GetObject("CmdAceptar.Image"), System.Drawing.Image)
        Me.CmdAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdAceptar.Location = New System.Drawing.Point(816, 93)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(113, 31)
        Me.CmdAceptar.TabIndex = 6
        Me.CmdAceptar.Text = "Agregar"
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.RaisedHorizontal
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Colid_conrepctb, Me.Colconrepctb, Me.Col_idreporte, Me.ColOperacion, Me.ColOrden, Me.Colusuario, Me.Colfum, Me.ColCtas})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(0, 187)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SteelBlue
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(941, 314)
        Me.Grid.TabIndex = 84
        '
        'Colid_conrepctb
        '
        Me.Colid_conrepctb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Colid_conrepctb.HeaderText = "ID Concepto reporte"
        Me.Colid_conrepctb.Name = "Colid_conrepctb"
        Me.Colid_conrepctb.Width = 163
        '
        'Colconrepctb
        '
        Me.Colconrepctb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Colconrepctb.HeaderText = "Concepto reporte"
        Me.Colconrepctb.Name = "Colconrepctb"
        Me.Colconrepctb.Width = 147
        '
        'Col_idreporte
        '
        Me.Col_idreporte.HeaderText = "ID Reporte"
        Me.Col_idreporte.Name = "Col_idreporte"
        '
        'ColOperacion
        '
        Me.ColOperacion.HeaderText = "Operacion"
        Me.ColOperacion.Name = "ColOperacion"
        '
        'ColOrden
        '
        Me.ColOrden.HeaderText = "Orden"
        Me.ColOrden.Name = "ColOrden"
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
        'ColCtas
        '
        Me.ColCtas.HeaderText = "Cuentas"
        Me.ColCtas.Name = "ColCtas"
        Me.ColCtas.Text = "Cuentas"
        Me.ColCtas.ToolTipText = "Cuentas"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(13, 93)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(129, 17)
        Me.Label22.TabIndex = 597
        Me.Label22.Text = "Concepto contable:"
        '
        'TxtConRepCont
        '
        Me.TxtConRepCont.BackColor = System.Drawing.Color.White
        Me.TxtConRepCont.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtConRepCont.Location = New System.Drawing.Point(167, 89)
        Me.TxtConRepCont.MaxLength = 100
        Me.TxtConRepCont.Name = "TxtConRepCont"
        Me.TxtConRepCont.Size = New System.Drawing.Size(277, 24)
        Me.TxtConRepCont.TabIndex = 598
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(12, 65)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(149, 17)
        Me.Label21.TabIndex = 681
        Me.Label21.Text = "ID concepto contable: "
        '
        'TxtIdconrepcont
        '
        Me.TxtIdconrepcont.BackColor = System.Drawing.Color.White
        Me.TxtIdconrepcont.Enabled = False
        Me.TxtIdconrepcont.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIdconrepcont.Location = New System.Drawing.Point(167, 63)
        Me.TxtIdconrepcont.MaxLength = 5
        Me.TxtIdconrepcont.Name = "TxtIdconrepcont"
        Me.TxtIdconrepcont.Size = New System.Drawing.Size(128, 24)
        Me.TxtIdconrepcont.TabIndex = 682
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(13, 150)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 17)
        Me.Label2.TabIndex = 683
        Me.Label2.Text = "Orden:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 17)
        Me.Label1.TabIndex = 685
        Me.Label1.Text = "Operacion:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(364, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(307, 17)
        Me.Label3.TabIndex = 687
        Me.Label3.Text = "(Operacion Aritmetica con las cuentas asignadasl)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(364, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 17)
        Me.Label6.TabIndex = 688
        Me.Label6.Text = "( DEFAULT 0 )"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.CboOrden)
        Me.Panel1.Controls.Add(Me.CboOperacion)
        Me.Panel1.Controls.Add(Me.TxtReporteID)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtIdconrepcont)
        Me.Panel1.Controls.Add(Me.txtNomReporte)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.CmdCancela)
        Me.Panel1.Controls.Add(Me.CmdAceptar)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TxtConRepCont)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(941, 187)
        Me.Panel1.TabIndex = 11
        '
        'CboOrden
        '
        Me.CboOrden.FormattingEnabled = True
        Me.CboOrden.Items.AddRange(New Object() {"SUMA", "RESTA", "FORMULA"})
        Me.CboOrden.Location = New System.Drawing.Point(167, 149)
        Me.CboOrden.Name = "CboOrden"
        Me.CboOrden.Size = New System.Drawing.Size(172, 27)
        Me.CboOrden.TabIndex = 700
        '
        'CboOperacion
        '
        Me.CboOperacion.FormattingEnabled = True
        Me.CboOperacion.Items.AddRange(New Object() {"SUMA", "RESTA", "FORMULA"})
        Me.CboOperacion.Location = New System.Drawing.Point(167, 117)
        Me.CboOperacion.Name = "CboOperacion"
        Me.CboOperacion.Size = New System.Drawing.Size(172, 27)
        Me.CboOperacion.TabIndex = 699
        '
        'FrmAbcEdosFinConceptos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(941, 560)
        Me.ControlBox = False
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmAbcEdosFinConceptos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents CmdCancela As System.Windows.Forms.Button
    Private WithEvents CmdAceptar As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TxtFiltro As System.Windows.Forms.TextBox
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Public WithEvents TxtIDedocta As System.Windows.Forms.TextBox
    Friend WithEvents Colid_conrepctb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colconrepctb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_idreporte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColOperacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColOrden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colusuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colfum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCtas As System.Windows.Forms.DataGridViewButtonColumn
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtNomReporte As System.Windows.Forms.TextBox
    Public WithEvents TxtReporteID As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtConRepCont As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtIdconrepcont As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CboOrden As System.Windows.Forms.ComboBox
    Friend WithEvents CboOperacion As System.Windows.Forms.ComboBox
End Class
