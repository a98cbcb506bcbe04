<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPolizasPendientes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPolizasPendientes))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.FrameOpciones = New System.Windows.Forms.GroupBox
        Me.Frm_Actualiza = New System.Windows.Forms.GroupBox
        Me.CmdActualiza1 = New System.Windows.Forms.Button
        Me.CmdActualizaTodas = New System.Windows.Forms.Button
        Me.CmdSalir = New System.Windows.Forms.Button
        Me.CmdEliminar = New System.Windows.Forms.Button
        Me.CmdConsultar = New System.Windows.Forms.Button
        Me.cmdNuevo = New System.Windows.Forms.Button
        Me.CmdModificar = New System.Windows.Forms.Button
        Me.CmdReporte = New System.Windows.Forms.Button
        Me.TabConsulta = New System.Windows.Forms.TabPage
        Me.FrameConsultas = New System.Windows.Forms.GroupBox
        Me.LblEstatus = New System.Windows.Forms.Label
        Me.Barra = New System.Windows.Forms.ProgressBar
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button
        Me.CboSerie = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.CboUsuario = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CboSucursalConsulta = New System.Windows.Forms.ComboBox
        Me.CmdRefrescar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Grid = New System.Windows.Forms.DataGridView
        Me.ColActualizar = New System.Windows.Forms.DataGridViewButtonColumn
        Me.ColEmpresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColSerie = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNumero = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColFecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColFechaCap = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColConcepto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColRenglones = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColDebe = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColHaber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColDescuadre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColPoliza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColFum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SsTab = New System.Windows.Forms.TabControl
        Me.FrameOpciones.SuspendLayout()
        Me.Frm_Actualiza.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        Me.FrameConsultas.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SsTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrameOpciones
        '
        Me.FrameOpciones.Controls.Add(Me.Frm_Actualiza)
        Me.FrameOpciones.Controls.Add(Me.CmdSalir)
        Me.FrameOpciones.Controls.Add(Me.CmdEliminar)
        Me.FrameOpciones.Controls.Add(Me.CmdConsultar)
        Me.FrameOpciones.Controls.Add(Me.cmdNuevo)
        Me.FrameOpciones.Controls.Add(Me.CmdModificar)
        Me.FrameOpciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameOpciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameOpciones.Location = New System.Drawing.Point(0, 495)
        Me.FrameOpciones.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameOpciones.Name = "FrameOpciones"
        Me.FrameOpciones.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameOpciones.Size = New System.Drawing.Size(1176, 108)
        Me.FrameOpciones.TabIndex = 5
        Me.FrameOpciones.TabStop = False
        '
        'Frm_Actualiza
        '
        Me.Frm_Actualiza.Controls.Add(Me.CmdActualiza1)
        Me.Frm_Actualiza.Controls.Add(Me.CmdActualizaTodas)
        Me.Frm_Actualiza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frm_Actualiza.Location = New System.Drawing.Point(480, -2)
        Me.Frm_Actualiza.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Frm_Actualiza.Name = "Frm_Actualiza"
        Me.Frm_Actualiza.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Frm_Actualiza.Size = New System.Drawing.Size(308, 103)
        Me.Frm_Actualiza.TabIndex = 11
        Me.Frm_Actualiza.TabStop = False
        Me.Frm_Actualiza.Text = "Actualiza Polizas"
        '
        'CmdActualiza1
        '
        Me.CmdActualiza1.BackColor = System.Drawing.Color.White
        Me.CmdActualiza1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdActualiza1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdActualiza1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdActualiza1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdActualiza1.Image = CType(resources.GetObject("CmdActualiza1.Image"), System.Drawing.Image)
        Me.CmdActualiza1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdActualiza1.Location = New System.Drawing.Point(186, 28)
        Me.CmdActualiza1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdActualiza1.Name = "CmdActualiza1"
        Me.CmdActualiza1.Size = New System.Drawing.Size(112, 68)
        Me.CmdActualiza1.TabIndex = 11
        Me.CmdActualiza1.Text = "Actualiza"
        Me.CmdActualiza1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdActualiza1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdActualiza1.UseVisualStyleBackColor = False
        '
        'CmdActualizaTodas
        '
        Me.CmdActualizaTodas.BackColor = System.Drawing.Color.White
        Me.CmdActualizaTodas.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdActualizaTodas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdActualizaTodas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdActualizaTodas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdActualizaTodas.Image = CType(resources.GetObject("CmdActualizaTodas.Image"), System.Drawing.Image)
        Me.CmdActualizaTodas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdActualizaTodas.Location = New System.Drawing.Point(12, 28)
        Me.CmdActualizaTodas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdActualizaTodas.Name = "CmdActualizaTodas"
        Me.CmdActualizaTodas.Size = New System.Drawing.Size(168, 68)
        Me.CmdActualizaTodas.TabIndex = 10
        Me.CmdActualizaTodas.Text = "Actualizar Todas"
        Me.CmdActualizaTodas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdActualizaTodas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdActualizaTodas.UseVisualStyleBackColor = False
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
        Me.CmdSalir.Location = New System.Drawing.Point(1023, 25)
        Me.CmdSalir.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(135, 69)
        Me.CmdSalir.TabIndex = 10
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'CmdEliminar
        '
        Me.CmdEliminar.BackColor = System.Drawing.Color.White
        Me.CmdEliminar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdEliminar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdEliminar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdEliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdEliminar.Image = CType(resources.GetObject("CmdEliminar.Image"), System.Drawing.Image)
        Me.CmdEliminar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdEliminar.Location = New System.Drawing.Point(360, 25)
        Me.CmdEliminar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdEliminar.Name = "CmdEliminar"
        Me.CmdEliminar.Size = New System.Drawing.Size(112, 69)
        Me.CmdEliminar.TabIndex = 4
        Me.CmdEliminar.Text = "&Eliminar"
        Me.CmdEliminar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdEliminar.UseVisualStyleBackColor = False
        '
        'CmdConsultar
        '
        Me.CmdConsultar.BackColor = System.Drawing.Color.White
        Me.CmdConsultar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdConsultar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdConsultar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdConsultar.Image = CType(resources.GetObject("CmdConsultar.Image"), System.Drawing.Image)
        Me.CmdConsultar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdConsultar.Location = New System.Drawing.Point(244, 25)
        Me.CmdConsultar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdConsultar.Name = "CmdConsultar"
        Me.CmdConsultar.Size = New System.Drawing.Size(112, 69)
        Me.CmdConsultar.TabIndex = 3
        Me.CmdConsultar.Text = "&Consultar"
        Me.CmdConsultar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdConsultar.UseVisualStyleBackColor = False
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.White
        Me.cmdNuevo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdNuevo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNuevo.Image = CType(resources.GetObject("cmdNuevo.Image"), System.Drawing.Image)
        Me.cmdNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNuevo.Location = New System.Drawing.Point(14, 25)
        Me.cmdNuevo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(112, 69)
        Me.cmdNuevo.TabIndex = 1
        Me.cmdNuevo.Text = "&Nuevo"
        Me.cmdNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'CmdModificar
        '
        Me.CmdModificar.BackColor = System.Drawing.Color.White
        Me.CmdModificar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdModificar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdModificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdModificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdModificar.Image = CType(resources.GetObject("CmdModificar.Image"), System.Drawing.Image)
        Me.CmdModificar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdModificar.Location = New System.Drawing.Point(129, 25)
        Me.CmdModificar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdModificar.Name = "CmdModificar"
        Me.CmdModificar.Size = New System.Drawing.Size(112, 69)
        Me.CmdModificar.TabIndex = 2
        Me.CmdModificar.Text = "&Modificar"
        Me.CmdModificar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdModificar.UseVisualStyleBackColor = False
        '
        'CmdReporte
        '
        Me.CmdReporte.BackColor = System.Drawing.Color.White
        Me.CmdReporte.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdReporte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdReporte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdReporte.Image = CType(resources.GetObject("CmdReporte.Image"), System.Drawing.Image)
        Me.CmdReporte.Location = New System.Drawing.Point(780, 60)
        Me.CmdReporte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdReporte.Name = "CmdReporte"
        Me.CmdReporte.Size = New System.Drawing.Size(225, 69)
        Me.CmdReporte.TabIndex = 20
        Me.CmdReporte.Text = "Reporte Polizas Pendientes"
        Me.CmdReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdReporte.UseVisualStyleBackColor = False
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.FrameConsultas)
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 29)
        Me.TabConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabConsulta.Size = New System.Drawing.Size(1168, 461)
        Me.TabConsulta.TabIndex = 0
        Me.TabConsulta.Text = "Consulta de Informacion"
        Me.TabConsulta.UseVisualStyleBackColor = True
        '
        'FrameConsultas
        '
        Me.FrameConsultas.Controls.Add(Me.CmdReporte)
        Me.FrameConsultas.Controls.Add(Me.LblEstatus)
        Me.FrameConsultas.Controls.Add(Me.Barra)
        Me.FrameConsultas.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameConsultas.Controls.Add(Me.CboSerie)
        Me.FrameConsultas.Controls.Add(Me.Label5)
        Me.FrameConsultas.Controls.Add(Me.CboUsuario)
        Me.FrameConsultas.Controls.Add(Me.Label3)
        Me.FrameConsultas.Controls.Add(Me.CboSucursalConsulta)
        Me.FrameConsultas.Controls.Add(Me.CmdRefrescar)
        Me.FrameConsultas.Controls.Add(Me.Label1)
        Me.FrameConsultas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameConsultas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameConsultas.Location = New System.Drawing.Point(4, 318)
        Me.FrameConsultas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameConsultas.Name = "FrameConsultas"
        Me.FrameConsultas.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameConsultas.Size = New System.Drawing.Size(1160, 138)
        Me.FrameConsultas.TabIndex = 230
        Me.FrameConsultas.TabStop = False
        '
        'LblEstatus
        '
        Me.LblEstatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblEstatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEstatus.Location = New System.Drawing.Point(780, 20)
        Me.LblEstatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblEstatus.Name = "LblEstatus"
        Me.LblEstatus.Size = New System.Drawing.Size(368, 32)
        Me.LblEstatus.TabIndex = 277
        Me.LblEstatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Barra
        '
        Me.Barra.Location = New System.Drawing.Point(9, 18)
        Me.Barra.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Barra.Maximum = 1
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(759, 32)
        Me.Barra.Step = 1
        Me.Barra.TabIndex = 276
        '
        'BtnExporta_a_Excel
        '
        Me.BtnExporta_a_Excel.BackColor = System.Drawing.Color.White
        Me.BtnExporta_a_Excel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnExporta_a_Excel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnExporta_a_Excel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnExporta_a_Excel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExporta_a_Excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExporta_a_Excel.Image = CType(resources.GetObject("BtnExporta_a_Excel.Image"), System.Drawing.Image)
        Me.BtnExporta_a_Excel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(1012, 60)
        Me.BtnExporta_a_Excel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(135, 69)
        Me.BtnExporta_a_Excel.TabIndex = 262
        Me.BtnExporta_a_Excel.Text = "Exportar Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'CboSerie
        '
        Me.CboSerie.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CboSerie.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CboSerie.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSerie.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSerie.FormattingEnabled = True
        Me.CboSerie.Items.AddRange(New Object() {"TODOS"})
        Me.CboSerie.Location = New System.Drawing.Point(118, 98)
        Me.CboSerie.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboSerie.Name = "CboSerie"
        Me.CboSerie.Size = New System.Drawing.Size(103, 29)
        Me.CboSerie.TabIndex = 260
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(356, 66)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 21)
        Me.Label5.TabIndex = 259
        Me.Label5.Text = "Usuario         :"
        '
        'CboUsuario
        '
        Me.CboUsuario.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CboUsuario.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CboUsuario.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboUsuario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboUsuario.FormattingEnabled = True
        Me.CboUsuario.Location = New System.Drawing.Point(482, 60)
        Me.CboUsuario.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboUsuario.Name = "CboUsuario"
        Me.CboUsuario.Size = New System.Drawing.Size(166, 29)
        Me.CboUsuario.TabIndex = 256
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 65)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 21)
        Me.Label3.TabIndex = 258
        Me.Label3.Text = "Sucursal       :"
        Me.Label3.Visible = False
        '
        'CboSucursalConsulta
        '
        Me.CboSucursalConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSucursalConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSucursalConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursalConsulta.FormattingEnabled = True
        Me.CboSucursalConsulta.Location = New System.Drawing.Point(118, 60)
        Me.CboSucursalConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboSucursalConsulta.Name = "CboSucursalConsulta"
        Me.CboSucursalConsulta.Size = New System.Drawing.Size(226, 29)
        Me.CboSucursalConsulta.TabIndex = 255
        Me.CboSucursalConsulta.Visible = False
        '
        'CmdRefrescar
        '
        Me.CmdRefrescar.BackColor = System.Drawing.Color.White
        Me.CmdRefrescar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdRefrescar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdRefrescar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdRefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRefrescar.Image = CType(resources.GetObject("CmdRefrescar.Image"), System.Drawing.Image)
        Me.CmdRefrescar.Location = New System.Drawing.Point(656, 60)
        Me.CmdRefrescar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdRefrescar.Name = "CmdRefrescar"
        Me.CmdRefrescar.Size = New System.Drawing.Size(112, 69)
        Me.CmdRefrescar.TabIndex = 18
        Me.CmdRefrescar.Text = "Refrescar"
        Me.CmdRefrescar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdRefrescar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 103)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 21)
        Me.Label1.TabIndex = 261
        Me.Label1.Text = "Serie             :"
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColActualizar, Me.ColEmpresa, Me.ColSerie, Me.ColNumero, Me.ColFecha, Me.ColFechaCap, Me.ColEstatus, Me.ColConcepto, Me.ColRenglones, Me.ColDebe, Me.ColHaber, Me.ColDescuadre, Me.ColPoliza, Me.ColUsuario, Me.ColFum})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(4, 5)
        Me.Grid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Grid.Name = "Grid"
        Me.Grid.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(1160, 303)
        Me.Grid.TabIndex = 229
        '
        'ColActualizar
        '
        Me.ColActualizar.Frozen = True
        Me.ColActualizar.HeaderText = "Actualiza"
        Me.ColActualizar.Name = "ColActualizar"
        Me.ColActualizar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColActualizar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColActualizar.Width = 75
        '
        'ColEmpresa
        '
        Me.ColEmpresa.Frozen = True
        Me.ColEmpresa.HeaderText = "Empresa"
        Me.ColEmpresa.Name = "ColEmpresa"
        Me.ColEmpresa.Width = 85
        '
        'ColSerie
        '
        Me.ColSerie.Frozen = True
        Me.ColSerie.HeaderText = "Serie"
        Me.ColSerie.Name = "ColSerie"
        Me.ColSerie.Width = 45
        '
        'ColNumero
        '
        Me.ColNumero.Frozen = True
        Me.ColNumero.HeaderText = "Numero"
        Me.ColNumero.Name = "ColNumero"
        Me.ColNumero.Width = 50
        '
        'ColFecha
        '
        Me.ColFecha.HeaderText = "Fecha"
        Me.ColFecha.Name = "ColFecha"
        Me.ColFecha.Width = 75
        '
        'ColFechaCap
        '
        Me.ColFechaCap.HeaderText = "FechaCap"
        Me.ColFechaCap.Name = "ColFechaCap"
        Me.ColFechaCap.Width = 75
        '
        'ColEstatus
        '
        Me.ColEstatus.HeaderText = "Estatus"
        Me.ColEstatus.Name = "ColEstatus"
        Me.ColEstatus.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColEstatus.Width = 85
        '
        'ColConcepto
        '
        Me.ColConcepto.HeaderText = "Concepto"
        Me.ColConcepto.Name = "ColConcepto"
        Me.ColConcepto.Width = 195
        '
        'ColRenglones
        '
        Me.ColRenglones.HeaderText = "Ren"
        Me.ColRenglones.Name = "ColRenglones"
        Me.ColRenglones.Width = 35
        '
        'ColDebe
        '
        Me.ColDebe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDebe.HeaderText = "Debe"
        Me.ColDebe.MinimumWidth = 75
        Me.ColDebe.Name = "ColDebe"
        Me.ColDebe.Width = 84
        '
        'ColHaber
        '
        Me.ColHaber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColHaber.HeaderText = "Haber"
        Me.ColHaber.MinimumWidth = 75
        Me.ColHaber.Name = "ColHaber"
        Me.ColHaber.Width = 89
        '
        'ColDescuadre
        '
        Me.ColDescuadre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDescuadre.HeaderText = "Descuadre"
        Me.ColDescuadre.Name = "ColDescuadre"
        Me.ColDescuadre.Width = 123
        '
        'ColPoliza
        '
        Me.ColPoliza.HeaderText = "Poliza"
        Me.ColPoliza.Name = "ColPoliza"
        Me.ColPoliza.Width = 145
        '
        'ColUsuario
        '
        Me.ColUsuario.HeaderText = "Usuario"
        Me.ColUsuario.Name = "ColUsuario"
        Me.ColUsuario.Width = 80
        '
        'ColFum
        '
        Me.ColFum.HeaderText = "Fum"
        Me.ColFum.Name = "ColFum"
        Me.ColFum.Width = 120
        '
        'SsTab
        '
        Me.SsTab.Controls.Add(Me.TabConsulta)
        Me.SsTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SsTab.Location = New System.Drawing.Point(0, 0)
        Me.SsTab.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SsTab.Name = "SsTab"
        Me.SsTab.SelectedIndex = 0
        Me.SsTab.Size = New System.Drawing.Size(1176, 494)
        Me.SsTab.TabIndex = 228
        '
        'frmPolizasPendientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1176, 603)
        Me.Controls.Add(Me.SsTab)
        Me.Controls.Add(Me.FrameOpciones)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmPolizasPendientes"
        Me.Text = "Polizas Pendientes"
        Me.FrameOpciones.ResumeLayout(False)
        Me.Frm_Actualiza.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        Me.FrameConsultas.ResumeLayout(False)
        Me.FrameConsultas.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SsTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameOpciones As System.Windows.Forms.GroupBox
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents CmdEliminar As System.Windows.Forms.Button
    Private WithEvents CmdConsultar As System.Windows.Forms.Button
    Private WithEvents cmdNuevo As System.Windows.Forms.Button
    Private WithEvents CmdModificar As System.Windows.Forms.Button
    Friend WithEvents Frm_Actualiza As System.Windows.Forms.GroupBox
    Private WithEvents CmdActualiza1 As System.Windows.Forms.Button
    Private WithEvents CmdActualizaTodas As System.Windows.Forms.Button
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents SsTab As System.Windows.Forms.TabControl
    Friend WithEvents FrameConsultas As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CboSerie As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CboUsuario As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CboSucursalConsulta As System.Windows.Forms.ComboBox
    Private WithEvents CmdRefrescar As System.Windows.Forms.Button
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents LblEstatus As System.Windows.Forms.Label
    Private WithEvents CmdReporte As System.Windows.Forms.Button
    Friend WithEvents ColActualizar As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColEmpresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSerie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFechaCap As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEstatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRenglones As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHaber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDescuadre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPoliza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFum As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
