<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDiarioGenCtaCtb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDiarioGenCtaCtb))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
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
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPoliza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameConsultas.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameConsultas
        '
        Me.FrameConsultas.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameConsultas.Controls.Add(Me.Label5)
        Me.FrameConsultas.Controls.Add(Me.CboSerie)
        Me.FrameConsultas.Controls.Add(Me.Label4)
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.TxtNumeroFinal)
        Me.FrameConsultas.Controls.Add(Me.TxtNumeroInicial)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.Label1)
        Me.FrameConsultas.Controls.Add(Me.dpFechaFin)
        Me.FrameConsultas.Controls.Add(Me.dpFechaIni)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.cmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.CmdSalir)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(0, 277)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Size = New System.Drawing.Size(784, 100)
        Me.FrameConsultas.TabIndex = 16
        Me.FrameConsultas.TabStop = False
        '
        'BtnExporta_a_Excel
        '
        Me.BtnExporta_a_Excel.BackColor = System.Drawing.Color.White
        Me.BtnExporta_a_Excel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnExporta_a_Excel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnExporta_a_Excel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnExporta_a_Excel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExporta_a_Excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExporta_a_Excel.Image = CType(resources.GetObject("BtnExporta_a_Excel.Image"), System.Drawing.Image)
        Me.BtnExporta_a_Excel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(606, 46)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(85, 45)
        Me.BtnExporta_a_Excel.TabIndex = 306
        Me.BtnExporta_a_Excel.Text = "Exportar Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(356, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 305
        Me.Label5.Text = "Serie de Polizas :"
        '
        'CboSerie
        '
        Me.CboSerie.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSerie.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSerie.FormattingEnabled = True
        Me.CboSerie.Items.AddRange(New Object() {"TODAS"})
        Me.CboSerie.Location = New System.Drawing.Point(450, 70)
        Me.CboSerie.Name = "CboSerie"
        Me.CboSerie.Size = New System.Drawing.Size(60, 21)
        Me.CboSerie.TabIndex = 304
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(199, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 303
        Me.Label4.Text = "Numero Final   :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(199, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 302
        Me.Label3.Text = "Numero Inicial :"
        '
        'TxtNumeroFinal
        '
        Me.TxtNumeroFinal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNumeroFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumeroFinal.Location = New System.Drawing.Point(285, 70)
        Me.TxtNumeroFinal.Name = "TxtNumeroFinal"
        Me.TxtNumeroFinal.Size = New System.Drawing.Size(65, 21)
        Me.TxtNumeroFinal.TabIndex = 301
        Me.TxtNumeroFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNumeroInicial
        '
        Me.TxtNumeroInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNumeroInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumeroInicial.Location = New System.Drawing.Point(285, 46)
        Me.TxtNumeroInicial.Name = "TxtNumeroInicial"
        Me.TxtNumeroInicial.Size = New System.Drawing.Size(65, 21)
        Me.TxtNumeroInicial.TabIndex = 300
        Me.TxtNumeroInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 299
        Me.Label2.Text = "Periodo Final    :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 298
        Me.Label1.Text = "Periodo Inicial  :"
        '
        'dpFechaFin
        '
        Me.dpFechaFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaFin.Location = New System.Drawing.Point(93, 70)
        Me.dpFechaFin.Name = "dpFechaFin"
        Me.dpFechaFin.Size = New System.Drawing.Size(100, 21)
        Me.dpFechaFin.TabIndex = 297
        '
        'dpFechaIni
        '
        Me.dpFechaIni.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpFechaIni.Location = New System.Drawing.Point(93, 46)
        Me.dpFechaIni.Name = "dpFechaIni"
        Me.dpFechaIni.Size = New System.Drawing.Size(100, 21)
        Me.dpFechaIni.TabIndex = 296
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(10, 17)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(768, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 275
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(519, 46)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(85, 45)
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
        Me.CmdSalir.Location = New System.Drawing.Point(693, 46)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(85, 45)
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
        Me.SSTab.Size = New System.Drawing.Size(784, 276)
        Me.SSTab.TabIndex = 15
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 250)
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
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColFecha, Me.ColPoliza, Me.ColCuentaCtb, Me.ColNombreCuentaCtb, Me.ColDebe, Me.ColHaber, Me.ColConcepto})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.Size = New System.Drawing.Size(770, 244)
        Me.Grid.TabIndex = 1
        '
        'ColFecha
        '
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 80
        '
        'ColPoliza
        '
        Me.ColPoliza.HeaderText = "Poliza"
        Me.ColPoliza.Name = "ColPoliza"
        Me.ColPoliza.Width = 80
        '
        'ColCuentaCtb
        '
        Me.ColCuentaCtb.HeaderText = "Cuenta"
        Me.ColCuentaCtb.Name = "ColCuentaCtb"
        Me.ColCuentaCtb.Width = 105
        '
        'ColNombreCuentaCtb
        '
        Me.ColNombreCuentaCtb.HeaderText = "Nombre Cuenta Ctb"
        Me.ColNombreCuentaCtb.Name = "ColNombreCuentaCtb"
        Me.ColNombreCuentaCtb.Width = 250
        '
        'ColDebe
        '
        Me.ColDebe.HeaderText = "Debe"
        Me.ColDebe.Name = "ColDebe"
        Me.ColDebe.Width = 95
        '
        'ColHaber
        '
        Me.ColHaber.HeaderText = "Haber"
        Me.ColHaber.Name = "ColHaber"
        Me.ColHaber.Width = 95
        '
        'ColConcepto
        '
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.Width = 230
        '
        'FrmDiarioGenCtaCtb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 377)
        Me.Controls.Add(Me.FrameConsultas)
        Me.Controls.Add(Me.SSTab)
        Me.Name = "FrmDiarioGenCtaCtb"
        Me.Text = "Diario General Por Cuentas Contables"
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CboSerie As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNumeroFinal As System.Windows.Forms.TextBox
    Friend WithEvents TxtNumeroInicial As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPoliza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombreCuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHaber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
End Class
