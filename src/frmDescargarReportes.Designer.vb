<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDescargarReportes
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblopcion = New System.Windows.Forms.Label()
        Me.txtDestino = New System.Windows.Forms.TextBox()
        Me.CmdDescargar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblopcion.Location = New System.Drawing.Point(20, 20)
        Me.lblopcion.Size = New System.Drawing.Size(300, 20)
        Me.txtDestino.Location = New System.Drawing.Point(20, 45)
        Me.txtDestino.Name = "txtDestino"
        Me.txtDestino.Size = New System.Drawing.Size(300, 20)
        Me.CmdDescargar.Location = New System.Drawing.Point(220, 80)
        Me.CmdDescargar.Name = "CmdDescargar"
        Me.CmdDescargar.Size = New System.Drawing.Size(100, 25)
        Me.CmdDescargar.Text = "Descargar"
        Me.ClientSize = New System.Drawing.Size(345, 120)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblopcion, Me.txtDestino, Me.CmdDescargar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmDescargarReportes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblopcion As System.Windows.Forms.Label
    Friend WithEvents txtDestino As System.Windows.Forms.TextBox
    Friend WithEvents CmdDescargar As System.Windows.Forms.Button
End Class
