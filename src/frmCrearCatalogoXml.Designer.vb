<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCrearCatalogoXml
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCrearCatalogoXml))
        Me.txtRfc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CboEmpresa = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnEstatus = New System.Windows.Forms.Button()
        Me.CboVersion = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CboMes = New System.Windows.Forms.ComboBox()
        Me.CboAño = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CmdCancela = New System.Windows.Forms.Button()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.TxtRutaDestino = New System.Windows.Forms.TextBox()
        Me.BtnBuscarRutaDestino = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.BrowseFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkAbrirCatalogo = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CboNivelCatalogo = New System.Windows.Forms.ComboBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRfc
        '
        Me.txtRfc.BackColor = System.Drawing.Color.White
        Me.txtRfc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRfc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRfc.Location = New System.Drawing.Point(263, 50)
        Me.txtRfc.MaxLength = 13
        Me.txtRfc.Name = "txtRfc"
        Me.txtRfc.Size = New System.Drawing.Size(100, 21)
        Me.txtRfc.TabIndex = 3
        Me.txtRfc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(116, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(143, 13)
        Me.Label6.TabIndex = 282
        Me.Label6.Text = "Version del Catalogo Xml     :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(24, 34)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 13)
        Me.Label26.TabIndex = 281
        Me.Label26.Text = "Empresa       :"
        '
        'CboEmpresa
        '
        Me.CboEmpresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEmpresa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboEmpresa.FormattingEnabled = True
        Me.CboEmpresa.Items.AddRange(New Object() {"TODAS"})
        Me.CboEmpresa.Location = New System.Drawing.Point(27, 50)
        Me.CboEmpresa.Name = "CboEmpresa"
        Me.CboEmpresa.Size = New System.Drawing.Size(160, 21)
        Me.CboEmpresa.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(263, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 285
        Me.Label1.Text = "Rfc de la Empresa :"
        '
        'BtnEstatus
        '
        Me.BtnEstatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnEstatus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnEstatus.Font = New System.Drawing.Font("Calibri", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEstatus.Location = New System.Drawing.Point(0, 0)
        Me.BtnEstatus.Name = "BtnEstatus"
        Me.BtnEstatus.Size = New System.Drawing.Size(384, 30)
        Me.BtnEstatus.TabIndex = 0
        Me.BtnEstatus.Text = "Generacion del Catalogo de Cuentas Contables Xml (SAT)"
        Me.BtnEstatus.UseVisualStyleBackColor = True
        '
        'CboVersion
        '
        Me.CboVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboVersion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboVersion.FormattingEnabled = True
        Me.CboVersion.Items.AddRange(New Object() {"1.3"})
        Me.CboVersion.Location = New System.Drawing.Point(263, 77)
        Me.CboVersion.Name = "CboVersion"
        Me.CboVersion.Size = New System.Drawing.Size(100, 21)
        Me.CboVersion.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(118, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 13)
        Me.Label2.TabIndex = 288
        Me.Label2.Text = "Mes de Vigencia                  :"
        '
        'CboMes
        '
        Me.CboMes.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMes.FormattingEnabled = True
        Me.CboMes.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.CboMes.Location = New System.Drawing.Point(263, 102)
        Me.CboMes.Name = "CboMes"
        Me.CboMes.Size = New System.Drawing.Size(100, 21)
        Me.CboMes.TabIndex = 5
        '
        'CboAño
        '
        Me.CboAño.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboAño.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboAño.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboAño.FormattingEnabled = True
        Me.CboAño.Items.AddRange(New Object() {"1.0"})
        Me.CboAño.Location = New System.Drawing.Point(263, 128)
        Me.CboAño.Name = "CboAño"
        Me.CboAño.Size = New System.Drawing.Size(100, 21)
        Me.CboAño.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(119, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(141, 13)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = "Año de Vigencia                  :"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(27, 81)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(85, 65)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 292
        Me.PictureBox1.TabStop = False
        '
        'CmdCancela
        '
        Me.CmdCancela.BackColor = System.Drawing.Color.White
        Me.CmdCancela.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.CmdCancela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdCancela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancela.Image = CType(resources.GetObject("CmdCancela.Image"), System.Drawing.Image)
        Me.CmdCancela.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdCancela.Location = New System.Drawing.Point(190, 195)
        Me.CmdCancela.Name = "CmdCancela"
        Me.CmdCancela.Size = New System.Drawing.Size(70, 40)
        Me.CmdCancela.TabIndex = 9
        Me.CmdCancela.Text = "Cancelar"
        Me.CmdCancela.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdCancela.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdCancela.UseVisualStyleBackColor = False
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
        Me.CmdAceptar.Location = New System.Drawing.Point(116, 195)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(71, 40)
        Me.CmdAceptar.TabIndex = 8
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdAceptar.UseVisualStyleBackColor = False
        '
        'TxtRutaDestino
        '
        Me.TxtRutaDestino.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtRutaDestino.Location = New System.Drawing.Point(116, 170)
        Me.TxtRutaDestino.Name = "TxtRutaDestino"
        Me.TxtRutaDestino.Size = New System.Drawing.Size(247, 20)
        Me.TxtRutaDestino.TabIndex = 8
        '
        'BtnBuscarRutaDestino
        '
        Me.BtnBuscarRutaDestino.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnBuscarRutaDestino.Image = CType(resources.GetObject("BtnBuscarRutaDestino.Image"), System.Drawing.Image)
        Me.BtnBuscarRutaDestino.Location = New System.Drawing.Point(27, 156)
        Me.BtnBuscarRutaDestino.Name = "BtnBuscarRutaDestino"
        Me.BtnBuscarRutaDestino.Size = New System.Drawing.Size(85, 34)
        Me.BtnBuscarRutaDestino.TabIndex = 7
        Me.BtnBuscarRutaDestino.Text = "Guarda :"
        Me.BtnBuscarRutaDestino.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnBuscarRutaDestino.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(118, 154)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(247, 13)
        Me.Label4.TabIndex = 438
        Me.Label4.Text = "Selecciona Donde Guardar el Archivo Xml Creado :"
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
        Me.CmdSalir.Location = New System.Drawing.Point(263, 195)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(100, 40)
        Me.CmdSalir.TabIndex = 10
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(192, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 441
        Me.Label5.Text = "Nivel  :"
        '
        'ChkAbrirCatalogo
        '
        Me.ChkAbrirCatalogo.AutoSize = True
        Me.ChkAbrirCatalogo.Location = New System.Drawing.Point(27, 198)
        Me.ChkAbrirCatalogo.Name = "ChkAbrirCatalogo"
        Me.ChkAbrirCatalogo.Size = New System.Drawing.Size(86, 17)
        Me.ChkAbrirCatalogo.TabIndex = 9
        Me.ChkAbrirCatalogo.Text = "Abrir Archivo"
        Me.ChkAbrirCatalogo.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(45, 220)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 444
        Me.Label8.Text = "Al finalizar"
        '
        'CboNivelCatalogo
        '
        Me.CboNivelCatalogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CboNivelCatalogo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboNivelCatalogo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboNivelCatalogo.FormattingEnabled = True
        Me.CboNivelCatalogo.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.CboNivelCatalogo.Location = New System.Drawing.Point(190, 50)
        Me.CboNivelCatalogo.Name = "CboNivelCatalogo"
        Me.CboNivelCatalogo.Size = New System.Drawing.Size(70, 21)
        Me.CboNivelCatalogo.TabIndex = 2
        '
        'frmCrearCatalogoXml
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(384, 237)
        Me.Controls.Add(Me.CboNivelCatalogo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ChkAbrirCatalogo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmdSalir)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtRutaDestino)
        Me.Controls.Add(Me.BtnBuscarRutaDestino)
        Me.Controls.Add(Me.CmdCancela)
        Me.Controls.Add(Me.CmdAceptar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.CboAño)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CboMes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CboVersion)
        Me.Controls.Add(Me.BtnEstatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CboEmpresa)
        Me.Controls.Add(Me.txtRfc)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label26)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCrearCatalogoXml"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Crear Catalogo de Cuentas en XML Para el SAT"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtRfc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CboEmpresa As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnEstatus As System.Windows.Forms.Button
    Friend WithEvents CboVersion As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CboMes As System.Windows.Forms.ComboBox
    Friend WithEvents CboAño As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents CmdCancela As System.Windows.Forms.Button
    Private WithEvents CmdAceptar As System.Windows.Forms.Button
    Friend WithEvents TxtRutaDestino As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscarRutaDestino As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Friend WithEvents BrowseFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChkAbrirCatalogo As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As Label
    Friend WithEvents CboNivelCatalogo As ComboBox
End Class
