<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmXmlDescargaMasiva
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmXmlDescargaMasiva))
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.cmdDescargarXML = New System.Windows.Forms.Button()
        Me.ListaArchivos = New System.Windows.Forms.ListBox()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabDescarga = New System.Windows.Forms.TabPage()
        Me.Navegador = New System.Windows.Forms.WebBrowser()
        Me.PanelEncabezadosNavegador = New System.Windows.Forms.Panel()
        Me.BtnIconoSAT = New System.Windows.Forms.Button()
        Me.BtnNavegar = New System.Windows.Forms.Button()
        Me.CboPagina = New System.Windows.Forms.ComboBox()
        Me.BtnActualiza = New System.Windows.Forms.Button()
        Me.BtnAdelante = New System.Windows.Forms.Button()
        Me.BtnAtras = New System.Windows.Forms.Button()
        Me.PanelParametrosDescarga = New System.Windows.Forms.Panel()
        Me.ChkEmitidos = New System.Windows.Forms.RadioButton()
        Me.ChkRecibidos = New System.Windows.Forms.RadioButton()
        Me.LblAvanceDescarga = New System.Windows.Forms.Label()
        Me.LblContadorRepetidos = New System.Windows.Forms.Label()
        Me.BtnSeleccionaRutaDescargaEmitidos = New System.Windows.Forms.Button()
        Me.TxtDirectorioDescargaSATEmitidos = New System.Windows.Forms.TextBox()
        Me.BtnSeleccionaRutaDescargaRecibidos = New System.Windows.Forms.Button()
        Me.TxtDirectorioDescargaSATRecibidos = New System.Windows.Forms.TextBox()
        Me.LabelEstado = New System.Windows.Forms.Label()
        Me.BarraCargaNavegador = New System.Windows.Forms.ProgressBar()
        Me.BrowseFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.Dialogo = New System.Windows.Forms.OpenFileDialog()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.SSTab.SuspendLayout
        Me.TabDescarga.SuspendLayout
        Me.PanelEncabezadosNavegador.SuspendLayout
        Me.PanelParametrosDescarga.SuspendLayout
        Me.SuspendLayout
        '
        'CmdSalir
        '
        Me.CmdSalir.BackColor = System.Drawing.Color.White
        Me.CmdSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSalir.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.CmdSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSalir.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdSalir.ForeColor = System.Drawing.Color.Black
        Me.CmdSalir.Image = CType(resources.GetObject("CmdSalir.Image"),System.Drawing.Image)
        Me.CmdSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSalir.Location = New System.Drawing.Point(806, 63)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(50, 20)
        Me.CmdSalir.TabIndex = 13
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSalir.UseVisualStyleBackColor = false
        '
        'cmdDescargarXML
        '
        Me.cmdDescargarXML.BackColor = System.Drawing.Color.White
        Me.cmdDescargarXML.BackgroundImage = CType(resources.GetObject("cmdDescargarXML.BackgroundImage"),System.Drawing.Image)
        Me.cmdDescargarXML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDescargarXML.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdDescargarXML.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.cmdDescargarXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDescargarXML.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdDescargarXML.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDescargarXML.Location = New System.Drawing.Point(534, 36)
        Me.cmdDescargarXML.Name = "cmdDescargarXML"
        Me.cmdDescargarXML.Size = New System.Drawing.Size(100, 46)
        Me.cmdDescargarXML.TabIndex = 335
        Me.cmdDescargarXML.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDescargarXML.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDescargarXML.UseVisualStyleBackColor = false
        '
        'ListaArchivos
        '
        Me.ListaArchivos.FormattingEnabled = true
        Me.ListaArchivos.Location = New System.Drawing.Point(309, 53)
        Me.ListaArchivos.Name = "ListaArchivos"
        Me.ListaArchivos.Size = New System.Drawing.Size(223, 17)
        Me.ListaArchivos.TabIndex = 333
        Me.ListaArchivos.Visible = false
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabDescarga)
        Me.SSTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab.Location = New System.Drawing.Point(0, 0)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(874, 393)
        Me.SSTab.TabIndex = 7
        '
        'TabDescarga
        '
        Me.TabDescarga.Controls.Add(Me.Navegador)
        Me.TabDescarga.Controls.Add(Me.PanelEncabezadosNavegador)
        Me.TabDescarga.Controls.Add(Me.PanelParametrosDescarga)
        Me.TabDescarga.Location = New System.Drawing.Point(4, 22)
        Me.TabDescarga.Name = "TabDescarga"
        Me.TabDescarga.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDescarga.Size = New System.Drawing.Size(866, 367)
        Me.TabDescarga.TabIndex = 2
        Me.TabDescarga.Text = "Descarga Masiva XML del SAT"
        Me.TabDescarga.UseVisualStyleBackColor = true
        '
        'Navegador
        '
        Me.Navegador.Dock = System.Windows.Forms.DockStyle.Top
        Me.Navegador.Location = New System.Drawing.Point(3, 35)
        Me.Navegador.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Navegador.Name = "Navegador"
        Me.Navegador.ScriptErrorsSuppressed = true
        Me.Navegador.Size = New System.Drawing.Size(860, 234)
        Me.Navegador.TabIndex = 6
        '
        'PanelEncabezadosNavegador
        '
        Me.PanelEncabezadosNavegador.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelEncabezadosNavegador.Controls.Add(Me.BtnIconoSAT)
        Me.PanelEncabezadosNavegador.Controls.Add(Me.BtnNavegar)
        Me.PanelEncabezadosNavegador.Controls.Add(Me.CboPagina)
        Me.PanelEncabezadosNavegador.Controls.Add(Me.BtnActualiza)
        Me.PanelEncabezadosNavegador.Controls.Add(Me.BtnAdelante)
        Me.PanelEncabezadosNavegador.Controls.Add(Me.BtnAtras)
        Me.PanelEncabezadosNavegador.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEncabezadosNavegador.Location = New System.Drawing.Point(3, 3)
        Me.PanelEncabezadosNavegador.Name = "PanelEncabezadosNavegador"
        Me.PanelEncabezadosNavegador.Size = New System.Drawing.Size(860, 32)
        Me.PanelEncabezadosNavegador.TabIndex = 5
        '
        'BtnIconoSAT
        '
        Me.BtnIconoSAT.BackColor = System.Drawing.Color.White
        Me.BtnIconoSAT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnIconoSAT.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnIconoSAT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.BtnIconoSAT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnIconoSAT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BtnIconoSAT.ForeColor = System.Drawing.Color.Black
        Me.BtnIconoSAT.Image = CType(resources.GetObject("BtnIconoSAT.Image"),System.Drawing.Image)
        Me.BtnIconoSAT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnIconoSAT.Location = New System.Drawing.Point(737, 3)
        Me.BtnIconoSAT.Name = "BtnIconoSAT"
        Me.BtnIconoSAT.Size = New System.Drawing.Size(100, 25)
        Me.BtnIconoSAT.TabIndex = 343
        Me.BtnIconoSAT.Text = "Ir al SAT"
        Me.BtnIconoSAT.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnIconoSAT.UseVisualStyleBackColor = false
        '
        'BtnNavegar
        '
        Me.BtnNavegar.BackColor = System.Drawing.Color.White
        Me.BtnNavegar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnNavegar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.BtnNavegar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNavegar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BtnNavegar.ForeColor = System.Drawing.Color.Black
        Me.BtnNavegar.Image = CType(resources.GetObject("BtnNavegar.Image"),System.Drawing.Image)
        Me.BtnNavegar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNavegar.Location = New System.Drawing.Point(688, 3)
        Me.BtnNavegar.Name = "BtnNavegar"
        Me.BtnNavegar.Size = New System.Drawing.Size(45, 25)
        Me.BtnNavegar.TabIndex = 342
        Me.BtnNavegar.Text = "Ir"
        Me.BtnNavegar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnNavegar.UseVisualStyleBackColor = false
        '
        'CboPagina
        '
        Me.CboPagina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CboPagina.FormattingEnabled = true
        Me.CboPagina.Items.AddRange(New Object() {"https://social.example/pagina-de-producto", "http://www.producto.example/wp/", "http://www.sat.gob.mx/", "https://portalcfdi.facturaelectronica.sat.gob.mx/ConsultaReceptor.aspx"})
        Me.CboPagina.Location = New System.Drawing.Point(116, 6)
        Me.CboPagina.Name = "CboPagina"
        Me.CboPagina.Size = New System.Drawing.Size(567, 21)
        Me.CboPagina.TabIndex = 341
        '
        'BtnActualiza
        '
        Me.BtnActualiza.BackColor = System.Drawing.Color.White
        Me.BtnActualiza.BackgroundImage = CType(resources.GetObject("BtnActualiza.BackgroundImage"),System.Drawing.Image)
        Me.BtnActualiza.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnActualiza.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnActualiza.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.BtnActualiza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnActualiza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BtnActualiza.ForeColor = System.Drawing.Color.Black
        Me.BtnActualiza.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnActualiza.Location = New System.Drawing.Point(70, 2)
        Me.BtnActualiza.Name = "BtnActualiza"
        Me.BtnActualiza.Size = New System.Drawing.Size(40, 25)
        Me.BtnActualiza.TabIndex = 340
        Me.BtnActualiza.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnActualiza.UseVisualStyleBackColor = false
        '
        'BtnAdelante
        '
        Me.BtnAdelante.BackColor = System.Drawing.Color.White
        Me.BtnAdelante.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnAdelante.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.BtnAdelante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdelante.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BtnAdelante.ForeColor = System.Drawing.Color.Black
        Me.BtnAdelante.Image = CType(resources.GetObject("BtnAdelante.Image"),System.Drawing.Image)
        Me.BtnAdelante.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdelante.Location = New System.Drawing.Point(34, 3)
        Me.BtnAdelante.Name = "BtnAdelante"
        Me.BtnAdelante.Size = New System.Drawing.Size(30, 25)
        Me.BtnAdelante.TabIndex = 338
        Me.BtnAdelante.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnAdelante.UseVisualStyleBackColor = false
        '
        'BtnAtras
        '
        Me.BtnAtras.BackColor = System.Drawing.Color.White
        Me.BtnAtras.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnAtras.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.BtnAtras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAtras.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BtnAtras.ForeColor = System.Drawing.Color.Black
        Me.BtnAtras.Image = CType(resources.GetObject("BtnAtras.Image"),System.Drawing.Image)
        Me.BtnAtras.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAtras.Location = New System.Drawing.Point(2, 3)
        Me.BtnAtras.Name = "BtnAtras"
        Me.BtnAtras.Size = New System.Drawing.Size(30, 25)
        Me.BtnAtras.TabIndex = 337
        Me.BtnAtras.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnAtras.UseVisualStyleBackColor = false
        '
        'PanelParametrosDescarga
        '
        Me.PanelParametrosDescarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelParametrosDescarga.Controls.Add(Me.ChkEmitidos)
        Me.PanelParametrosDescarga.Controls.Add(Me.ChkRecibidos)
        Me.PanelParametrosDescarga.Controls.Add(Me.ListaArchivos)
        Me.PanelParametrosDescarga.Controls.Add(Me.LblAvanceDescarga)
        Me.PanelParametrosDescarga.Controls.Add(Me.CmdSalir)
        Me.PanelParametrosDescarga.Controls.Add(Me.LblContadorRepetidos)
        Me.PanelParametrosDescarga.Controls.Add(Me.BtnSeleccionaRutaDescargaEmitidos)
        Me.PanelParametrosDescarga.Controls.Add(Me.TxtDirectorioDescargaSATEmitidos)
        Me.PanelParametrosDescarga.Controls.Add(Me.BtnSeleccionaRutaDescargaRecibidos)
        Me.PanelParametrosDescarga.Controls.Add(Me.TxtDirectorioDescargaSATRecibidos)
        Me.PanelParametrosDescarga.Controls.Add(Me.LabelEstado)
        Me.PanelParametrosDescarga.Controls.Add(Me.BarraCargaNavegador)
        Me.PanelParametrosDescarga.Controls.Add(Me.cmdDescargarXML)
        Me.PanelParametrosDescarga.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelParametrosDescarga.Location = New System.Drawing.Point(3, 274)
        Me.PanelParametrosDescarga.Name = "PanelParametrosDescarga"
        Me.PanelParametrosDescarga.Size = New System.Drawing.Size(860, 90)
        Me.PanelParametrosDescarga.TabIndex = 4
        '
        'ChkEmitidos
        '
        Me.ChkEmitidos.AutoSize = true
        Me.ChkEmitidos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ChkEmitidos.Location = New System.Drawing.Point(3, 66)
        Me.ChkEmitidos.Name = "ChkEmitidos"
        Me.ChkEmitidos.Size = New System.Drawing.Size(203, 17)
        Me.ChkEmitidos.TabIndex = 443
        Me.ChkEmitidos.Text = "Descargar Xml Emitidos del SAT"
        Me.ChkEmitidos.UseVisualStyleBackColor = true
        '
        'ChkRecibidos
        '
        Me.ChkRecibidos.AutoSize = true
        Me.ChkRecibidos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ChkRecibidos.Location = New System.Drawing.Point(4, 40)
        Me.ChkRecibidos.Name = "ChkRecibidos"
        Me.ChkRecibidos.Size = New System.Drawing.Size(209, 17)
        Me.ChkRecibidos.TabIndex = 442
        Me.ChkRecibidos.Text = "Descargar Xml Recibidos del SAT"
        Me.ChkRecibidos.UseVisualStyleBackColor = true
        '
        'LblAvanceDescarga
        '
        Me.LblAvanceDescarga.BackColor = System.Drawing.Color.Transparent
        Me.LblAvanceDescarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAvanceDescarga.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LblAvanceDescarga.Location = New System.Drawing.Point(638, 36)
        Me.LblAvanceDescarga.Name = "LblAvanceDescarga"
        Me.LblAvanceDescarga.Size = New System.Drawing.Size(220, 18)
        Me.LblAvanceDescarga.TabIndex = 339
        Me.LblAvanceDescarga.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblContadorRepetidos
        '
        Me.LblContadorRepetidos.BackColor = System.Drawing.Color.Transparent
        Me.LblContadorRepetidos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblContadorRepetidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LblContadorRepetidos.Location = New System.Drawing.Point(638, 65)
        Me.LblContadorRepetidos.Name = "LblContadorRepetidos"
        Me.LblContadorRepetidos.Size = New System.Drawing.Size(167, 18)
        Me.LblContadorRepetidos.TabIndex = 441
        Me.LblContadorRepetidos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSeleccionaRutaDescargaEmitidos
        '
        Me.BtnSeleccionaRutaDescargaEmitidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.BtnSeleccionaRutaDescargaEmitidos.Enabled = false
        Me.BtnSeleccionaRutaDescargaEmitidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSeleccionaRutaDescargaEmitidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BtnSeleccionaRutaDescargaEmitidos.Image = CType(resources.GetObject("BtnSeleccionaRutaDescargaEmitidos.Image"),System.Drawing.Image)
        Me.BtnSeleccionaRutaDescargaEmitidos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeleccionaRutaDescargaEmitidos.Location = New System.Drawing.Point(214, 62)
        Me.BtnSeleccionaRutaDescargaEmitidos.Name = "BtnSeleccionaRutaDescargaEmitidos"
        Me.BtnSeleccionaRutaDescargaEmitidos.Size = New System.Drawing.Size(90, 24)
        Me.BtnSeleccionaRutaDescargaEmitidos.TabIndex = 439
        Me.BtnSeleccionaRutaDescargaEmitidos.Text = "Guardar En :"
        Me.BtnSeleccionaRutaDescargaEmitidos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeleccionaRutaDescargaEmitidos.UseVisualStyleBackColor = false
        '
        'TxtDirectorioDescargaSATEmitidos
        '
        Me.TxtDirectorioDescargaSATEmitidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.TxtDirectorioDescargaSATEmitidos.Enabled = false
        Me.TxtDirectorioDescargaSATEmitidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtDirectorioDescargaSATEmitidos.Location = New System.Drawing.Point(308, 64)
        Me.TxtDirectorioDescargaSATEmitidos.Name = "TxtDirectorioDescargaSATEmitidos"
        Me.TxtDirectorioDescargaSATEmitidos.Size = New System.Drawing.Size(224, 21)
        Me.TxtDirectorioDescargaSATEmitidos.TabIndex = 440
        '
        'BtnSeleccionaRutaDescargaRecibidos
        '
        Me.BtnSeleccionaRutaDescargaRecibidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.BtnSeleccionaRutaDescargaRecibidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSeleccionaRutaDescargaRecibidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BtnSeleccionaRutaDescargaRecibidos.Image = CType(resources.GetObject("BtnSeleccionaRutaDescargaRecibidos.Image"),System.Drawing.Image)
        Me.BtnSeleccionaRutaDescargaRecibidos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeleccionaRutaDescargaRecibidos.Location = New System.Drawing.Point(214, 36)
        Me.BtnSeleccionaRutaDescargaRecibidos.Name = "BtnSeleccionaRutaDescargaRecibidos"
        Me.BtnSeleccionaRutaDescargaRecibidos.Size = New System.Drawing.Size(90, 24)
        Me.BtnSeleccionaRutaDescargaRecibidos.TabIndex = 436
        Me.BtnSeleccionaRutaDescargaRecibidos.Text = "Guardar En :"
        Me.BtnSeleccionaRutaDescargaRecibidos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeleccionaRutaDescargaRecibidos.UseVisualStyleBackColor = false
        '
        'TxtDirectorioDescargaSATRecibidos
        '
        Me.TxtDirectorioDescargaSATRecibidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.TxtDirectorioDescargaSATRecibidos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxtDirectorioDescargaSATRecibidos.Location = New System.Drawing.Point(308, 38)
        Me.TxtDirectorioDescargaSATRecibidos.Name = "TxtDirectorioDescargaSATRecibidos"
        Me.TxtDirectorioDescargaSATRecibidos.Size = New System.Drawing.Size(224, 21)
        Me.TxtDirectorioDescargaSATRecibidos.TabIndex = 437
        '
        'LabelEstado
        '
        Me.LabelEstado.BackColor = System.Drawing.Color.Transparent
        Me.LabelEstado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelEstado.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelEstado.Location = New System.Drawing.Point(0, 17)
        Me.LabelEstado.Name = "LabelEstado"
        Me.LabelEstado.Size = New System.Drawing.Size(858, 18)
        Me.LabelEstado.TabIndex = 338
        Me.LabelEstado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BarraCargaNavegador
        '
        Me.BarraCargaNavegador.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarraCargaNavegador.Location = New System.Drawing.Point(0, 0)
        Me.BarraCargaNavegador.Name = "BarraCargaNavegador"
        Me.BarraCargaNavegador.Size = New System.Drawing.Size(858, 15)
        Me.BarraCargaNavegador.Step = 1
        Me.BarraCargaNavegador.TabIndex = 337
        '
        'Dialogo
        '
        Me.Dialogo.FileName = "OpenFileDialog1"
        '
        'frmXmlDescargaMasiva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(874, 392)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "frmXmlDescargaMasiva"
        Me.Text = "Descarga Masiva de Archivos Xml de Facturas Electronicas"
        Me.SSTab.ResumeLayout(false)
        Me.TabDescarga.ResumeLayout(false)
        Me.PanelEncabezadosNavegador.ResumeLayout(false)
        Me.PanelParametrosDescarga.ResumeLayout(false)
        Me.PanelParametrosDescarga.PerformLayout
        Me.ResumeLayout(false)

    End Sub
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents BrowseFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Dialogo As System.Windows.Forms.OpenFileDialog
    Private WithEvents cmdDescargarXML As System.Windows.Forms.Button
    Friend WithEvents ListaArchivos As System.Windows.Forms.ListBox
    Friend WithEvents TabDescarga As System.Windows.Forms.TabPage
    Friend WithEvents PanelParametrosDescarga As System.Windows.Forms.Panel
    Friend WithEvents BarraCargaNavegador As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelEstado As System.Windows.Forms.Label
    Friend WithEvents Navegador As System.Windows.Forms.WebBrowser
    Friend WithEvents PanelEncabezadosNavegador As System.Windows.Forms.Panel
    Private WithEvents BtnNavegar As System.Windows.Forms.Button
    Friend WithEvents CboPagina As System.Windows.Forms.ComboBox
    Private WithEvents BtnActualiza As System.Windows.Forms.Button
    Private WithEvents BtnAdelante As System.Windows.Forms.Button
    Private WithEvents BtnAtras As System.Windows.Forms.Button
    Friend WithEvents LblAvanceDescarga As System.Windows.Forms.Label
    Private WithEvents BtnIconoSAT As System.Windows.Forms.Button
    Friend WithEvents BtnSeleccionaRutaDescargaRecibidos As System.Windows.Forms.Button
    Friend WithEvents TxtDirectorioDescargaSATRecibidos As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeleccionaRutaDescargaEmitidos As System.Windows.Forms.Button
    Friend WithEvents TxtDirectorioDescargaSATEmitidos As System.Windows.Forms.TextBox
    Friend WithEvents LblContadorRepetidos As System.Windows.Forms.Label
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents ChkEmitidos As System.Windows.Forms.RadioButton
    Friend WithEvents ChkRecibidos As System.Windows.Forms.RadioButton
End Class
