<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAnaMenCtasCtb
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAnaMenCtasCtb))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboSucursal = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CboNivel = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CboMesConsulta = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CboEjercicioConsulta = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.BtnBuscaCuenta1 = New System.Windows.Forms.Button()
        Me.TxtidMayor = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuenta = New System.Windows.Forms.TextBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.FrameAcciones.Controls.Add(Me.Label4)
        Me.FrameAcciones.Controls.Add(Me.cboSucursal)
        Me.FrameAcciones.Controls.Add(Me.Label3)
        Me.FrameAcciones.Controls.Add(Me.CboNivel)
        Me.FrameAcciones.Controls.Add(Me.Label2)
        Me.FrameAcciones.Controls.Add(Me.CboMesConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label1)
        Me.FrameAcciones.Controls.Add(Me.CboEjercicioConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label34)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaCuenta1)
        Me.FrameAcciones.Controls.Add(Me.TxtidMayor)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreCuenta)
        Me.FrameAcciones.Controls.Add(Me.Barra)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 287)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(784, 90)
        Me.FrameAcciones.TabIndex = 16
        Me.FrameAcciones.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(241, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 313
        Me.Label4.Text = "Sucursal :"
        '
        'cboSucursal
        '
        Me.cboSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cboSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSucursal.FormattingEnabled = True
        Me.cboSucursal.Location = New System.Drawing.Point(241, 63)
        Me.cboSucursal.Name = "cboSucursal"
        Me.cboSucursal.Size = New System.Drawing.Size(100, 21)
        Me.cboSucursal.TabIndex = 312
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
        'TxtidMayor
        '
        Me.TxtidMayor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtidMayor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtidMayor.Location = New System.Drawing.Point(8, 39)
        Me.TxtidMayor.Name = "TxtidMayor"
        Me.TxtidMayor.Size = New System.Drawing.Size(125, 21)
        Me.TxtidMayor.TabIndex = 3
        Me.TxtidMayor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.Barra.Location = New System.Drawing.Point(159, 12)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(617, 21)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 275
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
        Me.SSTab.TabIndex = 15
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
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColCuenta, Me.Col_Sucursal, Me.ColNombreCuentaCtb, Me.ColSaldoMesAnt, Me.ColPorElMesAnt, Me.ColMesActual, Me.ColSaldoActual, Me.ColPorcSMayor})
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
        'Col_Sucursal
        '
        Me.Col_Sucursal.HeaderText = "Sucursal"
        Me.Col_Sucursal.Name = "Col_Sucursal"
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
        'FrmAnaMenCtasCtb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 377)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Name = "FrmAnaMenCtasCtb"
        Me.Text = "Analisis Mensual de Cuentas Contables"
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CboMesConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CboEjercicioConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaCuenta1 As System.Windows.Forms.Button
    Friend WithEvents TxtidMayor As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CboNivel As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents ColCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombreCuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoMesAnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPorElMesAnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMesActual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoActual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPorcSMayor As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
