<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerPoliza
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVerPoliza))
        Me.FramePolizaOrigen = New System.Windows.Forms.GroupBox()
        Me.BtnReporte = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_Poliza = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_AutoNumSuc = New System.Windows.Forms.TextBox()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_Fum = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txt_FechaCap = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_Usuario = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_Referencia = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Msk_ImpCheque = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_NomCheque = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_Concepto = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DPFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Msk_NumPoliza = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_Serie = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CboEmpresa = New System.Windows.Forms.ComboBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.ColRen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSublibro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNomSublibro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FramePolizaOrigen.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FramePolizaOrigen
        '
        Me.FramePolizaOrigen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FramePolizaOrigen.Controls.Add(Me.BtnReporte)
        Me.FramePolizaOrigen.Controls.Add(Me.Label13)
        Me.FramePolizaOrigen.Controls.Add(Me.Txt_Poliza)
        Me.FramePolizaOrigen.Controls.Add(Me.Label12)
        Me.FramePolizaOrigen.Controls.Add(Me.Txt_AutoNumSuc)
        Me.FramePolizaOrigen.Controls.Add(Me.CmdSalir)
        Me.FramePolizaOrigen.Controls.Add(Me.Label11)
        Me.FramePolizaOrigen.Controls.Add(Me.Txt_Fum)
        Me.FramePolizaOrigen.Controls.Add(Me.Label10)
        Me.FramePolizaOrigen.Controls.Add(Me.Txt_FechaCap)
        Me.FramePolizaOrigen.Controls.Add(Me.Label9)
        Me.FramePolizaOrigen.Controls.Add(Me.Txt_Usuario)
        Me.FramePolizaOrigen.Controls.Add(Me.Label8)
        Me.FramePolizaOrigen.Controls.Add(Me.Txt_Referencia)
        Me.FramePolizaOrigen.Controls.Add(Me.Label6)
        Me.FramePolizaOrigen.Controls.Add(Me.Msk_ImpCheque)
        Me.FramePolizaOrigen.Controls.Add(Me.Label4)
        Me.FramePolizaOrigen.Controls.Add(Me.Txt_NomCheque)
        Me.FramePolizaOrigen.Controls.Add(Me.Label2)
        Me.FramePolizaOrigen.Controls.Add(Me.Txt_Concepto)
        Me.FramePolizaOrigen.Controls.Add(Me.Label1)
        Me.FramePolizaOrigen.Controls.Add(Me.DPFecha)
        Me.FramePolizaOrigen.Controls.Add(Me.Label3)
        Me.FramePolizaOrigen.Controls.Add(Me.Msk_NumPoliza)
        Me.FramePolizaOrigen.Controls.Add(Me.Label5)
        Me.FramePolizaOrigen.Controls.Add(Me.Txt_Serie)
        Me.FramePolizaOrigen.Controls.Add(Me.Label26)
        Me.FramePolizaOrigen.Controls.Add(Me.CboEmpresa)
        Me.FramePolizaOrigen.Dock = System.Windows.Forms.DockStyle.Top
        Me.FramePolizaOrigen.Location = New System.Drawing.Point(0, 0)
        Me.FramePolizaOrigen.Name = "FramePolizaOrigen"
        Me.FramePolizaOrigen.Size = New System.Drawing.Size(784, 140)
        Me.FramePolizaOrigen.TabIndex = 0
        Me.FramePolizaOrigen.TabStop = False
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
        Me.BtnReporte.Location = New System.Drawing.Point(636, 94)
        Me.BtnReporte.Name = "BtnReporte"
        Me.BtnReporte.Size = New System.Drawing.Size(70, 40)
        Me.BtnReporte.TabIndex = 15
        Me.BtnReporte.Text = "&Reporte"
        Me.BtnReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnReporte.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 13)
        Me.Label13.TabIndex = 350
        Me.Label13.Text = "Poliza Seleccionada :"
        '
        'Txt_Poliza
        '
        Me.Txt_Poliza.BackColor = System.Drawing.Color.White
        Me.Txt_Poliza.Enabled = False
        Me.Txt_Poliza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Poliza.Location = New System.Drawing.Point(8, 113)
        Me.Txt_Poliza.Name = "Txt_Poliza"
        Me.Txt_Poliza.Size = New System.Drawing.Size(256, 21)
        Me.Txt_Poliza.TabIndex = 11
        Me.Txt_Poliza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(375, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 13)
        Me.Label12.TabIndex = 348
        Me.Label12.Text = "AutoNumSuc :"
        '
        'Txt_AutoNumSuc
        '
        Me.Txt_AutoNumSuc.BackColor = System.Drawing.Color.White
        Me.Txt_AutoNumSuc.Enabled = False
        Me.Txt_AutoNumSuc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AutoNumSuc.Location = New System.Drawing.Point(372, 71)
        Me.Txt_AutoNumSuc.Name = "Txt_AutoNumSuc"
        Me.Txt_AutoNumSuc.Size = New System.Drawing.Size(109, 21)
        Me.Txt_AutoNumSuc.TabIndex = 9
        Me.Txt_AutoNumSuc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.CmdSalir.Location = New System.Drawing.Point(708, 94)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(70, 40)
        Me.CmdSalir.TabIndex = 16
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(490, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(132, 13)
        Me.Label11.TabIndex = 345
        Me.Label11.Text = "Fecha Ultimo Movimiento :"
        '
        'Txt_Fum
        '
        Me.Txt_Fum.BackColor = System.Drawing.Color.White
        Me.Txt_Fum.Enabled = False
        Me.Txt_Fum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Fum.Location = New System.Drawing.Point(485, 112)
        Me.Txt_Fum.Name = "Txt_Fum"
        Me.Txt_Fum.Size = New System.Drawing.Size(145, 21)
        Me.Txt_Fum.TabIndex = 14
        Me.Txt_Fum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(373, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 13)
        Me.Label10.TabIndex = 343
        Me.Label10.Text = "Fecha de Captura :"
        '
        'Txt_FechaCap
        '
        Me.Txt_FechaCap.BackColor = System.Drawing.Color.White
        Me.Txt_FechaCap.Enabled = False
        Me.Txt_FechaCap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FechaCap.Location = New System.Drawing.Point(372, 113)
        Me.Txt_FechaCap.Name = "Txt_FechaCap"
        Me.Txt_FechaCap.Size = New System.Drawing.Size(109, 21)
        Me.Txt_FechaCap.TabIndex = 13
        Me.Txt_FechaCap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(269, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 341
        Me.Label9.Text = "Usuario :"
        '
        'Txt_Usuario
        '
        Me.Txt_Usuario.BackColor = System.Drawing.Color.White
        Me.Txt_Usuario.Enabled = False
        Me.Txt_Usuario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Usuario.Location = New System.Drawing.Point(268, 113)
        Me.Txt_Usuario.Name = "Txt_Usuario"
        Me.Txt_Usuario.Size = New System.Drawing.Size(100, 21)
        Me.Txt_Usuario.TabIndex = 12
        Me.Txt_Usuario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(490, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 339
        Me.Label8.Text = "Referencia :"
        '
        'Txt_Referencia
        '
        Me.Txt_Referencia.BackColor = System.Drawing.Color.White
        Me.Txt_Referencia.Enabled = False
        Me.Txt_Referencia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Referencia.Location = New System.Drawing.Point(485, 71)
        Me.Txt_Referencia.Name = "Txt_Referencia"
        Me.Txt_Referencia.Size = New System.Drawing.Size(293, 21)
        Me.Txt_Referencia.TabIndex = 10
        Me.Txt_Referencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(269, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 13)
        Me.Label6.TabIndex = 337
        Me.Label6.Text = "Importe Cheque $ :"
        '
        'Msk_ImpCheque
        '
        Me.Msk_ImpCheque.BackColor = System.Drawing.Color.White
        Me.Msk_ImpCheque.Enabled = False
        Me.Msk_ImpCheque.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk_ImpCheque.Location = New System.Drawing.Point(268, 71)
        Me.Msk_ImpCheque.Name = "Msk_ImpCheque"
        Me.Msk_ImpCheque.Size = New System.Drawing.Size(100, 21)
        Me.Msk_ImpCheque.TabIndex = 8
        Me.Msk_ImpCheque.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 13)
        Me.Label4.TabIndex = 335
        Me.Label4.Text = "Beneficiario del Cheque :"
        '
        'Txt_NomCheque
        '
        Me.Txt_NomCheque.BackColor = System.Drawing.Color.White
        Me.Txt_NomCheque.Enabled = False
        Me.Txt_NomCheque.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomCheque.Location = New System.Drawing.Point(8, 71)
        Me.Txt_NomCheque.Name = "Txt_NomCheque"
        Me.Txt_NomCheque.Size = New System.Drawing.Size(256, 21)
        Me.Txt_NomCheque.TabIndex = 7
        Me.Txt_NomCheque.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(375, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 333
        Me.Label2.Text = "Concepto :"
        '
        'Txt_Concepto
        '
        Me.Txt_Concepto.BackColor = System.Drawing.Color.White
        Me.Txt_Concepto.Enabled = False
        Me.Txt_Concepto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Concepto.Location = New System.Drawing.Point(372, 30)
        Me.Txt_Concepto.Name = "Txt_Concepto"
        Me.Txt_Concepto.Size = New System.Drawing.Size(406, 21)
        Me.Txt_Concepto.TabIndex = 6
        Me.Txt_Concepto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(269, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 331
        Me.Label1.Text = "Fecha :"
        '
        'DPFecha
        '
        Me.DPFecha.Enabled = False
        Me.DPFecha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DPFecha.Location = New System.Drawing.Point(268, 30)
        Me.DPFecha.Name = "DPFecha"
        Me.DPFecha.Size = New System.Drawing.Size(100, 21)
        Me.DPFecha.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(198, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 329
        Me.Label3.Text = "Numero :"
        '
        'Msk_NumPoliza
        '
        Me.Msk_NumPoliza.BackColor = System.Drawing.Color.White
        Me.Msk_NumPoliza.Enabled = False
        Me.Msk_NumPoliza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk_NumPoliza.Location = New System.Drawing.Point(195, 30)
        Me.Msk_NumPoliza.MaxLength = 6
        Me.Msk_NumPoliza.Name = "Msk_NumPoliza"
        Me.Msk_NumPoliza.Size = New System.Drawing.Size(69, 21)
        Me.Msk_NumPoliza.TabIndex = 4
        Me.Msk_NumPoliza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(125, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 326
        Me.Label5.Text = "Serie        :"
        '
        'Txt_Serie
        '
        Me.Txt_Serie.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_Serie.Enabled = False
        Me.Txt_Serie.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Serie.FormattingEnabled = True
        Me.Txt_Serie.Items.AddRange(New Object() {"TODAS"})
        Me.Txt_Serie.Location = New System.Drawing.Point(122, 30)
        Me.Txt_Serie.Name = "Txt_Serie"
        Me.Txt_Serie.Size = New System.Drawing.Size(70, 21)
        Me.Txt_Serie.TabIndex = 3
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 13)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 13)
        Me.Label26.TabIndex = 325
        Me.Label26.Text = "Empresa :"
        '
        'CboEmpresa
        '
        Me.CboEmpresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEmpresa.Enabled = False
        Me.CboEmpresa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEmpresa.FormattingEnabled = True
        Me.CboEmpresa.Items.AddRange(New Object() {"TODAS"})
        Me.CboEmpresa.Location = New System.Drawing.Point(8, 30)
        Me.CboEmpresa.Name = "CboEmpresa"
        Me.CboEmpresa.Size = New System.Drawing.Size(110, 21)
        Me.CboEmpresa.TabIndex = 1
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColRen, Me.ColSucursal, Me.ColCuenta, Me.ColNombre, Me.ColDebe, Me.ColHaber, Me.ColConcepto, Me.ColReferencia, Me.ColSublibro, Me.ColNomSublibro})
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(0, 140)
        Me.Grid.Name = "Grid"
        Me.Grid.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(784, 251)
        Me.Grid.TabIndex = 232
        '
        'ColRen
        '
        Me.ColRen.Frozen = True
        Me.ColRen.HeaderText = "Ren"
        Me.ColRen.Name = "ColRen"
        Me.ColRen.Width = 30
        '
        'ColSucursal
        '
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.Name = "ColSucursal"
        Me.ColSucursal.Width = 90
        '
        'ColCuenta
        '
        Me.ColCuenta.HeaderText = "Cuenta Ctb"
        Me.ColCuenta.Name = "ColCuenta"
        Me.ColCuenta.Width = 90
        '
        'ColNombre
        '
        Me.ColNombre.HeaderText = "Nombre"
        Me.ColNombre.Name = "ColNombre"
        Me.ColNombre.Width = 130
        '
        'ColDebe
        '
        Me.ColDebe.HeaderText = "Debe"
        Me.ColDebe.Name = "ColDebe"
        Me.ColDebe.Width = 85
        '
        'ColHaber
        '
        Me.ColHaber.HeaderText = "Haber"
        Me.ColHaber.Name = "ColHaber"
        Me.ColHaber.Width = 85
        '
        'ColConcepto
        '
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.Width = 140
        '
        'ColReferencia
        '
        Me.ColReferencia.HeaderText = "Referencia"
        Me.ColReferencia.Name = "ColReferencia"
        Me.ColReferencia.Width = 65
        '
        'ColSublibro
        '
        Me.ColSublibro.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColSublibro.HeaderText = "Sublibro"
        Me.ColSublibro.Name = "ColSublibro"
        Me.ColSublibro.Width = 70
        '
        'ColNomSublibro
        '
        Me.ColNomSublibro.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColNomSublibro.HeaderText = "NomSublibro"
        Me.ColNomSublibro.Name = "ColNomSublibro"
        Me.ColNomSublibro.Width = 92
        '
        'frmVerPoliza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 391)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.FramePolizaOrigen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVerPoliza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Detalle de Poliza Contable"
        Me.FramePolizaOrigen.ResumeLayout(False)
        Me.FramePolizaOrigen.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FramePolizaOrigen As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_Fum As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txt_FechaCap As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_Usuario As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_Referencia As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Msk_ImpCheque As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_NomCheque As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Concepto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DPFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Msk_NumPoliza As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_Serie As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CboEmpresa As System.Windows.Forms.ComboBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Txt_AutoNumSuc As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Txt_Poliza As System.Windows.Forms.TextBox
    Private WithEvents BtnReporte As System.Windows.Forms.Button
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents ColRen As DataGridViewTextBoxColumn
    Friend WithEvents ColSucursal As DataGridViewTextBoxColumn
    Friend WithEvents ColCuenta As DataGridViewTextBoxColumn
    Friend WithEvents ColNombre As DataGridViewTextBoxColumn
    Friend WithEvents ColDebe As DataGridViewTextBoxColumn
    Friend WithEvents ColHaber As DataGridViewTextBoxColumn
    Friend WithEvents ColConcepto As DataGridViewTextBoxColumn
    Friend WithEvents ColReferencia As DataGridViewTextBoxColumn
    Friend WithEvents ColSublibro As DataGridViewTextBoxColumn
    Friend WithEvents ColNomSublibro As DataGridViewTextBoxColumn
End Class
