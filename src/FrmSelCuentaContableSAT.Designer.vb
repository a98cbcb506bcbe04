<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelCuentaContableSAT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSelCuentaContableSAT))
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNivel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameOpciones = New System.Windows.Forms.GroupBox()
        Me.CboNivelConsulta = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFiltro = New System.Windows.Forms.TextBox()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColCuenta, Me.ColNombreCuenta, Me.ColNivel})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(0, 0)
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.Size = New System.Drawing.Size(584, 198)
        Me.Grid.StandardTab = True
        Me.Grid.TabIndex = 0
        '
        'ColCuenta
        '
        Me.ColCuenta.Frozen = True
        Me.ColCuenta.HeaderText = "id_Cuenta Ctb"
        Me.ColCuenta.Name = "ColCuenta"
        Me.ColCuenta.ReadOnly = True
        Me.ColCuenta.Width = 130
        '
        'ColNombreCuenta
        '
        Me.ColNombreCuenta.Frozen = True
        Me.ColNombreCuenta.HeaderText = "Nombre de la Cuenta"
        Me.ColNombreCuenta.Name = "ColNombreCuenta"
        Me.ColNombreCuenta.ReadOnly = True
        Me.ColNombreCuenta.Width = 280
        '
        'ColNivel
        '
        Me.ColNivel.Frozen = True
        Me.ColNivel.HeaderText = "Nivel"
        Me.ColNivel.Name = "ColNivel"
        Me.ColNivel.ReadOnly = True
        '
        'FrameOpciones
        '
        Me.FrameOpciones.Controls.Add(Me.CboNivelConsulta)
        Me.FrameOpciones.Controls.Add(Me.Label2)
        Me.FrameOpciones.Controls.Add(Me.Barra)
        Me.FrameOpciones.Controls.Add(Me.cmdCancelar)
        Me.FrameOpciones.Controls.Add(Me.cmdAceptar)
        Me.FrameOpciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameOpciones.Controls.Add(Me.Label1)
        Me.FrameOpciones.Controls.Add(Me.txtFiltro)
        Me.FrameOpciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameOpciones.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameOpciones.Location = New System.Drawing.Point(0, 201)
        Me.FrameOpciones.Name = "FrameOpciones"
        Me.FrameOpciones.Size = New System.Drawing.Size(584, 90)
        Me.FrameOpciones.TabIndex = 1
        Me.FrameOpciones.TabStop = False
        Me.FrameOpciones.Text = "Busqueda de Cuentas Contable"
        '
        'CboNivelConsulta
        '
        Me.CboNivelConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboNivelConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboNivelConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboNivelConsulta.FormattingEnabled = True
        Me.CboNivelConsulta.Items.AddRange(New Object() {"1", "2", "3"})
        Me.CboNivelConsulta.Location = New System.Drawing.Point(535, 18)
        Me.CboNivelConsulta.Name = "CboNivelConsulta"
        Me.CboNivelConsulta.Size = New System.Drawing.Size(45, 21)
        Me.CboNivelConsulta.TabIndex = 298
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(419, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 299
        Me.Label2.Text = "Filtrar Ctas Por Nivel :"
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(4, 17)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(410, 22)
        Me.Barra.TabIndex = 2
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.White
        Me.cmdCancelar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancelar.Location = New System.Drawing.Point(500, 43)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(80, 44)
        Me.cmdCancelar.TabIndex = 6
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.White
        Me.cmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
        Me.cmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAceptar.Location = New System.Drawing.Point(417, 43)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(80, 44)
        Me.cmdAceptar.TabIndex = 5
        Me.cmdAceptar.Text = "Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdAceptar.UseVisualStyleBackColor = False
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(334, 43)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(80, 44)
        Me.cmdRefrescar.TabIndex = 4
        Me.cmdRefrescar.Text = "Consultar"
        Me.cmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdRefrescar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(281, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Escriba Nombre o Parte de la Cuenta Que Desea Buscar :"
        '
        'txtFiltro
        '
        Me.txtFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFiltro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro.Location = New System.Drawing.Point(4, 66)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(327, 20)
        Me.txtFiltro.TabIndex = 3
        '
        'FrmSelCuentaContableSAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 291)
        Me.Controls.Add(Me.FrameOpciones)
        Me.Controls.Add(Me.Grid)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSelCuentaContableSAT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleccionar la Cuenta Contable :"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameOpciones.ResumeLayout(False)
        Me.FrameOpciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents FrameOpciones As System.Windows.Forms.GroupBox
    Private WithEvents cmdCancelar As System.Windows.Forms.Button
    Private WithEvents cmdAceptar As System.Windows.Forms.Button
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFiltro As System.Windows.Forms.TextBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents ColCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombreCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNivel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CboNivelConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
