<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNetControl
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
        Me.BtnCopiarBaseTempo = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BtnCopiarBaseTempo
        '
        Me.BtnCopiarBaseTempo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnCopiarBaseTempo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCopiarBaseTempo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnCopiarBaseTempo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopiarBaseTempo.Location = New System.Drawing.Point(0, 0)
        Me.BtnCopiarBaseTempo.Name = "BtnCopiarBaseTempo"
        Me.BtnCopiarBaseTempo.Size = New System.Drawing.Size(257, 68)
        Me.BtnCopiarBaseTempo.TabIndex = 0
        Me.BtnCopiarBaseTempo.Text = "Crear Base de Datos Temporal"
        Me.BtnCopiarBaseTempo.UseVisualStyleBackColor = False
        '
        'frmNetControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(257, 68)
        Me.Controls.Add(Me.BtnCopiarBaseTempo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNetControl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Crear Temporal.accdb"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnCopiarBaseTempo As System.Windows.Forms.Button
End Class
