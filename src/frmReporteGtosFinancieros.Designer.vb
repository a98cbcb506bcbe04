<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReporteGtosFinancieros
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
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.LblEjercicio = New System.Windows.Forms.Label()
        Me.CboEjercicio = New System.Windows.Forms.ComboBox()
        Me.LblMesInicio = New System.Windows.Forms.Label()
        Me.CboMesInicio = New System.Windows.Forms.ComboBox()
        Me.LblMesFin = New System.Windows.Forms.Label()
        Me.CboMesFin = New System.Windows.Forms.ComboBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.cmdConsultar = New System.Windows.Forms.Button()
        Me.cmdExportarExcel = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPoliza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoGasto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColProveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.LblInfo)
        Me.FrameAcciones.Controls.Add(Me.LblEjercicio)
        Me.FrameAcciones.Controls.Add(Me.CboEjercicio)
        Me.FrameAcciones.Controls.Add(Me.LblMesInicio)
        Me.FrameAcciones.Controls.Add(Me.CboMesInicio)
        Me.FrameAcciones.Controls.Add(Me.LblMesFin)
        Me.FrameAcciones.Controls.Add(Me.CboMesFin)
        Me.FrameAcciones.Controls.Add(Me.Barra)
        Me.FrameAcciones.Controls.Add(Me.cmdConsultar)
        Me.FrameAcciones.Controls.Add(Me.cmdExportarExcel)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 377)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(984, 85)
        Me.FrameAcciones.TabIndex = 14
        Me.FrameAcciones.TabStop = False
        '
        'LblEjercicio
        '
        Me.LblEjercicio.AutoSize = True
        Me.LblEjercicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEjercicio.Location = New System.Drawing.Point(8, 38)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(53, 13)
        Me.LblEjercicio.TabIndex = 300
        Me.LblEjercicio.Text = "Ejercicio :"
        '
        'CboEjercicio
        '
        Me.CboEjercicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEjercicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEjercicio.FormattingEnabled = True
        Me.CboEjercicio.Location = New System.Drawing.Point(8, 55)
        Me.CboEjercicio.MaxLength = 4
        Me.CboEjercicio.Name = "CboEjercicio"
        Me.CboEjercicio.Size = New System.Drawing.Size(70, 21)
        Me.CboEjercicio.TabIndex = 301
        '
        'LblMesInicio
        '
        Me.LblMesInicio.AutoSize = True
        Me.LblMesInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMesInicio.Location = New System.Drawing.Point(90, 38)
        Me.LblMesInicio.Name = "LblMesInicio"
        Me.LblMesInicio.Size = New System.Drawing.Size(57, 13)
        Me.LblMesInicio.TabIndex = 302
        Me.LblMesInicio.Text = "Mes Inicio:"
        '
        'CboMesInicio
        '
        Me.CboMesInicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboMesInicio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMesInicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMesInicio.FormattingEnabled = True
        Me.CboMesInicio.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.CboMesInicio.Location = New System.Drawing.Point(90, 55)
        Me.CboMesInicio.Name = "CboMesInicio"
        Me.CboMesInicio.Size = New System.Drawing.Size(55, 21)
        Me.CboMesInicio.TabIndex = 303
        '
        'LblMesFin
        '
        Me.LblMesFin.AutoSize = True
        Me.LblMesFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMesFin.Location = New System.Drawing.Point(155, 38)
        Me.LblMesFin.Name = "LblMesFin"
        Me.LblMesFin.Size = New System.Drawing.Size(44, 13)
        Me.LblMesFin.TabIndex = 304
        Me.LblMesFin.Text = "Mes Fin:"
        '
        'CboMesFin
        '
        Me.CboMesFin.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboMesFin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMesFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMesFin.FormattingEnabled = True
        Me.CboMesFin.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.CboMesFin.Location = New System.Drawing.Point(155, 55)
        Me.CboMesFin.Name = "CboMesFin"
        Me.CboMesFin.Size = New System.Drawing.Size(55, 21)
        Me.CboMesFin.TabIndex = 305
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(8, 13)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(594, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 275
        '
        'cmdConsultar
        '
        Me.cmdConsultar.BackColor = System.Drawing.Color.White
        Me.cmdConsultar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdConsultar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsultar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConsultar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdConsultar.Location = New System.Drawing.Point(620, 38)
        Me.cmdConsultar.Name = "cmdConsultar"
        Me.cmdConsultar.Size = New System.Drawing.Size(110, 40)
        Me.cmdConsultar.TabIndex = 12
        Me.cmdConsultar.Text = "&Consultar"
        Me.cmdConsultar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdConsultar.UseVisualStyleBackColor = False
        '
        'cmdExportarExcel
        '
        Me.cmdExportarExcel.BackColor = System.Drawing.Color.White
        Me.cmdExportarExcel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdExportarExcel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdExportarExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExportarExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExportarExcel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExportarExcel.Location = New System.Drawing.Point(735, 38)
        Me.cmdExportarExcel.Name = "cmdExportarExcel"
        Me.cmdExportarExcel.Size = New System.Drawing.Size(110, 40)
        Me.cmdExportarExcel.TabIndex = 13
        Me.cmdExportarExcel.Text = "Exportar &Excel"
        Me.cmdExportarExcel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdExportarExcel.UseVisualStyleBackColor = False
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.ForeColor = System.Drawing.Color.Black
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(850, 38)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(110, 40)
        Me.CmdSalir.TabIndex = 14
        Me.CmdSalir.Text = "&Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblInfo.Location = New System.Drawing.Point(220, 57)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(0, 13)
        Me.LblInfo.TabIndex = 306
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabConsulta)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(984, 377)
        Me.SSTab.TabIndex = 13
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(976, 351)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Gastos Financieros (6101)"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColSucursal, Me.ColFecha, Me.ColPoliza, Me.ColCuenta, Me.ColTipoGasto, Me.ColNombre, Me.ColProveedor, Me.ColDebe, Me.ColHaber, Me.ColConcepto, Me.ColReferencia})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(970, 345)
        Me.Grid.TabIndex = 1
        '
        'ColSucursal
        '
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.Name = "ColSucursal"
        Me.ColSucursal.Width = 70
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
        Me.ColPoliza.Width = 85
        '
        'ColCuenta
        '
        Me.ColCuenta.HeaderText = "Cuenta"
        Me.ColCuenta.Name = "ColCuenta"
        Me.ColCuenta.Width = 100
        '
        'ColTipoGasto
        '
        Me.ColTipoGasto.HeaderText = "Tipo Gasto"
        Me.ColTipoGasto.Name = "ColTipoGasto"
        Me.ColTipoGasto.Width = 150
        '
        'ColNombre
        '
        Me.ColNombre.HeaderText = "Nombre"
        Me.ColNombre.Name = "ColNombre"
        Me.ColNombre.Width = 180
        '
        'ColProveedor
        '
        Me.ColProveedor.HeaderText = "Proveedor"
        Me.ColProveedor.Name = "ColProveedor"
        Me.ColProveedor.Width = 200
        '
        'ColDebe
        '
        Me.ColDebe.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColDebe.DefaultCellStyle.Format = "N2"
        Me.ColDebe.HeaderText = "Debe"
        Me.ColDebe.Name = "ColDebe"
        Me.ColDebe.Width = 95
        '
        'ColHaber
        '
        Me.ColHaber.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColHaber.DefaultCellStyle.Format = "N2"
        Me.ColHaber.HeaderText = "Haber"
        Me.ColHaber.Name = "ColHaber"
        Me.ColHaber.Width = 95
        '
        'ColConcepto
        '
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.Width = 250
        '
        'ColReferencia
        '
        Me.ColReferencia.HeaderText = "Referencia"
        Me.ColReferencia.Name = "ColReferencia"
        Me.ColReferencia.Width = 100
        '
        'frmReporteGtosFinancieros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 462)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Name = "frmReporteGtosFinancieros"
        Me.Text = "Reporte de Gastos Financieros"
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents LblEjercicio As System.Windows.Forms.Label
    Friend WithEvents CboEjercicio As System.Windows.Forms.ComboBox
    Friend WithEvents LblMesInicio As System.Windows.Forms.Label
    Friend WithEvents CboMesInicio As System.Windows.Forms.ComboBox
    Friend WithEvents LblMesFin As System.Windows.Forms.Label
    Friend WithEvents CboMesFin As System.Windows.Forms.ComboBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Private WithEvents cmdConsultar As System.Windows.Forms.Button
    Private WithEvents cmdExportarExcel As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents ColSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPoliza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipoGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColProveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHaber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColReferencia As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
