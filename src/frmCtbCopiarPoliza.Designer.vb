<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCtbCopiarPoliza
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCtbCopiarPoliza))
        Me.FramePolizaOrigen = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtConcepto0 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DpFecha0 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNumero0 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CboSerie0 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CboEmpresa0 = New System.Windows.Forms.ComboBox()
        Me.FramePolizaDestino = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtConcepto1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DpFecha1 = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtNumero1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CboSerie1 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CboEmpresa1 = New System.Windows.Forms.ComboBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColRen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.TxtAccion = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ChkDesactualizar = New System.Windows.Forms.RadioButton()
        Me.ChkCopiar = New System.Windows.Forms.RadioButton()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.FramePolizaOrigen.SuspendLayout()
        Me.FramePolizaDestino.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameAcciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'FramePolizaOrigen
        '
        Me.FramePolizaOrigen.Controls.Add(Me.Label13)
        Me.FramePolizaOrigen.Controls.Add(Me.Label2)
        Me.FramePolizaOrigen.Controls.Add(Me.TxtConcepto0)
        Me.FramePolizaOrigen.Controls.Add(Me.Label1)
        Me.FramePolizaOrigen.Controls.Add(Me.DpFecha0)
        Me.FramePolizaOrigen.Controls.Add(Me.Label3)
        Me.FramePolizaOrigen.Controls.Add(Me.TxtNumero0)
        Me.FramePolizaOrigen.Controls.Add(Me.Label5)
        Me.FramePolizaOrigen.Controls.Add(Me.CboSerie0)
        Me.FramePolizaOrigen.Controls.Add(Me.Label26)
        Me.FramePolizaOrigen.Controls.Add(Me.CboEmpresa0)
        Me.FramePolizaOrigen.Dock = System.Windows.Forms.DockStyle.Top
        Me.FramePolizaOrigen.Location = New System.Drawing.Point(0, 0)
        Me.FramePolizaOrigen.Name = "FramePolizaOrigen"
        Me.FramePolizaOrigen.Size = New System.Drawing.Size(784, 55)
        Me.FramePolizaOrigen.TabIndex = 0
        Me.FramePolizaOrigen.TabStop = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(482, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(183, 14)
        Me.Label13.TabIndex = 334
        Me.Label13.Text = "Informacion de la Poliza de Origen :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(348, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 333
        Me.Label2.Text = "Concepto :"
        '
        'TxtConcepto0
        '
        Me.TxtConcepto0.BackColor = System.Drawing.Color.White
        Me.TxtConcepto0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtConcepto0.Location = New System.Drawing.Point(351, 27)
        Me.TxtConcepto0.Name = "TxtConcepto0"
        Me.TxtConcepto0.ReadOnly = True
        Me.TxtConcepto0.Size = New System.Drawing.Size(421, 21)
        Me.TxtConcepto0.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(250, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 331
        Me.Label1.Text = "Fecha :"
        '
        'DpFecha0
        '
        Me.DpFecha0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFecha0.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFecha0.Location = New System.Drawing.Point(253, 27)
        Me.DpFecha0.Name = "DpFecha0"
        Me.DpFecha0.Size = New System.Drawing.Size(95, 21)
        Me.DpFecha0.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(195, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 329
        Me.Label3.Text = "Numero :"
        '
        'TxtNumero0
        '
        Me.TxtNumero0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtNumero0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumero0.Location = New System.Drawing.Point(190, 27)
        Me.TxtNumero0.MaxLength = 6
        Me.TxtNumero0.Name = "TxtNumero0"
        Me.TxtNumero0.Size = New System.Drawing.Size(60, 21)
        Me.TxtNumero0.TabIndex = 4
        Me.TxtNumero0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(125, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 326
        Me.Label5.Text = "Serie        :"
        '
        'CboSerie0
        '
        Me.CboSerie0.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CboSerie0.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CboSerie0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSerie0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSerie0.FormattingEnabled = True
        Me.CboSerie0.Location = New System.Drawing.Point(122, 27)
        Me.CboSerie0.MaxLength = 4
        Me.CboSerie0.Name = "CboSerie0"
        Me.CboSerie0.Size = New System.Drawing.Size(65, 21)
        Me.CboSerie0.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(4, 11)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 13)
        Me.Label26.TabIndex = 325
        Me.Label26.Text = "Empresa :"
        '
        'CboEmpresa0
        '
        Me.CboEmpresa0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEmpresa0.Enabled = False
        Me.CboEmpresa0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEmpresa0.FormattingEnabled = True
        Me.CboEmpresa0.Location = New System.Drawing.Point(4, 27)
        Me.CboEmpresa0.Name = "CboEmpresa0"
        Me.CboEmpresa0.Size = New System.Drawing.Size(115, 21)
        Me.CboEmpresa0.TabIndex = 1
        '
        'FramePolizaDestino
        '
        Me.FramePolizaDestino.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FramePolizaDestino.Controls.Add(Me.Label14)
        Me.FramePolizaDestino.Controls.Add(Me.Label4)
        Me.FramePolizaDestino.Controls.Add(Me.txtConcepto1)
        Me.FramePolizaDestino.Controls.Add(Me.Label6)
        Me.FramePolizaDestino.Controls.Add(Me.DpFecha1)
        Me.FramePolizaDestino.Controls.Add(Me.Label8)
        Me.FramePolizaDestino.Controls.Add(Me.TxtNumero1)
        Me.FramePolizaDestino.Controls.Add(Me.Label10)
        Me.FramePolizaDestino.Controls.Add(Me.CboSerie1)
        Me.FramePolizaDestino.Controls.Add(Me.Label11)
        Me.FramePolizaDestino.Controls.Add(Me.CboEmpresa1)
        Me.FramePolizaDestino.Dock = System.Windows.Forms.DockStyle.Top
        Me.FramePolizaDestino.Enabled = False
        Me.FramePolizaDestino.Location = New System.Drawing.Point(0, 55)
        Me.FramePolizaDestino.Name = "FramePolizaDestino"
        Me.FramePolizaDestino.Size = New System.Drawing.Size(784, 55)
        Me.FramePolizaDestino.TabIndex = 7
        Me.FramePolizaDestino.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(594, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(183, 14)
        Me.Label14.TabIndex = 335
        Me.Label14.Text = "Informacion de la Poliza de Destino :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(354, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 345
        Me.Label4.Text = "Concepto :"
        '
        'txtConcepto1
        '
        Me.txtConcepto1.BackColor = System.Drawing.Color.White
        Me.txtConcepto1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConcepto1.Location = New System.Drawing.Point(357, 28)
        Me.txtConcepto1.Name = "txtConcepto1"
        Me.txtConcepto1.Size = New System.Drawing.Size(415, 21)
        Me.txtConcepto1.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(253, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 343
        Me.Label6.Text = "Fecha :"
        '
        'DpFecha1
        '
        Me.DpFecha1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpFecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFecha1.Location = New System.Drawing.Point(256, 28)
        Me.DpFecha1.Name = "DpFecha1"
        Me.DpFecha1.Size = New System.Drawing.Size(95, 21)
        Me.DpFecha1.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(195, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 341
        Me.Label8.Text = "Numero :"
        '
        'TxtNumero1
        '
        Me.TxtNumero1.BackColor = System.Drawing.Color.White
        Me.TxtNumero1.Enabled = False
        Me.TxtNumero1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumero1.Location = New System.Drawing.Point(190, 28)
        Me.TxtNumero1.MaxLength = 6
        Me.TxtNumero1.Name = "TxtNumero1"
        Me.TxtNumero1.Size = New System.Drawing.Size(60, 21)
        Me.TxtNumero1.TabIndex = 11
        Me.TxtNumero1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(125, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 13)
        Me.Label10.TabIndex = 338
        Me.Label10.Text = "Serie        :"
        '
        'CboSerie1
        '
        Me.CboSerie1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSerie1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSerie1.FormattingEnabled = True
        Me.CboSerie1.Location = New System.Drawing.Point(122, 28)
        Me.CboSerie1.Name = "CboSerie1"
        Me.CboSerie1.Size = New System.Drawing.Size(65, 21)
        Me.CboSerie1.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 13)
        Me.Label11.TabIndex = 337
        Me.Label11.Text = "Empresa :"
        '
        'CboEmpresa1
        '
        Me.CboEmpresa1.BackColor = System.Drawing.Color.White
        Me.CboEmpresa1.Enabled = False
        Me.CboEmpresa1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEmpresa1.FormattingEnabled = True
        Me.CboEmpresa1.Location = New System.Drawing.Point(4, 28)
        Me.CboEmpresa1.Name = "CboEmpresa1"
        Me.CboEmpresa1.Size = New System.Drawing.Size(115, 21)
        Me.CboEmpresa1.TabIndex = 8
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.White
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColRen, Me.ColCuentaCtb, Me.ColSucursal, Me.ColNombreCuentaCtb, Me.ColDebe, Me.ColHaber, Me.ColConcepto})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(0, 110)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.Size = New System.Drawing.Size(784, 214)
        Me.Grid.StandardTab = True
        Me.Grid.TabIndex = 14
        '
        'ColRen
        '
        Me.ColRen.HeaderText = "Ren"
        Me.ColRen.Name = "ColRen"
        Me.ColRen.Width = 30
        '
        'ColCuentaCtb
        '
        Me.ColCuentaCtb.HeaderText = "Cuenta"
        Me.ColCuentaCtb.Name = "ColCuentaCtb"
        Me.ColCuentaCtb.Width = 95
        '
        'ColSucursal
        '
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.Name = "ColSucursal"
        '
        'ColNombreCuentaCtb
        '
        Me.ColNombreCuentaCtb.HeaderText = "Nombre"
        Me.ColNombreCuentaCtb.Name = "ColNombreCuentaCtb"
        Me.ColNombreCuentaCtb.Width = 180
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
        Me.ColConcepto.Width = 240
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.TxtAccion)
        Me.FrameAcciones.Controls.Add(Me.Label12)
        Me.FrameAcciones.Controls.Add(Me.ChkDesactualizar)
        Me.FrameAcciones.Controls.Add(Me.ChkCopiar)
        Me.FrameAcciones.Controls.Add(Me.CmdCancela)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Controls.Add(Me.CmdAceptar)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 326)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Size = New System.Drawing.Size(784, 65)
        Me.FrameAcciones.TabIndex = 15
        Me.FrameAcciones.TabStop = False
        '
        'TxtAccion
        '
        Me.TxtAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtAccion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAccion.Location = New System.Drawing.Point(317, 35)
        Me.TxtAccion.MaxLength = 6
        Me.TxtAccion.Name = "TxtAccion"
        Me.TxtAccion.Size = New System.Drawing.Size(119, 21)
        Me.TxtAccion.TabIndex = 21
        Me.TxtAccion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtAccion.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(428, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Nota : La poliza podra ser modificada posteriormente en la seccion de polizas pen" & _
    "dientes)"
        '
        'ChkDesactualizar
        '
        Me.ChkDesactualizar.AutoSize = True
        Me.ChkDesactualizar.Checked = True
        Me.ChkDesactualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDesactualizar.Location = New System.Drawing.Point(123, 36)
        Me.ChkDesactualizar.Name = "ChkDesactualizar"
        Me.ChkDesactualizar.Size = New System.Drawing.Size(140, 17)
        Me.ChkDesactualizar.TabIndex = 17
        Me.ChkDesactualizar.TabStop = True
        Me.ChkDesactualizar.Text = "&Desactualizar Poliza"
        Me.ChkDesactualizar.UseVisualStyleBackColor = True
        '
        'ChkCopiar
        '
        Me.ChkCopiar.AutoSize = True
        Me.ChkCopiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCopiar.Location = New System.Drawing.Point(13, 36)
        Me.ChkCopiar.Name = "ChkCopiar"
        Me.ChkCopiar.Size = New System.Drawing.Size(99, 17)
        Me.ChkCopiar.TabIndex = 16
        Me.ChkCopiar.Text = "&Copiar Poliza"
        Me.ChkCopiar.UseVisualStyleBackColor = True
        '
        'CmdCancela
        '
        Me.CmdCancela.BackColor = System.Drawing.Color.White
        Me.CmdCancela.Enabled = False
        Me.CmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.Image = CType(resources.GetObject("CmdCancela.Image"), System.Drawing.Image)
        Me.CmdCancela.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdCancela.Location = New System.Drawing.Point(607, 14)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(85, 43)
        Me.CmdCancela.TabIndex = 18
        Me.CmdCancela.Text = "Cancelar"
        Me.CmdCancela.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdCancela.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancela.UseVisualStyleBackColor = False
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"), System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSalir.Location = New System.Drawing.Point(694, 14)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(85, 43)
        Me.CmdSalir.TabIndex = 19
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.BackColor = System.Drawing.Color.White
        Me.CmdAceptar.Enabled = False
        Me.CmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.Image = CType(resources.GetObject("CmdAceptar.Image"), System.Drawing.Image)
        Me.CmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdAceptar.Location = New System.Drawing.Point(520, 14)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(85, 43)
        Me.CmdAceptar.TabIndex = 17
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'frmCtbCopiarPoliza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 391)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.FramePolizaDestino)
        Me.Controls.Add(Me.FramePolizaOrigen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCtbCopiarPoliza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Copiar o Desactualizar Polizas Contables"
        Me.FramePolizaOrigen.ResumeLayout(False)
        Me.FramePolizaOrigen.PerformLayout()
        Me.FramePolizaDestino.ResumeLayout(False)
        Me.FramePolizaDestino.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FramePolizaOrigen As System.Windows.Forms.GroupBox
    Friend WithEvents FramePolizaDestino As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CboSerie0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CboEmpresa0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNumero0 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtConcepto0 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DpFecha0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtConcepto1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DpFecha1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CboSerie1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CboEmpresa1 As System.Windows.Forms.ComboBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents ChkDesactualizar As System.Windows.Forms.RadioButton
    Friend WithEvents ChkCopiar As System.Windows.Forms.RadioButton
    Private WithEvents CmdCancela As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents CmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtAccion As System.Windows.Forms.TextBox
    Friend WithEvents ColRen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombreCuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHaber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtNumero1 As System.Windows.Forms.TextBox
End Class
