<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LblUsuario = New System.Windows.Forms.Label()
        Me.LblPassword = New System.Windows.Forms.Label()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.CmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.LblUsuario.Location = New System.Drawing.Point(20, 23)
        Me.LblUsuario.Size = New System.Drawing.Size(80, 20)
        Me.LblUsuario.Text = "Usuario :"
        Me.LblPassword.Location = New System.Drawing.Point(20, 55)
        Me.LblPassword.Size = New System.Drawing.Size(80, 20)
        Me.LblPassword.Text = "Contraseña :"
        Me.TxtUsuario.Location = New System.Drawing.Point(105, 20)
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.Size = New System.Drawing.Size(160, 20)
        Me.TxtPassword.Location = New System.Drawing.Point(105, 52)
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.Size = New System.Drawing.Size(160, 20)
        Me.TxtPassword.UseSystemPasswordChar = True
        Me.CmdAceptar.Location = New System.Drawing.Point(105, 90)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(75, 25)
        Me.CmdAceptar.Text = "Aceptar"
        Me.CmdCancelar.Location = New System.Drawing.Point(190, 90)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(75, 25)
        Me.CmdCancelar.Text = "Cancelar"
        Me.AcceptButton = Me.CmdAceptar
        Me.CancelButton = Me.CmdCancelar
        Me.ClientSize = New System.Drawing.Size(290, 130)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblUsuario, Me.LblPassword, Me.TxtUsuario, Me.TxtPassword, Me.CmdAceptar, Me.CmdCancelar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "elraVia - Acceso"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LblUsuario As System.Windows.Forms.Label
    Friend WithEvents LblPassword As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents CmdAceptar As System.Windows.Forms.Button
    Friend WithEvents CmdCancelar As System.Windows.Forms.Button
End Class
