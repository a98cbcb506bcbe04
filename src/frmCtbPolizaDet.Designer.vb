<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCtbPolizaDet
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCtbPolizaDet))
        Me.DpFecha = New System.Windows.Forms.DateTimePicker()
        Me.FrameAsiento = New System.Windows.Forms.GroupBox()
        Me.CboSucursal = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtAfectable = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtLeyenda = New System.Windows.Forms.Label()
        Me.TxtPoliza = New System.Windows.Forms.TextBox()
        Me.txtAutonumSuc = New System.Windows.Forms.TextBox()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.CmdCancelar = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.txtHaber = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtDebe = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtConcepto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNombreCuenta = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnBuscaCuenta = New System.Windows.Forms.Button()
        Me.TxtCuentaContable = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtRenglon = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BarraTotales = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTotDebe = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTotHaber = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTotDescuadre = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtEstatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FrameTitulos = New System.Windows.Forms.GroupBox()
        Me.TxtCifControl = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtFolioPoliza = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtSerie = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtEmpresa = New System.Windows.Forms.TextBox()
        Me.TxtAccion = New System.Windows.Forms.TextBox()
        Me.chkSublibro = New System.Windows.Forms.CheckBox()
        Me.txtNomEmpleado = New System.Windows.Forms.TextBox()
        Me.BtnBuscarEmpleado = New System.Windows.Forms.Button()
        Me.txt_Id_Empleado = New System.Windows.Forms.TextBox()
        Me.FrameAsiento.SuspendLayout()
        Me.BarraTotales.SuspendLayout()
        Me.FrameTitulos.SuspendLayout()
        Me.SuspendLayout()
        '
        'DpFecha
        '
        Me.DpFecha.Enabled = False
        Me.DpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DpFecha.Location = New System.Drawing.Point(345, 23)
        Me.DpFecha.Name = "DpFecha"
        Me.DpFecha.Size = New System.Drawing.Size(100, 20)
        Me.DpFecha.TabIndex = 6
        '
        'FrameAsiento
        '
        Me.FrameAsiento.Controls.Add(Me.chkSublibro)
        Me.FrameAsiento.Controls.Add(Me.txtNomEmpleado)
        Me.FrameAsiento.Controls.Add(Me.BtnBuscarEmpleado)
        Me.FrameAsiento.Controls.Add(Me.txt_Id_Empleado)
        Me.FrameAsiento.Controls.Add(Me.CboSucursal)
        Me.FrameAsiento.Controls.Add(Me.Label17)
        Me.FrameAsiento.Controls.Add(Me.Label16)
        Me.FrameAsiento.Controls.Add(Me.Label8)
        Me.FrameAsiento.Controls.Add(Me.DpFecha)
        Me.FrameAsiento.Controls.Add(Me.TxtAfectable)
        Me.FrameAsiento.Controls.Add(Me.Label15)
        Me.FrameAsiento.Controls.Add(Me.Label11)
        Me.FrameAsiento.Controls.Add(Me.TxtLeyenda)
        Me.FrameAsiento.Controls.Add(Me.TxtPoliza)
        Me.FrameAsiento.Controls.Add(Me.txtAutonumSuc)
        Me.FrameAsiento.Controls.Add(Me.txtReferencia)
        Me.FrameAsiento.Controls.Add(Me.CmdCancelar)
        Me.FrameAsiento.Controls.Add(Me.CmdAceptar)
        Me.FrameAsiento.Controls.Add(Me.txtHaber)
        Me.FrameAsiento.Controls.Add(Me.Label6)
        Me.FrameAsiento.Controls.Add(Me.TxtDebe)
        Me.FrameAsiento.Controls.Add(Me.Label5)
        Me.FrameAsiento.Controls.Add(Me.TxtConcepto)
        Me.FrameAsiento.Controls.Add(Me.Label4)
        Me.FrameAsiento.Controls.Add(Me.txtNombreCuenta)
        Me.FrameAsiento.Controls.Add(Me.Label3)
        Me.FrameAsiento.Controls.Add(Me.BtnBuscaCuenta)
        Me.FrameAsiento.Controls.Add(Me.TxtCuentaContable)
        Me.FrameAsiento.Controls.Add(Me.Label2)
        Me.FrameAsiento.Controls.Add(Me.TxtRenglon)
        Me.FrameAsiento.Controls.Add(Me.Label1)
        Me.FrameAsiento.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameAsiento.Location = New System.Drawing.Point(0, 0)
        Me.FrameAsiento.Name = "FrameAsiento"
        Me.FrameAsiento.Size = New System.Drawing.Size(446, 243)
        Me.FrameAsiento.TabIndex = 0
        Me.FrameAsiento.TabStop = False
        Me.FrameAsiento.Text = "Informacion del Asiento Contable :"
        '
        'CboSucursal
        '
        Me.CboSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursal.FormattingEnabled = True
        Me.CboSucursal.Location = New System.Drawing.Point(309, 47)
        Me.CboSucursal.Name = "CboSucursal"
        Me.CboSucursal.Size = New System.Drawing.Size(136, 21)
        Me.CboSucursal.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(346, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 13)
        Me.Label17.TabIndex = 343
        Me.Label17.Text = "Fecha Poliza :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(199, 170)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 342
        Me.Label16.Text = "AutonumSuc :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(200, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 341
        Me.Label8.Text = "Referencia   :"
        '
        'TxtAfectable
        '
        Me.TxtAfectable.BackColor = System.Drawing.Color.White
        Me.TxtAfectable.Enabled = False
        Me.TxtAfectable.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAfectable.Location = New System.Drawing.Point(309, 22)
        Me.TxtAfectable.MaxLength = 3
        Me.TxtAfectable.Name = "TxtAfectable"
        Me.TxtAfectable.Size = New System.Drawing.Size(34, 21)
        Me.TxtAfectable.TabIndex = 5
        Me.TxtAfectable.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(310, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 339
        Me.Label15.Text = "Afe :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(273, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 317
        Me.Label11.Text = "Suc :"
        '
        'TxtLeyenda
        '
        Me.TxtLeyenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtLeyenda.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLeyenda.Location = New System.Drawing.Point(14, 219)
        Me.TxtLeyenda.Name = "TxtLeyenda"
        Me.TxtLeyenda.Size = New System.Drawing.Size(180, 20)
        Me.TxtLeyenda.TabIndex = 15
        Me.TxtLeyenda.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtPoliza
        '
        Me.TxtPoliza.BackColor = System.Drawing.Color.White
        Me.TxtPoliza.Enabled = False
        Me.TxtPoliza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPoliza.Location = New System.Drawing.Point(132, 22)
        Me.TxtPoliza.Name = "TxtPoliza"
        Me.TxtPoliza.Size = New System.Drawing.Size(175, 21)
        Me.TxtPoliza.TabIndex = 2
        Me.TxtPoliza.TabStop = False
        '
        'txtAutonumSuc
        '
        Me.txtAutonumSuc.BackColor = System.Drawing.Color.White
        Me.txtAutonumSuc.Enabled = False
        Me.txtAutonumSuc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutonumSuc.Location = New System.Drawing.Point(276, 167)
        Me.txtAutonumSuc.MaxLength = 10
        Me.txtAutonumSuc.Name = "txtAutonumSuc"
        Me.txtAutonumSuc.Size = New System.Drawing.Size(169, 21)
        Me.txtAutonumSuc.TabIndex = 12
        Me.txtAutonumSuc.TabStop = False
        Me.txtAutonumSuc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReferencia
        '
        Me.txtReferencia.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtReferencia.Enabled = False
        Me.txtReferencia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReferencia.Location = New System.Drawing.Point(275, 144)
        Me.txtReferencia.MaxLength = 30
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(170, 21)
        Me.txtReferencia.TabIndex = 11
        Me.txtReferencia.Text = " "
        Me.txtReferencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmdCancelar
        '
        Me.CmdCancelar.BackColor = System.Drawing.Color.White
        Me.CmdCancelar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancelar.Image = CType(resources.GetObject("CmdCancelar.Image"), System.Drawing.Image)
        Me.CmdCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdCancelar.Location = New System.Drawing.Point(347, 194)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(98, 45)
        Me.CmdCancelar.TabIndex = 14
        Me.CmdCancelar.Text = "&Cancelar"
        Me.CmdCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancelar.UseVisualStyleBackColor = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.BackColor = System.Drawing.Color.White
        Me.CmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.Image = CType(resources.GetObject("CmdAceptar.Image"), System.Drawing.Image)
        Me.CmdAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdAceptar.Location = New System.Drawing.Point(248, 194)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(98, 45)
        Me.CmdAceptar.TabIndex = 13
        Me.CmdAceptar.Text = "&Aceptar"
        Me.CmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'txtHaber
        '
        Me.txtHaber.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHaber.Enabled = False
        Me.txtHaber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHaber.Location = New System.Drawing.Point(98, 167)
        Me.txtHaber.MaxLength = 15
        Me.txtHaber.Name = "txtHaber"
        Me.txtHaber.Size = New System.Drawing.Size(96, 21)
        Me.txtHaber.TabIndex = 10
        Me.txtHaber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 13)
        Me.Label6.TabIndex = 323
        Me.Label6.Text = "Haber                 :"
        '
        'TxtDebe
        '
        Me.TxtDebe.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDebe.Enabled = False
        Me.TxtDebe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDebe.Location = New System.Drawing.Point(98, 144)
        Me.TxtDebe.MaxLength = 15
        Me.TxtDebe.Name = "TxtDebe"
        Me.TxtDebe.Size = New System.Drawing.Size(96, 21)
        Me.TxtDebe.TabIndex = 9
        Me.TxtDebe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 147)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 321
        Me.Label5.Text = "Debe                  :"
        '
        'TxtConcepto
        '
        Me.TxtConcepto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtConcepto.Enabled = False
        Me.TxtConcepto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtConcepto.Location = New System.Drawing.Point(98, 119)
        Me.TxtConcepto.MaxLength = 50
        Me.TxtConcepto.Name = "TxtConcepto"
        Me.TxtConcepto.Size = New System.Drawing.Size(348, 21)
        Me.TxtConcepto.TabIndex = 8
        Me.TxtConcepto.Text = " "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 319
        Me.Label4.Text = "Concepto           :"
        '
        'txtNombreCuenta
        '
        Me.txtNombreCuenta.BackColor = System.Drawing.Color.White
        Me.txtNombreCuenta.Enabled = False
        Me.txtNombreCuenta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreCuenta.Location = New System.Drawing.Point(98, 73)
        Me.txtNombreCuenta.Name = "txtNombreCuenta"
        Me.txtNombreCuenta.Size = New System.Drawing.Size(347, 21)
        Me.txtNombreCuenta.TabIndex = 6
        Me.txtNombreCuenta.TabStop = False
        Me.txtNombreCuenta.Text = " "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 13)
        Me.Label3.TabIndex = 316
        Me.Label3.Text = "Nombre Cuenta :"
        '
        'BtnBuscaCuenta
        '
        Me.BtnBuscaCuenta.Image = CType(resources.GetObject("BtnBuscaCuenta.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta.Location = New System.Drawing.Point(250, 46)
        Me.BtnBuscaCuenta.Name = "BtnBuscaCuenta"
        Me.BtnBuscaCuenta.Size = New System.Drawing.Size(21, 23)
        Me.BtnBuscaCuenta.TabIndex = 4
        Me.BtnBuscaCuenta.UseVisualStyleBackColor = True
        '
        'TxtCuentaContable
        '
        Me.TxtCuentaContable.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaContable.Enabled = False
        Me.TxtCuentaContable.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaContable.Location = New System.Drawing.Point(98, 47)
        Me.TxtCuentaContable.MaxLength = 30
        Me.TxtCuentaContable.Name = "TxtCuentaContable"
        Me.TxtCuentaContable.Size = New System.Drawing.Size(150, 21)
        Me.TxtCuentaContable.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 313
        Me.Label2.Text = "Cuenta Ctb       :"
        '
        'TxtRenglon
        '
        Me.TxtRenglon.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtRenglon.Enabled = False
        Me.TxtRenglon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRenglon.Location = New System.Drawing.Point(98, 22)
        Me.TxtRenglon.MaxLength = 3
        Me.TxtRenglon.Name = "TxtRenglon"
        Me.TxtRenglon.Size = New System.Drawing.Size(30, 21)
        Me.TxtRenglon.TabIndex = 1
        Me.TxtRenglon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 311
        Me.Label1.Text = "Renglon            :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BarraTotales
        '
        Me.BarraTotales.BackColor = System.Drawing.Color.White
        Me.BarraTotales.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel4, Me.txtTotDebe, Me.ToolStripStatusLabel5, Me.txtTotHaber, Me.ToolStripStatusLabel6, Me.txtTotDescuadre, Me.txtEstatus})
        Me.BarraTotales.Location = New System.Drawing.Point(0, 298)
        Me.BarraTotales.Name = "BarraTotales"
        Me.BarraTotales.Size = New System.Drawing.Size(446, 22)
        Me.BarraTotales.TabIndex = 16
        Me.BarraTotales.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(53, 17)
        Me.ToolStripStatusLabel1.Text = "TOTALES"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(40, 17)
        Me.ToolStripStatusLabel4.Text = "Debe :"
        '
        'txtTotDebe
        '
        Me.txtTotDebe.Name = "txtTotDebe"
        Me.txtTotDebe.Size = New System.Drawing.Size(28, 17)
        Me.txtTotDebe.Text = "0.00"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(45, 17)
        Me.ToolStripStatusLabel5.Text = "Haber :"
        '
        'txtTotHaber
        '
        Me.txtTotHaber.Name = "txtTotHaber"
        Me.txtTotHaber.Size = New System.Drawing.Size(28, 17)
        Me.txtTotHaber.Text = "0.00"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(68, 17)
        Me.ToolStripStatusLabel6.Text = "Descuadre :"
        '
        'txtTotDescuadre
        '
        Me.txtTotDescuadre.Name = "txtTotDescuadre"
        Me.txtTotDescuadre.Size = New System.Drawing.Size(28, 17)
        Me.txtTotDescuadre.Text = "0.00"
        '
        'txtEstatus
        '
        Me.txtEstatus.Name = "txtEstatus"
        Me.txtEstatus.Size = New System.Drawing.Size(73, 17)
        Me.txtEstatus.Text = "RENGLONES"
        '
        'FrameTitulos
        '
        Me.FrameTitulos.Controls.Add(Me.TxtCifControl)
        Me.FrameTitulos.Controls.Add(Me.Label14)
        Me.FrameTitulos.Controls.Add(Me.Label13)
        Me.FrameTitulos.Controls.Add(Me.TxtFolioPoliza)
        Me.FrameTitulos.Controls.Add(Me.Label12)
        Me.FrameTitulos.Controls.Add(Me.TxtSerie)
        Me.FrameTitulos.Controls.Add(Me.Label10)
        Me.FrameTitulos.Controls.Add(Me.Label9)
        Me.FrameTitulos.Controls.Add(Me.TxtEmpresa)
        Me.FrameTitulos.Controls.Add(Me.TxtAccion)
        Me.FrameTitulos.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameTitulos.Location = New System.Drawing.Point(0, 243)
        Me.FrameTitulos.Name = "FrameTitulos"
        Me.FrameTitulos.Size = New System.Drawing.Size(446, 56)
        Me.FrameTitulos.TabIndex = 18
        Me.FrameTitulos.TabStop = False
        '
        'TxtCifControl
        '
        Me.TxtCifControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCifControl.Enabled = False
        Me.TxtCifControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCifControl.Location = New System.Drawing.Point(337, 27)
        Me.TxtCifControl.MaxLength = 20
        Me.TxtCifControl.Name = "TxtCifControl"
        Me.TxtCifControl.Size = New System.Drawing.Size(101, 21)
        Me.TxtCifControl.TabIndex = 24
        Me.TxtCifControl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(335, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 13)
        Me.Label14.TabIndex = 323
        Me.Label14.Text = "Fecha Poliza :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(291, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 321
        Me.Label13.Text = "Folio :"
        '
        'TxtFolioPoliza
        '
        Me.TxtFolioPoliza.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFolioPoliza.Enabled = False
        Me.TxtFolioPoliza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFolioPoliza.Location = New System.Drawing.Point(292, 27)
        Me.TxtFolioPoliza.MaxLength = 20
        Me.TxtFolioPoliza.Name = "TxtFolioPoliza"
        Me.TxtFolioPoliza.Size = New System.Drawing.Size(40, 21)
        Me.TxtFolioPoliza.TabIndex = 21
        Me.TxtFolioPoliza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(235, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 319
        Me.Label12.Text = "Serie :"
        '
        'TxtSerie
        '
        Me.TxtSerie.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSerie.Enabled = False
        Me.TxtSerie.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerie.Location = New System.Drawing.Point(227, 27)
        Me.TxtSerie.MaxLength = 20
        Me.TxtSerie.Name = "TxtSerie"
        Me.TxtSerie.Size = New System.Drawing.Size(57, 21)
        Me.TxtSerie.TabIndex = 20
        Me.TxtSerie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(88, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 315
        Me.Label10.Text = "Empresa :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 314
        Me.Label9.Text = "Accion :"
        '
        'TxtEmpresa
        '
        Me.TxtEmpresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtEmpresa.Enabled = False
        Me.TxtEmpresa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEmpresa.Location = New System.Drawing.Point(91, 27)
        Me.TxtEmpresa.MaxLength = 20
        Me.TxtEmpresa.Name = "TxtEmpresa"
        Me.TxtEmpresa.Size = New System.Drawing.Size(100, 21)
        Me.TxtEmpresa.TabIndex = 18
        '
        'TxtAccion
        '
        Me.TxtAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtAccion.Enabled = False
        Me.TxtAccion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAccion.Location = New System.Drawing.Point(12, 27)
        Me.TxtAccion.MaxLength = 20
        Me.TxtAccion.Name = "TxtAccion"
        Me.TxtAccion.Size = New System.Drawing.Size(70, 21)
        Me.TxtAccion.TabIndex = 17
        '
        'chkSublibro
        '
        Me.chkSublibro.AutoSize = True
        Me.chkSublibro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSublibro.ForeColor = System.Drawing.Color.Blue
        Me.chkSublibro.Location = New System.Drawing.Point(6, 99)
        Me.chkSublibro.Name = "chkSublibro"
        Me.chkSublibro.Size = New System.Drawing.Size(64, 17)
        Me.chkSublibro.TabIndex = 619
        Me.chkSublibro.Text = "Sublibro"
        Me.chkSublibro.UseVisualStyleBackColor = True
        '
        'txtNomEmpleado
        '
        Me.txtNomEmpleado.BackColor = System.Drawing.Color.White
        Me.txtNomEmpleado.Enabled = False
        Me.txtNomEmpleado.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomEmpleado.Location = New System.Drawing.Point(182, 97)
        Me.txtNomEmpleado.Multiline = True
        Me.txtNomEmpleado.Name = "txtNomEmpleado"
        Me.txtNomEmpleado.Size = New System.Drawing.Size(250, 18)
        Me.txtNomEmpleado.TabIndex = 617
        '
        'BtnBuscarEmpleado
        '
        Me.BtnBuscarEmpleado.BackColor = System.Drawing.Color.White
        Me.BtnBuscarEmpleado.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnBuscarEmpleado.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnBuscarEmpleado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBuscarEmpleado.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscarEmpleado.ForeColor = System.Drawing.Color.Black
        Me.BtnBuscarEmpleado.Image = CType(resources.GetObject("BtnBuscarEmpleado.Image"), System.Drawing.Image)
        Me.BtnBuscarEmpleado.Location = New System.Drawing.Point(154, 95)
        Me.BtnBuscarEmpleado.Name = "BtnBuscarEmpleado"
        Me.BtnBuscarEmpleado.Size = New System.Drawing.Size(27, 21)
        Me.BtnBuscarEmpleado.TabIndex = 618
        Me.BtnBuscarEmpleado.Text = " Articulo (Enter)"
        Me.BtnBuscarEmpleado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBuscarEmpleado.UseVisualStyleBackColor = False
        '
        'txt_Id_Empleado
        '
        Me.txt_Id_Empleado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_Id_Empleado.Enabled = False
        Me.txt_Id_Empleado.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Id_Empleado.Location = New System.Drawing.Point(98, 96)
        Me.txt_Id_Empleado.Name = "txt_Id_Empleado"
        Me.txt_Id_Empleado.Size = New System.Drawing.Size(54, 21)
        Me.txt_Id_Empleado.TabIndex = 616
        Me.txt_Id_Empleado.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmCtbPolizaDet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 320)
        Me.Controls.Add(Me.BarraTotales)
        Me.Controls.Add(Me.FrameTitulos)
        Me.Controls.Add(Me.FrameAsiento)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCtbPolizaDet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Polizas"
        Me.FrameAsiento.ResumeLayout(False)
        Me.FrameAsiento.PerformLayout()
        Me.BarraTotales.ResumeLayout(False)
        Me.BarraTotales.PerformLayout()
        Me.FrameTitulos.ResumeLayout(False)
        Me.FrameTitulos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FrameAsiento As System.Windows.Forms.GroupBox
    Friend WithEvents TxtLeyenda As System.Windows.Forms.Label
    Friend WithEvents TxtPoliza As System.Windows.Forms.TextBox
    Friend WithEvents txtAutonumSuc As System.Windows.Forms.TextBox
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Private WithEvents CmdCancelar As System.Windows.Forms.Button
    Private WithEvents CmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtHaber As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDebe As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtConcepto As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNombreCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaCuenta As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaContable As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtRenglon As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtAfectable As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents BarraTotales As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTotDebe As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTotHaber As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTotDescuadre As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtEstatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents FrameTitulos As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCifControl As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtFolioPoliza As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtSerie As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents TxtAccion As System.Windows.Forms.TextBox
    Friend WithEvents CboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents chkSublibro As System.Windows.Forms.CheckBox
    Friend WithEvents txtNomEmpleado As System.Windows.Forms.TextBox
    Private WithEvents BtnBuscarEmpleado As System.Windows.Forms.Button
    Friend WithEvents txt_Id_Empleado As System.Windows.Forms.TextBox
End Class
