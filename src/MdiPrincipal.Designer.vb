<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MdiPrincipal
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MdiPrincipal))
        Me.ClientArea = New Guifreaks.NavigationBar.NaviBandClientArea(Me.components)
        Me.Reporte = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.lblModulo = New System.Windows.Forms.Label()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.lblUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTituloAplicacion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCopyrigth = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblVersionApp = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblEmpresaAplicacion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelBarraTitulo = New System.Windows.Forms.Panel()
        Me.btnInc = New System.Windows.Forms.Button()
        Me.BtnSincReportes = New System.Windows.Forms.Button()
        Me.btnMinimizar = New System.Windows.Forms.Button()
        Me.btnMaximizar = New System.Windows.Forms.Button()
        Me.btnCerrar = New System.Windows.Forms.Button()
        Me.lblTituloPantalla = New System.Windows.Forms.Label()
        Me.panelSideMenu = New System.Windows.Forms.Panel()
        Me.panelEdosFinancieros = New System.Windows.Forms.Panel()
        Me.btnEEFF = New System.Windows.Forms.Button()
        Me.Panel_Incidencias = New System.Windows.Forms.Panel()
        Me.panelContaSubMenu = New System.Windows.Forms.Panel()
        Me.btnConta = New System.Windows.Forms.Button()
        Me.panelUtileriasSubMenu = New System.Windows.Forms.Panel()
        Me.btnUtilerias = New System.Windows.Forms.Button()
        Me.panelReportesSubMenu = New System.Windows.Forms.Panel()
        Me.btnReportes = New System.Windows.Forms.Button()
        Me.panelOperacionesSubMenu = New System.Windows.Forms.Panel()
        Me.btnOperaciones = New System.Windows.Forms.Button()
        Me.panelGeneralSubMenu = New System.Windows.Forms.Panel()
        Me.btnGeneral = New System.Windows.Forms.Button()
        Me.CboEmpresas = New System.Windows.Forms.ComboBox()
        Me.btnModulo = New System.Windows.Forms.Button()
        Me.PanelLogo = New System.Windows.Forms.Panel()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.StatusStrip.SuspendLayout()
        Me.PanelBarraTitulo.SuspendLayout()
        Me.panelSideMenu.SuspendLayout()
        Me.PanelLogo.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ClientArea
        '
        Me.ClientArea.Location = New System.Drawing.Point(341, 143)
        Me.ClientArea.Name = "ClientArea"
        Me.ClientArea.Size = New System.Drawing.Size(196, 500)
        Me.ClientArea.TabIndex = 0
        '
        'lblModulo
        '
        Me.lblModulo.AutoSize = True
        Me.lblModulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblModulo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblModulo.ForeColor = System.Drawing.Color.White
        Me.lblModulo.Location = New System.Drawing.Point(750, 4)
        Me.lblModulo.Name = "lblModulo"
        Me.lblModulo.Size = New System.Drawing.Size(0, 19)
        Me.lblModulo.TabIndex = 34
        '
        'StatusStrip
        '
        Me.StatusStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblUsuario, Me.lblTituloAplicacion, Me.lblCopyrigth, Me.lblVersionApp, Me.lblEmpresaAplicacion})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 634)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1095, 22)
        Me.StatusStrip.TabIndex = 42
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'lblUsuario
        '
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(47, 17)
        Me.lblUsuario.Text = "Usuario"
        '
        'lblTituloAplicacion
        '
        Me.lblTituloAplicacion.Name = "lblTituloAplicacion"
        Me.lblTituloAplicacion.Size = New System.Drawing.Size(93, 17)
        Me.lblTituloAplicacion.Text = "TituloAplicacion"
        '
        'lblCopyrigth
        '
        Me.lblCopyrigth.Name = "lblCopyrigth"
        Me.lblCopyrigth.Size = New System.Drawing.Size(63, 17)
        Me.lblCopyrigth.Text = "CopyRigth"
        '
        'lblVersionApp
        '
        Me.lblVersionApp.Name = "lblVersionApp"
        Me.lblVersionApp.Size = New System.Drawing.Size(45, 17)
        Me.lblVersionApp.Text = "Version"
        '
        'lblEmpresaAplicacion
        '
        Me.lblEmpresaAplicacion.Name = "lblEmpresaAplicacion"
        Me.lblEmpresaAplicacion.Size = New System.Drawing.Size(52, 17)
        Me.lblEmpresaAplicacion.Text = "Empresa"
        '
        'PanelBarraTitulo
        '
        Me.PanelBarraTitulo.BackColor = System.Drawing.Color.Black
        Me.PanelBarraTitulo.Controls.Add(Me.btnInc)
        Me.PanelBarraTitulo.Controls.Add(Me.BtnSincReportes)
        Me.PanelBarraTitulo.Controls.Add(Me.btnMinimizar)
        Me.PanelBarraTitulo.Controls.Add(Me.btnMaximizar)
        Me.PanelBarraTitulo.Controls.Add(Me.btnCerrar)
        Me.PanelBarraTitulo.Controls.Add(Me.lblTituloPantalla)
        Me.PanelBarraTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelBarraTitulo.Location = New System.Drawing.Point(0, 0)
        Me.PanelBarraTitulo.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelBarraTitulo.Name = "PanelBarraTitulo"
        Me.PanelBarraTitulo.Size = New System.Drawing.Size(1095, 30)
        Me.PanelBarraTitulo.TabIndex = 43
        '
        'btnInc
        '
        Me.btnInc.BackColor = System.Drawing.Color.Gray
        Me.btnInc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInc.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnInc.FlatAppearance.BorderSize = 0
        Me.btnInc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.btnInc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInc.ForeColor = System.Drawing.Color.White
        Me.btnInc.Location = New System.Drawing.Point(801, 0)
        Me.btnInc.Name = "btnInc"
        Me.btnInc.Size = New System.Drawing.Size(96, 30)
        Me.btnInc.TabIndex = 25
        Me.btnInc.Text = "* Incidencia"
        Me.btnInc.UseVisualStyleBackColor = False
        '
        'BtnSincReportes
        '
        Me.BtnSincReportes.BackColor = System.Drawing.Color.Gray
        Me.BtnSincReportes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSincReportes.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnSincReportes.FlatAppearance.BorderSize = 0
        Me.BtnSincReportes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.BtnSincReportes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSincReportes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSincReportes.ForeColor = System.Drawing.Color.White
        Me.BtnSincReportes.Location = New System.Drawing.Point(897, 0)
        Me.BtnSincReportes.Name = "BtnSincReportes"
        Me.BtnSincReportes.Size = New System.Drawing.Size(96, 30)
        Me.BtnSincReportes.TabIndex = 24
        Me.BtnSincReportes.Text = "* Reportes"
        Me.BtnSincReportes.UseVisualStyleBackColor = False
        '
        'btnMinimizar
        '
        Me.btnMinimizar.BackColor = System.Drawing.Color.Black
        Me.btnMinimizar.BackgroundImage = My.Resources.Resources.min
        Me.btnMinimizar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMinimizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMinimizar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMinimizar.FlatAppearance.BorderSize = 0
        Me.btnMinimizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.btnMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimizar.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinimizar.ForeColor = System.Drawing.Color.White
        Me.btnMinimizar.Location = New System.Drawing.Point(993, 0)
        Me.btnMinimizar.Name = "btnMinimizar"
        Me.btnMinimizar.Size = New System.Drawing.Size(34, 30)
        Me.btnMinimizar.TabIndex = 22
        Me.btnMinimizar.UseVisualStyleBackColor = False
        '
        'btnMaximizar
        '
        Me.btnMaximizar.BackColor = System.Drawing.Color.Black
        Me.btnMaximizar.BackgroundImage = My.Resources.Resources.max
        Me.btnMaximizar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMaximizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMaximizar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnMaximizar.FlatAppearance.BorderSize = 0
        Me.btnMaximizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.btnMaximizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMaximizar.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMaximizar.ForeColor = System.Drawing.Color.White
        Me.btnMaximizar.Location = New System.Drawing.Point(1027, 0)
        Me.btnMaximizar.Name = "btnMaximizar"
        Me.btnMaximizar.Size = New System.Drawing.Size(34, 30)
        Me.btnMaximizar.TabIndex = 21
        Me.btnMaximizar.UseVisualStyleBackColor = False
        '
        'btnCerrar
        '
        Me.btnCerrar.BackColor = System.Drawing.Color.Black
        Me.btnCerrar.BackgroundImage = My.Resources.Resources.close
        Me.btnCerrar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCerrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCerrar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnCerrar.FlatAppearance.BorderSize = 0
        Me.btnCerrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.btnCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCerrar.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerrar.ForeColor = System.Drawing.Color.White
        Me.btnCerrar.Location = New System.Drawing.Point(1061, 0)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(34, 30)
        Me.btnCerrar.TabIndex = 19
        Me.btnCerrar.UseVisualStyleBackColor = False
        '
        'lblTituloPantalla
        '
        Me.lblTituloPantalla.AutoSize = True
        Me.lblTituloPantalla.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblTituloPantalla.ForeColor = System.Drawing.Color.Navy
        Me.lblTituloPantalla.Location = New System.Drawing.Point(505, 5)
        Me.lblTituloPantalla.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTituloPantalla.Name = "lblTituloPantalla"
        Me.lblTituloPantalla.Size = New System.Drawing.Size(0, 17)
        Me.lblTituloPantalla.TabIndex = 0
        '
        'panelSideMenu
        '
        Me.panelSideMenu.BackColor = System.Drawing.Color.White
        Me.panelSideMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panelSideMenu.Controls.Add(Me.panelEdosFinancieros)
        Me.panelSideMenu.Controls.Add(Me.btnEEFF)
        Me.panelSideMenu.Controls.Add(Me.Panel_Incidencias)
        Me.panelSideMenu.Controls.Add(Me.panelContaSubMenu)
        Me.panelSideMenu.Controls.Add(Me.btnConta)
        Me.panelSideMenu.Controls.Add(Me.panelUtileriasSubMenu)
        Me.panelSideMenu.Controls.Add(Me.btnUtilerias)
        Me.panelSideMenu.Controls.Add(Me.panelReportesSubMenu)
        Me.panelSideMenu.Controls.Add(Me.btnReportes)
        Me.panelSideMenu.Controls.Add(Me.panelOperacionesSubMenu)
        Me.panelSideMenu.Controls.Add(Me.btnOperaciones)
        Me.panelSideMenu.Controls.Add(Me.panelGeneralSubMenu)
        Me.panelSideMenu.Controls.Add(Me.btnGeneral)
        Me.panelSideMenu.Controls.Add(Me.CboEmpresas)
        Me.panelSideMenu.Controls.Add(Me.btnModulo)
        Me.panelSideMenu.Controls.Add(Me.PanelLogo)
        Me.panelSideMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelSideMenu.Location = New System.Drawing.Point(0, 30)
        Me.panelSideMenu.Margin = New System.Windows.Forms.Padding(2)
        Me.panelSideMenu.Name = "panelSideMenu"
        Me.panelSideMenu.Size = New System.Drawing.Size(219, 604)
        Me.panelSideMenu.TabIndex = 45
        '
        'panelEdosFinancieros
        '
        Me.panelEdosFinancieros.AutoScroll = True
        Me.panelEdosFinancieros.AutoScrollMargin = New System.Drawing.Size(10, 0)
        Me.panelEdosFinancieros.AutoSize = True
        Me.panelEdosFinancieros.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelEdosFinancieros.BackColor = System.Drawing.Color.Transparent
        Me.panelEdosFinancieros.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelEdosFinancieros.Location = New System.Drawing.Point(0, 370)
        Me.panelEdosFinancieros.Margin = New System.Windows.Forms.Padding(2)
        Me.panelEdosFinancieros.Name = "panelEdosFinancieros"
        Me.panelEdosFinancieros.Size = New System.Drawing.Size(219, 0)
        Me.panelEdosFinancieros.TabIndex = 85
        '
        'btnEEFF
        '
        Me.btnEEFF.BackColor = System.Drawing.Color.White
        Me.btnEEFF.BackgroundImage = My.Resources.Resources.afe
        Me.btnEEFF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEEFF.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnEEFF.FlatAppearance.BorderColor = System.Drawing.Color.Honeydew
        Me.btnEEFF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SteelBlue
        Me.btnEEFF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SteelBlue
        Me.btnEEFF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEEFF.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEEFF.ForeColor = System.Drawing.Color.White
        Me.btnEEFF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEEFF.Location = New System.Drawing.Point(0, 340)
        Me.btnEEFF.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEEFF.Name = "btnEEFF"
        Me.btnEEFF.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.btnEEFF.Size = New System.Drawing.Size(219, 30)
        Me.btnEEFF.TabIndex = 84
        Me.btnEEFF.Text = "          Edos Financieros"
        Me.btnEEFF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEEFF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEEFF.UseVisualStyleBackColor = False
        '
        'Panel_Incidencias
        '
        Me.Panel_Incidencias.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_Incidencias.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Incidencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Incidencias.Location = New System.Drawing.Point(0, 340)
        Me.Panel_Incidencias.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_Incidencias.Name = "Panel_Incidencias"
        Me.Panel_Incidencias.Size = New System.Drawing.Size(219, 264)
        Me.Panel_Incidencias.TabIndex = 83
        Me.Panel_Incidencias.Visible = False
        '
        'panelContaSubMenu
        '
        Me.panelContaSubMenu.AutoScroll = True
        Me.panelContaSubMenu.AutoSize = True
        Me.panelContaSubMenu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelContaSubMenu.BackColor = System.Drawing.Color.Transparent
        Me.panelContaSubMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelContaSubMenu.Location = New System.Drawing.Point(0, 340)
        Me.panelContaSubMenu.Margin = New System.Windows.Forms.Padding(2)
        Me.panelContaSubMenu.Name = "panelContaSubMenu"
        Me.panelContaSubMenu.Size = New System.Drawing.Size(219, 0)
        Me.panelContaSubMenu.TabIndex = 80
        '
        'btnConta
        '
        Me.btnConta.BackColor = System.Drawing.Color.White
        Me.btnConta.BackgroundImage = My.Resources.Resources.conta
        Me.btnConta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnConta.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnConta.FlatAppearance.BorderColor = System.Drawing.Color.Honeydew
        Me.btnConta.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SteelBlue
        Me.btnConta.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SteelBlue
        Me.btnConta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConta.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConta.ForeColor = System.Drawing.Color.White
        Me.btnConta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConta.Location = New System.Drawing.Point(0, 310)
        Me.btnConta.Margin = New System.Windows.Forms.Padding(2)
        Me.btnConta.Name = "btnConta"
        Me.btnConta.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.btnConta.Size = New System.Drawing.Size(219, 30)
        Me.btnConta.TabIndex = 79
        Me.btnConta.Text = "          Conta Electronica"
        Me.btnConta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConta.UseVisualStyleBackColor = False
        '
        'panelUtileriasSubMenu
        '
        Me.panelUtileriasSubMenu.AutoScroll = True
        Me.panelUtileriasSubMenu.AutoSize = True
        Me.panelUtileriasSubMenu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelUtileriasSubMenu.BackColor = System.Drawing.Color.Transparent
        Me.panelUtileriasSubMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelUtileriasSubMenu.Location = New System.Drawing.Point(0, 310)
        Me.panelUtileriasSubMenu.Margin = New System.Windows.Forms.Padding(2)
        Me.panelUtileriasSubMenu.Name = "panelUtileriasSubMenu"
        Me.panelUtileriasSubMenu.Size = New System.Drawing.Size(219, 0)
        Me.panelUtileriasSubMenu.TabIndex = 78
        '
        'btnUtilerias
        '
        Me.btnUtilerias.BackColor = System.Drawing.Color.White
        Me.btnUtilerias.BackgroundImage = My.Resources.Resources.utilerias
        Me.btnUtilerias.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUtilerias.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnUtilerias.FlatAppearance.BorderColor = System.Drawing.Color.Honeydew
        Me.btnUtilerias.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SteelBlue
        Me.btnUtilerias.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SteelBlue
        Me.btnUtilerias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUtilerias.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUtilerias.ForeColor = System.Drawing.Color.White
        Me.btnUtilerias.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUtilerias.Location = New System.Drawing.Point(0, 280)
        Me.btnUtilerias.Margin = New System.Windows.Forms.Padding(2)
        Me.btnUtilerias.Name = "btnUtilerias"
        Me.btnUtilerias.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.btnUtilerias.Size = New System.Drawing.Size(219, 30)
        Me.btnUtilerias.TabIndex = 77
        Me.btnUtilerias.Text = "          Utilerias"
        Me.btnUtilerias.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUtilerias.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUtilerias.UseVisualStyleBackColor = False
        '
        'panelReportesSubMenu
        '
        Me.panelReportesSubMenu.AutoScroll = True
        Me.panelReportesSubMenu.AutoSize = True
        Me.panelReportesSubMenu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelReportesSubMenu.BackColor = System.Drawing.Color.Transparent
        Me.panelReportesSubMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelReportesSubMenu.Location = New System.Drawing.Point(0, 280)
        Me.panelReportesSubMenu.Margin = New System.Windows.Forms.Padding(2)
        Me.panelReportesSubMenu.Name = "panelReportesSubMenu"
        Me.panelReportesSubMenu.Size = New System.Drawing.Size(219, 0)
        Me.panelReportesSubMenu.TabIndex = 76
        '
        'btnReportes
        '
        Me.btnReportes.BackColor = System.Drawing.Color.White
        Me.btnReportes.BackgroundImage = My.Resources.Resources.reportes
        Me.btnReportes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReportes.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnReportes.FlatAppearance.BorderColor = System.Drawing.Color.Honeydew
        Me.btnReportes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SteelBlue
        Me.btnReportes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SteelBlue
        Me.btnReportes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReportes.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReportes.ForeColor = System.Drawing.Color.White
        Me.btnReportes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReportes.Location = New System.Drawing.Point(0, 250)
        Me.btnReportes.Margin = New System.Windows.Forms.Padding(2)
        Me.btnReportes.Name = "btnReportes"
        Me.btnReportes.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.btnReportes.Size = New System.Drawing.Size(219, 30)
        Me.btnReportes.TabIndex = 75
        Me.btnReportes.Text = "          Reportes"
        Me.btnReportes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReportes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReportes.UseVisualStyleBackColor = False
        '
        'panelOperacionesSubMenu
        '
        Me.panelOperacionesSubMenu.AutoScroll = True
        Me.panelOperacionesSubMenu.AutoSize = True
        Me.panelOperacionesSubMenu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelOperacionesSubMenu.BackColor = System.Drawing.Color.Transparent
        Me.panelOperacionesSubMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelOperacionesSubMenu.Location = New System.Drawing.Point(0, 250)
        Me.panelOperacionesSubMenu.Margin = New System.Windows.Forms.Padding(2)
        Me.panelOperacionesSubMenu.Name = "panelOperacionesSubMenu"
        Me.panelOperacionesSubMenu.Size = New System.Drawing.Size(219, 0)
        Me.panelOperacionesSubMenu.TabIndex = 74
        '
        'btnOperaciones
        '
        Me.btnOperaciones.BackColor = System.Drawing.Color.White
        Me.btnOperaciones.BackgroundImage = My.Resources.Resources.operaciones
        Me.btnOperaciones.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOperaciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnOperaciones.FlatAppearance.BorderColor = System.Drawing.Color.Honeydew
        Me.btnOperaciones.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SteelBlue
        Me.btnOperaciones.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SteelBlue
        Me.btnOperaciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOperaciones.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOperaciones.ForeColor = System.Drawing.Color.White
        Me.btnOperaciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperaciones.Location = New System.Drawing.Point(0, 220)
        Me.btnOperaciones.Margin = New System.Windows.Forms.Padding(2)
        Me.btnOperaciones.Name = "btnOperaciones"
        Me.btnOperaciones.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.btnOperaciones.Size = New System.Drawing.Size(219, 30)
        Me.btnOperaciones.TabIndex = 73
        Me.btnOperaciones.Text = "          Operaciones"
        Me.btnOperaciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperaciones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOperaciones.UseVisualStyleBackColor = False
        '
        'panelGeneralSubMenu
        '
        Me.panelGeneralSubMenu.AutoScroll = True
        Me.panelGeneralSubMenu.AutoSize = True
        Me.panelGeneralSubMenu.BackColor = System.Drawing.Color.Transparent
        Me.panelGeneralSubMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelGeneralSubMenu.Location = New System.Drawing.Point(0, 220)
        Me.panelGeneralSubMenu.Margin = New System.Windows.Forms.Padding(2)
        Me.panelGeneralSubMenu.Name = "panelGeneralSubMenu"
        Me.panelGeneralSubMenu.Size = New System.Drawing.Size(219, 0)
        Me.panelGeneralSubMenu.TabIndex = 72
        '
        'btnGeneral
        '
        Me.btnGeneral.BackColor = System.Drawing.Color.White
        Me.btnGeneral.BackgroundImage = My.Resources.Resources.general1
        Me.btnGeneral.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnGeneral.FlatAppearance.BorderColor = System.Drawing.Color.Honeydew
        Me.btnGeneral.FlatAppearance.BorderSize = 0
        Me.btnGeneral.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SteelBlue
        Me.btnGeneral.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SteelBlue
        Me.btnGeneral.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGeneral.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGeneral.ForeColor = System.Drawing.Color.White
        Me.btnGeneral.Location = New System.Drawing.Point(0, 190)
        Me.btnGeneral.Margin = New System.Windows.Forms.Padding(2)
        Me.btnGeneral.Name = "btnGeneral"
        Me.btnGeneral.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.btnGeneral.Size = New System.Drawing.Size(219, 30)
        Me.btnGeneral.TabIndex = 71
        Me.btnGeneral.Text = "          General"
        Me.btnGeneral.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGeneral.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGeneral.UseVisualStyleBackColor = False
        '
        'CboEmpresas
        '
        Me.CboEmpresas.BackColor = System.Drawing.Color.White
        Me.CboEmpresas.Dock = System.Windows.Forms.DockStyle.Top
        Me.CboEmpresas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CboEmpresas.FormattingEnabled = True
        Me.CboEmpresas.Location = New System.Drawing.Point(0, 169)
        Me.CboEmpresas.Name = "CboEmpresas"
        Me.CboEmpresas.Size = New System.Drawing.Size(219, 21)
        Me.CboEmpresas.TabIndex = 70
        '
        'btnModulo
        '
        Me.btnModulo.BackColor = System.Drawing.Color.Black
        Me.btnModulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnModulo.FlatAppearance.BorderColor = System.Drawing.Color.Honeydew
        Me.btnModulo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SteelBlue
        Me.btnModulo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SteelBlue
        Me.btnModulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModulo.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModulo.ForeColor = System.Drawing.Color.White
        Me.btnModulo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModulo.Location = New System.Drawing.Point(0, 132)
        Me.btnModulo.Margin = New System.Windows.Forms.Padding(2)
        Me.btnModulo.Name = "btnModulo"
        Me.btnModulo.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.btnModulo.Size = New System.Drawing.Size(219, 37)
        Me.btnModulo.TabIndex = 47
        Me.btnModulo.Text = "Modulo"
        Me.btnModulo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnModulo.UseVisualStyleBackColor = False
        '
        'PanelLogo
        '
        Me.PanelLogo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelLogo.BackColor = System.Drawing.Color.White
        Me.PanelLogo.Controls.Add(Me.PicLogo)
        Me.PanelLogo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelLogo.Location = New System.Drawing.Point(0, 0)
        Me.PanelLogo.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelLogo.Name = "PanelLogo"
        Me.PanelLogo.Size = New System.Drawing.Size(219, 132)
        Me.PanelLogo.TabIndex = 46
        '
        'PicLogo
        '
        Me.PicLogo.BackColor = System.Drawing.Color.White
        Me.PicLogo.Image = CType(resources.GetObject("PicLogo.Image"), System.Drawing.Image)
        Me.PicLogo.Location = New System.Drawing.Point(47, 0)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(126, 132)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicLogo.TabIndex = 0
        Me.PicLogo.TabStop = False
        '
        'MdiPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font

        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = My.Resources.Resources.bg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1095, 656)
        Me.Controls.Add(Me.panelSideMenu)
        Me.Controls.Add(Me.PanelBarraTitulo)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.lblModulo)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "MdiPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TransparencyKey = System.Drawing.Color.White
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.PanelBarraTitulo.ResumeLayout(False)
        Me.PanelBarraTitulo.PerformLayout()
        Me.panelSideMenu.ResumeLayout(False)
        Me.panelSideMenu.PerformLayout()
        Me.PanelLogo.ResumeLayout(False)
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents ClientArea As Guifreaks.NavigationBar.NaviBandClientArea

    Friend WithEvents lblModulo As Label
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lblUsuario As ToolStripStatusLabel
    Friend WithEvents lblCopyrigth As ToolStripStatusLabel
    Friend WithEvents lblTituloAplicacion As ToolStripStatusLabel
    Friend WithEvents lblVersionApp As ToolStripStatusLabel
    Friend WithEvents lblEmpresaAplicacion As ToolStripStatusLabel
    Friend WithEvents PanelBarraTitulo As Panel
    Private WithEvents btnMinimizar As Button
    Private WithEvents btnMaximizar As Button
    Private WithEvents btnCerrar As Button
    Friend WithEvents lblTituloPantalla As Label
    Private WithEvents panelSideMenu As Panel
    Private WithEvents PanelLogo As Panel
    Friend WithEvents PicLogo As PictureBox
    Private WithEvents panelContaSubMenu As Panel
    Private WithEvents btnConta As Button
    Private WithEvents panelUtileriasSubMenu As Panel
    Private WithEvents btnUtilerias As Button
    Private WithEvents panelReportesSubMenu As Panel
    Private WithEvents btnReportes As Button
    Private WithEvents panelOperacionesSubMenu As Panel
    Private WithEvents btnOperaciones As Button
    Private WithEvents panelGeneralSubMenu As Panel
    Private WithEvents btnGeneral As Button
    Friend WithEvents CboEmpresas As ComboBox
    Private WithEvents btnModulo As Button
    Private WithEvents BtnSincReportes As Button
    Private WithEvents btnInc As Button
    Friend WithEvents Panel_Incidencias As Panel
    Private WithEvents btnEEFF As Button
    Private WithEvents panelEdosFinancieros As Panel
End Class
