<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBalanzaCom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBalanzaCom))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FrameAcciones = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkIncluirSucursal = New System.Windows.Forms.CheckBox()
        Me.CboTipoBalanza = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ChkOcultarCodigoSAT = New System.Windows.Forms.CheckBox()
        Me.CboNivelConsulta = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CboSucursal = New System.Windows.Forms.ComboBox()
        Me.BtnBuscarRutaDestino = New System.Windows.Forms.Button()
        Me.TxtRutaDestino = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRfc = New System.Windows.Forms.TextBox()
        Me.BtnBalanzaAlSat = New System.Windows.Forms.Button()
        Me.BtnExporta_a_Excel = New System.Windows.Forms.Button()
        Me.CmdDetCuentas = New System.Windows.Forms.Button()
        Me.Cmd_DetSaldos = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CboMesConsulta = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CboEjercicioConsulta = New System.Windows.Forms.ComboBox()
        Me.BtnBuscaCuenta2 = New System.Windows.Forms.Button()
        Me.TxtCuentaFinal = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuentaFinal = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.BtnBuscaCuenta1 = New System.Windows.Forms.Button()
        Me.TxtCuentaInicial = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuentaInicial = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Chk_SaldoCero = New System.Windows.Forms.CheckBox()
        Me.BtnReporte = New System.Windows.Forms.Button()
        Me.cmdRefrescar = New System.Windows.Forms.Button()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabConsulta = New System.Windows.Forms.TabPage()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.ColDetalleSaldos = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColDetalleCuentas = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreCuentaCtb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCodigoSAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombreSAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDebeDelMes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHaberDelMes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovimientoNeto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoDeudor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSaldoAcreedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAfectable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BrowseFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.chkPolizaCierre = New System.Windows.Forms.CheckBox()
        Me.FrameAcciones.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.TabConsulta.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameAcciones
        '
        Me.FrameAcciones.Controls.Add(Me.chkPolizaCierre)
        Me.FrameAcciones.Controls.Add(Me.Label5)
        Me.FrameAcciones.Controls.Add(Me.ChkIncluirSucursal)
        Me.FrameAcciones.Controls.Add(Me.CboTipoBalanza)
        Me.FrameAcciones.Controls.Add(Me.Label6)
        Me.FrameAcciones.Controls.Add(Me.ChkOcultarCodigoSAT)
        Me.FrameAcciones.Controls.Add(Me.CboNivelConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label4)
        Me.FrameAcciones.Controls.Add(Me.CboSucursal)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscarRutaDestino)
        Me.FrameAcciones.Controls.Add(Me.TxtRutaDestino)
        Me.FrameAcciones.Controls.Add(Me.Label3)
        Me.FrameAcciones.Controls.Add(Me.txtRfc)
        Me.FrameAcciones.Controls.Add(Me.BtnBalanzaAlSat)
        Me.FrameAcciones.Controls.Add(Me.BtnExporta_a_Excel)
        Me.FrameAcciones.Controls.Add(Me.CmdDetCuentas)
        Me.FrameAcciones.Controls.Add(Me.Cmd_DetSaldos)
        Me.FrameAcciones.Controls.Add(Me.Label2)
        Me.FrameAcciones.Controls.Add(Me.CboMesConsulta)
        Me.FrameAcciones.Controls.Add(Me.Label1)
        Me.FrameAcciones.Controls.Add(Me.CboEjercicioConsulta)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaCuenta2)
        Me.FrameAcciones.Controls.Add(Me.TxtCuentaFinal)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreCuentaFinal)
        Me.FrameAcciones.Controls.Add(Me.Label34)
        Me.FrameAcciones.Controls.Add(Me.BtnBuscaCuenta1)
        Me.FrameAcciones.Controls.Add(Me.TxtCuentaInicial)
        Me.FrameAcciones.Controls.Add(Me.TxtNombreCuentaInicial)
        Me.FrameAcciones.Controls.Add(Me.Label26)
        Me.FrameAcciones.Controls.Add(Me.Chk_SaldoCero)
        Me.FrameAcciones.Controls.Add(Me.BtnReporte)
        Me.FrameAcciones.Controls.Add(Me.cmdRefrescar)
        Me.FrameAcciones.Controls.Add(Me.CmdSalir)
        Me.FrameAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameAcciones.Location = New System.Drawing.Point(0, 353)
        Me.FrameAcciones.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameAcciones.Name = "FrameAcciones"
        Me.FrameAcciones.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FrameAcciones.Size = New System.Drawing.Size(1176, 289)
        Me.FrameAcciones.TabIndex = 2
        Me.FrameAcciones.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(474, 179)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 21)
        Me.Label5.TabIndex = 452
        Me.Label5.Text = "Nivel        :"
        '
        'ChkIncluirSucursal
        '
        Me.ChkIncluirSucursal.AutoSize = True
        Me.ChkIncluirSucursal.Location = New System.Drawing.Point(13, 12)
        Me.ChkIncluirSucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkIncluirSucursal.Name = "ChkIncluirSucursal"
        Me.ChkIncluirSucursal.Size = New System.Drawing.Size(233, 24)
        Me.ChkIncluirSucursal.TabIndex = 3
        Me.ChkIncluirSucursal.Text = "Incluir Detalle Por Sucursal :"
        Me.ChkIncluirSucursal.UseVisualStyleBackColor = True
        '
        'CboTipoBalanza
        '
        Me.CboTipoBalanza.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboTipoBalanza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTipoBalanza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboTipoBalanza.FormattingEnabled = True
        Me.CboTipoBalanza.Items.AddRange(New Object() {"NORMAL", "COMPLEMENTARIA"})
        Me.CboTipoBalanza.Location = New System.Drawing.Point(909, 61)
        Me.CboTipoBalanza.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboTipoBalanza.Name = "CboTipoBalanza"
        Me.CboTipoBalanza.Size = New System.Drawing.Size(257, 29)
        Me.CboTipoBalanza.TabIndex = 22
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(914, 32)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(217, 21)
        Me.Label6.TabIndex = 451
        Me.Label6.Text = "Tipo de Balanza a Generar :"
        '
        'ChkOcultarCodigoSAT
        '
        Me.ChkOcultarCodigoSAT.AutoSize = True
        Me.ChkOcultarCodigoSAT.Location = New System.Drawing.Point(12, 42)
        Me.ChkOcultarCodigoSAT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkOcultarCodigoSAT.Name = "ChkOcultarCodigoSAT"
        Me.ChkOcultarCodigoSAT.Size = New System.Drawing.Size(389, 24)
        Me.ChkOcultarCodigoSAT.TabIndex = 13
        Me.ChkOcultarCodigoSAT.Text = "Mostrar El Codigo Agrupador de Cuentas Del SAT"
        Me.ChkOcultarCodigoSAT.UseVisualStyleBackColor = True
        '
        'CboNivelConsulta
        '
        Me.CboNivelConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboNivelConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboNivelConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboNivelConsulta.FormattingEnabled = True
        Me.CboNivelConsulta.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.CboNivelConsulta.Location = New System.Drawing.Point(567, 174)
        Me.CboNivelConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboNivelConsulta.Name = "CboNivelConsulta"
        Me.CboNivelConsulta.Size = New System.Drawing.Size(76, 29)
        Me.CboNivelConsulta.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(472, 142)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(190, 21)
        Me.Label4.TabIndex = 449
        Me.Label4.Text = "Detallar Balanza Comp :"
        '
        'CboSucursal
        '
        Me.CboSucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSucursal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSucursal.FormattingEnabled = True
        Me.CboSucursal.Location = New System.Drawing.Point(201, 100)
        Me.CboSucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboSucursal.Name = "CboSucursal"
        Me.CboSucursal.Size = New System.Drawing.Size(260, 29)
        Me.CboSucursal.TabIndex = 4
        '
        'BtnBuscarRutaDestino
        '
        Me.BtnBuscarRutaDestino.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnBuscarRutaDestino.Image = CType(resources.GetObject("BtnBuscarRutaDestino.Image"), System.Drawing.Image)
        Me.BtnBuscarRutaDestino.Location = New System.Drawing.Point(471, 99)
        Me.BtnBuscarRutaDestino.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnBuscarRutaDestino.Name = "BtnBuscarRutaDestino"
        Me.BtnBuscarRutaDestino.Size = New System.Drawing.Size(435, 35)
        Me.BtnBuscarRutaDestino.TabIndex = 14
        Me.BtnBuscarRutaDestino.Text = "Guardar Xml de la Balanza Generada En :"
        Me.BtnBuscarRutaDestino.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnBuscarRutaDestino.UseVisualStyleBackColor = True
        '
        'TxtRutaDestino
        '
        Me.TxtRutaDestino.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtRutaDestino.Location = New System.Drawing.Point(909, 101)
        Me.TxtRutaDestino.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtRutaDestino.Name = "TxtRutaDestino"
        Me.TxtRutaDestino.Size = New System.Drawing.Size(257, 26)
        Me.TxtRutaDestino.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 142)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(192, 21)
        Me.Label3.TabIndex = 312
        Me.Label3.Text = "RFC de la Empresa       :"
        '
        'txtRfc
        '
        Me.txtRfc.BackColor = System.Drawing.Color.White
        Me.txtRfc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRfc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRfc.Location = New System.Drawing.Point(201, 138)
        Me.txtRfc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtRfc.MaxLength = 13
        Me.txtRfc.Name = "txtRfc"
        Me.txtRfc.ReadOnly = True
        Me.txtRfc.Size = New System.Drawing.Size(260, 27)
        Me.txtRfc.TabIndex = 5
        Me.txtRfc.TabStop = False
        Me.txtRfc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnBalanzaAlSat
        '
        Me.BtnBalanzaAlSat.BackColor = System.Drawing.Color.White
        Me.BtnBalanzaAlSat.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnBalanzaAlSat.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnBalanzaAlSat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBalanzaAlSat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBalanzaAlSat.Image = CType(resources.GetObject("BtnBalanzaAlSat.Image"), System.Drawing.Image)
        Me.BtnBalanzaAlSat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBalanzaAlSat.Location = New System.Drawing.Point(909, 138)
        Me.BtnBalanzaAlSat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnBalanzaAlSat.Name = "BtnBalanzaAlSat"
        Me.BtnBalanzaAlSat.Size = New System.Drawing.Size(258, 69)
        Me.BtnBalanzaAlSat.TabIndex = 24
        Me.BtnBalanzaAlSat.Text = "Generar Balanza"
        Me.BtnBalanzaAlSat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBalanzaAlSat.UseVisualStyleBackColor = False
        '
        'BtnExporta_a_Excel
        '
        Me.BtnExporta_a_Excel.BackColor = System.Drawing.Color.White
        Me.BtnExporta_a_Excel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnExporta_a_Excel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnExporta_a_Excel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnExporta_a_Excel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExporta_a_Excel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExporta_a_Excel.Image = CType(resources.GetObject("BtnExporta_a_Excel.Image"), System.Drawing.Image)
        Me.BtnExporta_a_Excel.Location = New System.Drawing.Point(909, 209)
        Me.BtnExporta_a_Excel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnExporta_a_Excel.Name = "BtnExporta_a_Excel"
        Me.BtnExporta_a_Excel.Size = New System.Drawing.Size(127, 69)
        Me.BtnExporta_a_Excel.TabIndex = 25
        Me.BtnExporta_a_Excel.Text = "Exportar Excel"
        Me.BtnExporta_a_Excel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExporta_a_Excel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExporta_a_Excel.UseVisualStyleBackColor = False
        '
        'CmdDetCuentas
        '
        Me.CmdDetCuentas.BackColor = System.Drawing.Color.White
        Me.CmdDetCuentas.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdDetCuentas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdDetCuentas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDetCuentas.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDetCuentas.Image = CType(resources.GetObject("CmdDetCuentas.Image"), System.Drawing.Image)
        Me.CmdDetCuentas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdDetCuentas.Location = New System.Drawing.Point(778, 138)
        Me.CmdDetCuentas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdDetCuentas.Name = "CmdDetCuentas"
        Me.CmdDetCuentas.Size = New System.Drawing.Size(127, 69)
        Me.CmdDetCuentas.TabIndex = 19
        Me.CmdDetCuentas.Text = "&Det Movtos"
        Me.CmdDetCuentas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdDetCuentas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdDetCuentas.UseVisualStyleBackColor = False
        '
        'Cmd_DetSaldos
        '
        Me.Cmd_DetSaldos.BackColor = System.Drawing.Color.White
        Me.Cmd_DetSaldos.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cmd_DetSaldos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cmd_DetSaldos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_DetSaldos.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_DetSaldos.Image = CType(resources.GetObject("Cmd_DetSaldos.Image"), System.Drawing.Image)
        Me.Cmd_DetSaldos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cmd_DetSaldos.Location = New System.Drawing.Point(656, 138)
        Me.Cmd_DetSaldos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Cmd_DetSaldos.Name = "Cmd_DetSaldos"
        Me.Cmd_DetSaldos.Size = New System.Drawing.Size(120, 69)
        Me.Cmd_DetSaldos.TabIndex = 18
        Me.Cmd_DetSaldos.Text = "&Det Saldos"
        Me.Cmd_DetSaldos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Cmd_DetSaldos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Cmd_DetSaldos.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(570, 214)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 21)
        Me.Label2.TabIndex = 309
        Me.Label2.Text = "Periodo :"
        '
        'CboMesConsulta
        '
        Me.CboMesConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboMesConsulta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMesConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMesConsulta.FormattingEnabled = True
        Me.CboMesConsulta.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.CboMesConsulta.Location = New System.Drawing.Point(567, 245)
        Me.CboMesConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboMesConsulta.Name = "CboMesConsulta"
        Me.CboMesConsulta.Size = New System.Drawing.Size(76, 29)
        Me.CboMesConsulta.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(472, 214)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 21)
        Me.Label1.TabIndex = 308
        Me.Label1.Text = "Ejercicio   :"
        '
        'CboEjercicioConsulta
        '
        Me.CboEjercicioConsulta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEjercicioConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEjercicioConsulta.FormattingEnabled = True
        Me.CboEjercicioConsulta.Location = New System.Drawing.Point(471, 245)
        Me.CboEjercicioConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboEjercicioConsulta.MaxLength = 4
        Me.CboEjercicioConsulta.Name = "CboEjercicioConsulta"
        Me.CboEjercicioConsulta.Size = New System.Drawing.Size(88, 29)
        Me.CboEjercicioConsulta.TabIndex = 16
        '
        'BtnBuscaCuenta2
        '
        Me.BtnBuscaCuenta2.Image = CType(resources.GetObject("BtnBuscaCuenta2.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta2.Location = New System.Drawing.Point(165, 242)
        Me.BtnBuscaCuenta2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnBuscaCuenta2.Name = "BtnBuscaCuenta2"
        Me.BtnBuscaCuenta2.Size = New System.Drawing.Size(32, 35)
        Me.BtnBuscaCuenta2.TabIndex = 11
        Me.BtnBuscaCuenta2.UseVisualStyleBackColor = True
        '
        'TxtCuentaFinal
        '
        Me.TxtCuentaFinal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaFinal.Location = New System.Drawing.Point(12, 245)
        Me.TxtCuentaFinal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCuentaFinal.Name = "TxtCuentaFinal"
        Me.TxtCuentaFinal.Size = New System.Drawing.Size(148, 27)
        Me.TxtCuentaFinal.TabIndex = 10
        '
        'TxtNombreCuentaFinal
        '
        Me.TxtNombreCuentaFinal.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuentaFinal.Enabled = False
        Me.TxtNombreCuentaFinal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuentaFinal.Location = New System.Drawing.Point(201, 245)
        Me.TxtNombreCuentaFinal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtNombreCuentaFinal.Name = "TxtNombreCuentaFinal"
        Me.TxtNombreCuentaFinal.Size = New System.Drawing.Size(260, 27)
        Me.TxtNombreCuentaFinal.TabIndex = 12
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(12, 181)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(186, 21)
        Me.Label34.TabIndex = 295
        Me.Label34.Text = "Rango de Cuentas       :"
        '
        'BtnBuscaCuenta1
        '
        Me.BtnBuscaCuenta1.Image = CType(resources.GetObject("BtnBuscaCuenta1.Image"), System.Drawing.Image)
        Me.BtnBuscaCuenta1.Location = New System.Drawing.Point(165, 208)
        Me.BtnBuscaCuenta1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnBuscaCuenta1.Name = "BtnBuscaCuenta1"
        Me.BtnBuscaCuenta1.Size = New System.Drawing.Size(32, 35)
        Me.BtnBuscaCuenta1.TabIndex = 8
        Me.BtnBuscaCuenta1.UseVisualStyleBackColor = True
        '
        'TxtCuentaInicial
        '
        Me.TxtCuentaInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuentaInicial.Location = New System.Drawing.Point(12, 209)
        Me.TxtCuentaInicial.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCuentaInicial.Name = "TxtCuentaInicial"
        Me.TxtCuentaInicial.Size = New System.Drawing.Size(148, 27)
        Me.TxtCuentaInicial.TabIndex = 7
        '
        'TxtNombreCuentaInicial
        '
        Me.TxtNombreCuentaInicial.BackColor = System.Drawing.Color.White
        Me.TxtNombreCuentaInicial.Enabled = False
        Me.TxtNombreCuentaInicial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombreCuentaInicial.Location = New System.Drawing.Point(201, 209)
        Me.TxtNombreCuentaInicial.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtNombreCuentaInicial.Name = "TxtNombreCuentaInicial"
        Me.TxtNombreCuentaInicial.Size = New System.Drawing.Size(260, 27)
        Me.TxtNombreCuentaInicial.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(10, 106)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(191, 21)
        Me.Label26.TabIndex = 270
        Me.Label26.Text = "Detallar Por Sucursal    :"
        '
        'Chk_SaldoCero
        '
        Me.Chk_SaldoCero.AutoSize = True
        Me.Chk_SaldoCero.Location = New System.Drawing.Point(201, 180)
        Me.Chk_SaldoCero.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Chk_SaldoCero.Name = "Chk_SaldoCero"
        Me.Chk_SaldoCero.Size = New System.Drawing.Size(232, 24)
        Me.Chk_SaldoCero.TabIndex = 6
        Me.Chk_SaldoCero.Text = "Incluir Cuentas Con Saldo 0"
        Me.Chk_SaldoCero.UseVisualStyleBackColor = True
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
        Me.BtnReporte.Location = New System.Drawing.Point(778, 209)
        Me.BtnReporte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnReporte.Name = "BtnReporte"
        Me.BtnReporte.Size = New System.Drawing.Size(127, 69)
        Me.BtnReporte.TabIndex = 21
        Me.BtnReporte.Text = "&Reporte"
        Me.BtnReporte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnReporte.UseVisualStyleBackColor = False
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
        Me.cmdRefrescar.Location = New System.Drawing.Point(656, 209)
        Me.cmdRefrescar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdRefrescar.Name = "cmdRefrescar"
        Me.cmdRefrescar.Size = New System.Drawing.Size(120, 69)
        Me.cmdRefrescar.TabIndex = 20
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
        Me.CmdSalir.Location = New System.Drawing.Point(1040, 209)
        Me.CmdSalir.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(127, 69)
        Me.CmdSalir.TabIndex = 26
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
        Me.SSTab.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(1176, 314)
        Me.SSTab.TabIndex = 0
        '
        'TabConsulta
        '
        Me.TabConsulta.Controls.Add(Me.Grid)
        Me.TabConsulta.Location = New System.Drawing.Point(4, 29)
        Me.TabConsulta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabConsulta.Name = "TabConsulta"
        Me.TabConsulta.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabConsulta.Size = New System.Drawing.Size(1168, 281)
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColDetalleSaldos, Me.ColDetalleCuentas, Me.ColCuentaCtb, Me.ColSucursal, Me.ColNombreCuentaCtb, Me.ColCodigoSAT, Me.ColNombreSAT, Me.ColSaldoAnterior, Me.ColDebeDelMes, Me.ColHaberDelMes, Me.ColMovimientoNeto, Me.ColSaldoDeudor, Me.ColSaldoAcreedor, Me.ColAfectable})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.Location = New System.Drawing.Point(4, 5)
        Me.Grid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.RowHeadersWidth = 51
        Me.Grid.Size = New System.Drawing.Size(1160, 271)
        Me.Grid.StandardTab = True
        Me.Grid.TabIndex = 1
        '
        'ColDetalleSaldos
        '
        Me.ColDetalleSaldos.Frozen = True
        Me.ColDetalleSaldos.HeaderText = "Sald"
        Me.ColDetalleSaldos.MinimumWidth = 6
        Me.ColDetalleSaldos.Name = "ColDetalleSaldos"
        Me.ColDetalleSaldos.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColDetalleSaldos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColDetalleSaldos.Width = 35
        '
        'ColDetalleCuentas
        '
        Me.ColDetalleCuentas.Frozen = True
        Me.ColDetalleCuentas.HeaderText = "Ctas"
        Me.ColDetalleCuentas.MinimumWidth = 6
        Me.ColDetalleCuentas.Name = "ColDetalleCuentas"
        Me.ColDetalleCuentas.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColDetalleCuentas.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColDetalleCuentas.Width = 35
        '
        'ColCuentaCtb
        '
        Me.ColCuentaCtb.Frozen = True
        Me.ColCuentaCtb.HeaderText = "Cuenta"
        Me.ColCuentaCtb.MinimumWidth = 6
        Me.ColCuentaCtb.Name = "ColCuentaCtb"
        Me.ColCuentaCtb.Width = 110
        '
        'ColSucursal
        '
        Me.ColSucursal.HeaderText = "Sucursal"
        Me.ColSucursal.MinimumWidth = 6
        Me.ColSucursal.Name = "ColSucursal"
        Me.ColSucursal.Width = 90
        '
        'ColNombreCuentaCtb
        '
        Me.ColNombreCuentaCtb.HeaderText = "Nombre_Cuenta_Ctb"
        Me.ColNombreCuentaCtb.MinimumWidth = 6
        Me.ColNombreCuentaCtb.Name = "ColNombreCuentaCtb"
        Me.ColNombreCuentaCtb.Width = 220
        '
        'ColCodigoSAT
        '
        Me.ColCodigoSAT.HeaderText = "CodSAT"
        Me.ColCodigoSAT.MinimumWidth = 6
        Me.ColCodigoSAT.Name = "ColCodigoSAT"
        Me.ColCodigoSAT.Visible = False
        Me.ColCodigoSAT.Width = 55
        '
        'ColNombreSAT
        '
        Me.ColNombreSAT.HeaderText = "Descripcion Cuenta SAT"
        Me.ColNombreSAT.MinimumWidth = 6
        Me.ColNombreSAT.Name = "ColNombreSAT"
        Me.ColNombreSAT.Visible = False
        Me.ColNombreSAT.Width = 140
        '
        'ColSaldoAnterior
        '
        Me.ColSaldoAnterior.HeaderText = "SaldoAnterior"
        Me.ColSaldoAnterior.MinimumWidth = 6
        Me.ColSaldoAnterior.Name = "ColSaldoAnterior"
        Me.ColSaldoAnterior.Width = 90
        '
        'ColDebeDelMes
        '
        Me.ColDebeDelMes.HeaderText = "DebeDelMes"
        Me.ColDebeDelMes.MinimumWidth = 6
        Me.ColDebeDelMes.Name = "ColDebeDelMes"
        Me.ColDebeDelMes.Width = 90
        '
        'ColHaberDelMes
        '
        Me.ColHaberDelMes.HeaderText = "HaberDelMes"
        Me.ColHaberDelMes.MinimumWidth = 6
        Me.ColHaberDelMes.Name = "ColHaberDelMes"
        Me.ColHaberDelMes.Width = 90
        '
        'ColMovimientoNeto
        '
        Me.ColMovimientoNeto.HeaderText = "MovtoNeto"
        Me.ColMovimientoNeto.MinimumWidth = 6
        Me.ColMovimientoNeto.Name = "ColMovimientoNeto"
        Me.ColMovimientoNeto.Width = 90
        '
        'ColSaldoDeudor
        '
        Me.ColSaldoDeudor.HeaderText = "SaldoDeudor"
        Me.ColSaldoDeudor.MinimumWidth = 6
        Me.ColSaldoDeudor.Name = "ColSaldoDeudor"
        Me.ColSaldoDeudor.Width = 125
        '
        'ColSaldoAcreedor
        '
        Me.ColSaldoAcreedor.HeaderText = "SaldoAcreedor"
        Me.ColSaldoAcreedor.MinimumWidth = 6
        Me.ColSaldoAcreedor.Name = "ColSaldoAcreedor"
        Me.ColSaldoAcreedor.Width = 125
        '
        'ColAfectable
        '
        Me.ColAfectable.HeaderText = "Afe"
        Me.ColAfectable.MinimumWidth = 6
        Me.ColAfectable.Name = "ColAfectable"
        Me.ColAfectable.Width = 25
        '
        'chkPolizaCierre
        '
        Me.chkPolizaCierre.AutoSize = True
        Me.chkPolizaCierre.Enabled = False
        Me.chkPolizaCierre.Location = New System.Drawing.Point(12, 72)
        Me.chkPolizaCierre.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkPolizaCierre.Name = "chkPolizaCierre"
        Me.chkPolizaCierre.Size = New System.Drawing.Size(169, 24)
        Me.chkPolizaCierre.TabIndex = 453
        Me.chkPolizaCierre.Text = "Incluir Poliza Cierre"
        Me.chkPolizaCierre.UseVisualStyleBackColor = True
        '
        'frmBalanzaCom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1176, 642)
        Me.Controls.Add(Me.FrameAcciones)
        Me.Controls.Add(Me.SSTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmBalanzaCom"
        Me.Text = "Balanza de Comprobacion Mensual"
        Me.FrameAcciones.ResumeLayout(False)
        Me.FrameAcciones.PerformLayout()
        Me.SSTab.ResumeLayout(False)
        Me.TabConsulta.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameAcciones As System.Windows.Forms.GroupBox
    Friend WithEvents BtnBuscaCuenta2 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaFinal As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuentaFinal As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents BtnBuscaCuenta1 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaInicial As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuentaInicial As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Chk_SaldoCero As System.Windows.Forms.CheckBox
    Private WithEvents BtnReporte As System.Windows.Forms.Button
    Private WithEvents cmdRefrescar As System.Windows.Forms.Button
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents TabConsulta As System.Windows.Forms.TabPage
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CboMesConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CboEjercicioConsulta As System.Windows.Forms.ComboBox
    Private WithEvents CmdDetCuentas As System.Windows.Forms.Button
    Private WithEvents Cmd_DetSaldos As System.Windows.Forms.Button
    Private WithEvents BtnExporta_a_Excel As System.Windows.Forms.Button
    Private WithEvents BtnBalanzaAlSat As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRfc As System.Windows.Forms.TextBox
    Friend WithEvents TxtRutaDestino As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscarRutaDestino As System.Windows.Forms.Button
    Friend WithEvents BrowseFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents CboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents CboNivelConsulta As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChkOcultarCodigoSAT As System.Windows.Forms.CheckBox
    Friend WithEvents CboTipoBalanza As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ChkIncluirSucursal As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ColDetalleSaldos As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColDetalleCuentas As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColCuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombreCuentaCtb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCodigoSAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombreSAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebeDelMes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHaberDelMes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMovimientoNeto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoDeudor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSaldoAcreedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAfectable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkPolizaCierre As System.Windows.Forms.CheckBox
End Class
