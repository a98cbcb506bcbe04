<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnalisisAuxiliarFechas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalisisAuxiliarFechas))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CboSucursal = New System.Windows.Forms.ComboBox()
        Me.dpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.Cmd_CopiarPoliza = New System.Windows.Forms.Button()
        Me.Cmd_VerPoliza = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.BtnBuscaCuenta1 = New System.Windows.Forms.Button()
        Me.TxtCuentaInicial = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuentaInicial = New System.Windows.Forms.TextBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColVerPoliza = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPoliza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColBeneficiarioCheque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAutonumSuc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPolizaDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFechaDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEmpresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.dpFechaFin)
        Me.FrameAcciones.Controls.Add(Me.Label26)
        Me.FrameAcciones.Controls.Add(Me.CboSucursal)
        Me.FrameAcciones.Controls.Add(Me.dpFechaIni)
        Me.FrameAcciones.Controls.Add(Me.Label3)
        Me.FrameAcciones.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameAcciones.Controls.Add(Me.Cmd_CopiarPoliza)
        Me.FrameAcciones.Controls.Add(Me.Cmd_VerPoliza)
        Me.FrameAcciones.Controls.Add(Me.Label34)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaCuenta1)
        Me.FrameAcciones.Controls.Add(Me.TxtCuentaInicial)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreCuentaInicial)
        Me.FrameAcciones.Controls.Add(Me.Barra)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 302)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(784, 90)
        Me.FrameAcciones.TabIndex = 2
        Me.FrameAcciones.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(7, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(69, 13)
        Me.Label26.TabIndex = 317
        Me.Label26.Text = "Sucursal      :"
        '
        'CboSucursal
        '
        Me.CboSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursal.FormattingEnabled = True
        Me.CboSucursal.Items.AddRange(New Object() {"TODAS"})
        Me.CboSucursal.Location = New System.Drawing.Point(77, 14)
        Me.CboSucursal.Name = "CboSucursal"
        Me.CboSucursal.Size = New System.Drawing.Size(146, 21)
        Me.CboSucursal.TabIndex = 3
        '
        'dpFechaIni
        '
        Me.dpFechaIni.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaIni.Location = New System.Drawing.Point(229, 38)
        Me.dpFechaIni.Name = "dpFechaIni"
        Me.dpFechaIni.Size = New System.Drawing.Size(100, 21)
        Me.dpFechaIni.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 313
        Me.Label3.Text = "Nombre Cta :"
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
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(614, 38)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(85, 45)
        Me.BtnExporta_a_Excel.TabIndex = 13
        Me.BtnExporta_a_Excel.Text = "&Exporta Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'Cmd_CopiarPoliza
        '
        Me.Cmd_CopiarPoliza.BackColor = System.Drawing.Color.White
        Me.Cmd_CopiarPoliza.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cmd_CopiarPoliza.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cmd_CopiarPoliza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_CopiarPoliza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_CopiarPoliza.Image = CType(resources.GetObject("Cmd_CopiarPoliza.Image"), System.Drawing.Image)
        Me.Cmd_CopiarPoliza.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cmd_CopiarPoliza.Location = New System.Drawing.Point(497, 38)
        Me.Cmd_CopiarPoliza.Name = "Cmd_CopiarPoliza"
        Me.Cmd_CopiarPoliza.Size = New System.Drawing.Size(115, 45)
        Me.Cmd_CopiarPoliza.TabIndex = 12
        Me.Cmd_CopiarPoliza.Text = "Revertir Poliza"
        Me.Cmd_CopiarPoliza.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_CopiarPoliza.UseVisualStyleBackColor = False
        '
        'Cmd_VerPoliza
        '
        Me.Cmd_VerPoliza.BackColor = System.Drawing.Color.White
        Me.Cmd_VerPoliza.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cmd_VerPoliza.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cmd_VerPoliza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_VerPoliza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_VerPoliza.Image = CType(resources.GetObject("Cmd_VerPoliza.Image"), System.Drawing.Image)
        Me.Cmd_VerPoliza.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cmd_VerPoliza.Location = New System.Drawing.Point(414, 38)
        Me.Cmd_VerPoliza.Name = "Cmd_VerPoliza"
        Me.Cmd_VerPoliza.Size = New System.Drawing.Size(80, 45)
        Me.Cmd_VerPoliza.TabIndex = 11
        Me.Cmd_VerPoliza.Text = "&VerPoliza"
        Me.Cmd_VerPoliza.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Cmd_VerPoliza.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Cmd_VerPoliza.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(7, 41)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(69, 13)
        Me.Label34.TabIndex = 295
        Me.Label34.Text = "Cuenta Ctb :"
        '
        'BtnBuscaCuenta1
        '
        Me.BtnBuscaCuenta1.Image = CType(resources.GetObject("BtnBuscaCuenta1.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta1.Location = New System.Drawing.Point(201, 37)
        Me.BtnBuscaCuenta1.Name = "BtnBuscaCuenta1"
        Me.BtnBuscaCuenta1.Size = New System.Drawing.Size(22, 23)
        Me.BtnBuscaCuenta1.TabIndex = 5
        Me.BtnBuscaCuenta1.UseVisualStyleBackColor = True
        '
        'TxtCuentaInicial
        '
        Me.TxtCuentaInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaInicial.Location = New System.Drawing.Point(77, 38)
        Me.TxtCuentaInicial.Name = "TxtCuentaInicial"
        Me.TxtCuentaInicial.Size = New System.Drawing.Size(120, 21)
        Me.TxtCuentaInicial.TabIndex = 4
        '
        'TxtNombreCuentaInicial
        '
        Me.TxtNombreCuentaInicial.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuentaInicial.Enabled = False
        Me.TxtNombreCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuentaInicial.Location = New System.Drawing.Point(77, 62)
        Me.TxtNombreCuentaInicial.Name = "TxtNombreCuentaInicial"
        Me.TxtNombreCuentaInicial.Size = New System.Drawing.Size(146, 21)
        Me.TxtNombreCuentaInicial.TabIndex = 6
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(229, 14)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(552, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 7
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(332, 38)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(80, 45)
        Me.cmdRefrescar.TabIndex = 10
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
        Me.CmdSalir.Location = New System.Drawing.Point(701, 38)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(80, 45)
        Me.CmdSalir.TabIndex = 14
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
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(784, 300)
        Me.SSTab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 274)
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
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColVerPoliza, Me.ColFecha, Me.ColSucursal, Me.ColPoliza, Me.ColConcepto, Me.ColDebe, Me.ColHaber, Me.ColReferencia, Me.ColBeneficiarioCheque, Me.ColImporte, Me.ColAutonumSuc, Me.ColPolizaDet, Me.ColFechaDet, Me.ColEmpresa, Me.ColSerie, Me.ColNumero})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle7
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.Grid.Size = New System.Drawing.Size(770, 268)
        Me.Grid.StandardTab = True
        Me.Grid.TabIndex = 1
        '
        'ColVerPoliza
        '
        Me.ColVerPoliza.Frozen = True
        Me.ColVerPoliza.HeaderText = "Ver"
        Me.ColVerPoliza.Name = "ColVerPoliza"
        Me.ColVerPoliza.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColVerPoliza.Width = 30
        '
        'ColFecha
        '
        Me.ColFecha.Frozen = True
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColFecha.Width = 75
        '
        'ColSucursal
        '
        Me.ColSucursal.Frozen = True
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.Name = "ColSucursal"
        Me.ColSucursal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColPoliza
        '
        Me.ColPoliza.Frozen = True
        Me.ColPoliza.HeaderText = "Poliza"
        Me.ColPoliza.Name = "ColPoliza"
        Me.ColPoliza.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColPoliza.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColPoliza.Width = 80
        '
        'ColConcepto
        '
        Me.ColConcepto.Frozen = True
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColConcepto.Width = 200
        '
        'ColDebe
        '
        Me.ColDebe.Frozen = True
        Me.ColDebe.HeaderText = "Debe"
        Me.ColDebe.Name = "ColDebe"
        Me.ColDebe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColDebe.Width = 90
        '
        'ColHaber
        '
        Me.ColHaber.Frozen = True
        Me.ColHaber.HeaderText = "Haber"
        Me.ColHaber.Name = "ColHaber"
        Me.ColHaber.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColHaber.Width = 90
        '
        'ColReferencia
        '
        Me.ColReferencia.Frozen = True
        Me.ColReferencia.HeaderText = "Referencia"
        Me.ColReferencia.Name = "ColReferencia"
        Me.ColReferencia.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColReferencia.Width = 80
        '
        'ColBeneficiarioCheque
        '
        Me.ColBeneficiarioCheque.Frozen = True
        Me.ColBeneficiarioCheque.HeaderText = "Cheque a Favor De"
        Me.ColBeneficiarioCheque.Name = "ColBeneficiarioCheque"
        Me.ColBeneficiarioCheque.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColBeneficiarioCheque.Width = 210
        '
        'ColImporte
        '
        Me.ColImporte.Frozen = True
        Me.ColImporte.HeaderText = "Importe"
        Me.ColImporte.Name = "ColImporte"
        Me.ColImporte.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColImporte.Width = 80
        '
        'ColAutonumSuc
        '
        Me.ColAutonumSuc.Frozen = True
        Me.ColAutonumSuc.HeaderText = "AutoNumSuc"
        Me.ColAutonumSuc.Name = "ColAutonumSuc"
        Me.ColAutonumSuc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAutonumSuc.Width = 80
        '
        'ColPolizaDet
        '
        Me.ColPolizaDet.Frozen = True
        Me.ColPolizaDet.HeaderText = "PolizaDet"
        Me.ColPolizaDet.Name = "ColPolizaDet"
        Me.ColPolizaDet.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColPolizaDet.Width = 160
        '
        'ColFechaDet
        '
        Me.ColFechaDet.Frozen = True
        Me.ColFechaDet.HeaderText = "FechaDet"
        Me.ColFechaDet.Name = "ColFechaDet"
        Me.ColFechaDet.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColFechaDet.Visible = False
        '
        'ColEmpresa
        '
        Me.ColEmpresa.Frozen = True
        Me.ColEmpresa.HeaderText = "Empresa"
        Me.ColEmpresa.Name = "ColEmpresa"
        Me.ColEmpresa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColEmpresa.Visible = False
        Me.ColEmpresa.Width = 90
        '
        'ColSerie
        '
        Me.ColSerie.Frozen = True
        Me.ColSerie.HeaderText = "Serie"
        Me.ColSerie.Name = "ColSerie"
        Me.ColSerie.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColSerie.Visible = False
        Me.ColSerie.Width = 50
        '
        'ColNumero
        '
        Me.ColNumero.Frozen = True
        Me.ColNumero.HeaderText = "Numero"
        Me.ColNumero.Name = "ColNumero"
        Me.ColNumero.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColNumero.Visible = False
        Me.ColNumero.Width = 50
        '
        'dpFechaFin
        '
        Me.dpFechaFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaFin.Location = New System.Drawing.Point(229, 62)
        Me.dpFechaFin.Name = "dpFechaFin"
        Me.dpFechaFin.Size = New System.Drawing.Size(100, 21)
        Me.dpFechaFin.TabIndex = 9
        '
        'frmAnalisisAuxiliarFechas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAnalisisAuxiliarFechas"
        Me.Text = "Analisis del Auxiliar de una Cuenta"
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Private WithEvents Cmd_CopiarPoliza As System.Windows.Forms.Button
    Private WithEvents Cmd_VerPoliza As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaCuenta1 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaInicial As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuentaInicial As System.Windows.Forms.TextBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents dpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents ColVerPoliza As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPoliza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHaber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColReferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColBeneficiarioCheque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColImporte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAutonumSuc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPolizaDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFechaDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEmpresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSerie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpFechaFin As System.Windows.Forms.DateTimePicker
End Class
