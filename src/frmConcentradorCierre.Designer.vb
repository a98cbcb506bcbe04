<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConcentradorCierre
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
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblSnapshot = New System.Windows.Forms.Label()
        Me.cboSnapshot = New System.Windows.Forms.ComboBox()
        Me.lblEmpresa = New System.Windows.Forms.Label()
        Me.cboEmpresa = New System.Windows.Forms.ComboBox()
        Me.lblHoja = New System.Windows.Forms.Label()
        Me.cboHoja = New System.Windows.Forms.ComboBox()
        Me.btnConsultar = New System.Windows.Forms.Button()
        Me.btnExportar = New System.Windows.Forms.Button()
        Me.btnExportarTodo = New System.Windows.Forms.Button()
        Me.btnGenerarSnapshot = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.pbCarga = New System.Windows.Forms.ProgressBar()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.PanelTop.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.PanelTop.Controls.Add(Me.pbCarga)
        Me.PanelTop.Controls.Add(Me.lblInfo)
        Me.PanelTop.Controls.Add(Me.btnGenerarSnapshot)
        Me.PanelTop.Controls.Add(Me.btnExportarTodo)
        Me.PanelTop.Controls.Add(Me.btnExportar)
        Me.PanelTop.Controls.Add(Me.btnConsultar)
        Me.PanelTop.Controls.Add(Me.cboHoja)
        Me.PanelTop.Controls.Add(Me.lblHoja)
        Me.PanelTop.Controls.Add(Me.cboEmpresa)
        Me.PanelTop.Controls.Add(Me.lblEmpresa)
        Me.PanelTop.Controls.Add(Me.cboSnapshot)
        Me.PanelTop.Controls.Add(Me.lblSnapshot)
        Me.PanelTop.Controls.Add(Me.lblTitulo)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1100, 122)
        Me.PanelTop.TabIndex = 0
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(12, 10)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(360, 19)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Concentrador de Reportes de Cierre (Snapshot)"
        '
        'lblSnapshot
        '
        Me.lblSnapshot.AutoSize = True
        Me.lblSnapshot.ForeColor = System.Drawing.Color.White
        Me.lblSnapshot.Location = New System.Drawing.Point(12, 48)
        Me.lblSnapshot.Name = "lblSnapshot"
        Me.lblSnapshot.Size = New System.Drawing.Size(58, 13)
        Me.lblSnapshot.TabIndex = 1
        Me.lblSnapshot.Text = "Snapshot:"
        '
        'cboSnapshot
        '
        Me.cboSnapshot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSnapshot.Location = New System.Drawing.Point(76, 45)
        Me.cboSnapshot.Name = "cboSnapshot"
        Me.cboSnapshot.Size = New System.Drawing.Size(300, 21)
        Me.cboSnapshot.TabIndex = 2
        '
        'lblEmpresa
        '
        Me.lblEmpresa.AutoSize = True
        Me.lblEmpresa.ForeColor = System.Drawing.Color.White
        Me.lblEmpresa.Location = New System.Drawing.Point(392, 48)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(52, 13)
        Me.lblEmpresa.TabIndex = 3
        Me.lblEmpresa.Text = "Empresa:"
        '
        'cboEmpresa
        '
        Me.cboEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpresa.Location = New System.Drawing.Point(450, 45)
        Me.cboEmpresa.Name = "cboEmpresa"
        Me.cboEmpresa.Size = New System.Drawing.Size(130, 21)
        Me.cboEmpresa.TabIndex = 4
        '
        'lblHoja
        '
        Me.lblHoja.AutoSize = True
        Me.lblHoja.ForeColor = System.Drawing.Color.White
        Me.lblHoja.Location = New System.Drawing.Point(596, 48)
        Me.lblHoja.Name = "lblHoja"
        Me.lblHoja.Size = New System.Drawing.Size(34, 13)
        Me.lblHoja.TabIndex = 5
        Me.lblHoja.Text = "Hoja:"
        '
        'cboHoja
        '
        Me.cboHoja.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHoja.Location = New System.Drawing.Point(636, 45)
        Me.cboHoja.Name = "cboHoja"
        Me.cboHoja.Size = New System.Drawing.Size(170, 21)
        Me.cboHoja.TabIndex = 6
        '
        'btnConsultar
        '
        Me.btnConsultar.BackColor = System.Drawing.Color.SteelBlue
        Me.btnConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsultar.ForeColor = System.Drawing.Color.White
        Me.btnConsultar.Location = New System.Drawing.Point(822, 43)
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(95, 25)
        Me.btnConsultar.TabIndex = 7
        Me.btnConsultar.Text = "Consultar"
        Me.btnConsultar.UseVisualStyleBackColor = False
        '
        'btnExportar
        '
        Me.btnExportar.BackColor = System.Drawing.Color.SeaGreen
        Me.btnExportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportar.ForeColor = System.Drawing.Color.White
        Me.btnExportar.Location = New System.Drawing.Point(923, 43)
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(120, 25)
        Me.btnExportar.TabIndex = 8
        Me.btnExportar.Text = "Exportar hoja"
        Me.btnExportar.UseVisualStyleBackColor = False
        '
        'btnExportarTodo
        '
        Me.btnExportarTodo.BackColor = System.Drawing.Color.DarkGreen
        Me.btnExportarTodo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportarTodo.ForeColor = System.Drawing.Color.White
        Me.btnExportarTodo.Location = New System.Drawing.Point(822, 70)
        Me.btnExportarTodo.Name = "btnExportarTodo"
        Me.btnExportarTodo.Size = New System.Drawing.Size(221, 22)
        Me.btnExportarTodo.TabIndex = 10
        Me.btnExportarTodo.Text = "Exportar TODO (un solo Excel)"
        Me.btnExportarTodo.UseVisualStyleBackColor = False
        '
        'btnGenerarSnapshot
        '
        Me.btnGenerarSnapshot.BackColor = System.Drawing.Color.SteelBlue
        Me.btnGenerarSnapshot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerarSnapshot.ForeColor = System.Drawing.Color.White
        Me.btnGenerarSnapshot.Location = New System.Drawing.Point(822, 95)
        Me.btnGenerarSnapshot.Name = "btnGenerarSnapshot"
        Me.btnGenerarSnapshot.Size = New System.Drawing.Size(221, 23)
        Me.btnGenerarSnapshot.TabIndex = 11
        Me.btnGenerarSnapshot.Text = "Generar Snapshot (manual)"
        Me.btnGenerarSnapshot.UseVisualStyleBackColor = False
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblInfo.Location = New System.Drawing.Point(12, 74)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(0, 13)
        Me.lblInfo.TabIndex = 9
        '
        'pbCarga
        '
        Me.pbCarga.Location = New System.Drawing.Point(430, 73)
        Me.pbCarga.Name = "pbCarga"
        Me.pbCarga.Size = New System.Drawing.Size(380, 14)
        Me.pbCarga.TabIndex = 11
        Me.pbCarga.Visible = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.Location = New System.Drawing.Point(0, 92)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.Size = New System.Drawing.Size(1100, 508)
        Me.Grid.TabIndex = 1
        '
        'frmConcentradorCierre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 600)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.PanelTop)
        Me.Name = "frmConcentradorCierre"
        Me.Text = "Concentrador de Reportes de Cierre"
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As Panel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents lblSnapshot As Label
    Friend WithEvents cboSnapshot As ComboBox
    Friend WithEvents lblEmpresa As Label
    Friend WithEvents cboEmpresa As ComboBox
    Friend WithEvents lblHoja As Label
    Friend WithEvents cboHoja As ComboBox
    Friend WithEvents btnConsultar As Button
    Friend WithEvents btnExportar As Button
    Friend WithEvents btnExportarTodo As Button
    Friend WithEvents btnGenerarSnapshot As Button
    Friend WithEvents lblInfo As Label
    Friend WithEvents pbCarga As ProgressBar
    Friend WithEvents Grid As DataGridView
End Class
