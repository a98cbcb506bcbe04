<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCtbRegeneraSal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCtbRegeneraSal))
        Me.CmdSalir = New System.Windows.Forms.Button()
        Me.Cmd_Aceptar = New System.Windows.Forms.Button()
        Me.Lbl_Polizas = New System.Windows.Forms.Label()
        Me.Lbl_Polizas1 = New System.Windows.Forms.Label()
        Me.PBar1 = New System.Windows.Forms.ProgressBar()
        Me.Txt_Barra = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_Ejercicio = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Cbo_Empresas = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_PerIni = New System.Windows.Forms.ComboBox()
        Me.Txt_PerFin = New System.Windows.Forms.ComboBox()
        Me.Chk_Poliza = New System.Windows.Forms.CheckBox()
        Me.Txt_Polizas = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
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
        Me.CmdSalir.Location = New System.Drawing.Point(283, 51)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(85, 45)
        Me.CmdSalir.TabIndex = 7
        Me.CmdSalir.Text = "Salir"
        Me.CmdSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CmdSalir.UseVisualStyleBackColor = False
        '
        'Cmd_Aceptar
        '
        Me.Cmd_Aceptar.BackColor = System.Drawing.Color.White
        Me.Cmd_Aceptar.Enabled = False
        Me.Cmd_Aceptar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Cmd_Aceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cmd_Aceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Aceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Aceptar.Image = CType(resources.GetObject("Cmd_Aceptar.Image"), System.Drawing.Image)
        Me.Cmd_Aceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cmd_Aceptar.Location = New System.Drawing.Point(283, 5)
        Me.Cmd_Aceptar.Name = "Cmd_Aceptar"
        Me.Cmd_Aceptar.Size = New System.Drawing.Size(85, 44)
        Me.Cmd_Aceptar.TabIndex = 6
        Me.Cmd_Aceptar.Text = "&Regenerar"
        Me.Cmd_Aceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Cmd_Aceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Cmd_Aceptar.UseVisualStyleBackColor = False
        '
        'Lbl_Polizas
        '
        Me.Lbl_Polizas.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Polizas.Location = New System.Drawing.Point(312, 151)
        Me.Lbl_Polizas.Name = "Lbl_Polizas"
        Me.Lbl_Polizas.Size = New System.Drawing.Size(56, 23)
        Me.Lbl_Polizas.TabIndex = 11
        Me.Lbl_Polizas.Text = "0"
        Me.Lbl_Polizas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_Polizas1
        '
        Me.Lbl_Polizas1.AutoSize = True
        Me.Lbl_Polizas1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Polizas1.Location = New System.Drawing.Point(7, 152)
        Me.Lbl_Polizas1.Name = "Lbl_Polizas1"
        Me.Lbl_Polizas1.Size = New System.Drawing.Size(22, 23)
        Me.Lbl_Polizas1.TabIndex = 10
        Me.Lbl_Polizas1.Text = "0"
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 124)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(360, 21)
        Me.PBar1.Step = 1
        Me.PBar1.TabIndex = 9
        '
        'Txt_Barra
        '
        Me.Txt_Barra.BackColor = System.Drawing.Color.White
        Me.Txt_Barra.Enabled = False
        Me.Txt_Barra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Barra.Location = New System.Drawing.Point(8, 100)
        Me.Txt_Barra.Name = "Txt_Barra"
        Me.Txt_Barra.Size = New System.Drawing.Size(360, 21)
        Me.Txt_Barra.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(128, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 337
        Me.Label1.Text = "Ejercicio Actual :"
        '
        'Txt_Ejercicio
        '
        Me.Txt_Ejercicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_Ejercicio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Txt_Ejercicio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ejercicio.FormattingEnabled = True
        Me.Txt_Ejercicio.Location = New System.Drawing.Point(219, 5)
        Me.Txt_Ejercicio.MaxLength = 4
        Me.Txt_Ejercicio.Name = "Txt_Ejercicio"
        Me.Txt_Ejercicio.Size = New System.Drawing.Size(60, 21)
        Me.Txt_Ejercicio.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(114, 13)
        Me.Label26.TabIndex = 335
        Me.Label26.Text = "Selecciona Empresa   :"
        '
        'Cbo_Empresas
        '
        Me.Cbo_Empresas.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cbo_Empresas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo_Empresas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_Empresas.FormattingEnabled = True
        Me.Cbo_Empresas.Items.AddRange(New Object() {"TODAS"})
        Me.Cbo_Empresas.Location = New System.Drawing.Point(8, 28)
        Me.Cbo_Empresas.Name = "Cbo_Empresas"
        Me.Cbo_Empresas.Size = New System.Drawing.Size(115, 21)
        Me.Cbo_Empresas.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(128, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 351
        Me.Label2.Text = "Periodo Inicial   :"
        '
        'Txt_PerIni
        '
        Me.Txt_PerIni.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_PerIni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Txt_PerIni.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PerIni.FormattingEnabled = True
        Me.Txt_PerIni.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.Txt_PerIni.Location = New System.Drawing.Point(219, 28)
        Me.Txt_PerIni.MaxLength = 4
        Me.Txt_PerIni.Name = "Txt_PerIni"
        Me.Txt_PerIni.Size = New System.Drawing.Size(60, 21)
        Me.Txt_PerIni.TabIndex = 2
        '
        'Txt_PerFin
        '
        Me.Txt_PerFin.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txt_PerFin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Txt_PerFin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PerFin.FormattingEnabled = True
        Me.Txt_PerFin.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.Txt_PerFin.Location = New System.Drawing.Point(219, 51)
        Me.Txt_PerFin.MaxLength = 4
        Me.Txt_PerFin.Name = "Txt_PerFin"
        Me.Txt_PerFin.Size = New System.Drawing.Size(60, 21)
        Me.Txt_PerFin.TabIndex = 3
        '
        'Chk_Poliza
        '
        Me.Chk_Poliza.AutoSize = True
        Me.Chk_Poliza.Location = New System.Drawing.Point(11, 77)
        Me.Chk_Poliza.Name = "Chk_Poliza"
        Me.Chk_Poliza.Size = New System.Drawing.Size(165, 17)
        Me.Chk_Poliza.TabIndex = 4
        Me.Chk_Poliza.Text = "Regenerar Totales de Polizas"
        Me.Chk_Poliza.UseVisualStyleBackColor = True
        Me.Chk_Poliza.Visible = False
        '
        'Txt_Polizas
        '
        Me.Txt_Polizas.BackColor = System.Drawing.Color.White
        Me.Txt_Polizas.Enabled = False
        Me.Txt_Polizas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Polizas.Location = New System.Drawing.Point(219, 75)
        Me.Txt_Polizas.Name = "Txt_Polizas"
        Me.Txt_Polizas.Size = New System.Drawing.Size(60, 21)
        Me.Txt_Polizas.TabIndex = 5
        Me.Txt_Polizas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(128, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 356
        Me.Label3.Text = "Periodo Final     :"
        '
        'FrmCtbRegeneraSal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(374, 177)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Txt_Polizas)
        Me.Controls.Add(Me.Chk_Poliza)
        Me.Controls.Add(Me.Txt_PerFin)
        Me.Controls.Add(Me.Txt_PerIni)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmdSalir)
        Me.Controls.Add(Me.Cmd_Aceptar)
        Me.Controls.Add(Me.Lbl_Polizas)
        Me.Controls.Add(Me.Lbl_Polizas1)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.Txt_Barra)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txt_Ejercicio)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Cbo_Empresas)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmCtbRegeneraSal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Regenera Saldos Contables"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents CmdSalir As System.Windows.Forms.Button
    Private WithEvents Cmd_Aceptar As System.Windows.Forms.Button
    Friend WithEvents Lbl_Polizas As System.Windows.Forms.Label
    Friend WithEvents Lbl_Polizas1 As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Txt_Barra As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ejercicio As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Cbo_Empresas As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_PerIni As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_PerFin As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_Poliza As System.Windows.Forms.CheckBox
    Friend WithEvents Txt_Polizas As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
