<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCatalogoCuentasSat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCatalogoCuentasSat))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.BtnReporte = New System.Windows.Forms.Button()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.CmdRefrescar = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmdRegresar = New System.Windows.Forms.Button()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.CmdImportarCuentas = New System.Windows.Forms.Button()
        Me.SsTab = New System.Windows.Forms.TabControl()
        Me.TabMovimientos = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColNivel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.FrameConsultas.SuspendLayout()
        Me.SsTab.SuspendLayout()
        Me.TabMovimientos.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameConsultas
        '
        Me.FrameConsultas.Controls.Add(Me.BtnReporte)
        Me.FrameConsultas.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameConsultas.Controls.Add(Me.CmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.CmdRegresar)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.CmdImportarCuentas)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(0, 326)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Size = New System.Drawing.Size(784, 65)
        Me.FrameConsultas.TabIndex = 2
        Me.FrameConsultas.TabStop = False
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
        Me.BtnReporte.Location = New System.Drawing.Point(550, 12)
        Me.BtnReporte.Name = "BtnReporte"
        Me.BtnReporte.Size = New System.Drawing.Size(70, 45)
        Me.BtnReporte.TabIndex = 6
        Me.BtnReporte.Text = "&Reporte"
        Me.BtnReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnReporte.UseVisualStyleBackColor = False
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
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(622, 12)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(85, 45)
        Me.BtnExporta_a_Excel.TabIndex = 7
        Me.BtnExporta_a_Excel.Text = "Exportar Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(393, 12)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(75, 45)
        Me.CmdRefrescar.TabIndex = 4
        Me.CmdRefrescar.Text = "Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(381, 13)
        Me.Label3.TabIndex = 308
        Me.Label3.Text = "El Catalogo del SAT es necesario para generacion de contabilidad electronica :"
        '
        'CmdRegresar
        '
        Me.CmdRegresar.BackColor = System.Drawing.Color.White
        Me.CmdRegresar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdRegresar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRegresar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRegresar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRegresar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRegresar.Image = CType(resources.GetObject("CmdRegresar.Image"), System.Drawing.Image)
        Me.CmdRegresar.Location = New System.Drawing.Point(709, 12)
        Me.CmdRegresar.Name = "CmdRegresar"
        Me.CmdRegresar.Size = New System.Drawing.Size(70, 45)
        Me.CmdRegresar.TabIndex = 8
        Me.CmdRegresar.Text = "&Salir"
        Me.CmdRegresar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRegresar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRegresar.UseVisualStyleBackColor = False
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(4, 36)
        Me.Barra.Maximum = 1
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(382, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 3
        '
        'CmdImportarCuentas
        '
        Me.CmdImportarCuentas.BackColor = System.Drawing.Color.White
        Me.CmdImportarCuentas.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdImportarCuentas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdImportarCuentas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdImportarCuentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdImportarCuentas.Image = CType(resources.GetObject("CmdImportarCuentas.Image"), System.Drawing.Image)
        Me.CmdImportarCuentas.Location = New System.Drawing.Point(470, 12)
        Me.CmdImportarCuentas.Name = "CmdImportarCuentas"
        Me.CmdImportarCuentas.Size = New System.Drawing.Size(78, 45)
        Me.CmdImportarCuentas.TabIndex = 5
        Me.CmdImportarCuentas.Text = "&Imp Cuentas"
        Me.CmdImportarCuentas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdImportarCuentas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdImportarCuentas.UseVisualStyleBackColor = False
        '
        'SsTab
        '
        Me.SsTab.Controls.Add(Me.TabMovimientos)
        Me.SsTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SsTab.Location = New System.Drawing.Point(0, 0)
        Me.SsTab.Name = "SsTab"
        Me.SsTab.SelectedIndex = 0
        Me.SsTab.Size = New System.Drawing.Size(784, 324)
        Me.SsTab.TabIndex = 0
        '
        'TabMovimientos
        '
        Me.TabMovimientos.Controls.Add(Me.Grid)
        Me.TabMovimientos.Location = New System.Drawing.Point(4, 22)
        Me.TabMovimientos.Name = "TabMovimientos"
        Me.TabMovimientos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMovimientos.Size = New System.Drawing.Size(776, 298)
        Me.TabMovimientos.TabIndex = 1
        Me.TabMovimientos.Text = "Detalle de las Cuentas Contables a Importar"
        Me.TabMovimientos.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNivel, Me.ColCuenta, Me.ColNombre})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(3, 3)
        Me.Grid.Name = "Grid"
        Me.Grid.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(770, 292)
        Me.Grid.TabIndex = 1
        '
        'ColNivel
        '
        Me.ColNivel.HeaderText = "Nivel"
        Me.ColNivel.Name = "ColNivel"
        Me.ColNivel.Width = 40
        '
        'ColCuenta
        '
        Me.ColCuenta.HeaderText = "Cuenta"
        Me.ColCuenta.Name = "ColCuenta"
        Me.ColCuenta.Width = 75
        '
        'ColNombre
        '
        Me.ColNombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColNombre.HeaderText = "Nombre"
        Me.ColNombre.Name = "ColNombre"
        '
        'frmCatalogoCuentasSat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 391)
        Me.Controls.Add(Me.FrameConsultas)
        Me.Controls.Add(Me.SsTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCatalogoCuentasSat"
        Me.Text = "Catalogo de Cuentas Contables del SAT - Codigo Agrupador"
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.SsTab.ResumeLayout(False)
        Me.TabMovimientos.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Private WithEvents CmdRegresar As System.Windows.Forms.Button
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Private WithEvents CmdImportarCuentas As System.Windows.Forms.Button
    Friend WithEvents SsTab As System.Windows.Forms.TabControl
    Friend WithEvents TabMovimientos As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents CmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents ColNivel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Private WithEvents BtnReporte As System.Windows.Forms.Button
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
