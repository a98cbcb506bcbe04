<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCierreProcesos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCierreProcesos))
        Me.FrameOpciones = New System.Windows.Forms.GroupBox()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.CmdEliminar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColEmpresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColModulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEjercicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEnero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFebrero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMarzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAbril = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMayo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColJunio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColJulio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAgosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSeptiembre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOctubre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNoviembre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDiciembre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CboMesConsulta = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CboModuloConsulta = New System.Windows.Forms.ComboBox()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.BtnReporte = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CboEjercicioConsulta = New System.Windows.Forms.ComboBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CboSucursalConsulta = New System.Windows.Forms.ComboBox()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        Me.TabCaptura = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CboEjercicio = New System.Windows.Forms.ComboBox()
        Me.CboSucursal = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CboModulo = New System.Windows.Forms.ComboBox()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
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
        Me.FrameOpciones.Controls.Add(Me.cmdNuevo)
        Me.FrameOpciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameOpciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameOpciones.Location = New System.Drawing.Point(0, 327)
        Me.FrameOpciones.Name = "FrameOpciones"
        Me.FrameOpciones.Size = New System.Drawing.Size(784, 65)
        Me.FrameOpciones.TabIndex = 4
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
        Me.CmdCancela.Location = New System.Drawing.Point(598, 14)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(85, 45)
        Me.CmdCancela.TabIndex = 14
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
        Me.CmdSalir.Location = New System.Drawing.Point(686, 14)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(85, 45)
        Me.CmdSalir.TabIndex = 15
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
        Me.CmdAceptar.Location = New System.Drawing.Point(510, 14)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(85, 45)
        Me.CmdAceptar.TabIndex = 13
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
        Me.CmdEliminar.Location = New System.Drawing.Point(97, 14)
        Me.CmdEliminar.Name = "CmdEliminar"
        Me.CmdEliminar.Size = New System.Drawing.Size(85, 45)
        Me.CmdEliminar.TabIndex = 12
        Me.CmdEliminar.Text = "&Eliminar"
        Me.CmdEliminar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdEliminar.UseVisualStyleBackColor = False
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
        Me.cmdNuevo.Location = New System.Drawing.Point(12, 14)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(85, 45)
        Me.cmdNuevo.TabIndex = 9
        Me.cmdNuevo.Text = "&Nuevo"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Controls.Add(Me.TabCaptura)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(784, 328)
        Me.SSTab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 302)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColEmpresa, Me.ColSucursal, Me.ColModulo, Me.ColEjercicio, Me.ColEnero, Me.ColFebrero, Me.ColMarzo, Me.ColAbril, Me.ColMayo, Me.ColJunio, Me.ColJulio, Me.ColAgosto, Me.ColSeptiembre, Me.ColOctubre, Me.ColNoviembre, Me.ColDiciembre, Me.ColFum, Me.ColUsuario})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(770, 219)
        Me.Grid.TabIndex = 1
        '
        'ColEmpresa
        '
        Me.ColEmpresa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEmpresa.Frozen = True
        Me.ColEmpresa.HeaderText = "Empresa"
        Me.ColEmpresa.Name = "ColEmpresa"
        Me.ColEmpresa.Width = 73
        '
        'ColSucursal
        '
        Me.ColSucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSucursal.Frozen = True
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.Name = "ColSucursal"
        Me.ColSucursal.Width = 73
        '
        'ColModulo
        '
        Me.ColModulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColModulo.Frozen = True
        Me.ColModulo.HeaderText = "Modulo"
        Me.ColModulo.Name = "ColModulo"
        Me.ColModulo.Width = 67
        '
        'ColEjercicio
        '
        Me.ColEjercicio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEjercicio.HeaderText = "Ejercicio"
        Me.ColEjercicio.Name = "ColEjercicio"
        Me.ColEjercicio.Width = 72
        '
        'ColEnero
        '
        Me.ColEnero.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColEnero.HeaderText = "Enero"
        Me.ColEnero.Name = "ColEnero"
        Me.ColEnero.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColEnero.Width = 60
        '
        'ColFebrero
        '
        Me.ColFebrero.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFebrero.HeaderText = "Febrero"
        Me.ColFebrero.Name = "ColFebrero"
        Me.ColFebrero.Width = 68
        '
        'ColMarzo
        '
        Me.ColMarzo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMarzo.HeaderText = "Marzo"
        Me.ColMarzo.Name = "ColMarzo"
        Me.ColMarzo.Width = 61
        '
        'ColAbril
        '
        Me.ColAbril.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColAbril.HeaderText = "Abril"
        Me.ColAbril.Name = "ColAbril"
        Me.ColAbril.Width = 52
        '
        'ColMayo
        '
        Me.ColMayo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMayo.HeaderText = "Mayo"
        Me.ColMayo.Name = "ColMayo"
        Me.ColMayo.Width = 58
        '
        'ColJunio
        '
        Me.ColJunio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColJunio.HeaderText = "Junio"
        Me.ColJunio.Name = "ColJunio"
        Me.ColJunio.Width = 57
        '
        'ColJulio
        '
        Me.ColJulio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColJulio.HeaderText = "Julio"
        Me.ColJulio.Name = "ColJulio"
        Me.ColJulio.Width = 53
        '
        'ColAgosto
        '
        Me.ColAgosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColAgosto.HeaderText = "Agosto"
        Me.ColAgosto.Name = "ColAgosto"
        Me.ColAgosto.Width = 65
        '
        'ColSeptiembre
        '
        Me.ColSeptiembre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSeptiembre.HeaderText = "Septiembre"
        Me.ColSeptiembre.Name = "ColSeptiembre"
        Me.ColSeptiembre.Width = 85
        '
        'ColOctubre
        '
        Me.ColOctubre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColOctubre.HeaderText = "Octubre"
        Me.ColOctubre.Name = "ColOctubre"
        Me.ColOctubre.Width = 70
        '
        'ColNoviembre
        '
        Me.ColNoviembre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNoviembre.HeaderText = "Noviembre"
        Me.ColNoviembre.Name = "ColNoviembre"
        Me.ColNoviembre.Width = 83
        '
        'ColDiciembre
        '
        Me.ColDiciembre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDiciembre.HeaderText = "Diciembre"
        Me.ColDiciembre.Name = "ColDiciembre"
        Me.ColDiciembre.Width = 79
        '
        'ColFum
        '
        Me.ColFum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 52
        '
        'ColUsuario
        '
        Me.ColUsuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColUsuario.HeaderText = "Id_Usuario"
        Me.ColUsuario.Name = "ColUsuario"
        Me.ColUsuario.Width = 83
        '
        'FrameConsultas
        '
        Me.FrameConsultas.BackColor = System.Drawing.Color.Khaki
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.CboMesConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label15)
        Me.FrameConsultas.Controls.Add(Me.CboModuloConsulta)
        Me.FrameConsultas.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameConsultas.Controls.Add(Me.BtnReporte)
        Me.FrameConsultas.Controls.Add(Me.Label1)
        Me.FrameConsultas.Controls.Add(Me.CboEjercicioConsulta)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.CboSucursalConsulta)
        Me.FrameConsultas.Controls.Add(Me.CmdRefrescar)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(3, 222)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(770, 77)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(268, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 296
        Me.Label2.Text = "Mes :"
        '
        'CboMesConsulta
        '
        Me.CboMesConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboMesConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMesConsulta.FormattingEnabled = True
        Me.CboMesConsulta.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.CboMesConsulta.Location = New System.Drawing.Point(333, 53)
        Me.CboMesConsulta.Name = "CboMesConsulta"
        Me.CboMesConsulta.Size = New System.Drawing.Size(91, 21)
        Me.CboMesConsulta.TabIndex = 295
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(7, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 13)
        Me.Label15.TabIndex = 294
        Me.Label15.Text = "Modulo       :"
        '
        'CboModuloConsulta
        '
        Me.CboModuloConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboModuloConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboModuloConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboModuloConsulta.FormattingEnabled = True
        Me.CboModuloConsulta.Items.AddRange(New Object() {"TODAS"})
        Me.CboModuloConsulta.Location = New System.Drawing.Point(90, 52)
        Me.CboModuloConsulta.Name = "CboModuloConsulta"
        Me.CboModuloConsulta.Size = New System.Drawing.Size(172, 21)
        Me.CboModuloConsulta.TabIndex = 293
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
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(680, 26)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(85, 45)
        Me.BtnExporta_a_Excel.TabIndex = 8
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
        Me.BtnReporte.Location = New System.Drawing.Point(592, 26)
        Me.BtnReporte.Name = "BtnReporte"
        Me.BtnReporte.Size = New System.Drawing.Size(85, 45)
        Me.BtnReporte.TabIndex = 7
        Me.BtnReporte.Text = "&Reporte"
        Me.BtnReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnReporte.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(268, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 290
        Me.Label1.Text = "Ejercicio :"
        '
        'CboEjercicioConsulta
        '
        Me.CboEjercicioConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEjercicioConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEjercicioConsulta.FormattingEnabled = True
        Me.CboEjercicioConsulta.Items.AddRange(New Object() {"2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025"})
        Me.CboEjercicioConsulta.Location = New System.Drawing.Point(332, 27)
        Me.CboEjercicioConsulta.Name = "CboEjercicioConsulta"
        Me.CboEjercicioConsulta.Size = New System.Drawing.Size(91, 21)
        Me.CboEjercicioConsulta.TabIndex = 5
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(5, 10)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(760, 10)
        Me.Barra.TabIndex = 288
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 269
        Me.Label6.Text = "Sucursal        :"
        '
        'CboSucursalConsulta
        '
        Me.CboSucursalConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSucursalConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSucursalConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursalConsulta.FormattingEnabled = True
        Me.CboSucursalConsulta.Items.AddRange(New Object() {"TODAS"})
        Me.CboSucursalConsulta.Location = New System.Drawing.Point(90, 26)
        Me.CboSucursalConsulta.Name = "CboSucursalConsulta"
        Me.CboSucursalConsulta.Size = New System.Drawing.Size(172, 21)
        Me.CboSucursalConsulta.TabIndex = 4
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(504, 26)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(85, 45)
        Me.CmdRefrescar.TabIndex = 6
        Me.CmdRefrescar.Text = "&Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
        '
        'TabCaptura
        '
        Me.TabCaptura.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabCaptura.Controls.Add(Me.Label8)
        Me.TabCaptura.Controls.Add(Me.Label7)
        Me.TabCaptura.Controls.Add(Me.CboEjercicio)
        Me.TabCaptura.Controls.Add(Me.CboSucursal)
        Me.TabCaptura.Controls.Add(Me.Label3)
        Me.TabCaptura.Controls.Add(Me.Label10)
        Me.TabCaptura.Controls.Add(Me.CboModulo)
        Me.TabCaptura.Location = New System.Drawing.Point(4, 22)
        Me.TabCaptura.Name = "TabCaptura"
        Me.TabCaptura.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCaptura.Size = New System.Drawing.Size(776, 302)
        Me.TabCaptura.TabIndex = 1
        Me.TabCaptura.Text = "Captura de Informacion"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(102, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(600, 65)
        Me.Label8.TabIndex = 314
        Me.Label8.Text = "El Siguiente Control de Cierre de Procesos Permite Y/O Impide realizar operacione" &
    "s por Modulo , Ejercicio   y Mes :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(389, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 20)
        Me.Label7.TabIndex = 311
        Me.Label7.Text = "Ejercicio :"
        '
        'CboEjercicio
        '
        Me.CboEjercicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEjercicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEjercicio.FormattingEnabled = True
        Me.CboEjercicio.Items.AddRange(New Object() {"2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025"})
        Me.CboEjercicio.Location = New System.Drawing.Point(482, 183)
        Me.CboEjercicio.Name = "CboEjercicio"
        Me.CboEjercicio.Size = New System.Drawing.Size(151, 28)
        Me.CboEjercicio.TabIndex = 310
        '
        'CboSucursal
        '
        Me.CboSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursal.ForeColor = System.Drawing.Color.Black
        Me.CboSucursal.FormattingEnabled = True
        Me.CboSucursal.Location = New System.Drawing.Point(208, 112)
        Me.CboSucursal.Name = "CboSucursal"
        Me.CboSucursal.Size = New System.Drawing.Size(173, 28)
        Me.CboSucursal.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(91, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 20)
        Me.Label3.TabIndex = 307
        Me.Label3.Text = "Sucursal      :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(234, 149)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 20)
        Me.Label10.TabIndex = 309
        Me.Label10.Text = "Modulo        :"
        '
        'CboModulo
        '
        Me.CboModulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboModulo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboModulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboModulo.ForeColor = System.Drawing.Color.Black
        Me.CboModulo.FormattingEnabled = True
        Me.CboModulo.Location = New System.Drawing.Point(352, 146)
        Me.CboModulo.Name = "CboModulo"
        Me.CboModulo.Size = New System.Drawing.Size(172, 28)
        Me.CboModulo.TabIndex = 16
        '
        'FrmCierreProcesos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.FrameOpciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmCierreProcesos"
        Me.Text = "CIERRE DE PROCESOS"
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
    Private WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Public WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CboSucursalConsulta As System.Windows.Forms.ComboBox
    Private WithEvents CmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents TabCaptura As System.Windows.Forms.TabPage
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CboEjercicioConsulta As System.Windows.Forms.ComboBox
    Private WithEvents BtnReporte As System.Windows.Forms.Button
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CboModulo As System.Windows.Forms.ComboBox
    Friend WithEvents CboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CboModuloConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CboMesConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CboEjercicio As System.Windows.Forms.ComboBox
    Friend WithEvents ColEmpresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColModulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEjercicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEnero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFebrero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMarzo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAbril As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMayo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColJunio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColJulio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAgosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSeptiembre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColOctubre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNoviembre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDiciembre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
