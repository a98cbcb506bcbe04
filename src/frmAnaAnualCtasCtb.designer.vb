<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnaAnualCtasCtb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnaAnualCtasCtb))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CboNivel = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CboMesConsulta = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CboEjercicioConsulta = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.BtnBuscaCuenta1 = New System.Windows.Forms.Button()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuenta = New System.Windows.Forms.TextBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CboEmpresaConsulta = New System.Windows.Forms.ComboBox()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoMesAnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPorElMesAnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMesActual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoActual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPorcSMayor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.Label3)
        Me.FrameAcciones.Controls.Add(Me.CboNivel)
        Me.FrameAcciones.Controls.Add(Me.Label2)
        Me.FrameAcciones.Controls.Add(Me.CboMesConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label1)
        Me.FrameAcciones.Controls.Add(Me.CboEjercicioConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label34)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaCuenta1)
        Me.FrameAcciones.Controls.Add(Me.TxtCuenta)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreCuenta)
        Me.FrameAcciones.Controls.Add(Me.Barra)
        Me.FrameAcciones.Controls.Add(Me.Label26)
        Me.FrameAcciones.Controls.Add(Me.CboEmpresaConsulta)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 287)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(784, 90)
        Me.FrameAcciones.TabIndex = 18
        Me.FrameAcciones.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(186, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 311
        Me.Label3.Text = "Nivel :"
        '
        'CboNivel
        '
        Me.CboNivel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboNivel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboNivel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboNivel.FormattingEnabled = True
        Me.CboNivel.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.CboNivel.Location = New System.Drawing.Point(189, 63)
        Me.CboNivel.Name = "CboNivel"
        Me.CboNivel.Size = New System.Drawing.Size(50, 21)
        Me.CboNivel.TabIndex = 310
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(418, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 309
        Me.Label2.Text = "Mes :"
        '
        'CboMesConsulta
        '
        Me.CboMesConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboMesConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMesConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMesConsulta.FormattingEnabled = True
        Me.CboMesConsulta.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.CboMesConsulta.Location = New System.Drawing.Point(421, 63)
        Me.CboMesConsulta.Name = "CboMesConsulta"
        Me.CboMesConsulta.Size = New System.Drawing.Size(60, 21)
        Me.CboMesConsulta.TabIndex = 307
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(344, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 308
        Me.Label1.Text = "Ejercicio :"
        '
        'CboEjercicioConsulta
        '
        Me.CboEjercicioConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEjercicioConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEjercicioConsulta.FormattingEnabled = True
        Me.CboEjercicioConsulta.Items.AddRange(New Object() {"TODAS"})
        Me.CboEjercicioConsulta.Location = New System.Drawing.Point(347, 63)
        Me.CboEjercicioConsulta.MaxLength = 4
        Me.CboEjercicioConsulta.Name = "CboEjercicioConsulta"
        Me.CboEjercicioConsulta.Size = New System.Drawing.Size(70, 21)
        Me.CboEjercicioConsulta.TabIndex = 306
        Me.CboEjercicioConsulta.Text = "2014"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(99, 13)
        Me.Label34.TabIndex = 295
        Me.Label34.Text = "Cuenta a Analizar :"
        '
        'BtnBuscaCuenta1
        '
        Me.BtnBuscaCuenta1.Image = CType(resources.GetObject("BtnBuscaCuenta1.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta1.Location = New System.Drawing.Point(135, 38)
        Me.BtnBuscaCuenta1.Name = "BtnBuscaCuenta1"
        Me.BtnBuscaCuenta1.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscaCuenta1.TabIndex = 4
        Me.BtnBuscaCuenta1.UseVisualStyleBackColor = True
        '
        'TxtCuenta
        '
        Me.TxtCuenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuenta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuenta.Location = New System.Drawing.Point(8, 39)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(125, 21)
        Me.TxtCuenta.TabIndex = 3
        Me.TxtCuenta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNombreCuenta
        '
        Me.TxtNombreCuenta.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuenta.Enabled = False
        Me.TxtNombreCuenta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuenta.Location = New System.Drawing.Point(8, 63)
        Me.TxtNombreCuenta.Name = "TxtNombreCuenta"
        Me.TxtNombreCuenta.Size = New System.Drawing.Size(175, 21)
        Me.TxtNombreCuenta.TabIndex = 5
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(135, 12)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(641, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 275
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(240, 43)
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
        Me.CboEmpresaConsulta.Location = New System.Drawing.Point(243, 63)
        Me.CboEmpresaConsulta.Name = "CboEmpresaConsulta"
        Me.CboEmpresaConsulta.Size = New System.Drawing.Size(100, 21)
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(613, 39)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(80, 45)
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
        Me.CmdSalir.Location = New System.Drawing.Point(697, 39)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(80, 45)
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
        Me.SSTab.Size = New System.Drawing.Size(784, 281)
        Me.SSTab.TabIndex = 17
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConsulta.Size = New System.Drawing.Size(776, 255)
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
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColCuenta, Me.ColNombreCuentaCtb, Me.ColSaldoMesAnt, Me.ColPorElMesAnt, Me.ColMesActual, Me.ColSaldoActual, Me.ColPorcSMayor})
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
        Me.Grid.Size = New System.Drawing.Size(770, 249)
        Me.Grid.TabIndex = 1
        '
        'ColCuenta
        '
        Me.ColCuenta.HeaderText = "Cuenta"
        Me.ColCuenta.Name = "ColCuenta"
        Me.ColCuenta.Width = 120
        '
        'ColNombreCuentaCtb
        '
        Me.ColNombreCuentaCtb.HeaderText = "Nombre Cuenta Contable"
        Me.ColNombreCuentaCtb.Name = "ColNombreCuentaCtb"
        Me.ColNombreCuentaCtb.Width = 220
        '
        'ColSaldoMesAnt
        '
        Me.ColSaldoMesAnt.HeaderText = "Saldo_Del_Mes_Ant"
        Me.ColSaldoMesAnt.Name = "ColSaldoMesAnt"
        Me.ColSaldoMesAnt.Width = 110
        '
        'ColPorElMesAnt
        '
        Me.ColPorElMesAnt.HeaderText = "Por_El_Mes_Ant"
        Me.ColPorElMesAnt.Name = "ColPorElMesAnt"
        Me.ColPorElMesAnt.Width = 110
        '
        'ColMesActual
        '
        Me.ColMesActual.HeaderText = "Mes Actual"
        Me.ColMesActual.Name = "ColMesActual"
        Me.ColMesActual.Width = 110
        '
        'ColSaldoActual
        '
        Me.ColSaldoActual.HeaderText = "SaldoActual"
        Me.ColSaldoActual.Name = "ColSaldoActual"
        Me.ColSaldoActual.Width = 110
        '
        'ColPorcSMayor
        '
        Me.ColPorcSMayor.HeaderText = "Porc S / Mayor %"
        Me.ColPorcSMayor.Name = "ColPorcSMayor"
        Me.ColPorcSMayor.Width = 120
        '
        'frmAnaAnualCtasCtb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 377)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Name = "frmAnaAnualCtasCtb"
        Me.Text = "frmAnaAnualCtasCtb"
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CboNivel As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CboMesConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CboEjercicioConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaCuenta1 As System.Windows.Forms.Button
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CboEmpresaConsulta As System.Windows.Forms.ComboBox
    Private WithEvents cmdRefrescar As Button
    Private WithEvents CmdSalir As Button
    Friend WithEvents SSTab As TabControl
    Friend WithEvents TabConsulta As TabPage
    Friend WithEvents Grid As DataGridView
    Friend WithEvents ColCuenta As DataGridViewTextBoxColumn
    Friend WithEvents ColNombreCuentaCtb As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoMesAnt As DataGridViewTextBoxColumn
    Friend WithEvents ColPorElMesAnt As DataGridViewTextBoxColumn
    Friend WithEvents ColMesActual As DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoActual As DataGridViewTextBoxColumn
    Friend WithEvents ColPorcSMayor As DataGridViewTextBoxColumn
End Class
