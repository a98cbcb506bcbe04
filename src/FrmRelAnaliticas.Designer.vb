<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRelAnaliticas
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
        Me.cmdGuardar = New System.Windows.Forms.Button()
        Me.cmdSugerirNeteo = New System.Windows.Forms.Button()
        Me.cmdGenerar = New System.Windows.Forms.Button()
        Me.ChkOmitirCeros = New System.Windows.Forms.CheckBox()
        Me.CboMes = New System.Windows.Forms.ComboBox()
        Me.LblMes = New System.Windows.Forms.Label()
        Me.CboEjercicio = New System.Windows.Forms.ComboBox()
        Me.LblEjercicio = New System.Windows.Forms.Label()
        Me.CboRubro = New System.Windows.Forms.ComboBox()
        Me.LblRubro = New System.Windows.Forms.Label()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColTercero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFilial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoSistema = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConciliado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDiferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAplicacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSugerido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAjustado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColIdTercero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelSuperior.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelSuperior
        '
        Me.PanelSuperior.Controls.Add(Me.cmdExportar)
        Me.PanelSuperior.Controls.Add(Me.cmdGuardar)
        Me.PanelSuperior.Controls.Add(Me.cmdSugerirNeteo)
        Me.PanelSuperior.Controls.Add(Me.cmdGenerar)
        Me.PanelSuperior.Controls.Add(Me.ChkOmitirCeros)
        Me.PanelSuperior.Controls.Add(Me.CboMes)
        Me.PanelSuperior.Controls.Add(Me.LblMes)
        Me.PanelSuperior.Controls.Add(Me.CboEjercicio)
        Me.PanelSuperior.Controls.Add(Me.LblEjercicio)
        Me.PanelSuperior.Controls.Add(Me.CboRubro)
        Me.PanelSuperior.Controls.Add(Me.LblRubro)
        Me.PanelSuperior.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSuperior.Location = New System.Drawing.Point(0, 0)
        Me.PanelSuperior.Name = "PanelSuperior"
        Me.PanelSuperior.Size = New System.Drawing.Size(1284, 62)
        Me.PanelSuperior.TabIndex = 0
        '
        'cmdExportar
        '
        Me.cmdExportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExportar.Location = New System.Drawing.Point(1166, 17)
        Me.cmdExportar.Name = "cmdExportar"
        Me.cmdExportar.Size = New System.Drawing.Size(103, 30)
        Me.cmdExportar.TabIndex = 10
        Me.cmdExportar.Text = "Exportar Excel"
        Me.cmdExportar.UseVisualStyleBackColor = True
        '
        'cmdGuardar
        '
        Me.cmdGuardar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGuardar.Location = New System.Drawing.Point(1057, 17)
        Me.cmdGuardar.Name = "cmdGuardar"
        Me.cmdGuardar.Size = New System.Drawing.Size(103, 30)
        Me.cmdGuardar.TabIndex = 9
        Me.cmdGuardar.Text = "Guardar"
        Me.cmdGuardar.UseVisualStyleBackColor = True
        '
        'cmdSugerirNeteo
        '
        Me.cmdSugerirNeteo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSugerirNeteo.Location = New System.Drawing.Point(918, 17)
        Me.cmdSugerirNeteo.Name = "cmdSugerirNeteo"
        Me.cmdSugerirNeteo.Size = New System.Drawing.Size(133, 30)
        Me.cmdSugerirNeteo.TabIndex = 8
        Me.cmdSugerirNeteo.Text = "Aplicar neteo sugerido"
        Me.cmdSugerirNeteo.UseVisualStyleBackColor = True
        '
        'cmdGenerar
        '
        Me.cmdGenerar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGenerar.Location = New System.Drawing.Point(809, 17)
        Me.cmdGenerar.Name = "cmdGenerar"
        Me.cmdGenerar.Size = New System.Drawing.Size(103, 30)
        Me.cmdGenerar.TabIndex = 7
        Me.cmdGenerar.Text = "Generar"
        Me.cmdGenerar.UseVisualStyleBackColor = True
        '
        'ChkOmitirCeros
        '
        Me.ChkOmitirCeros.AutoSize = True
        Me.ChkOmitirCeros.Checked = True
        Me.ChkOmitirCeros.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkOmitirCeros.Location = New System.Drawing.Point(560, 24)
        Me.ChkOmitirCeros.Name = "ChkOmitirCeros"
        Me.ChkOmitirCeros.Size = New System.Drawing.Size(85, 17)
        Me.ChkOmitirCeros.TabIndex = 6
        Me.ChkOmitirCeros.Text = "Omitir ceros"
        Me.ChkOmitirCeros.UseVisualStyleBackColor = True
        '
        'CboMes
        '
        Me.CboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMes.FormattingEnabled = True
        Me.CboMes.Location = New System.Drawing.Point(480, 21)
        Me.CboMes.Name = "CboMes"
        Me.CboMes.Size = New System.Drawing.Size(55, 21)
        Me.CboMes.TabIndex = 5
        '
        'LblMes
        '
        Me.LblMes.AutoSize = True
        Me.LblMes.Location = New System.Drawing.Point(447, 25)
        Me.LblMes.Name = "LblMes"
        Me.LblMes.Size = New System.Drawing.Size(30, 13)
        Me.LblMes.TabIndex = 4
        Me.LblMes.Text = "Mes:"
        '
        'CboEjercicio
        '
        Me.CboEjercicio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEjercicio.FormattingEnabled = True
        Me.CboEjercicio.Location = New System.Drawing.Point(370, 21)
        Me.CboEjercicio.Name = "CboEjercicio"
        Me.CboEjercicio.Size = New System.Drawing.Size(65, 21)
        Me.CboEjercicio.TabIndex = 3
        '
        'LblEjercicio
        '
        Me.LblEjercicio.AutoSize = True
        Me.LblEjercicio.Location = New System.Drawing.Point(315, 25)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(52, 13)
        Me.LblEjercicio.TabIndex = 2
        Me.LblEjercicio.Text = "Ejercicio:"
        '
        'CboRubro
        '
        Me.CboRubro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboRubro.FormattingEnabled = True
        Me.CboRubro.Location = New System.Drawing.Point(64, 21)
        Me.CboRubro.Name = "CboRubro"
        Me.CboRubro.Size = New System.Drawing.Size(140, 21)
        Me.CboRubro.TabIndex = 1
        '
        'LblRubro
        '
        Me.LblRubro.AutoSize = True
        Me.LblRubro.Location = New System.Drawing.Point(10, 25)
        Me.LblRubro.Name = "LblRubro"
        Me.LblRubro.Size = New System.Drawing.Size(40, 13)
        Me.LblRubro.TabIndex = 0
        Me.LblRubro.Text = "Rubro:"
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColTercero, Me.ColFilial, Me.ColSaldoSistema, Me.ColConciliado, Me.ColDiferencia, Me.ColAplicacion, Me.ColSugerido, Me.ColAjustado, Me.ColMotivo, Me.ColIdTercero})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.Location = New System.Drawing.Point(0, 62)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersVisible = False
        Me.Grid.Size = New System.Drawing.Size(1284, 559)
        Me.Grid.TabIndex = 1
        '
        'ColTercero
        '
        Me.ColTercero.HeaderText = "Tercero"
        Me.ColTercero.Name = "ColTercero"
        Me.ColTercero.ReadOnly = True
        Me.ColTercero.Width = 330
        '
        'ColFilial
        '
        Me.ColFilial.HeaderText = "Filial"
        Me.ColFilial.Name = "ColFilial"
        Me.ColFilial.ReadOnly = True
        Me.ColFilial.Width = 40
        '
        'ColSaldoSistema
        '
        Me.ColSaldoSistema.HeaderText = "Saldo sistema"
        Me.ColSaldoSistema.Name = "ColSaldoSistema"
        Me.ColSaldoSistema.ReadOnly = True
        Me.ColSaldoSistema.Width = 115
        '
        'ColConciliado
        '
        Me.ColConciliado.HeaderText = "Saldo conciliado"
        Me.ColConciliado.Name = "ColConciliado"
        Me.ColConciliado.Width = 115
        '
        'ColDiferencia
        '
        Me.ColDiferencia.HeaderText = "Diferencia"
        Me.ColDiferencia.Name = "ColDiferencia"
        Me.ColDiferencia.ReadOnly = True
        Me.ColDiferencia.Width = 105
        '
        'ColAplicacion
        '
        Me.ColAplicacion.HeaderText = "Aplicación (neteo)"
        Me.ColAplicacion.Name = "ColAplicacion"
        Me.ColAplicacion.Width = 115
        '
        'ColSugerido
        '
        Me.ColSugerido.HeaderText = "Neteo sugerido"
        Me.ColSugerido.Name = "ColSugerido"
        Me.ColSugerido.ReadOnly = True
        Me.ColSugerido.Width = 115
        '
        'ColAjustado
        '
        Me.ColAjustado.HeaderText = "Saldo ajustado"
        Me.ColAjustado.Name = "ColAjustado"
        Me.ColAjustado.ReadOnly = True
        Me.ColAjustado.Width = 115
        '
        'ColMotivo
        '
        Me.ColMotivo.HeaderText = "Motivo"
        Me.ColMotivo.Name = "ColMotivo"
        Me.ColMotivo.Width = 210
        '
        'ColIdTercero
        '
        Me.ColIdTercero.HeaderText = "IdT"
        Me.ColIdTercero.Name = "ColIdTercero"
        Me.ColIdTercero.ReadOnly = True
        Me.ColIdTercero.Visible = False
        '
        'FrmRelAnaliticas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1284, 621)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.PanelSuperior)
        Me.Name = "FrmRelAnaliticas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relaciones Analíticas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelSuperior.ResumeLayout(False)
        Me.PanelSuperior.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelSuperior As System.Windows.Forms.Panel
    Friend WithEvents cmdExportar As System.Windows.Forms.Button
    Friend WithEvents cmdGuardar As System.Windows.Forms.Button
    Friend WithEvents cmdSugerirNeteo As System.Windows.Forms.Button
    Friend WithEvents cmdGenerar As System.Windows.Forms.Button
    Friend WithEvents ChkOmitirCeros As System.Windows.Forms.CheckBox
    Friend WithEvents CboMes As System.Windows.Forms.ComboBox
    Friend WithEvents LblMes As System.Windows.Forms.Label
    Friend WithEvents CboEjercicio As System.Windows.Forms.ComboBox
    Friend WithEvents LblEjercicio As System.Windows.Forms.Label
    Friend WithEvents CboRubro As System.Windows.Forms.ComboBox
    Friend WithEvents LblRubro As System.Windows.Forms.Label
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents ColTercero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFilial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoSistema As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColConciliado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDiferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAplicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSugerido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAjustado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMotivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColIdTercero As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
