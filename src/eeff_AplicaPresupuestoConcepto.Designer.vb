<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eeff_AplicaPresupuestoConcepto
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
        Me.pnlAplicar = New System.Windows.Forms.Panel()
        Me.txtMovimiento = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblConcepto = New System.Windows.Forms.Label()
        Me.txtPresupuesto5 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtPresupuesto4 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPresupuesto3 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPresupuesto2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpFechaProyDoc = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btnCierraPnlAplica = New System.Windows.Forms.Button()
        Me.txtPresupuesto1 = New System.Windows.Forms.TextBox()
        Me.btnAplicaProyDoc = New System.Windows.Forms.Button()
        Me.lblSem1 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtId_Concepto = New System.Windows.Forms.TextBox()
        Me.pnlAplicar.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlAplicar
        '
        Me.pnlAplicar.BackColor = System.Drawing.SystemColors.Info
        Me.pnlAplicar.Controls.Add(Me.txtMovimiento)
        Me.pnlAplicar.Controls.Add(Me.Panel1)
        Me.pnlAplicar.Controls.Add(Me.lblConcepto)
        Me.pnlAplicar.Controls.Add(Me.txtPresupuesto5)
        Me.pnlAplicar.Controls.Add(Me.Label18)
        Me.pnlAplicar.Controls.Add(Me.Label20)
        Me.pnlAplicar.Controls.Add(Me.txtPresupuesto4)
        Me.pnlAplicar.Controls.Add(Me.Label14)
        Me.pnlAplicar.Controls.Add(Me.Label16)
        Me.pnlAplicar.Controls.Add(Me.txtPresupuesto3)
        Me.pnlAplicar.Controls.Add(Me.Label12)
        Me.pnlAplicar.Controls.Add(Me.Label13)
        Me.pnlAplicar.Controls.Add(Me.txtPresupuesto2)
        Me.pnlAplicar.Controls.Add(Me.Label8)
        Me.pnlAplicar.Controls.Add(Me.Label9)
        Me.pnlAplicar.Controls.Add(Me.dtpFechaProyDoc)
        Me.pnlAplicar.Controls.Add(Me.Label30)
        Me.pnlAplicar.Controls.Add(Me.btnCierraPnlAplica)
        Me.pnlAplicar.Controls.Add(Me.txtPresupuesto1)
        Me.pnlAplicar.Controls.Add(Me.btnAplicaProyDoc)
        Me.pnlAplicar.Controls.Add(Me.lblSem1)
        Me.pnlAplicar.Controls.Add(Me.Label27)
        Me.pnlAplicar.Controls.Add(Me.Label28)
        Me.pnlAplicar.Controls.Add(Me.txtId_Concepto)
        Me.pnlAplicar.Location = New System.Drawing.Point(7, 5)
        Me.pnlAplicar.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlAplicar.Name = "pnlAplicar"
        Me.pnlAplicar.Size = New System.Drawing.Size(622, 305)
        Me.pnlAplicar.TabIndex = 462
        '
        'txtMovimiento
        '
        Me.txtMovimiento.BackColor = System.Drawing.Color.White
        Me.txtMovimiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.txtMovimiento.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtMovimiento.Location = New System.Drawing.Point(442, 117)
        Me.txtMovimiento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMovimiento.Name = "txtMovimiento"
        Me.txtMovimiento.Size = New System.Drawing.Size(135, 28)
        Me.txtMovimiento.TabIndex = 615
        Me.txtMovimiento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMovimiento.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.Location = New System.Drawing.Point(0, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(621, 5)
        Me.Panel1.TabIndex = 614
        '
        'lblConcepto
        '
        Me.lblConcepto.BackColor = System.Drawing.Color.White
        Me.lblConcepto.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblConcepto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConcepto.ForeColor = System.Drawing.Color.Black
        Me.lblConcepto.Location = New System.Drawing.Point(0, 0)
        Me.lblConcepto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblConcepto.Name = "lblConcepto"
        Me.lblConcepto.Size = New System.Drawing.Size(622, 28)
        Me.lblConcepto.TabIndex = 613
        Me.lblConcepto.Text = "Concepto a Presupestar"
        Me.lblConcepto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPresupuesto5
        '
        Me.txtPresupuesto5.BackColor = System.Drawing.Color.White
        Me.txtPresupuesto5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.txtPresupuesto5.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtPresupuesto5.Location = New System.Drawing.Point(230, 248)
        Me.txtPresupuesto5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPresupuesto5.Name = "txtPresupuesto5"
        Me.txtPresupuesto5.Size = New System.Drawing.Size(172, 28)
        Me.txtPresupuesto5.TabIndex = 4
        Me.txtPresupuesto5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label18.ForeColor = System.Drawing.Color.Maroon
        Me.Label18.Location = New System.Drawing.Point(53, 250)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(95, 24)
        Me.Label18.TabIndex = 612
        Me.Label18.Text = "Semana 5"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(209, 251)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(21, 21)
        Me.Label20.TabIndex = 611
        Me.Label20.Text = "$"
        '
        'txtPresupuesto4
        '
        Me.txtPresupuesto4.BackColor = System.Drawing.Color.White
        Me.txtPresupuesto4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.txtPresupuesto4.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtPresupuesto4.Location = New System.Drawing.Point(230, 200)
        Me.txtPresupuesto4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPresupuesto4.Name = "txtPresupuesto4"
        Me.txtPresupuesto4.Size = New System.Drawing.Size(172, 28)
        Me.txtPresupuesto4.TabIndex = 3
        Me.txtPresupuesto4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Location = New System.Drawing.Point(53, 202)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 24)
        Me.Label14.TabIndex = 609
        Me.Label14.Text = "Semana 4"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(209, 203)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 21)
        Me.Label16.TabIndex = 608
        Me.Label16.Text = "$"
        '
        'txtPresupuesto3
        '
        Me.txtPresupuesto3.BackColor = System.Drawing.Color.White
        Me.txtPresupuesto3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.txtPresupuesto3.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtPresupuesto3.Location = New System.Drawing.Point(230, 156)
        Me.txtPresupuesto3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPresupuesto3.Name = "txtPresupuesto3"
        Me.txtPresupuesto3.Size = New System.Drawing.Size(172, 28)
        Me.txtPresupuesto3.TabIndex = 2
        Me.txtPresupuesto3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(53, 158)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 24)
        Me.Label12.TabIndex = 606
        Me.Label12.Text = "Semana 3"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(209, 159)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 21)
        Me.Label13.TabIndex = 605
        Me.Label13.Text = "$"
        '
        'txtPresupuesto2
        '
        Me.txtPresupuesto2.BackColor = System.Drawing.Color.White
        Me.txtPresupuesto2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.txtPresupuesto2.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtPresupuesto2.Location = New System.Drawing.Point(230, 114)
        Me.txtPresupuesto2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPresupuesto2.Name = "txtPresupuesto2"
        Me.txtPresupuesto2.Size = New System.Drawing.Size(172, 28)
        Me.txtPresupuesto2.TabIndex = 1
        Me.txtPresupuesto2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(53, 115)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 24)
        Me.Label8.TabIndex = 603
        Me.Label8.Text = "Semana 2"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(209, 117)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 21)
        Me.Label9.TabIndex = 602
        Me.Label9.Text = "$"
        '
        'dtpFechaProyDoc
        '
        Me.dtpFechaProyDoc.Enabled = False
        Me.dtpFechaProyDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.dtpFechaProyDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaProyDoc.Location = New System.Drawing.Point(458, 70)
        Me.dtpFechaProyDoc.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpFechaProyDoc.Name = "dtpFechaProyDoc"
        Me.dtpFechaProyDoc.Size = New System.Drawing.Size(131, 26)
        Me.dtpFechaProyDoc.TabIndex = 594
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Maroon
        Me.Label30.Location = New System.Drawing.Point(253, 42)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 20)
        Me.Label30.TabIndex = 600
        Me.Label30.Text = "Presupuesto:"
        '
        'btnCierraPnlAplica
        '
        Me.btnCierraPnlAplica.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.btnCierraPnlAplica.FlatAppearance.BorderSize = 0
        Me.btnCierraPnlAplica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCierraPnlAplica.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCierraPnlAplica.ForeColor = System.Drawing.Color.White
        Me.btnCierraPnlAplica.Location = New System.Drawing.Point(447, 241)
        Me.btnCierraPnlAplica.Name = "btnCierraPnlAplica"
        Me.btnCierraPnlAplica.Size = New System.Drawing.Size(130, 37)
        Me.btnCierraPnlAplica.TabIndex = 6
        Me.btnCierraPnlAplica.Text = "Cancelar"
        Me.btnCierraPnlAplica.UseVisualStyleBackColor = False
        '
        'txtPresupuesto1
        '
        Me.txtPresupuesto1.BackColor = System.Drawing.Color.White
        Me.txtPresupuesto1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.txtPresupuesto1.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtPresupuesto1.Location = New System.Drawing.Point(230, 72)
        Me.txtPresupuesto1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPresupuesto1.Name = "txtPresupuesto1"
        Me.txtPresupuesto1.Size = New System.Drawing.Size(172, 28)
        Me.txtPresupuesto1.TabIndex = 0
        Me.txtPresupuesto1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAplicaProyDoc
        '
        Me.btnAplicaProyDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.btnAplicaProyDoc.FlatAppearance.BorderSize = 0
        Me.btnAplicaProyDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAplicaProyDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAplicaProyDoc.ForeColor = System.Drawing.Color.White
        Me.btnAplicaProyDoc.Location = New System.Drawing.Point(447, 150)
        Me.btnAplicaProyDoc.Name = "btnAplicaProyDoc"
        Me.btnAplicaProyDoc.Size = New System.Drawing.Size(130, 60)
        Me.btnAplicaProyDoc.TabIndex = 5
        Me.btnAplicaProyDoc.Text = "Aplicar"
        Me.btnAplicaProyDoc.UseVisualStyleBackColor = False
        '
        'lblSem1
        '
        Me.lblSem1.AutoSize = True
        Me.lblSem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.lblSem1.ForeColor = System.Drawing.Color.Maroon
        Me.lblSem1.Location = New System.Drawing.Point(53, 75)
        Me.lblSem1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSem1.Name = "lblSem1"
        Me.lblSem1.Size = New System.Drawing.Size(95, 24)
        Me.lblSem1.TabIndex = 599
        Me.lblSem1.Text = "Semana 1"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label27.Location = New System.Drawing.Point(209, 75)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(21, 21)
        Me.Label27.TabIndex = 479
        Me.Label27.Text = "$"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Maroon
        Me.Label28.Location = New System.Drawing.Point(454, 42)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(138, 20)
        Me.Label28.TabIndex = 597
        Me.Label28.Text = "Fecha Captura:"
        '
        'txtId_Concepto
        '
        Me.txtId_Concepto.BackColor = System.Drawing.Color.White
        Me.txtId_Concepto.Enabled = False
        Me.txtId_Concepto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_Concepto.Location = New System.Drawing.Point(510, 4)
        Me.txtId_Concepto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtId_Concepto.Name = "txtId_Concepto"
        Me.txtId_Concepto.Size = New System.Drawing.Size(79, 24)
        Me.txtId_Concepto.TabIndex = 483
        Me.txtId_Concepto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtId_Concepto.Visible = False
        '
        'eeff_AplicaPresupuestoConcepto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(634, 314)
        Me.Controls.Add(Me.pnlAplicar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "eeff_AplicaPresupuestoConcepto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "eeff_AplicaPresupuestoConcepto"
        Me.pnlAplicar.ResumeLayout(False)
        Me.pnlAplicar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlAplicar As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblConcepto As System.Windows.Forms.Label
    Friend WithEvents txtPresupuesto5 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPresupuesto4 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtPresupuesto3 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPresupuesto2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaProyDoc As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnCierraPnlAplica As System.Windows.Forms.Button
    Friend WithEvents txtPresupuesto1 As System.Windows.Forms.TextBox
    Friend WithEvents btnAplicaProyDoc As System.Windows.Forms.Button
    Friend WithEvents lblSem1 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtId_Concepto As System.Windows.Forms.TextBox
    Friend WithEvents txtMovimiento As System.Windows.Forms.TextBox
End Class
