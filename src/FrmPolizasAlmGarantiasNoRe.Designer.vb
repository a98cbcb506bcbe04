<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPolizasAlmGarantiasNoRe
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPolizasAlmGarantiasNoRe))
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabPoliza = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSeriePoliza = New System.Windows.Forms.TextBox()
        Me.Txt_Id_Sucursal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Cbo_id_Sucursal = New System.Windows.Forms.ComboBox()
        Me.DpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Cmd_GrabarPoliza = New System.Windows.Forms.Button()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_TotDebe = New System.Windows.Forms.TextBox()
        Me.Txt_TotHaber = New System.Windows.Forms.TextBox()
        Me.Txt_Folio = New System.Windows.Forms.TextBox()
        Me.dpFechaPoliza = New System.Windows.Forms.DateTimePicker()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.DpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.ColMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPoliza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFolio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColGastos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAgrupar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOrden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SSTab.SuspendLayout()
        Me.TabPoliza.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameConsultas.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabPoliza)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(784, 257)
        Me.SSTab.TabIndex = 7
        '
        'TabPoliza
        '
        Me.TabPoliza.Controls.Add(Me.Grid)
        Me.TabPoliza.Location = New System.Drawing.Point(4, 22)
        Me.TabPoliza.Name = "TabPoliza"
        Me.TabPoliza.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPoliza.Size = New System.Drawing.Size(776, 231)
        Me.TabPoliza.TabIndex = 0
        Me.TabPoliza.Text = "Polizas de Acondicionamiento de Maquinaria"
        Me.TabPoliza.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColMovimiento, Me.ColPoliza, Me.Empresa, Me.Sucursal, Me.ColFecha, Me.ColTipo, Me.ColFolio, Me.ColCuentaCtb, Me.ColNombreCuentaCtb, Me.ColDebe, Me.ColHaber, Me.ColArticulo, Me.ColCosto, Me.ColGastos, Me.ColCantidad, Me.ColDescripcion, Me.ColAgrupar, Me.ColOrden, Me.ColConcepto})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle4
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(770, 225)
        Me.Grid.StandardTab = True
        Me.Grid.TabIndex = 1
        '
        'FrameConsultas
        '
        Me.FrameConsultas.Controls.Add(Me.Label13)
        Me.FrameConsultas.Controls.Add(Me.txtSeriePoliza)
        Me.FrameConsultas.Controls.Add(Me.Txt_Id_Sucursal)
        Me.FrameConsultas.Controls.Add(Me.Label10)
        Me.FrameConsultas.Controls.Add(Me.Label6)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.Label9)
        Me.FrameConsultas.Controls.Add(Me.Label8)
        Me.FrameConsultas.Controls.Add(Me.Label7)
        Me.FrameConsultas.Controls.Add(Me.Cbo_id_Sucursal)
        Me.FrameConsultas.Controls.Add(Me.DpFechaIni)
        Me.FrameConsultas.Controls.Add(Me.Cmd_GrabarPoliza)
        Me.FrameConsultas.Controls.Add(Me.cmdSalir)
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.Txt_TotDebe)
        Me.FrameConsultas.Controls.Add(Me.Txt_TotHaber)
        Me.FrameConsultas.Controls.Add(Me.Txt_Folio)
        Me.FrameConsultas.Controls.Add(Me.dpFechaPoliza)
        Me.FrameConsultas.Controls.Add(Me.cmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.DpFechaFin)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameConsultas.Location = New System.Drawing.Point(0, 250)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Size = New System.Drawing.Size(784, 142)
        Me.FrameConsultas.TabIndex = 8
        Me.FrameConsultas.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 13)
        Me.Label13.TabIndex = 171
        Me.Label13.Text = "Serie Poliza :"
        '
        'txtSeriePoliza
        '
        Me.txtSeriePoliza.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSeriePoliza.Enabled = False
        Me.txtSeriePoliza.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeriePoliza.Location = New System.Drawing.Point(6, 70)
        Me.txtSeriePoliza.Name = "txtSeriePoliza"
        Me.txtSeriePoliza.Size = New System.Drawing.Size(95, 27)
        Me.txtSeriePoliza.TabIndex = 170
        Me.txtSeriePoliza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Id_Sucursal
        '
        Me.Txt_Id_Sucursal.BackColor = System.Drawing.Color.White
        Me.Txt_Id_Sucursal.Enabled = False
        Me.Txt_Id_Sucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id_Sucursal.Location = New System.Drawing.Point(356, 73)
        Me.Txt_Id_Sucursal.Name = "Txt_Id_Sucursal"
        Me.Txt_Id_Sucursal.ReadOnly = True
        Me.Txt_Id_Sucursal.Size = New System.Drawing.Size(75, 21)
        Me.Txt_Id_Sucursal.TabIndex = 169
        Me.Txt_Id_Sucursal.TabStop = False
        Me.Txt_Id_Sucursal.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(234, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 164
        Me.Label10.Text = "Folio Poliza :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(127, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 163
        Me.Label6.Text = "Fec Poliza :"
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(301, 4)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(483, 10)
        Me.Barra.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(628, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 160
        Me.Label2.Text = "TotHaber :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 159
        Me.Label9.Text = "Sucursal  :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(132, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 158
        Me.Label8.Text = "Fecha Ini :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(238, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 157
        Me.Label7.Text = "Fecha Fin :"
        '
        'Cbo_id_Sucursal
        '
        Me.Cbo_id_Sucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cbo_id_Sucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_id_Sucursal.ForeColor = System.Drawing.Color.Black
        Me.Cbo_id_Sucursal.FormattingEnabled = True
        Me.Cbo_id_Sucursal.Location = New System.Drawing.Point(11, 24)
        Me.Cbo_id_Sucursal.Name = "Cbo_id_Sucursal"
        Me.Cbo_id_Sucursal.Size = New System.Drawing.Size(100, 21)
        Me.Cbo_id_Sucursal.TabIndex = 4
        '
        'DpFechaIni
        '
        Me.DpFechaIni.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaIni.Location = New System.Drawing.Point(132, 24)
        Me.DpFechaIni.Name = "DpFechaIni"
        Me.DpFechaIni.Size = New System.Drawing.Size(100, 21)
        Me.DpFechaIni.TabIndex = 5
        '
        'Cmd_GrabarPoliza
        '
        Me.Cmd_GrabarPoliza.BackColor = System.Drawing.Color.White
        Me.Cmd_GrabarPoliza.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cmd_GrabarPoliza.Enabled = False
        Me.Cmd_GrabarPoliza.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cmd_GrabarPoliza.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Cmd_GrabarPoliza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_GrabarPoliza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_GrabarPoliza.Image = CType(resources.GetObject("Cmd_GrabarPoliza.Image"), System.Drawing.Image)
        Me.Cmd_GrabarPoliza.Location = New System.Drawing.Point(616, 91)
        Me.Cmd_GrabarPoliza.Name = "Cmd_GrabarPoliza"
        Me.Cmd_GrabarPoliza.Size = New System.Drawing.Size(80, 45)
        Me.Cmd_GrabarPoliza.TabIndex = 13
        Me.Cmd_GrabarPoliza.Text = "&Grabar Poliza"
        Me.Cmd_GrabarPoliza.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Cmd_GrabarPoliza.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Cmd_GrabarPoliza.UseVisualStyleBackColor = False
        '
        'cmdSalir
        '
        Me.cmdSalir.BackColor = System.Drawing.Color.White
        Me.cmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.cmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSalir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalir.Image = CType(resources.GetObject("cmdSalir.Image"), System.Drawing.Image)
        Me.cmdSalir.Location = New System.Drawing.Point(702, 91)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 45)
        Me.cmdSalir.TabIndex = 14
        Me.cmdSalir.Text = "Salir"
        Me.cmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdSalir.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(472, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 152
        Me.Label3.Text = "TotDebe  :"
        '
        'Txt_TotDebe
        '
        Me.Txt_TotDebe.BackColor = System.Drawing.Color.White
        Me.Txt_TotDebe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotDebe.Location = New System.Drawing.Point(536, 20)
        Me.Txt_TotDebe.Name = "Txt_TotDebe"
        Me.Txt_TotDebe.ReadOnly = True
        Me.Txt_TotDebe.Size = New System.Drawing.Size(86, 21)
        Me.Txt_TotDebe.TabIndex = 18
        Me.Txt_TotDebe.TabStop = False
        Me.Txt_TotDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_TotHaber
        '
        Me.Txt_TotHaber.BackColor = System.Drawing.Color.White
        Me.Txt_TotHaber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotHaber.Location = New System.Drawing.Point(691, 20)
        Me.Txt_TotHaber.Name = "Txt_TotHaber"
        Me.Txt_TotHaber.ReadOnly = True
        Me.Txt_TotHaber.Size = New System.Drawing.Size(86, 21)
        Me.Txt_TotHaber.TabIndex = 19
        Me.Txt_TotHaber.TabStop = False
        Me.Txt_TotHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_Folio
        '
        Me.Txt_Folio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_Folio.Enabled = False
        Me.Txt_Folio.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Folio.Location = New System.Drawing.Point(216, 73)
        Me.Txt_Folio.Name = "Txt_Folio"
        Me.Txt_Folio.Size = New System.Drawing.Size(97, 23)
        Me.Txt_Folio.TabIndex = 11
        Me.Txt_Folio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dpFechaPoliza
        '
        Me.dpFechaPoliza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaPoliza.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaPoliza.Location = New System.Drawing.Point(110, 76)
        Me.dpFechaPoliza.Name = "dpFechaPoliza"
        Me.dpFechaPoliza.Size = New System.Drawing.Size(100, 21)
        Me.dpFechaPoliza.TabIndex = 7
        '
        'cmdRefrescar
        '
        Me.cmdRefrescar.BackColor = System.Drawing.Color.White
        Me.cmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRefrescar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefrescar.Image = CType(resources.GetObject("cmdRefrescar.Image"), System.Drawing.Image)
        Me.cmdRefrescar.Location = New System.Drawing.Point(509, 93)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(90, 43)
        Me.cmdRefrescar.TabIndex = 8
        Me.cmdRefrescar.Text = "&Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'DpFechaFin
        '
        Me.DpFechaFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFechaFin.Location = New System.Drawing.Point(237, 24)
        Me.DpFechaFin.Name = "DpFechaFin"
        Me.DpFechaFin.Size = New System.Drawing.Size(100, 21)
        Me.DpFechaFin.TabIndex = 6
        '
        'ColMovimiento
        '
        Me.ColMovimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMovimiento.DataPropertyName = "Movimiento"
        Me.ColMovimiento.HeaderText = "Movimiento"
        Me.ColMovimiento.Name = "ColMovimiento"
        Me.ColMovimiento.Width = 86
        '
        'ColPoliza
        '
        Me.ColPoliza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPoliza.DataPropertyName = "Poliza"
        Me.ColPoliza.HeaderText = "Poliza"
        Me.ColPoliza.Name = "ColPoliza"
        Me.ColPoliza.Width = 60
        '
        'Empresa
        '
        Me.Empresa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.Width = 73
        '
        'Sucursal
        '
        Me.Sucursal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Sucursal.DataPropertyName = "Sucursal"
        Me.Sucursal.HeaderText = "Sucursal"
        Me.Sucursal.Name = "Sucursal"
        Me.Sucursal.Width = 73
        '
        'ColFecha
        '
        Me.ColFecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFecha.DataPropertyName = "Fecha"
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 62
        '
        'ColTipo
        '
        Me.ColTipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTipo.DataPropertyName = "Tipo"
        Me.ColTipo.HeaderText = "Tipo"
        Me.ColTipo.Name = "ColTipo"
        Me.ColTipo.Width = 53
        '
        'ColFolio
        '
        Me.ColFolio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFolio.DataPropertyName = "Folio"
        Me.ColFolio.HeaderText = "Folio"
        Me.ColFolio.Name = "ColFolio"
        Me.ColFolio.Width = 54
        '
        'ColCuentaCtb
        '
        Me.ColCuentaCtb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCuentaCtb.DataPropertyName = "Cuenta"
        Me.ColCuentaCtb.HeaderText = "Cuenta"
        Me.ColCuentaCtb.Name = "ColCuentaCtb"
        Me.ColCuentaCtb.Width = 66
        '
        'ColNombreCuentaCtb
        '
        Me.ColNombreCuentaCtb.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNombreCuentaCtb.DataPropertyName = "NombreCta"
        Me.ColNombreCuentaCtb.HeaderText = "Nombre Cuenta CTB"
        Me.ColNombreCuentaCtb.Name = "ColNombreCuentaCtb"
        '
        'ColDebe
        '
        Me.ColDebe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDebe.DataPropertyName = "Debe"
        Me.ColDebe.HeaderText = "Debe"
        Me.ColDebe.Name = "ColDebe"
        Me.ColDebe.Width = 58
        '
        'ColHaber
        '
        Me.ColHaber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColHaber.DataPropertyName = "Haber"
        Me.ColHaber.HeaderText = "Haber"
        Me.ColHaber.Name = "ColHaber"
        Me.ColHaber.Width = 61
        '
        'ColArticulo
        '
        Me.ColArticulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColArticulo.DataPropertyName = "Articulo"
        Me.ColArticulo.HeaderText = "Articulo"
        Me.ColArticulo.Name = "ColArticulo"
        Me.ColArticulo.Width = 67
        '
        'ColCosto
        '
        Me.ColCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCosto.DataPropertyName = "Costo"
        Me.ColCosto.HeaderText = "Costo"
        Me.ColCosto.Name = "ColCosto"
        Me.ColCosto.Width = 59
        '
        'ColGastos
        '
        Me.ColGastos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColGastos.DataPropertyName = "Gastos"
        Me.ColGastos.HeaderText = "Gastos"
        Me.ColGastos.Name = "ColGastos"
        Me.ColGastos.Width = 65
        '
        'ColCantidad
        '
        Me.ColCantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCantidad.DataPropertyName = "Cantidad"
        Me.ColCantidad.HeaderText = "Cantidad"
        Me.ColCantidad.Name = "ColCantidad"
        Me.ColCantidad.Width = 74
        '
        'ColDescripcion
        '
        Me.ColDescripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDescripcion.DataPropertyName = "Descripcion"
        Me.ColDescripcion.HeaderText = "Descripcion"
        Me.ColDescripcion.Name = "ColDescripcion"
        Me.ColDescripcion.Width = 88
        '
        'ColAgrupar
        '
        Me.ColAgrupar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColAgrupar.DataPropertyName = "Agrupar"
        Me.ColAgrupar.HeaderText = "Agrupar"
        Me.ColAgrupar.Name = "ColAgrupar"
        Me.ColAgrupar.Width = 69
        '
        'ColOrden
        '
        Me.ColOrden.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColOrden.DataPropertyName = "Orden"
        Me.ColOrden.HeaderText = "Orden"
        Me.ColOrden.Name = "ColOrden"
        Me.ColOrden.Width = 61
        '
        'ColConcepto
        '
        Me.ColConcepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColConcepto.DataPropertyName = "Concepto"
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.Width = 78
        '
        'FrmPolizasAlmAcond
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LemonChiffon
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.FrameConsultas)
        Me.Name = "FrmPolizasAlmAcond"
        Me.Text = "FrmPolizasAlmAcond"
        Me.SSTab.ResumeLayout(False)
        Me.TabPoliza.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabPoliza As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSeriePoliza As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Id_Sucursal As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Cbo_id_Sucursal As System.Windows.Forms.ComboBox
    Friend WithEvents DpFechaIni As System.Windows.Forms.DateTimePicker
    Private WithEvents Cmd_GrabarPoliza As System.Windows.Forms.Button
    Private WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_TotDebe As System.Windows.Forms.TextBox
    Friend WithEvents Txt_TotHaber As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Folio As System.Windows.Forms.TextBox
    Friend WithEvents dpFechaPoliza As System.Windows.Forms.DateTimePicker
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents DpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents ColMovimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPoliza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFolio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombreCuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHaber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColArticulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColGastos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAgrupar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColOrden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
