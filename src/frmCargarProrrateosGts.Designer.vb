<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCargarProrrateosGts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCargarProrrateosGts))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tlpBase = New System.Windows.Forms.TableLayoutPanel()
        Me.pnl_Filtros = New System.Windows.Forms.Panel()
        Me.PictureBoxLoading = New System.Windows.Forms.PictureBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.txt_Nombre = New System.Windows.Forms.TextBox()
        Me.splt_Contenedor = New System.Windows.Forms.SplitContainer()
        Me.pnl_select = New System.Windows.Forms.Panel()
        Me.dgv_Filtros = New System.Windows.Forms.DataGridView()
        Me.pnl_superior1 = New System.Windows.Forms.Panel()
        Me.tlp_botones = New System.Windows.Forms.TableLayoutPanel()
        Me.btn_empelado = New System.Windows.Forms.Button()
        Me.btn_vendedor = New System.Windows.Forms.Button()
        Me.btn_global = New System.Windows.Forms.Button()
        Me.pnl_detalle = New System.Windows.Forms.Panel()
        Me.dgv_detalle = New System.Windows.Forms.DataGridView()
        Me.pnl_superior2 = New System.Windows.Forms.Panel()
        Me.nud_Ejercicio = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Ejercicio = New System.Windows.Forms.Label()
        Me.tlpBase.SuspendLayout()
        Me.pnl_Filtros.SuspendLayout()
        CType(Me.PictureBoxLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splt_Contenedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splt_Contenedor.Panel1.SuspendLayout()
        Me.splt_Contenedor.Panel2.SuspendLayout()
        Me.splt_Contenedor.SuspendLayout()
        Me.pnl_select.SuspendLayout()
        CType(Me.dgv_Filtros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_superior1.SuspendLayout()
        Me.tlp_botones.SuspendLayout()
        Me.pnl_detalle.SuspendLayout()
        CType(Me.dgv_detalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_superior2.SuspendLayout()
        CType(Me.nud_Ejercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpBase
        '
        Me.tlpBase.ColumnCount = 1
        Me.tlpBase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBase.Controls.Add(Me.pnl_Filtros, 0, 1)
        Me.tlpBase.Controls.Add(Me.splt_Contenedor, 0, 0)
        Me.tlpBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBase.Location = New System.Drawing.Point(0, 0)
        Me.tlpBase.Name = "tlpBase"
        Me.tlpBase.RowCount = 2
        Me.tlpBase.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBase.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpBase.Size = New System.Drawing.Size(1074, 579)
        Me.tlpBase.TabIndex = 1
        '
        'pnl_Filtros
        '
        Me.pnl_Filtros.Controls.Add(Me.PictureBoxLoading)
        Me.pnl_Filtros.Controls.Add(Me.btnBuscar)
        Me.pnl_Filtros.Controls.Add(Me.txt_Nombre)
        Me.pnl_Filtros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Filtros.Location = New System.Drawing.Point(3, 492)
        Me.pnl_Filtros.Name = "pnl_Filtros"
        Me.pnl_Filtros.Size = New System.Drawing.Size(1068, 84)
        Me.pnl_Filtros.TabIndex = 2
        '
        'PictureBoxLoading
        '
        Me.PictureBoxLoading.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxLoading.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxLoading.Image = Global.elraVia.My.Resources.Resources.cargando_001
        Me.PictureBoxLoading.Location = New System.Drawing.Point(882, 17)
        Me.PictureBoxLoading.Name = "PictureBoxLoading"
        Me.PictureBoxLoading.Size = New System.Drawing.Size(68, 54)
        Me.PictureBoxLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxLoading.TabIndex = 719
        Me.PictureBoxLoading.TabStop = False
        Me.PictureBoxLoading.Visible = False
        '
        'btnBuscar
        '
        Me.btnBuscar.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnBuscar.BackColor = System.Drawing.Color.White
        Me.btnBuscar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnBuscar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
        Me.btnBuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBuscar.Location = New System.Drawing.Point(956, 17)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(103, 52)
        Me.btnBuscar.TabIndex = 648
        Me.btnBuscar.Text = "Consultar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBuscar.UseVisualStyleBackColor = False
        '
        'txt_Nombre
        '
        Me.txt_Nombre.Enabled = False
        Me.txt_Nombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Nombre.Location = New System.Drawing.Point(12, 45)
        Me.txt_Nombre.Name = "txt_Nombre"
        Me.txt_Nombre.Size = New System.Drawing.Size(442, 26)
        Me.txt_Nombre.TabIndex = 6
        '
        'splt_Contenedor
        '
        Me.splt_Contenedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.splt_Contenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splt_Contenedor.Location = New System.Drawing.Point(3, 3)
        Me.splt_Contenedor.Name = "splt_Contenedor"
        '
        'splt_Contenedor.Panel1
        '
        Me.splt_Contenedor.Panel1.Controls.Add(Me.pnl_select)
        '
        'splt_Contenedor.Panel2
        '
        Me.splt_Contenedor.Panel2.Controls.Add(Me.pnl_detalle)
        Me.splt_Contenedor.Size = New System.Drawing.Size(1068, 483)
        Me.splt_Contenedor.SplitterDistance = 264
        Me.splt_Contenedor.TabIndex = 1
        '
        'pnl_select
        '
        Me.pnl_select.Controls.Add(Me.dgv_Filtros)
        Me.pnl_select.Controls.Add(Me.pnl_superior1)
        Me.pnl_select.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_select.Location = New System.Drawing.Point(0, 0)
        Me.pnl_select.Name = "pnl_select"
        Me.pnl_select.Size = New System.Drawing.Size(260, 479)
        Me.pnl_select.TabIndex = 1
        '
        'dgv_Filtros
        '
        Me.dgv_Filtros.AllowUserToAddRows = False
        Me.dgv_Filtros.AllowUserToDeleteRows = False
        Me.dgv_Filtros.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv_Filtros.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Filtros.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv_Filtros.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Filtros.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv_Filtros.ColumnHeadersHeight = 29
        Me.dgv_Filtros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Filtros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Filtros.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Filtros.EnableHeadersVisualStyles = False
        Me.dgv_Filtros.GridColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.dgv_Filtros.Location = New System.Drawing.Point(0, 40)
        Me.dgv_Filtros.Name = "dgv_Filtros"
        Me.dgv_Filtros.ReadOnly = True
        Me.dgv_Filtros.RowHeadersVisible = False
        Me.dgv_Filtros.RowHeadersWidth = 51
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial Narrow", 10.8!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.dgv_Filtros.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgv_Filtros.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Filtros.Size = New System.Drawing.Size(260, 439)
        Me.dgv_Filtros.TabIndex = 574
        '
        'pnl_superior1
        '
        Me.pnl_superior1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_superior1.Controls.Add(Me.tlp_botones)
        Me.pnl_superior1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_superior1.Location = New System.Drawing.Point(0, 0)
        Me.pnl_superior1.Name = "pnl_superior1"
        Me.pnl_superior1.Size = New System.Drawing.Size(260, 40)
        Me.pnl_superior1.TabIndex = 1
        '
        'tlp_botones
        '
        Me.tlp_botones.ColumnCount = 3
        Me.tlp_botones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlp_botones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlp_botones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlp_botones.Controls.Add(Me.btn_empelado, 2, 0)
        Me.tlp_botones.Controls.Add(Me.btn_vendedor, 1, 0)
        Me.tlp_botones.Controls.Add(Me.btn_global, 0, 0)
        Me.tlp_botones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp_botones.Location = New System.Drawing.Point(0, 0)
        Me.tlp_botones.Name = "tlp_botones"
        Me.tlp_botones.RowCount = 1
        Me.tlp_botones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp_botones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.tlp_botones.Size = New System.Drawing.Size(256, 36)
        Me.tlp_botones.TabIndex = 0
        '
        'btn_empelado
        '
        Me.btn_empelado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_empelado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_empelado.Location = New System.Drawing.Point(173, 3)
        Me.btn_empelado.Name = "btn_empelado"
        Me.btn_empelado.Size = New System.Drawing.Size(80, 30)
        Me.btn_empelado.TabIndex = 2
        Me.btn_empelado.Text = "ZONAS"
        Me.btn_empelado.UseVisualStyleBackColor = True
        '
        'btn_vendedor
        '
        Me.btn_vendedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_vendedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_vendedor.Location = New System.Drawing.Point(88, 3)
        Me.btn_vendedor.Name = "btn_vendedor"
        Me.btn_vendedor.Size = New System.Drawing.Size(79, 30)
        Me.btn_vendedor.TabIndex = 1
        Me.btn_vendedor.Text = "VENDEDORES"
        Me.btn_vendedor.UseVisualStyleBackColor = True
        '
        'btn_global
        '
        Me.btn_global.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn_global.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_global.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_global.Location = New System.Drawing.Point(3, 3)
        Me.btn_global.Name = "btn_global"
        Me.btn_global.Size = New System.Drawing.Size(79, 30)
        Me.btn_global.TabIndex = 0
        Me.btn_global.Text = "GLOBAL"
        Me.btn_global.UseVisualStyleBackColor = False
        '
        'pnl_detalle
        '
        Me.pnl_detalle.Controls.Add(Me.dgv_detalle)
        Me.pnl_detalle.Controls.Add(Me.pnl_superior2)
        Me.pnl_detalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_detalle.Location = New System.Drawing.Point(0, 0)
        Me.pnl_detalle.Name = "pnl_detalle"
        Me.pnl_detalle.Size = New System.Drawing.Size(796, 479)
        Me.pnl_detalle.TabIndex = 1
        '
        'dgv_detalle
        '
        Me.dgv_detalle.AllowUserToAddRows = False
        Me.dgv_detalle.AllowUserToDeleteRows = False
        Me.dgv_detalle.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgv_detalle.BackgroundColor = System.Drawing.Color.White
        Me.dgv_detalle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgv_detalle.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.IndianRed
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_detalle.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgv_detalle.ColumnHeadersHeight = 29
        Me.dgv_detalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_detalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_detalle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_detalle.EnableHeadersVisualStyles = False
        Me.dgv_detalle.GridColor = System.Drawing.Color.FromArgb(CType(CType(4, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.dgv_detalle.Location = New System.Drawing.Point(0, 40)
        Me.dgv_detalle.Name = "dgv_detalle"
        Me.dgv_detalle.ReadOnly = True
        Me.dgv_detalle.RowHeadersVisible = False
        Me.dgv_detalle.RowHeadersWidth = 51
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial Narrow", 10.8!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgv_detalle.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgv_detalle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv_detalle.Size = New System.Drawing.Size(796, 439)
        Me.dgv_detalle.TabIndex = 575
        '
        'pnl_superior2
        '
        Me.pnl_superior2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_superior2.Controls.Add(Me.nud_Ejercicio)
        Me.pnl_superior2.Controls.Add(Me.lbl_Ejercicio)
        Me.pnl_superior2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_superior2.Location = New System.Drawing.Point(0, 0)
        Me.pnl_superior2.Name = "pnl_superior2"
        Me.pnl_superior2.Size = New System.Drawing.Size(796, 40)
        Me.pnl_superior2.TabIndex = 1
        '
        'nud_Ejercicio
        '
        Me.nud_Ejercicio.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.nud_Ejercicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nud_Ejercicio.Location = New System.Drawing.Point(706, 6)
        Me.nud_Ejercicio.Maximum = New Decimal(New Integer() {9000, 0, 0, 0})
        Me.nud_Ejercicio.Minimum = New Decimal(New Integer() {2025, 0, 0, 0})
        Me.nud_Ejercicio.Name = "nud_Ejercicio"
        Me.nud_Ejercicio.Size = New System.Drawing.Size(75, 24)
        Me.nud_Ejercicio.TabIndex = 3
        Me.nud_Ejercicio.Value = New Decimal(New Integer() {2025, 0, 0, 0})
        '
        'lbl_Ejercicio
        '
        Me.lbl_Ejercicio.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lbl_Ejercicio.AutoSize = True
        Me.lbl_Ejercicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ejercicio.Location = New System.Drawing.Point(621, 10)
        Me.lbl_Ejercicio.Name = "lbl_Ejercicio"
        Me.lbl_Ejercicio.Size = New System.Drawing.Size(79, 16)
        Me.lbl_Ejercicio.TabIndex = 2
        Me.lbl_Ejercicio.Text = "EJERCICIO:"
        '
        'frmCargarProrrateosGts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1074, 579)
        Me.Controls.Add(Me.tlpBase)
        Me.Name = "frmCargarProrrateosGts"
        Me.Text = "frmCargarProrrateosGts"
        Me.tlpBase.ResumeLayout(False)
        Me.pnl_Filtros.ResumeLayout(False)
        Me.pnl_Filtros.PerformLayout()
        CType(Me.PictureBoxLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splt_Contenedor.Panel1.ResumeLayout(False)
        Me.splt_Contenedor.Panel2.ResumeLayout(False)
        CType(Me.splt_Contenedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splt_Contenedor.ResumeLayout(False)
        Me.pnl_select.ResumeLayout(False)
        CType(Me.dgv_Filtros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_superior1.ResumeLayout(False)
        Me.tlp_botones.ResumeLayout(False)
        Me.pnl_detalle.ResumeLayout(False)
        CType(Me.dgv_detalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_superior2.ResumeLayout(False)
        Me.pnl_superior2.PerformLayout()
        CType(Me.nud_Ejercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpBase As TableLayoutPanel
    Friend WithEvents splt_Contenedor As SplitContainer
    Friend WithEvents pnl_select As Panel
    Friend WithEvents pnl_detalle As Panel
    Friend WithEvents pnl_superior1 As Panel
    Friend WithEvents tlp_botones As TableLayoutPanel
    Friend WithEvents btn_empelado As Button
    Friend WithEvents btn_vendedor As Button
    Friend WithEvents btn_global As Button
    Friend WithEvents pnl_superior2 As Panel
    Friend WithEvents nud_Ejercicio As NumericUpDown
    Friend WithEvents lbl_Ejercicio As Label
    Friend WithEvents dgv_Filtros As DataGridView
    Friend WithEvents dgv_detalle As DataGridView
    Friend WithEvents pnl_Filtros As Panel
    Friend WithEvents txt_Nombre As TextBox
    Private WithEvents btnBuscar As Button
    Friend WithEvents PictureBoxLoading As PictureBox
End Class
