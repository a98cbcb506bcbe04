<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRelacionarActivosGastos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRelacionarActivosGastos))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CmdEliminar = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb_ConRelacion = New System.Windows.Forms.RadioButton()
        Me.rb_SinRelacion = New System.Windows.Forms.RadioButton()
        Me.txt_TotalDepreciado = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmb_Sucursal = New System.Windows.Forms.ComboBox()
        Me.txt_MesesDepreciados = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_DepreciacionPorcentaje = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_MOIUnitario = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.spc_SplitPanel = New System.Windows.Forms.SplitContainer()
        Me.pnl_Izquierdo = New System.Windows.Forms.Panel()
        Me.DGV_Contabilidad = New System.Windows.Forms.DataGridView()
        Me.txt_DescripcionConta = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnl_Derecho = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb_TipoAF = New System.Windows.Forms.ComboBox()
        Me.DGV_AF = New System.Windows.Forms.DataGridView()
        Me.txt_DescripcionAF = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.spc_SplitPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spc_SplitPanel.Panel1.SuspendLayout()
        Me.spc_SplitPanel.Panel2.SuspendLayout()
        Me.spc_SplitPanel.SuspendLayout()
        Me.pnl_Izquierdo.SuspendLayout()
        CType(Me.DGV_Contabilidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Derecho.SuspendLayout()
        CType(Me.DGV_AF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.CmdEliminar)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.CmdSalir)
        Me.Panel1.Controls.Add(Me.CmdAceptar)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.txt_TotalDepreciado)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.cmb_Sucursal)
        Me.Panel1.Controls.Add(Me.txt_MesesDepreciados)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txt_DepreciacionPorcentaje)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txt_MOIUnitario)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(12, 622)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1197, 115)
        Me.Panel1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.img_ExportarXLS
        Me.Button1.Location = New System.Drawing.Point(949, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(41, 91)
        Me.Button1.TabIndex = 29
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdEliminar.BackColor = System.Drawing.Color.White
        Me.CmdEliminar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdEliminar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdEliminar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdEliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdEliminar.Image = CType(resources.GetObject("CmdEliminar.Image"), System.Drawing.Image)
        Me.CmdEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdEliminar.Location = New System.Drawing.Point(1085, 10)
        Me.CmdEliminar.Name = "CmdEliminar"
        Me.CmdEliminar.Size = New System.Drawing.Size(107, 45)
        Me.CmdEliminar.TabIndex = 10
        Me.CmdEliminar.Text = "Desenlazar"
        Me.CmdEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdEliminar.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(1085, 56)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(107, 45)
        Me.Button2.TabIndex = 28
        Me.Button2.Text = "No encontrado"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button2.UseVisualStyleBackColor = False
        '
        'CmdSalir
        '
        Me.CmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdSalir.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"), System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSalir.Location = New System.Drawing.Point(996, 10)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(86, 45)
        Me.CmdSalir.TabIndex = 13
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdAceptar.BackColor = System.Drawing.Color.White
        Me.CmdAceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAceptar.Image = CType(resources.GetObject("CmdAceptar.Image"), System.Drawing.Image)
        Me.CmdAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdAceptar.Location = New System.Drawing.Point(996, 56)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(86, 45)
        Me.CmdAceptar.TabIndex = 11
        Me.CmdAceptar.Text = "Enlazar"
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(676, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(106, 84)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Relacion"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(9, 50)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(74, 22)
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.Text = "Manual"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(9, 21)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(95, 22)
        Me.RadioButton4.TabIndex = 0
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Relacional"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_ConRelacion)
        Me.GroupBox1.Controls.Add(Me.rb_SinRelacion)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(553, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(117, 84)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Registro"
        '
        'rb_ConRelacion
        '
        Me.rb_ConRelacion.AutoSize = True
        Me.rb_ConRelacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_ConRelacion.Location = New System.Drawing.Point(6, 50)
        Me.rb_ConRelacion.Name = "rb_ConRelacion"
        Me.rb_ConRelacion.Size = New System.Drawing.Size(110, 22)
        Me.rb_ConRelacion.TabIndex = 30
        Me.rb_ConRelacion.Text = "Con relación"
        Me.rb_ConRelacion.UseVisualStyleBackColor = True
        '
        'rb_SinRelacion
        '
        Me.rb_SinRelacion.AutoSize = True
        Me.rb_SinRelacion.Checked = True
        Me.rb_SinRelacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_SinRelacion.Location = New System.Drawing.Point(6, 21)
        Me.rb_SinRelacion.Name = "rb_SinRelacion"
        Me.rb_SinRelacion.Size = New System.Drawing.Size(103, 22)
        Me.rb_SinRelacion.TabIndex = 29
        Me.rb_SinRelacion.TabStop = True
        Me.rb_SinRelacion.Text = "Sin relación"
        Me.rb_SinRelacion.UseVisualStyleBackColor = True
        '
        'txt_TotalDepreciado
        '
        Me.txt_TotalDepreciado.Enabled = False
        Me.txt_TotalDepreciado.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TotalDepreciado.Location = New System.Drawing.Point(405, 66)
        Me.txt_TotalDepreciado.Name = "txt_TotalDepreciado"
        Me.txt_TotalDepreciado.Size = New System.Drawing.Size(141, 24)
        Me.txt_TotalDepreciado.TabIndex = 24
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(277, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 18)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Depreciacion M.:"
        '
        'cmb_Sucursal
        '
        Me.cmb_Sucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Sucursal.Enabled = False
        Me.cmb_Sucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Sucursal.FormattingEnabled = True
        Me.cmb_Sucursal.Location = New System.Drawing.Point(405, 34)
        Me.cmb_Sucursal.Name = "cmb_Sucursal"
        Me.cmb_Sucursal.Size = New System.Drawing.Size(141, 26)
        Me.cmb_Sucursal.TabIndex = 22
        '
        'txt_MesesDepreciados
        '
        Me.txt_MesesDepreciados.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_MesesDepreciados.Location = New System.Drawing.Point(149, 66)
        Me.txt_MesesDepreciados.Name = "txt_MesesDepreciados"
        Me.txt_MesesDepreciados.Size = New System.Drawing.Size(122, 24)
        Me.txt_MesesDepreciados.TabIndex = 21
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(142, 18)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Meses depreciados:"
        '
        'txt_DepreciacionPorcentaje
        '
        Me.txt_DepreciacionPorcentaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DepreciacionPorcentaje.Location = New System.Drawing.Point(149, 36)
        Me.txt_DepreciacionPorcentaje.Name = "txt_DepreciacionPorcentaje"
        Me.txt_DepreciacionPorcentaje.Size = New System.Drawing.Size(122, 24)
        Me.txt_DepreciacionPorcentaje.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 18)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Depreciacion %:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(277, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 18)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Sucursal:"
        '
        'txt_MOIUnitario
        '
        Me.txt_MOIUnitario.Enabled = False
        Me.txt_MOIUnitario.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_MOIUnitario.Location = New System.Drawing.Point(149, 7)
        Me.txt_MOIUnitario.Name = "txt_MOIUnitario"
        Me.txt_MOIUnitario.Size = New System.Drawing.Size(122, 24)
        Me.txt_MOIUnitario.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 18)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "MOI Unitario:"
        '
        'spc_SplitPanel
        '
        Me.spc_SplitPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spc_SplitPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spc_SplitPanel.Location = New System.Drawing.Point(12, 12)
        Me.spc_SplitPanel.Name = "spc_SplitPanel"
        '
        'spc_SplitPanel.Panel1
        '
        Me.spc_SplitPanel.Panel1.Controls.Add(Me.pnl_Izquierdo)
        '
        'spc_SplitPanel.Panel2
        '
        Me.spc_SplitPanel.Panel2.Controls.Add(Me.pnl_Derecho)
        Me.spc_SplitPanel.Size = New System.Drawing.Size(1197, 604)
        Me.spc_SplitPanel.SplitterDistance = 597
        Me.spc_SplitPanel.TabIndex = 2
        '
        'pnl_Izquierdo
        '
        Me.pnl_Izquierdo.Controls.Add(Me.DGV_Contabilidad)
        Me.pnl_Izquierdo.Controls.Add(Me.txt_DescripcionConta)
        Me.pnl_Izquierdo.Controls.Add(Me.Label1)
        Me.pnl_Izquierdo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Izquierdo.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Izquierdo.Name = "pnl_Izquierdo"
        Me.pnl_Izquierdo.Size = New System.Drawing.Size(595, 602)
        Me.pnl_Izquierdo.TabIndex = 0
        '
        'DGV_Contabilidad
        '
        Me.DGV_Contabilidad.AllowUserToAddRows = False
        Me.DGV_Contabilidad.AllowUserToDeleteRows = False
        Me.DGV_Contabilidad.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_Contabilidad.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Contabilidad.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Contabilidad.Location = New System.Drawing.Point(6, 79)
        Me.DGV_Contabilidad.MultiSelect = False
        Me.DGV_Contabilidad.Name = "DGV_Contabilidad"
        Me.DGV_Contabilidad.ReadOnly = True
        Me.DGV_Contabilidad.RowHeadersVisible = False
        Me.DGV_Contabilidad.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Contabilidad.Size = New System.Drawing.Size(579, 511)
        Me.DGV_Contabilidad.TabIndex = 5
        '
        'txt_DescripcionConta
        '
        Me.txt_DescripcionConta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_DescripcionConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DescripcionConta.Location = New System.Drawing.Point(100, 26)
        Me.txt_DescripcionConta.Name = "txt_DescripcionConta"
        Me.txt_DescripcionConta.Size = New System.Drawing.Size(485, 24)
        Me.txt_DescripcionConta.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Descripción:"
        '
        'pnl_Derecho
        '
        Me.pnl_Derecho.Controls.Add(Me.Label3)
        Me.pnl_Derecho.Controls.Add(Me.cmb_TipoAF)
        Me.pnl_Derecho.Controls.Add(Me.DGV_AF)
        Me.pnl_Derecho.Controls.Add(Me.txt_DescripcionAF)
        Me.pnl_Derecho.Controls.Add(Me.Label2)
        Me.pnl_Derecho.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Derecho.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Derecho.Name = "pnl_Derecho"
        Me.pnl_Derecho.Size = New System.Drawing.Size(594, 602)
        Me.pnl_Derecho.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 18)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Tipo:"
        '
        'cmb_TipoAF
        '
        Me.cmb_TipoAF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmb_TipoAF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_TipoAF.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_TipoAF.FormattingEnabled = True
        Me.cmb_TipoAF.Location = New System.Drawing.Point(116, 38)
        Me.cmb_TipoAF.Name = "cmb_TipoAF"
        Me.cmb_TipoAF.Size = New System.Drawing.Size(475, 26)
        Me.cmb_TipoAF.TabIndex = 8
        '
        'DGV_AF
        '
        Me.DGV_AF.AllowUserToAddRows = False
        Me.DGV_AF.AllowUserToDeleteRows = False
        Me.DGV_AF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_AF.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV_AF.BackgroundColor = System.Drawing.Color.White
        Me.DGV_AF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_AF.Location = New System.Drawing.Point(12, 79)
        Me.DGV_AF.MultiSelect = False
        Me.DGV_AF.Name = "DGV_AF"
        Me.DGV_AF.ReadOnly = True
        Me.DGV_AF.RowHeadersVisible = False
        Me.DGV_AF.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_AF.Size = New System.Drawing.Size(579, 511)
        Me.DGV_AF.TabIndex = 7
        '
        'txt_DescripcionAF
        '
        Me.txt_DescripcionAF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_DescripcionAF.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DescripcionAF.Location = New System.Drawing.Point(116, 8)
        Me.txt_DescripcionAF.Name = "txt_DescripcionAF"
        Me.txt_DescripcionAF.Size = New System.Drawing.Size(475, 24)
        Me.txt_DescripcionAF.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 18)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Descripción:"
        '
        'FrmRelacionarActivosGastos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1221, 749)
        Me.Controls.Add(Me.spc_SplitPanel)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmRelacionarActivosGastos"
        Me.Text = "FrmRelacionarActivosGastos"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.spc_SplitPanel.Panel1.ResumeLayout(False)
        Me.spc_SplitPanel.Panel2.ResumeLayout(False)
        CType(Me.spc_SplitPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spc_SplitPanel.ResumeLayout(False)
        Me.pnl_Izquierdo.ResumeLayout(False)
        Me.pnl_Izquierdo.PerformLayout()
        CType(Me.DGV_Contabilidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Derecho.ResumeLayout(False)
        Me.pnl_Derecho.PerformLayout()
        CType(Me.DGV_AF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents spc_SplitPanel As SplitContainer
    Friend WithEvents pnl_Izquierdo As Panel
    Friend WithEvents txt_DescripcionConta As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents DGV_Contabilidad As DataGridView
    Friend WithEvents pnl_Derecho As Panel
    Friend WithEvents txt_DescripcionAF As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents DGV_AF As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents cmb_TipoAF As ComboBox
    Private WithEvents CmdAceptar As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_MOIUnitario As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_DepreciacionPorcentaje As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_TotalDepreciado As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cmb_Sucursal As ComboBox
    Friend WithEvents txt_MesesDepreciados As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Private WithEvents Button2 As Button
    Private WithEvents CmdEliminar As Button
    Private WithEvents CmdSalir As Button
    Friend WithEvents rb_ConRelacion As RadioButton
    Friend WithEvents rb_SinRelacion As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Private WithEvents Button1 As Button
End Class
