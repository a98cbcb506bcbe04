<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLibroMayorCTB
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
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLibroMayorCTB))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameConsultas = New System.Windows.Forms.GroupBox()
        Me.Chk_SolounMes = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CboMesConsulta = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CboEjercicioConsulta = New System.Windows.Forms.ComboBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CboEmpresaConsulta = New System.Windows.Forms.ComboBox()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColId_CuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoInicial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoEnero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoFebrero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoMarzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoAbril = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoMayo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoJunio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoJulio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoAgosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoSeptiembre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoOctubre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoNoviembre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoDiciembre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameConsultas.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameConsultas
        '
        Me.FrameConsultas.Controls.Add(Me.Chk_SolounMes)
        Me.FrameConsultas.Controls.Add(Me.Label2)
        Me.FrameConsultas.Controls.Add(Me.CboMesConsulta)
        Me.FrameConsultas.Controls.Add(Me.Label1)
        Me.FrameConsultas.Controls.Add(Me.CboEjercicioConsulta)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.Label26)
        Me.FrameConsultas.Controls.Add(Me.CboEmpresaConsulta)
        Me.FrameConsultas.Controls.Add(Me.cmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.CmdSalir)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Location = New System.Drawing.Point(0, 305)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Size = New System.Drawing.Size(784, 87)
        Me.FrameConsultas.TabIndex = 16
        Me.FrameConsultas.TabStop = False
        '
        'Chk_SolounMes
        '
        Me.Chk_SolounMes.AutoSize = True
        Me.Chk_SolounMes.Location = New System.Drawing.Point(254, 62)
        Me.Chk_SolounMes.Name = "Chk_SolounMes"
        Me.Chk_SolounMes.Size = New System.Drawing.Size(138, 17)
        Me.Chk_SolounMes.TabIndex = 308
        Me.Chk_SolounMes.Text = "Solo Mes Seleccionado"
        Me.Chk_SolounMes.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(198, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 307
        Me.Label2.Text = "Mes"
        '
        'CboMesConsulta
        '
        Me.CboMesConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboMesConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMesConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMesConsulta.FormattingEnabled = True
        Me.CboMesConsulta.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.CboMesConsulta.Location = New System.Drawing.Point(198, 59)
        Me.CboMesConsulta.Name = "CboMesConsulta"
        Me.CboMesConsulta.Size = New System.Drawing.Size(50, 21)
        Me.CboMesConsulta.TabIndex = 305
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(130, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 306
        Me.Label1.Text = "Ejercicio"
        '
        'CboEjercicioConsulta
        '
        Me.CboEjercicioConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEjercicioConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEjercicioConsulta.FormattingEnabled = True
        Me.CboEjercicioConsulta.Items.AddRange(New Object() {"TODAS"})
        Me.CboEjercicioConsulta.Location = New System.Drawing.Point(133, 59)
        Me.CboEjercicioConsulta.MaxLength = 4
        Me.CboEjercicioConsulta.Name = "CboEjercicioConsulta"
        Me.CboEjercicioConsulta.Size = New System.Drawing.Size(63, 21)
        Me.CboEjercicioConsulta.TabIndex = 304
        Me.CboEjercicioConsulta.Text = "2014"
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(10, 12)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(767, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 275
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(12, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 13)
        Me.Label26.TabIndex = 270
        Me.Label26.Text = "Empresa       :"
        '
        'CboEmpresaConsulta
        '
        Me.CboEmpresaConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEmpresaConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEmpresaConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEmpresaConsulta.FormattingEnabled = True
        Me.CboEmpresaConsulta.Items.AddRange(New Object() {"TODAS"})
        Me.CboEmpresaConsulta.Location = New System.Drawing.Point(12, 59)
        Me.CboEmpresaConsulta.Name = "CboEmpresaConsulta"
        Me.CboEmpresaConsulta.Size = New System.Drawing.Size(116, 21)
        Me.CboEmpresaConsulta.TabIndex = 9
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(604, 36)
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
        Me.CmdSalir.Location = New System.Drawing.Point(692, 36)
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
        Me.SSTab.Size = New System.Drawing.Size(784, 308)
        Me.SSTab.TabIndex = 15
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 282)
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
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColId_CuentaCtb, Me.ColNombreCuentaCtb, Me.ColSaldoInicial, Me.ColSaldoEnero, Me.ColSaldoFebrero, Me.ColSaldoMarzo, Me.ColSaldoAbril, Me.ColSaldoMayo, Me.ColSaldoJunio, Me.ColSaldoJulio, Me.ColSaldoAgosto, Me.ColSaldoSeptiembre, Me.ColSaldoOctubre, Me.ColSaldoNoviembre, Me.ColSaldoDiciembre})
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.Size = New System.Drawing.Size(770, 276)
        Me.Grid.TabIndex = 1
        '
        'ColId_CuentaCtb
        '
        Me.ColId_CuentaCtb.HeaderText = "Mayor"
        Me.ColId_CuentaCtb.Name = "ColId_CuentaCtb"
        Me.ColId_CuentaCtb.Width = 45
        '
        'ColNombreCuentaCtb
        '
        Me.ColNombreCuentaCtb.HeaderText = "Nombre Cuenta Ctb"
        Me.ColNombreCuentaCtb.Name = "ColNombreCuentaCtb"
        Me.ColNombreCuentaCtb.Width = 210
        '
        'ColSaldoInicial
        '
        Me.ColSaldoInicial.HeaderText = "Saldo Inicial"
        Me.ColSaldoInicial.Name = "ColSaldoInicial"
        Me.ColSaldoInicial.Width = 90
        '
        'ColSaldoEnero
        '
        Me.ColSaldoEnero.HeaderText = "Enero"
        Me.ColSaldoEnero.Name = "ColSaldoEnero"
        Me.ColSaldoEnero.Width = 90
        '
        'ColSaldoFebrero
        '
        Me.ColSaldoFebrero.HeaderText = "Febrero"
        Me.ColSaldoFebrero.Name = "ColSaldoFebrero"
        Me.ColSaldoFebrero.Width = 90
        '
        'ColSaldoMarzo
        '
        Me.ColSaldoMarzo.HeaderText = "Marzo"
        Me.ColSaldoMarzo.Name = "ColSaldoMarzo"
        Me.ColSaldoMarzo.Width = 90
        '
        'ColSaldoAbril
        '
        Me.ColSaldoAbril.HeaderText = "Abril"
        Me.ColSaldoAbril.Name = "ColSaldoAbril"
        Me.ColSaldoAbril.Width = 90
        '
        'ColSaldoMayo
        '
        Me.ColSaldoMayo.HeaderText = "Mayo"
        Me.ColSaldoMayo.Name = "ColSaldoMayo"
        Me.ColSaldoMayo.Width = 90
        '
        'ColSaldoJunio
        '
        Me.ColSaldoJunio.HeaderText = "Junio"
        Me.ColSaldoJunio.Name = "ColSaldoJunio"
        Me.ColSaldoJunio.Width = 90
        '
        'ColSaldoJulio
        '
        Me.ColSaldoJulio.HeaderText = "Julio"
        Me.ColSaldoJulio.Name = "ColSaldoJulio"
        Me.ColSaldoJulio.Width = 90
        '
        'ColSaldoAgosto
        '
        Me.ColSaldoAgosto.HeaderText = "Agosto"
        Me.ColSaldoAgosto.Name = "ColSaldoAgosto"
        Me.ColSaldoAgosto.Width = 90
        '
        'ColSaldoSeptiembre
        '
        Me.ColSaldoSeptiembre.HeaderText = "Septiembre"
        Me.ColSaldoSeptiembre.Name = "ColSaldoSeptiembre"
        Me.ColSaldoSeptiembre.Width = 90
        '
        'ColSaldoOctubre
        '
        Me.ColSaldoOctubre.HeaderText = "Octubre"
        Me.ColSaldoOctubre.Name = "ColSaldoOctubre"
        Me.ColSaldoOctubre.Width = 90
        '
        'ColSaldoNoviembre
        '
        Me.ColSaldoNoviembre.HeaderText = "Noviembre"
        Me.ColSaldoNoviembre.Name = "ColSaldoNoviembre"
        Me.ColSaldoNoviembre.Width = 90
        '
        'ColSaldoDiciembre
        '
        Me.ColSaldoDiciembre.HeaderText = "Diciembre"
        Me.ColSaldoDiciembre.Name = "ColSaldoDiciembre"
        Me.ColSaldoDiciembre.Width = 90
        '
        'frmLibroMayorCTB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 392)
        Me.Controls.Add(Me.FrameConsultas)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLibroMayorCTB"
        Me.Text = "Reporte de Libro Mayor"
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CboEmpresaConsulta As System.Windows.Forms.ComboBox
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents CboMesConsulta As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents CboEjercicioConsulta As ComboBox
    Friend WithEvents Chk_SolounMes As CheckBox
    Friend WithEvents ColId_CuentaCtb As DataGridViewTextBoxColumn
    Friend WithEvents ColNombreCuentaCtb As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoInicial As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoEnero As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoFebrero As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoMarzo As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoAbril As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoMayo As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoJunio As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoJulio As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoAgosto As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoSeptiembre As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoOctubre As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoNoviembre As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoDiciembre As DataGridViewTextBoxColumn
End Class
