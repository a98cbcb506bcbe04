<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbcCuentasContables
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbcCuentasContables))
        Me.SSTab = New System.Windows.Forms.TabControl
        Me.TabConsulta = New System.Windows.Forms.TabPage
        Me.Grid = New System.Windows.Forms.DataGridView
        Me.ColId_Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColId_CuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNivel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColId_Mayor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColBaja = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColTipoCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNaturaleza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColAfectable = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColExterna = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FrameConsultas = New System.Windows.Forms.GroupBox
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button
        Me.txtFiltroNombre = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.CboBajaConsulta = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.BtnCatalogoAlSat = New System.Windows.Forms.Button
        Me.Barra = New System.Windows.Forms.ProgressBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.CboNaturalezaConsulta = New System.Windows.Forms.ComboBox
        Me.CboNivelConsulta = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFiltroCuenta = New System.Windows.Forms.TextBox
        Me.chkMayor = New System.Windows.Forms.CheckBox
        Me.CmdRefrescar = New System.Windows.Forms.Button
        Me.BtnReporte = New System.Windows.Forms.Button
        Me.TabCaptura = New System.Windows.Forms.TabPage
        Me.CmbSucursal = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtClave1 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.CmbSubTipo = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbAfectable = New System.Windows.Forms.ComboBox
        Me.CmbNivel = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbEmpresa = New System.Windows.Forms.ComboBox
        Me.txtUsuario = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtFum = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtClave5 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtClave4 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtOrden = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.CmbTipoCuenta = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbBaja = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbExterna = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtCuentaContable = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtClave3 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtGrupoFiscal = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbTipo = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbNaturaleza = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtNombre = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtIdMayor = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.FrameOpciones = New System.Windows.Forms.GroupBox
        Me.CmdCancela = New System.Windows.Forms.Button
        Me.CmdSalir = New System.Windows.Forms.Button
        Me.CmdAceptar = New System.Windows.Forms.Button
        Me.CmdEliminar = New System.Windows.Forms.Button
        Me.CmdConsultar = New System.Windows.Forms.Button
        Me.cmdNuevo = New System.Windows.Forms.Button
        Me.CmdModificar = New System.Windows.Forms.Button
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameConsultas.SuspendLayout()
        Me.TabCaptura.SuspendLayout()
        Me.FrameOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Controls.Add(Me.TabCaptura)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(784, 325)
        Me.SSTab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 299)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToOrderColumns = True
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColId_Empresa, Me.ColSucursal, Me.ColId_CuentaCtb, Me.ColNombre, Me.ColNivel, Me.ColId_Mayor, Me.ColBaja, Me.ColTipoCuenta, Me.ColNaturaleza, Me.ColAfectable, Me.ColExterna, Me.ColEstatus, Me.ColFum, Me.ColUsuario})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(770, 188)
        Me.Grid.StandardTab = True
        Me.Grid.TabIndex = 1
        '
        'ColId_Empresa
        '
        Me.ColId_Empresa.HeaderText = "Empresa"
        Me.ColId_Empresa.Name = "ColId_Empresa"
        Me.ColId_Empresa.Width = 90
        '
        'ColSucursal
        '
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.Name = "ColSucursal"
        Me.ColSucursal.Width = 120
        '
        'ColId_CuentaCtb
        '
        Me.ColId_CuentaCtb.HeaderText = "Cuenta"
        Me.ColId_CuentaCtb.Name = "ColId_CuentaCtb"
        Me.ColId_CuentaCtb.Width = 110
        '
        'ColNombre
        '
        Me.ColNombre.HeaderText = "Nombre"
        Me.ColNombre.Name = "ColNombre"
        Me.ColNombre.Width = 200
        '
        'ColNivel
        '
        Me.ColNivel.HeaderText = "Nivel"
        Me.ColNivel.Name = "ColNivel"
        Me.ColNivel.Width = 40
        '
        'ColId_Mayor
        '
        Me.ColId_Mayor.HeaderText = "Mayor"
        Me.ColId_Mayor.Name = "ColId_Mayor"
        Me.ColId_Mayor.Width = 40
        '
        'ColBaja
        '
        Me.ColBaja.HeaderText = "Baja"
        Me.ColBaja.Name = "ColBaja"
        Me.ColBaja.Width = 40
        '
        'ColTipoCuenta
        '
        Me.ColTipoCuenta.HeaderText = "Tipo Cuenta"
        Me.ColTipoCuenta.Name = "ColTipoCuenta"
        '
        'ColNaturaleza
        '
        Me.ColNaturaleza.HeaderText = "Naturaleza"
        Me.ColNaturaleza.Name = "ColNaturaleza"
        Me.ColNaturaleza.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColNaturaleza.Width = 80
        '
        'ColAfectable
        '
        Me.ColAfectable.HeaderText = "Afect"
        Me.ColAfectable.Name = "ColAfectable"
        Me.ColAfectable.Width = 40
        '
        'ColExterna
        '
        Me.ColExterna.HeaderText = "Ext"
        Me.ColExterna.Name = "ColExterna"
        Me.ColExterna.Width = 40
        '
        'ColEstatus
        '
        Me.ColEstatus.HeaderText = "Estatus"
        Me.ColEstatus.Name = "ColEstatus"
        Me.ColEstatus.Width = 70
        '
        'ColFum
        '
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 120
        '
        'ColUsuario
        '
        Me.ColUsuario.HeaderText = "Usuario"
        Me.ColUsuario.Name = "ColUsuario"
        Me.ColUsuario.Width = 75
        '
        'FrameConsultas
        '
        Me.FrameConsultas.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameConsultas.Controls.Add(Me.txtFiltroNombre)
        Me.FrameConsultas.Controls.Add(Me.Label28)
        Me.FrameConsultas.Controls.Add(Me.CboBajaConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label12)
        Me.FrameConsultas.Controls.Add(Me.BtnCatalogoAlSat)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.CboNaturalezaConsulta)
        Me.FrameConsultas.Controls.Add(Me.CboNivelConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.Label1)
        Me.FrameConsultas.Controls.Add(Me.txtFiltroCuenta)
        Me.FrameConsultas.Controls.Add(Me.chkMayor)
        Me.FrameConsultas.Controls.Add(Me.CmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.BtnReporte)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(3, 191)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(770, 105)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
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
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(590, 55)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(85, 45)
        Me.BtnExporta_a_Excel.TabIndex = 12
        Me.BtnExporta_a_Excel.Text = "&Exporta Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'txtFiltroNombre
        '
        Me.txtFiltroNombre.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFiltroNombre.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltroNombre.Location = New System.Drawing.Point(7, 75)
        Me.txtFiltroNombre.MaxLength = 30
        Me.txtFiltroNombre.Name = "txtFiltroNombre"
        Me.txtFiltroNombre.Size = New System.Drawing.Size(182, 21)
        Me.txtFiltroNombre.TabIndex = 8
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(9, 58)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(89, 13)
        Me.Label28.TabIndex = 289
        Me.Label28.Text = "Nombre Cuenta :"
        '
        'CboBajaConsulta
        '
        Me.CboBajaConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboBajaConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboBajaConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboBajaConsulta.FormattingEnabled = True
        Me.CboBajaConsulta.Items.AddRange(New Object() {"TODAS", "SI", "NO"})
        Me.CboBajaConsulta.Location = New System.Drawing.Point(238, 30)
        Me.CboBajaConsulta.Name = "CboBajaConsulta"
        Me.CboBajaConsulta.Size = New System.Drawing.Size(60, 21)
        Me.CboBajaConsulta.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(242, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 288
        Me.Label12.Text = "Baja   :"
        '
        'BtnCatalogoAlSat
        '
        Me.BtnCatalogoAlSat.BackColor = System.Drawing.Color.White
        Me.BtnCatalogoAlSat.BackgroundImage = CType(resources.GetObject("BtnCatalogoAlSat.BackgroundImage"), System.Drawing.Image)
        Me.BtnCatalogoAlSat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnCatalogoAlSat.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnCatalogoAlSat.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnCatalogoAlSat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCatalogoAlSat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCatalogoAlSat.Location = New System.Drawing.Point(677, 55)
        Me.BtnCatalogoAlSat.Name = "BtnCatalogoAlSat"
        Me.BtnCatalogoAlSat.Size = New System.Drawing.Size(85, 45)
        Me.BtnCatalogoAlSat.TabIndex = 13
        Me.BtnCatalogoAlSat.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCatalogoAlSat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnCatalogoAlSat.UseVisualStyleBackColor = False
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(424, 6)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(346, 10)
        Me.Barra.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(301, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 13)
        Me.Label3.TabIndex = 287
        Me.Label3.Text = "Naturaleza Cuenta"
        '
        'CboNaturalezaConsulta
        '
        Me.CboNaturalezaConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboNaturalezaConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboNaturalezaConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboNaturalezaConsulta.FormattingEnabled = True
        Me.CboNaturalezaConsulta.Items.AddRange(New Object() {"TODAS", "ACREEDORA", "DEUDORA"})
        Me.CboNaturalezaConsulta.Location = New System.Drawing.Point(300, 30)
        Me.CboNaturalezaConsulta.Name = "CboNaturalezaConsulta"
        Me.CboNaturalezaConsulta.Size = New System.Drawing.Size(100, 21)
        Me.CboNaturalezaConsulta.TabIndex = 6
        '
        'CboNivelConsulta
        '
        Me.CboNivelConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboNivelConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboNivelConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboNivelConsulta.FormattingEnabled = True
        Me.CboNivelConsulta.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.CboNivelConsulta.Location = New System.Drawing.Point(191, 30)
        Me.CboNivelConsulta.Name = "CboNivelConsulta"
        Me.CboNivelConsulta.Size = New System.Drawing.Size(45, 21)
        Me.CboNivelConsulta.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(194, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 284
        Me.Label2.Text = "Nivel :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 283
        Me.Label1.Text = "Numero Cuenta :"
        '
        'txtFiltroCuenta
        '
        Me.txtFiltroCuenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFiltroCuenta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltroCuenta.Location = New System.Drawing.Point(7, 30)
        Me.txtFiltroCuenta.MaxLength = 30
        Me.txtFiltroCuenta.Name = "txtFiltroCuenta"
        Me.txtFiltroCuenta.Size = New System.Drawing.Size(181, 21)
        Me.txtFiltroCuenta.TabIndex = 3
        '
        'chkMayor
        '
        Me.chkMayor.AutoSize = True
        Me.chkMayor.Location = New System.Drawing.Point(205, 77)
        Me.chkMayor.Name = "chkMayor"
        Me.chkMayor.Size = New System.Drawing.Size(194, 17)
        Me.chkMayor.TabIndex = 9
        Me.chkMayor.Text = "Incluir Solo Cuentas de Nivel Mayor"
        Me.chkMayor.UseVisualStyleBackColor = True
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(416, 55)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(85, 45)
        Me.CmdRefrescar.TabIndex = 10
        Me.CmdRefrescar.Text = "&Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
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
        Me.BtnReporte.Location = New System.Drawing.Point(503, 55)
        Me.BtnReporte.Name = "BtnReporte"
        Me.BtnReporte.Size = New System.Drawing.Size(85, 45)
        Me.BtnReporte.TabIndex = 11
        Me.BtnReporte.Text = "&Reporte"
        Me.BtnReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnReporte.UseVisualStyleBackColor = False
        '
        'TabCaptura
        '
        Me.TabCaptura.Controls.Add(Me.CmbSucursal)
        Me.TabCaptura.Controls.Add(Me.Label6)
        Me.TabCaptura.Controls.Add(Me.TxtClave1)
        Me.TabCaptura.Controls.Add(Me.Label27)
        Me.TabCaptura.Controls.Add(Me.CmbSubTipo)
        Me.TabCaptura.Controls.Add(Me.Label5)
        Me.TabCaptura.Controls.Add(Me.cmbAfectable)
        Me.TabCaptura.Controls.Add(Me.CmbNivel)
        Me.TabCaptura.Controls.Add(Me.Label4)
        Me.TabCaptura.Controls.Add(Me.CmbEmpresa)
        Me.TabCaptura.Controls.Add(Me.txtUsuario)
        Me.TabCaptura.Controls.Add(Me.Label25)
        Me.TabCaptura.Controls.Add(Me.txtFum)
        Me.TabCaptura.Controls.Add(Me.Label24)
        Me.TabCaptura.Controls.Add(Me.txtClave5)
        Me.TabCaptura.Controls.Add(Me.Label23)
        Me.TabCaptura.Controls.Add(Me.txtClave4)
        Me.TabCaptura.Controls.Add(Me.Label22)
        Me.TabCaptura.Controls.Add(Me.txtOrden)
        Me.TabCaptura.Controls.Add(Me.Label21)
        Me.TabCaptura.Controls.Add(Me.CmbTipoCuenta)
        Me.TabCaptura.Controls.Add(Me.Label20)
        Me.TabCaptura.Controls.Add(Me.cmbBaja)
        Me.TabCaptura.Controls.Add(Me.Label19)
        Me.TabCaptura.Controls.Add(Me.Label18)
        Me.TabCaptura.Controls.Add(Me.cmbExterna)
        Me.TabCaptura.Controls.Add(Me.Label17)
        Me.TabCaptura.Controls.Add(Me.txtCuentaContable)
        Me.TabCaptura.Controls.Add(Me.Label15)
        Me.TabCaptura.Controls.Add(Me.txtClave3)
        Me.TabCaptura.Controls.Add(Me.Label14)
        Me.TabCaptura.Controls.Add(Me.txtGrupoFiscal)
        Me.TabCaptura.Controls.Add(Me.Label13)
        Me.TabCaptura.Controls.Add(Me.cmbTipo)
        Me.TabCaptura.Controls.Add(Me.Label11)
        Me.TabCaptura.Controls.Add(Me.cmbNaturaleza)
        Me.TabCaptura.Controls.Add(Me.Label10)
        Me.TabCaptura.Controls.Add(Me.txtNombre)
        Me.TabCaptura.Controls.Add(Me.Label9)
        Me.TabCaptura.Controls.Add(Me.txtIdMayor)
        Me.TabCaptura.Controls.Add(Me.Label8)
        Me.TabCaptura.Controls.Add(Me.Label7)
        Me.TabCaptura.Location = New System.Drawing.Point(4, 22)
        Me.TabCaptura.Name = "TabCaptura"
        Me.TabCaptura.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCaptura.Size = New System.Drawing.Size(776, 299)
        Me.TabCaptura.TabIndex = 1
        Me.TabCaptura.Text = "Captura de Informacion"
        Me.TabCaptura.UseVisualStyleBackColor = True
        '
        'CmbSucursal
        '
        Me.CmbSucursal.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbSucursal.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbSucursal.Enabled = False
        Me.CmbSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSucursal.FormattingEnabled = True
        Me.CmbSucursal.Items.AddRange(New Object() {"ACREEDORA", "DEUDORA"})
        Me.CmbSucursal.Location = New System.Drawing.Point(381, 19)
        Me.CmbSucursal.Name = "CmbSucursal"
        Me.CmbSucursal.Size = New System.Drawing.Size(171, 21)
        Me.CmbSucursal.TabIndex = 24
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(266, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 13)
        Me.Label6.TabIndex = 295
        Me.Label6.Text = "Sucursal Prefenidida :"
        '
        'TxtClave1
        '
        Me.TxtClave1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtClave1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtClave1.Enabled = False
        Me.TxtClave1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClave1.Location = New System.Drawing.Point(115, 224)
        Me.TxtClave1.MaxLength = 12
        Me.TxtClave1.Name = "TxtClave1"
        Me.TxtClave1.Size = New System.Drawing.Size(60, 21)
        Me.TxtClave1.TabIndex = 37
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(14, 227)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(95, 13)
        Me.Label27.TabIndex = 293
        Me.Label27.Text = "Clave 1                :"
        '
        'CmbSubTipo
        '
        Me.CmbSubTipo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbSubTipo.Enabled = False
        Me.CmbSubTipo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSubTipo.FormattingEnabled = True
        Me.CmbSubTipo.Items.AddRange(New Object() {"ACTIVO", "BALANCE", "CAPITAL", "DIFERIDO", "PASIVO", "RESULTADOS"})
        Me.CmbSubTipo.Location = New System.Drawing.Point(115, 191)
        Me.CmbSubTipo.MaxLength = 12
        Me.CmbSubTipo.Name = "CmbSubTipo"
        Me.CmbSubTipo.Size = New System.Drawing.Size(147, 21)
        Me.CmbSubTipo.TabIndex = 35
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 195)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 291
        Me.Label5.Text = "Sub Tipo              :"
        '
        'cmbAfectable
        '
        Me.cmbAfectable.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbAfectable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAfectable.Enabled = False
        Me.cmbAfectable.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAfectable.FormattingEnabled = True
        Me.cmbAfectable.Items.AddRange(New Object() {"SI", "NO"})
        Me.cmbAfectable.Location = New System.Drawing.Point(326, 121)
        Me.cmbAfectable.Name = "cmbAfectable"
        Me.cmbAfectable.Size = New System.Drawing.Size(46, 21)
        Me.cmbAfectable.TabIndex = 31
        '
        'CmbNivel
        '
        Me.CmbNivel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbNivel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNivel.Enabled = False
        Me.CmbNivel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbNivel.FormattingEnabled = True
        Me.CmbNivel.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.CmbNivel.Location = New System.Drawing.Point(497, 53)
        Me.CmbNivel.Name = "CmbNivel"
        Me.CmbNivel.Size = New System.Drawing.Size(55, 21)
        Me.CmbNivel.TabIndex = 27
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(438, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 286
        Me.Label4.Text = "Nivel :"
        '
        'CmbEmpresa
        '
        Me.CmbEmpresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEmpresa.Enabled = False
        Me.CmbEmpresa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbEmpresa.FormattingEnabled = True
        Me.CmbEmpresa.Items.AddRange(New Object() {"TODAS"})
        Me.CmbEmpresa.Location = New System.Drawing.Point(115, 19)
        Me.CmbEmpresa.Name = "CmbEmpresa"
        Me.CmbEmpresa.Size = New System.Drawing.Size(147, 21)
        Me.CmbEmpresa.TabIndex = 23
        '
        'txtUsuario
        '
        Me.txtUsuario.BackColor = System.Drawing.Color.White
        Me.txtUsuario.Enabled = False
        Me.txtUsuario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuario.Location = New System.Drawing.Point(592, 257)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(173, 21)
        Me.txtUsuario.TabIndex = 45
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(503, 261)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(83, 13)
        Me.Label25.TabIndex = 258
        Me.Label25.Text = "Usuario            :"
        '
        'txtFum
        '
        Me.txtFum.BackColor = System.Drawing.Color.White
        Me.txtFum.Enabled = False
        Me.txtFum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFum.Location = New System.Drawing.Point(592, 224)
        Me.txtFum.Name = "txtFum"
        Me.txtFum.Size = New System.Drawing.Size(173, 21)
        Me.txtFum.TabIndex = 44
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(504, 227)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 13)
        Me.Label24.TabIndex = 256
        Me.Label24.Text = "Fum                 :"
        '
        'txtClave5
        '
        Me.txtClave5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtClave5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClave5.Enabled = False
        Me.txtClave5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClave5.Location = New System.Drawing.Point(381, 224)
        Me.txtClave5.MaxLength = 12
        Me.txtClave5.Name = "txtClave5"
        Me.txtClave5.Size = New System.Drawing.Size(60, 21)
        Me.txtClave5.TabIndex = 39
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(325, 228)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 13)
        Me.Label23.TabIndex = 254
        Me.Label23.Text = "Clave 5 :"
        '
        'txtClave4
        '
        Me.txtClave4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtClave4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClave4.Enabled = False
        Me.txtClave4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClave4.Location = New System.Drawing.Point(233, 257)
        Me.txtClave4.MaxLength = 12
        Me.txtClave4.Name = "txtClave4"
        Me.txtClave4.Size = New System.Drawing.Size(66, 21)
        Me.txtClave4.TabIndex = 41
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(180, 261)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 252
        Me.Label22.Text = "Clave 4 :"
        '
        'txtOrden
        '
        Me.txtOrden.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtOrden.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOrden.Enabled = False
        Me.txtOrden.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrden.Location = New System.Drawing.Point(381, 191)
        Me.txtOrden.Name = "txtOrden"
        Me.txtOrden.Size = New System.Drawing.Size(171, 21)
        Me.txtOrden.TabIndex = 36
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(266, 195)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 13)
        Me.Label21.TabIndex = 250
        Me.Label21.Text = "Orden                       :"
        '
        'CmbTipoCuenta
        '
        Me.CmbTipoCuenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbTipoCuenta.Enabled = False
        Me.CmbTipoCuenta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTipoCuenta.FormattingEnabled = True
        Me.CmbTipoCuenta.Items.AddRange(New Object() {"", "RESULTADOS"})
        Me.CmbTipoCuenta.Location = New System.Drawing.Point(381, 157)
        Me.CmbTipoCuenta.MaxLength = 12
        Me.CmbTipoCuenta.Name = "CmbTipoCuenta"
        Me.CmbTipoCuenta.Size = New System.Drawing.Size(171, 21)
        Me.CmbTipoCuenta.TabIndex = 34
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(265, 161)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(111, 13)
        Me.Label20.TabIndex = 248
        Me.Label20.Text = "Tipo de Cuenta         :"
        '
        'cmbBaja
        '
        Me.cmbBaja.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbBaja.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaja.Enabled = False
        Me.cmbBaja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBaja.FormattingEnabled = True
        Me.cmbBaja.Items.AddRange(New Object() {"SI", "NO"})
        Me.cmbBaja.Location = New System.Drawing.Point(497, 87)
        Me.cmbBaja.Name = "cmbBaja"
        Me.cmbBaja.Size = New System.Drawing.Size(55, 21)
        Me.cmbBaja.TabIndex = 29
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(437, 91)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 13)
        Me.Label19.TabIndex = 246
        Me.Label19.Text = "Baja         :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(265, 125)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 13)
        Me.Label18.TabIndex = 244
        Me.Label18.Text = "Afectable :"
        '
        'cmbExterna
        '
        Me.cmbExterna.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbExterna.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExterna.Enabled = False
        Me.cmbExterna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExterna.FormattingEnabled = True
        Me.cmbExterna.Items.AddRange(New Object() {"SI", "NO"})
        Me.cmbExterna.Location = New System.Drawing.Point(497, 121)
        Me.cmbExterna.Name = "cmbExterna"
        Me.cmbExterna.Size = New System.Drawing.Size(55, 21)
        Me.cmbExterna.TabIndex = 32
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(437, 124)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 13)
        Me.Label17.TabIndex = 242
        Me.Label17.Text = "Externa   :"
        '
        'txtCuentaContable
        '
        Me.txtCuentaContable.BackColor = System.Drawing.Color.Yellow
        Me.txtCuentaContable.Enabled = False
        Me.txtCuentaContable.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCuentaContable.Location = New System.Drawing.Point(115, 53)
        Me.txtCuentaContable.MaxLength = 30
        Me.txtCuentaContable.Name = "txtCuentaContable"
        Me.txtCuentaContable.Size = New System.Drawing.Size(147, 21)
        Me.txtCuentaContable.TabIndex = 25
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(13, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 13)
        Me.Label15.TabIndex = 238
        Me.Label15.Text = "Cuenta Contable  :"
        '
        'txtClave3
        '
        Me.txtClave3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtClave3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClave3.Enabled = False
        Me.txtClave3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClave3.Location = New System.Drawing.Point(233, 224)
        Me.txtClave3.MaxLength = 12
        Me.txtClave3.Name = "txtClave3"
        Me.txtClave3.Size = New System.Drawing.Size(66, 21)
        Me.txtClave3.TabIndex = 38
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(179, 228)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 236
        Me.Label14.Text = "Clave 3 :"
        '
        'txtGrupoFiscal
        '
        Me.txtGrupoFiscal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtGrupoFiscal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGrupoFiscal.Enabled = False
        Me.txtGrupoFiscal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrupoFiscal.Location = New System.Drawing.Point(115, 257)
        Me.txtGrupoFiscal.MaxLength = 12
        Me.txtGrupoFiscal.Name = "txtGrupoFiscal"
        Me.txtGrupoFiscal.Size = New System.Drawing.Size(60, 21)
        Me.txtGrupoFiscal.TabIndex = 40
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(13, 261)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 13)
        Me.Label13.TabIndex = 234
        Me.Label13.Text = "Grupo Fiscal         :"
        '
        'cmbTipo
        '
        Me.cmbTipo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTipo.Enabled = False
        Me.cmbTipo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipo.FormattingEnabled = True
        Me.cmbTipo.Items.AddRange(New Object() {"ACTIVO", "BALANCE", "CAPITAL", "DIFERDO", "PASIVO", "RESULTADOS", "Nuevo"})
        Me.cmbTipo.Location = New System.Drawing.Point(115, 157)
        Me.cmbTipo.MaxLength = 12
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(147, 21)
        Me.cmbTipo.TabIndex = 33
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 161)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 13)
        Me.Label11.TabIndex = 230
        Me.Label11.Text = "Tipo                      :"
        '
        'cmbNaturaleza
        '
        Me.cmbNaturaleza.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNaturaleza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNaturaleza.Enabled = False
        Me.cmbNaturaleza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNaturaleza.FormattingEnabled = True
        Me.cmbNaturaleza.Items.AddRange(New Object() {"ACREEDORA", "DEUDORA"})
        Me.cmbNaturaleza.Location = New System.Drawing.Point(115, 121)
        Me.cmbNaturaleza.Name = "cmbNaturaleza"
        Me.cmbNaturaleza.Size = New System.Drawing.Size(147, 21)
        Me.cmbNaturaleza.TabIndex = 30
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 125)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 13)
        Me.Label10.TabIndex = 228
        Me.Label10.Text = "Naturaleza            :"
        '
        'txtNombre
        '
        Me.txtNombre.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Enabled = False
        Me.txtNombre.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.Location = New System.Drawing.Point(115, 87)
        Me.txtNombre.MaxLength = 50
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(257, 21)
        Me.txtNombre.TabIndex = 28
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 13)
        Me.Label9.TabIndex = 226
        Me.Label9.Text = "Nombre Cuenta    :"
        '
        'txtIdMayor
        '
        Me.txtIdMayor.Enabled = False
        Me.txtIdMayor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdMayor.Location = New System.Drawing.Point(326, 53)
        Me.txtIdMayor.MaxLength = 6
        Me.txtIdMayor.Name = "txtIdMayor"
        Me.txtIdMayor.Size = New System.Drawing.Size(46, 21)
        Me.txtIdMayor.TabIndex = 26
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(266, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 223
        Me.Label8.Text = "Mayor     :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 13)
        Me.Label7.TabIndex = 219
        Me.Label7.Text = "Empresa               :"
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
        Me.FrameOpciones.Location = New System.Drawing.Point(0, 327)
        Me.FrameOpciones.Name = "FrameOpciones"
        Me.FrameOpciones.Size = New System.Drawing.Size(784, 65)
        Me.FrameOpciones.TabIndex = 15
        Me.FrameOpciones.TabStop = False
        Me.FrameOpciones.Text = "Acciones"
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
        Me.CmdCancela.Location = New System.Drawing.Point(597, 15)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(85, 45)
        Me.CmdCancela.TabIndex = 21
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
        Me.CmdSalir.Location = New System.Drawing.Point(684, 15)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(85, 45)
        Me.CmdSalir.TabIndex = 22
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
        Me.CmdAceptar.Location = New System.Drawing.Point(510, 15)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(85, 45)
        Me.CmdAceptar.TabIndex = 20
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
        Me.CmdEliminar.Location = New System.Drawing.Point(307, 15)
        Me.CmdEliminar.Name = "CmdEliminar"
        Me.CmdEliminar.Size = New System.Drawing.Size(100, 45)
        Me.CmdEliminar.TabIndex = 19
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
        Me.CmdConsultar.Location = New System.Drawing.Point(198, 15)
        Me.CmdConsultar.Name = "CmdConsultar"
        Me.CmdConsultar.Size = New System.Drawing.Size(105, 45)
        Me.CmdConsultar.TabIndex = 18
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
        Me.cmdNuevo.Location = New System.Drawing.Point(13, 15)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(90, 45)
        Me.cmdNuevo.TabIndex = 16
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
        Me.CmdModificar.Location = New System.Drawing.Point(105, 15)
        Me.CmdModificar.Name = "CmdModificar"
        Me.CmdModificar.Size = New System.Drawing.Size(90, 45)
        Me.CmdModificar.TabIndex = 17
        Me.CmdModificar.Text = "&Modificar"
        Me.CmdModificar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdModificar.UseVisualStyleBackColor = False
        '
        'frmAbcCuentasContables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.FrameOpciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAbcCuentasContables"
        Me.Text = "Catalogo de Cuentas Contables"
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.TabCaptura.ResumeLayout(False)
        Me.TabCaptura.PerformLayout()
        Me.FrameOpciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents TabCaptura As System.Windows.Forms.TabPage
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtFum As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtClave5 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtClave4 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtOrden As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CmbTipoCuenta As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbBaja As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbExterna As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCuentaContable As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtClave3 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtGrupoFiscal As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbNaturaleza As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtIdMayor As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CboNaturalezaConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents CboNivelConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFiltroCuenta As System.Windows.Forms.TextBox
    Friend WithEvents chkMayor As System.Windows.Forms.CheckBox
    Private WithEvents CmdRefrescar As System.Windows.Forms.Button
    Private WithEvents BtnReporte As System.Windows.Forms.Button
    Friend WithEvents FrameOpciones As System.Windows.Forms.GroupBox
    Private WithEvents CmdCancela As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents CmdAceptar As System.Windows.Forms.Button
    Private WithEvents CmdEliminar As System.Windows.Forms.Button
    Private WithEvents CmdConsultar As System.Windows.Forms.Button
    Private WithEvents cmdNuevo As System.Windows.Forms.Button
    Private WithEvents CmdModificar As System.Windows.Forms.Button
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents TxtClave1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CmbSubTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbAfectable As System.Windows.Forms.ComboBox
    Friend WithEvents CmbNivel As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbEmpresa As System.Windows.Forms.ComboBox
    Public WithEvents Barra As System.Windows.Forms.ProgressBar
    Private WithEvents BtnCatalogoAlSat As System.Windows.Forms.Button
    Friend WithEvents CboBajaConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtFiltroNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Friend WithEvents ColId_Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColId_CuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNivel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColId_Mayor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColBaja As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipoCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNaturaleza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAfectable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColExterna As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEstatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
