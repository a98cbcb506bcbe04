<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpCuentasCtbSAT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpCuentasCtbSAT))
        Me.SsTab = New System.Windows.Forms.TabControl()
        Me.TabMovimientos = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColNivel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameImportacion = New System.Windows.Forms.GroupBox()
        Me.lblProgreso = New System.Windows.Forms.Label()
        Me.CmdRegresar = New System.Windows.Forms.Button()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbNombreHoja = New System.Windows.Forms.ComboBox()
        Me.TxtDirectorio = New System.Windows.Forms.TextBox()
        Me.CmdCargarCuentas = New System.Windows.Forms.Button()
        Me.BtnBuscarArchivoExcel = New System.Windows.Forms.Button()
        Me.CmdImportarCuentas = New System.Windows.Forms.Button()
        Me.Dialogo = New System.Windows.Forms.OpenFileDialog()
        Me.SsTab.SuspendLayout()
        Me.TabMovimientos.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameImportacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'SsTab
        '
        Me.SsTab.Controls.Add(Me.TabMovimientos)
        Me.SsTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SsTab.Location = New System.Drawing.Point(0, 0)
        Me.SsTab.Name = "SsTab"
        Me.SsTab.SelectedIndex = 0
        Me.SsTab.Size = New System.Drawing.Size(784, 265)
        Me.SsTab.TabIndex = 0
        '
        'TabMovimientos
        '
        Me.TabMovimientos.Controls.Add(Me.Grid)
        Me.TabMovimientos.Location = New System.Drawing.Point(4, 22)
        Me.TabMovimientos.Name = "TabMovimientos"
        Me.TabMovimientos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMovimientos.Size = New System.Drawing.Size(776, 239)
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
        Me.Grid.Size = New System.Drawing.Size(770, 233)
        Me.Grid.TabIndex = 1
        '
        'ColNivel
        '
        Me.ColNivel.HeaderText = "Nivel"
        Me.ColNivel.Name = "ColNivel"
        Me.ColNivel.Width = 50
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
        'FrameImportacion
        '
        Me.FrameImportacion.Controls.Add(Me.lblProgreso)
        Me.FrameImportacion.Controls.Add(Me.CmdRegresar)
        Me.FrameImportacion.Controls.Add(Me.Barra)
        Me.FrameImportacion.Controls.Add(Me.Label4)
        Me.FrameImportacion.Controls.Add(Me.Label3)
        Me.FrameImportacion.Controls.Add(Me.CmbNombreHoja)
        Me.FrameImportacion.Controls.Add(Me.TxtDirectorio)
        Me.FrameImportacion.Controls.Add(Me.CmdCargarCuentas)
        Me.FrameImportacion.Controls.Add(Me.BtnBuscarArchivoExcel)
        Me.FrameImportacion.Controls.Add(Me.CmdImportarCuentas)
        Me.FrameImportacion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameImportacion.Location = New System.Drawing.Point(0, 266)
        Me.FrameImportacion.Name = "FrameImportacion"
        Me.FrameImportacion.Size = New System.Drawing.Size(784, 125)
        Me.FrameImportacion.TabIndex = 2
        Me.FrameImportacion.TabStop = False
        '
        'lblProgreso
        '
        Me.lblProgreso.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblProgreso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgreso.Location = New System.Drawing.Point(487, 44)
        Me.lblProgreso.Name = "lblProgreso"
        Me.lblProgreso.Size = New System.Drawing.Size(287, 16)
        Me.lblProgreso.TabIndex = 8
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
        Me.CmdRegresar.Location = New System.Drawing.Point(685, 67)
        Me.CmdRegresar.Name = "CmdRegresar"
        Me.CmdRegresar.Size = New System.Drawing.Size(90, 52)
        Me.CmdRegresar.TabIndex = 11
        Me.CmdRegresar.Text = "&Salir"
        Me.CmdRegresar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRegresar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRegresar.UseVisualStyleBackColor = False
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(16, 13)
        Me.Barra.Maximum = 1
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(761, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(351, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 13)
        Me.Label4.TabIndex = 308
        Me.Label4.Text = "Nombre Hoja de Excel :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(326, 13)
        Me.Label3.TabIndex = 307
        Me.Label3.Text = "Ubicacion del Archivo de Excel con el catalogo del SAT a Importar :"
        '
        'CmbNombreHoja
        '
        Me.CmbNombreHoja.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbNombreHoja.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNombreHoja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbNombreHoja.FormattingEnabled = True
        Me.CmbNombreHoja.Location = New System.Drawing.Point(348, 95)
        Me.CmbNombreHoja.Name = "CmbNombreHoja"
        Me.CmbNombreHoja.Size = New System.Drawing.Size(130, 21)
        Me.CmbNombreHoja.TabIndex = 7
        '
        'TxtDirectorio
        '
        Me.TxtDirectorio.BackColor = System.Drawing.Color.White
        Me.TxtDirectorio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDirectorio.Location = New System.Drawing.Point(16, 66)
        Me.TxtDirectorio.MaxLength = 0
        Me.TxtDirectorio.Name = "TxtDirectorio"
        Me.TxtDirectorio.Size = New System.Drawing.Size(325, 21)
        Me.TxtDirectorio.TabIndex = 5
        '
        'CmdCargarCuentas
        '
        Me.CmdCargarCuentas.BackColor = System.Drawing.Color.White
        Me.CmdCargarCuentas.Enabled = False
        Me.CmdCargarCuentas.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdCargarCuentas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdCargarCuentas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCargarCuentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCargarCuentas.Image = CType(resources.GetObject("CmdCargarCuentas.Image"), System.Drawing.Image)
        Me.CmdCargarCuentas.Location = New System.Drawing.Point(485, 67)
        Me.CmdCargarCuentas.Name = "CmdCargarCuentas"
        Me.CmdCargarCuentas.Size = New System.Drawing.Size(95, 52)
        Me.CmdCargarCuentas.TabIndex = 9
        Me.CmdCargarCuentas.Text = "&Cargar Cuentas"
        Me.CmdCargarCuentas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdCargarCuentas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCargarCuentas.UseVisualStyleBackColor = False
        '
        'BtnBuscarArchivoExcel
        '
        Me.BtnBuscarArchivoExcel.Image = CType(resources.GetObject("BtnBuscarArchivoExcel.Image"), System.Drawing.Image)
        Me.BtnBuscarArchivoExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBuscarArchivoExcel.Location = New System.Drawing.Point(16, 90)
        Me.BtnBuscarArchivoExcel.Name = "BtnBuscarArchivoExcel"
        Me.BtnBuscarArchivoExcel.Size = New System.Drawing.Size(325, 30)
        Me.BtnBuscarArchivoExcel.TabIndex = 6
        Me.BtnBuscarArchivoExcel.Text = " Selecciona el Archivo de Excel que Deseas Importar :"
        Me.BtnBuscarArchivoExcel.UseVisualStyleBackColor = True
        '
        'CmdImportarCuentas
        '
        Me.CmdImportarCuentas.BackColor = System.Drawing.Color.White
        Me.CmdImportarCuentas.Enabled = False
        Me.CmdImportarCuentas.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdImportarCuentas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdImportarCuentas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdImportarCuentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdImportarCuentas.Image = CType(resources.GetObject("CmdImportarCuentas.Image"), System.Drawing.Image)
        Me.CmdImportarCuentas.Location = New System.Drawing.Point(583, 67)
        Me.CmdImportarCuentas.Name = "CmdImportarCuentas"
        Me.CmdImportarCuentas.Size = New System.Drawing.Size(100, 52)
        Me.CmdImportarCuentas.TabIndex = 10
        Me.CmdImportarCuentas.Text = "&Importar Cuentas"
        Me.CmdImportarCuentas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdImportarCuentas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdImportarCuentas.UseVisualStyleBackColor = False
        '
        'Dialogo
        '
        Me.Dialogo.FileName = "OpenFileDialog1"
        '
        'frmImpCuentasCtbSAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 391)
        Me.Controls.Add(Me.FrameImportacion)
        Me.Controls.Add(Me.SsTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImpCuentasCtbSAT"
        Me.Text = "Importacion de Catalogo de Cuentas Contables = Codigo Agrupador del SAT"
        Me.SsTab.ResumeLayout(False)
        Me.TabMovimientos.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameImportacion.ResumeLayout(False)
        Me.FrameImportacion.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SsTab As System.Windows.Forms.TabControl
    Friend WithEvents TabMovimientos As System.Windows.Forms.TabPage
    Friend WithEvents Dialogo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents FrameImportacion As System.Windows.Forms.GroupBox
    Private WithEvents CmdCargarCuentas As System.Windows.Forms.Button
    Friend WithEvents BtnBuscarArchivoExcel As System.Windows.Forms.Button
    Private WithEvents CmdImportarCuentas As System.Windows.Forms.Button
    Friend WithEvents TxtDirectorio As System.Windows.Forms.TextBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbNombreHoja As System.Windows.Forms.ComboBox
    Private WithEvents CmdRegresar As System.Windows.Forms.Button
    Friend WithEvents ColNivel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblProgreso As System.Windows.Forms.Label
End Class
