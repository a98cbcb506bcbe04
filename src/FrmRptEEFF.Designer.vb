<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptEEFF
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
        Me.PanelSuperior = New System.Windows.Forms.Panel()
        Me.cmdExportar = New System.Windows.Forms.Button()
        Me.cmdGenerar = New System.Windows.Forms.Button()
        Me.ChkOmitirCeros = New System.Windows.Forms.CheckBox()
        Me.ChkReprocesar = New System.Windows.Forms.CheckBox()
        Me.ChkAcumulado = New System.Windows.Forms.CheckBox()
        Me.CboMes = New System.Windows.Forms.ComboBox()
        Me.LblMes = New System.Windows.Forms.Label()
        Me.CboPeriodos = New System.Windows.Forms.ComboBox()
        Me.LblPeriodos = New System.Windows.Forms.Label()
        Me.CboEjercicio = New System.Windows.Forms.ComboBox()
        Me.LblEjercicio = New System.Windows.Forms.Label()
        Me.CboReporte = New System.Windows.Forms.ComboBox()
        Me.LblReporte = New System.Windows.Forms.Label()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOrden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelSuperior.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelSuperior
        '
        Me.PanelSuperior.Controls.Add(Me.cmdExportar)
        Me.PanelSuperior.Controls.Add(Me.cmdGenerar)
        Me.PanelSuperior.Controls.Add(Me.ChkOmitirCeros)
        Me.PanelSuperior.Controls.Add(Me.ChkReprocesar)
        Me.PanelSuperior.Controls.Add(Me.ChkAcumulado)
        Me.PanelSuperior.Controls.Add(Me.CboPeriodos)
        Me.PanelSuperior.Controls.Add(Me.LblPeriodos)
        Me.PanelSuperior.Controls.Add(Me.CboMes)
        Me.PanelSuperior.Controls.Add(Me.LblMes)
        Me.PanelSuperior.Controls.Add(Me.CboEjercicio)
        Me.PanelSuperior.Controls.Add(Me.LblEjercicio)
        Me.PanelSuperior.Controls.Add(Me.CboReporte)
        Me.PanelSuperior.Controls.Add(Me.LblReporte)
        Me.PanelSuperior.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSuperior.Location = New System.Drawing.Point(0, 0)
        Me.PanelSuperior.Name = "PanelSuperior"
        Me.PanelSuperior.Size = New System.Drawing.Size(1084, 62)
        Me.PanelSuperior.TabIndex = 0
        '
        'cmdExportar
        '
        Me.cmdExportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExportar.Location = New System.Drawing.Point(966, 17)
        Me.cmdExportar.Name = "cmdExportar"
        Me.cmdExportar.Size = New System.Drawing.Size(103, 30)
        Me.cmdExportar.TabIndex = 10
        Me.cmdExportar.Text = "Exportar Excel"
        Me.cmdExportar.UseVisualStyleBackColor = True
        '
        'cmdGenerar
        '
        Me.cmdGenerar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGenerar.Location = New System.Drawing.Point(857, 17)
        Me.cmdGenerar.Name = "cmdGenerar"
        Me.cmdGenerar.Size = New System.Drawing.Size(103, 30)
        Me.cmdGenerar.TabIndex = 9
        Me.cmdGenerar.Text = "Generar"
        Me.cmdGenerar.UseVisualStyleBackColor = True
        '
        'ChkOmitirCeros
        '
        Me.ChkOmitirCeros.AutoSize = True
        Me.ChkOmitirCeros.Location = New System.Drawing.Point(755, 24)
        Me.ChkOmitirCeros.Name = "ChkOmitirCeros"
        Me.ChkOmitirCeros.Size = New System.Drawing.Size(85, 17)
        Me.ChkOmitirCeros.TabIndex = 8
        Me.ChkOmitirCeros.Text = "Omitir ceros"
        Me.ChkOmitirCeros.UseVisualStyleBackColor = True
        '
        'ChkReprocesar
        '
        Me.ChkReprocesar.AutoSize = True
        Me.ChkReprocesar.Checked = True
        Me.ChkReprocesar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkReprocesar.Location = New System.Drawing.Point(660, 24)
        Me.ChkReprocesar.Name = "ChkReprocesar"
        Me.ChkReprocesar.Size = New System.Drawing.Size(84, 17)
        Me.ChkReprocesar.TabIndex = 7
        Me.ChkReprocesar.Text = "Reprocesar"
        Me.ChkReprocesar.UseVisualStyleBackColor = True
        '
        'CboPeriodos
        '
        Me.CboPeriodos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboPeriodos.FormattingEnabled = True
        Me.CboPeriodos.Location = New System.Drawing.Point(513, 21)
        Me.CboPeriodos.Name = "CboPeriodos"
        Me.CboPeriodos.Size = New System.Drawing.Size(45, 21)
        Me.CboPeriodos.TabIndex = 12
        '
        'LblPeriodos
        '
        Me.LblPeriodos.AutoSize = True
        Me.LblPeriodos.Location = New System.Drawing.Point(453, 25)
        Me.LblPeriodos.Name = "LblPeriodos"
        Me.LblPeriodos.Size = New System.Drawing.Size(57, 13)
        Me.LblPeriodos.TabIndex = 11
        Me.LblPeriodos.Text = "Periodos:"
        '
        'ChkAcumulado
        '
        Me.ChkAcumulado.AutoSize = True
        Me.ChkAcumulado.Location = New System.Drawing.Point(572, 24)
        Me.ChkAcumulado.Name = "ChkAcumulado"
        Me.ChkAcumulado.Size = New System.Drawing.Size(80, 17)
        Me.ChkAcumulado.TabIndex = 6
        Me.ChkAcumulado.Text = "Acumulado"
        Me.ChkAcumulado.UseVisualStyleBackColor = True
        '
        'CboMes
        '
        Me.CboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMes.FormattingEnabled = True
        Me.CboMes.Location = New System.Drawing.Point(384, 21)
        Me.CboMes.Name = "CboMes"
        Me.CboMes.Size = New System.Drawing.Size(55, 21)
        Me.CboMes.TabIndex = 5
        '
        'LblMes
        '
        Me.LblMes.AutoSize = True
        Me.LblMes.Location = New System.Drawing.Point(351, 25)
        Me.LblMes.Name = "LblMes"
        Me.LblMes.Size = New System.Drawing.Size(30, 13)
        Me.LblMes.TabIndex = 4
        Me.LblMes.Text = "Mes:"
        '
        'CboEjercicio
        '
        Me.CboEjercicio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEjercicio.FormattingEnabled = True
        Me.CboEjercicio.Location = New System.Drawing.Point(274, 21)
        Me.CboEjercicio.Name = "CboEjercicio"
        Me.CboEjercicio.Size = New System.Drawing.Size(65, 21)
        Me.CboEjercicio.TabIndex = 3
        '
        'LblEjercicio
        '
        Me.LblEjercicio.AutoSize = True
        Me.LblEjercicio.Location = New System.Drawing.Point(219, 25)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(52, 13)
        Me.LblEjercicio.TabIndex = 2
        Me.LblEjercicio.Text = "Ejercicio:"
        '
        'CboReporte
        '
        Me.CboReporte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboReporte.FormattingEnabled = True
        Me.CboReporte.Location = New System.Drawing.Point(64, 21)
        Me.CboReporte.Name = "CboReporte"
        Me.CboReporte.Size = New System.Drawing.Size(140, 21)
        Me.CboReporte.TabIndex = 1
        '
        'LblReporte
        '
        Me.LblReporte.AutoSize = True
        Me.LblReporte.Location = New System.Drawing.Point(10, 25)
        Me.LblReporte.Name = "LblReporte"
        Me.LblReporte.Size = New System.Drawing.Size(49, 13)
        Me.LblReporte.TabIndex = 0
        Me.LblReporte.Text = "Reporte:"
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColConcepto, Me.ColOrden, Me.ColTF})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.Location = New System.Drawing.Point(0, 62)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.RowHeadersVisible = False
        Me.Grid.Size = New System.Drawing.Size(1084, 559)
        Me.Grid.TabIndex = 1
        '
        'ColConcepto
        '
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.ReadOnly = True
        Me.ColConcepto.Width = 560
        '
        'ColOrden
        '
        Me.ColOrden.HeaderText = "Orden"
        Me.ColOrden.Name = "ColOrden"
        Me.ColOrden.ReadOnly = True
        Me.ColOrden.Visible = False
        '
        'ColTF
        '
        Me.ColTF.HeaderText = "TF"
        Me.ColTF.Name = "ColTF"
        Me.ColTF.ReadOnly = True
        Me.ColTF.Visible = False
        '
        'FrmRptEEFF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 621)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.PanelSuperior)
        Me.Name = "FrmRptEEFF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Estados Financieros"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelSuperior.ResumeLayout(False)
        Me.PanelSuperior.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelSuperior As System.Windows.Forms.Panel
    Friend WithEvents cmdExportar As System.Windows.Forms.Button
    Friend WithEvents cmdGenerar As System.Windows.Forms.Button
    Friend WithEvents ChkOmitirCeros As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReprocesar As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAcumulado As System.Windows.Forms.CheckBox
    Friend WithEvents CboMes As System.Windows.Forms.ComboBox
    Friend WithEvents LblMes As System.Windows.Forms.Label
    Friend WithEvents CboPeriodos As System.Windows.Forms.ComboBox
    Friend WithEvents LblPeriodos As System.Windows.Forms.Label
    Friend WithEvents CboEjercicio As System.Windows.Forms.ComboBox
    Friend WithEvents LblEjercicio As System.Windows.Forms.Label
    Friend WithEvents CboReporte As System.Windows.Forms.ComboBox
    Friend WithEvents LblReporte As System.Windows.Forms.Label
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents ColConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColOrden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTF As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
