<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRelPolizaComprobantes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRelPolizaComprobantes))
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CboSerie = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFinal = New System.Windows.Forms.TextBox()
        Me.txtInicio = New System.Windows.Forms.TextBox()
        Me.chkFolio = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DtpA = New System.Windows.Forms.DateTimePicker()
        Me.DtpDe = New System.Windows.Forms.DateTimePicker()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPoliza = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTotalPoliza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTotalComprobante = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.FrameAcciones.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.Label3)
        Me.FrameAcciones.Controls.Add(Me.CboSerie)
        Me.FrameAcciones.Controls.Add(Me.Label2)
        Me.FrameAcciones.Controls.Add(Me.Label1)
        Me.FrameAcciones.Controls.Add(Me.txtFinal)
        Me.FrameAcciones.Controls.Add(Me.txtInicio)
        Me.FrameAcciones.Controls.Add(Me.chkFolio)
        Me.FrameAcciones.Controls.Add(Me.Label6)
        Me.FrameAcciones.Controls.Add(Me.Label5)
        Me.FrameAcciones.Controls.Add(Me.DtpA)
        Me.FrameAcciones.Controls.Add(Me.DtpDe)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Controls.Add(Me.Label4)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 345)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(914, 94)
        Me.FrameAcciones.TabIndex = 10
        Me.FrameAcciones.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(155, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(163, 13)
        Me.Label3.TabIndex = 90
        Me.Label3.Text = "Folios _____________________"
        '
        'CboSerie
        '
        Me.CboSerie.FormattingEnabled = True
        Me.CboSerie.Location = New System.Drawing.Point(10, 32)
        Me.CboSerie.Name = "CboSerie"
        Me.CboSerie.Size = New System.Drawing.Size(121, 21)
        Me.CboSerie.TabIndex = 89
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(168, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = "Final:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(168, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 87
        Me.Label1.Text = "Inicial:"
        '
        'txtFinal
        '
        Me.txtFinal.AcceptsReturn = True
        Me.txtFinal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFinal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFinal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFinal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinal.Location = New System.Drawing.Point(212, 63)
        Me.txtFinal.MaxLength = 100
        Me.txtFinal.Name = "txtFinal"
        Me.txtFinal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFinal.Size = New System.Drawing.Size(106, 21)
        Me.txtFinal.TabIndex = 86
        '
        'txtInicio
        '
        Me.txtInicio.AcceptsReturn = True
        Me.txtInicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtInicio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInicio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInicio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInicio.Location = New System.Drawing.Point(212, 39)
        Me.txtInicio.MaxLength = 100
        Me.txtInicio.Name = "txtInicio"
        Me.txtInicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInicio.Size = New System.Drawing.Size(106, 21)
        Me.txtInicio.TabIndex = 85
        '
        'chkFolio
        '
        Me.chkFolio.AutoSize = True
        Me.chkFolio.Location = New System.Drawing.Point(528, 37)
        Me.chkFolio.Name = "chkFolio"
        Me.chkFolio.Size = New System.Drawing.Size(152, 17)
        Me.chkFolio.TabIndex = 84
        Me.chkFolio.Text = "Solo Pendiente Relacionar"
        Me.chkFolio.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(365, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(18, 13)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "A:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(364, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 82
        Me.Label5.Text = "De:"
        '
        'DtpA
        '
        Me.DtpA.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpA.Location = New System.Drawing.Point(394, 58)
        Me.DtpA.Name = "DtpA"
        Me.DtpA.Size = New System.Drawing.Size(116, 20)
        Me.DtpA.TabIndex = 81
        '
        'DtpDe
        '
        Me.DtpDe.CustomFormat = ""
        Me.DtpDe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DtpDe.Location = New System.Drawing.Point(394, 34)
        Me.DtpDe.Name = "DtpDe"
        Me.DtpDe.Size = New System.Drawing.Size(116, 20)
        Me.DtpDe.TabIndex = 80
        Me.DtpDe.Value = New Date(2016, 12, 20, 12, 40, 9, 0)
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
        Me.CmdSalir.Location = New System.Drawing.Point(820, 20)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(90, 45)
        Me.CmdSalir.TabIndex = 14
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(12, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Serie:"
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(719, 20)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(95, 45)
        Me.cmdRefrescar.TabIndex = 6
        Me.cmdRefrescar.Text = "&Refrescar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(906, 294)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'FrameConsultas
        '
        Me.FrameConsultas.AutoSize = True
        Me.FrameConsultas.Controls.Add(Me.Grid)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameConsultas.Location = New System.Drawing.Point(3, 3)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameConsultas.Size = New System.Drawing.Size(900, 288)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColFecha, Me.ColPoliza, Me.ColConcepto, Me.ColReferencia, Me.ColTotalPoliza, Me.ColTotalComprobante})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 16)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(894, 269)
        Me.Grid.TabIndex = 84
        '
        'ColFecha
        '
        Me.ColFecha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.MinimumWidth = 100
        Me.ColFecha.Name = "ColFecha"
        '
        'ColPoliza
        '
        Me.ColPoliza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPoliza.HeaderText = "Poliza"
        Me.ColPoliza.MinimumWidth = 100
        Me.ColPoliza.Name = "ColPoliza"
        Me.ColPoliza.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColPoliza.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ColConcepto
        '
        Me.ColConcepto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.Width = 78
        '
        'ColReferencia
        '
        Me.ColReferencia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColReferencia.HeaderText = "Referencia"
        Me.ColReferencia.Name = "ColReferencia"
        Me.ColReferencia.Width = 84
        '
        'ColTotalPoliza
        '
        Me.ColTotalPoliza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTotalPoliza.HeaderText = "Total Poliza"
        Me.ColTotalPoliza.MinimumWidth = 100
        Me.ColTotalPoliza.Name = "ColTotalPoliza"
        '
        'ColTotalComprobante
        '
        Me.ColTotalComprobante.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColTotalComprobante.HeaderText = "Total Comprobante"
        Me.ColTotalComprobante.MinimumWidth = 100
        Me.ColTotalComprobante.Name = "ColTotalComprobante"
        Me.ColTotalComprobante.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColTotalComprobante.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColTotalComprobante.Width = 112
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(914, 320)
        Me.SSTab.TabIndex = 0
        '
        'FrmRelPolizaComprobantes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(914, 439)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmRelPolizaComprobantes"
        Me.Text = "Relación Poliza - Comprobante"
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.TabConsulta.ResumeLayout(False)
        Me.TabConsulta.PerformLayout()
        Me.FrameConsultas.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DtpA As System.Windows.Forms.DateTimePicker
    Friend WithEvents DtpDe As System.Windows.Forms.DateTimePicker
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents CboSerie As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtFinal As System.Windows.Forms.TextBox
    Public WithEvents txtInicio As System.Windows.Forms.TextBox
    Friend WithEvents chkFolio As System.Windows.Forms.CheckBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPoliza As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColReferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTotalPoliza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTotalComprobante As System.Windows.Forms.DataGridViewButtonColumn
End Class
