<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPolizasActCTB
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPolizasActCTB))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CboSucursalConsulta = New System.Windows.Forms.ComboBox()
        Me.CmdReporte = New System.Windows.Forms.Button()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.ChkResumen = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CboUsuarioConsulta = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CboSerie = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNumeroFinal = New System.Windows.Forms.TextBox()
        Me.TxtNumeroInicial = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.dpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColImprimir = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColPoliza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId_Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPolizaDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.Label7)
        Me.FrameAcciones.Controls.Add(Me.CboSucursalConsulta)
        Me.FrameAcciones.Controls.Add(Me.CmdReporte)
        Me.FrameAcciones.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameAcciones.Controls.Add(Me.ChkResumen)
        Me.FrameAcciones.Controls.Add(Me.Label6)
        Me.FrameAcciones.Controls.Add(Me.CboUsuarioConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label5)
        Me.FrameAcciones.Controls.Add(Me.CboSerie)
        Me.FrameAcciones.Controls.Add(Me.Label4)
        Me.FrameAcciones.Controls.Add(Me.Label3)
        Me.FrameAcciones.Controls.Add(Me.TxtNumeroFinal)
        Me.FrameAcciones.Controls.Add(Me.TxtNumeroInicial)
        Me.FrameAcciones.Controls.Add(Me.Label2)
        Me.FrameAcciones.Controls.Add(Me.Label1)
        Me.FrameAcciones.Controls.Add(Me.dpFechaFin)
        Me.FrameAcciones.Controls.Add(Me.dpFechaIni)
        Me.FrameAcciones.Controls.Add(Me.Barra)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 334)
        Me.FrameAcciones.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FrameAcciones.Size = New System.Drawing.Size(1045, 148)
        Me.FrameAcciones.TabIndex = 2
        Me.FrameAcciones.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 55)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 17)
        Me.Label7.TabIndex = 317
        Me.Label7.Text = "Sucursal  :"
        '
        'CboSucursalConsulta
        '
        Me.CboSucursalConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSucursalConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSucursalConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursalConsulta.FormattingEnabled = True
        Me.CboSucursalConsulta.Items.AddRange(New Object() {"TODAS"})
        Me.CboSucursalConsulta.Location = New System.Drawing.Point(92, 52)
        Me.CboSucursalConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CboSucursalConsulta.Name = "CboSucursalConsulta"
        Me.CboSucursalConsulta.Size = New System.Drawing.Size(201, 25)
        Me.CboSucursalConsulta.TabIndex = 316
        '
        'CmdReporte
        '
        Me.CmdReporte.BackColor = System.Drawing.Color.White
        Me.CmdReporte.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdReporte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdReporte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdReporte.Image = CType(resources.GetObject("CmdReporte.Image"), System.Drawing.Image)
        Me.CmdReporte.Location = New System.Drawing.Point(717, 82)
        Me.CmdReporte.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdReporte.Name = "CmdReporte"
        Me.CmdReporte.Size = New System.Drawing.Size(100, 55)
        Me.CmdReporte.TabIndex = 13
        Me.CmdReporte.Text = "Reporte"
        Me.CmdReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdReporte.UseVisualStyleBackColor = False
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
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(820, 82)
        Me.BtnExporta_a_Excel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(114, 55)
        Me.BtnExporta_a_Excel.TabIndex = 14
        Me.BtnExporta_a_Excel.Text = "Exportar Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'ChkResumen
        '
        Me.ChkResumen.AutoSize = True
        Me.ChkResumen.Location = New System.Drawing.Point(315, 54)
        Me.ChkResumen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ChkResumen.Name = "ChkResumen"
        Me.ChkResumen.Size = New System.Drawing.Size(142, 21)
        Me.ChkResumen.TabIndex = 4
        Me.ChkResumen.Text = "Mostrar Resumen"
        Me.ChkResumen.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(718, 55)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 17)
        Me.Label6.TabIndex = 315
        Me.Label6.Text = "Usuario     :"
        '
        'CboUsuarioConsulta
        '
        Me.CboUsuarioConsulta.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CboUsuarioConsulta.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CboUsuarioConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboUsuarioConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboUsuarioConsulta.FormattingEnabled = True
        Me.CboUsuarioConsulta.Items.AddRange(New Object() {"TODOS"})
        Me.CboUsuarioConsulta.Location = New System.Drawing.Point(820, 50)
        Me.CboUsuarioConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CboUsuarioConsulta.Name = "CboUsuarioConsulta"
        Me.CboUsuarioConsulta.Size = New System.Drawing.Size(215, 25)
        Me.CboUsuarioConsulta.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(397, 117)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 17)
        Me.Label5.TabIndex = 313
        Me.Label5.Text = "Serie de Poliza :"
        '
        'CboSerie
        '
        Me.CboSerie.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSerie.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSerie.FormattingEnabled = True
        Me.CboSerie.Items.AddRange(New Object() {"TODAS"})
        Me.CboSerie.Location = New System.Drawing.Point(526, 112)
        Me.CboSerie.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CboSerie.Name = "CboSerie"
        Me.CboSerie.Size = New System.Drawing.Size(79, 25)
        Me.CboSerie.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(233, 116)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 311
        Me.Label4.Text = "Folio Fin :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(233, 86)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 17)
        Me.Label3.TabIndex = 310
        Me.Label3.Text = "Folio Ini :"
        '
        'TxtNumeroFinal
        '
        Me.TxtNumeroFinal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNumeroFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumeroFinal.Location = New System.Drawing.Point(309, 112)
        Me.TxtNumeroFinal.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtNumeroFinal.MaxLength = 6
        Me.TxtNumeroFinal.Name = "TxtNumeroFinal"
        Me.TxtNumeroFinal.Size = New System.Drawing.Size(79, 24)
        Me.TxtNumeroFinal.TabIndex = 9
        Me.TxtNumeroFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNumeroInicial
        '
        Me.TxtNumeroInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNumeroInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumeroInicial.Location = New System.Drawing.Point(309, 82)
        Me.TxtNumeroInicial.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TxtNumeroInicial.MaxLength = 6
        Me.TxtNumeroInicial.Name = "TxtNumeroInicial"
        Me.TxtNumeroInicial.Size = New System.Drawing.Size(79, 24)
        Me.TxtNumeroInicial.TabIndex = 8
        Me.TxtNumeroInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 118)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 17)
        Me.Label2.TabIndex = 307
        Me.Label2.Text = "Fecha Fin :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 86)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 17)
        Me.Label1.TabIndex = 306
        Me.Label1.Text = "Fecha Ini :"
        '
        'dpFechaFin
        '
        Me.dpFechaFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaFin.Location = New System.Drawing.Point(92, 112)
        Me.dpFechaFin.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dpFechaFin.Name = "dpFechaFin"
        Me.dpFechaFin.Size = New System.Drawing.Size(132, 24)
        Me.dpFechaFin.TabIndex = 7
        '
        'dpFechaIni
        '
        Me.dpFechaIni.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaIni.Location = New System.Drawing.Point(92, 82)
        Me.dpFechaIni.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dpFechaIni.Name = "dpFechaIni"
        Me.dpFechaIni.Size = New System.Drawing.Size(132, 24)
        Me.dpFechaIni.TabIndex = 6
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(9, 18)
        Me.Barra.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(1027, 26)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 3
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(615, 82)
        Me.cmdRefrescar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(100, 55)
        Me.cmdRefrescar.TabIndex = 12
        Me.cmdRefrescar.Text = "&Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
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
        Me.CmdSalir.Location = New System.Drawing.Point(936, 82)
        Me.CmdSalir.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(100, 55)
        Me.CmdSalir.TabIndex = 15
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(1045, 332)
        Me.SSTab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 25)
        Me.TabConsulta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabConsulta.Size = New System.Drawing.Size(1037, 303)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColImprimir, Me.ColPoliza, Me.ColId_Sucursal, Me.ColFecha, Me.ColPolizaDet, Me.ColCuenta, Me.ColNombre, Me.ColDebe, Me.ColHaber, Me.ColConcepto, Me.ColReferencia})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle4
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(4, 4)
        Me.Grid.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.Grid.RowHeadersWidth = 51
        Me.Grid.Size = New System.Drawing.Size(1029, 295)
        Me.Grid.StandardTab = True
        Me.Grid.TabIndex = 1
        '
        'ColImprimir
        '
        Me.ColImprimir.HeaderText = "Imp"
        Me.ColImprimir.MinimumWidth = 6
        Me.ColImprimir.Name = "ColImprimir"
        Me.ColImprimir.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColImprimir.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColImprimir.Width = 30
        '
        'ColPoliza
        '
        Me.ColPoliza.HeaderText = "PolizaDet"
        Me.ColPoliza.MinimumWidth = 6
        Me.ColPoliza.Name = "ColPoliza"
        Me.ColPoliza.Width = 150
        '
        'ColId_Sucursal
        '
        Me.ColId_Sucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColId_Sucursal.HeaderText = "Sucursal"
        Me.ColId_Sucursal.MinimumWidth = 6
        Me.ColId_Sucursal.Name = "ColId_Sucursal"
        Me.ColId_Sucursal.Width = 92
        '
        'ColFecha
        '
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.MinimumWidth = 6
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 80
        '
        'ColPolizaDet
        '
        Me.ColPolizaDet.HeaderText = "Poliza"
        Me.ColPolizaDet.MinimumWidth = 6
        Me.ColPolizaDet.Name = "ColPolizaDet"
        Me.ColPolizaDet.Width = 75
        '
        'ColCuenta
        '
        Me.ColCuenta.HeaderText = "Cuenta"
        Me.ColCuenta.MinimumWidth = 6
        Me.ColCuenta.Name = "ColCuenta"
        Me.ColCuenta.Width = 125
        '
        'ColNombre
        '
        Me.ColNombre.HeaderText = "Nombre"
        Me.ColNombre.MinimumWidth = 6
        Me.ColNombre.Name = "ColNombre"
        Me.ColNombre.Width = 160
        '
        'ColDebe
        '
        Me.ColDebe.HeaderText = "Debe"
        Me.ColDebe.MinimumWidth = 6
        Me.ColDebe.Name = "ColDebe"
        Me.ColDebe.Width = 95
        '
        'ColHaber
        '
        Me.ColHaber.HeaderText = "Haber"
        Me.ColHaber.MinimumWidth = 6
        Me.ColHaber.Name = "ColHaber"
        Me.ColHaber.Width = 95
        '
        'ColConcepto
        '
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.MinimumWidth = 6
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.Width = 200
        '
        'ColReferencia
        '
        Me.ColReferencia.HeaderText = "Referencia"
        Me.ColReferencia.MinimumWidth = 6
        Me.ColReferencia.Name = "ColReferencia"
        Me.ColReferencia.Width = 130
        '
        'frmPolizasActCTB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1045, 482)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmPolizasActCTB"
        Me.Text = "Polizas Actualizadas"
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNumeroFinal As System.Windows.Forms.TextBox
    Friend WithEvents TxtNumeroInicial As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CboSerie As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CboUsuarioConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents ChkResumen As System.Windows.Forms.CheckBox
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Private WithEvents CmdReporte As System.Windows.Forms.Button
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CboSucursalConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents ColImprimir As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColPoliza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColId_Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPolizaDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHaber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColReferencia As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
