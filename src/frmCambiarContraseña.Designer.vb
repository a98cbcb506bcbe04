<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCambiarContraseña
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LblNueva = New System.Windows.Forms.Label()
        Me.LblConfirmar = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.TxtNueva = New System.Windows.Forms.TextBox()
        Me.TxtConfirmar = New System.Windows.Forms.TextBox()
        Me.CmdAceptar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.txtPassword.Visible = False
        Me.LblNueva.Location = New System.Drawing.Point(20, 23)
        Me.LblNueva.Size = New System.Drawing.Size(110, 20)
        Me.LblNueva.Text = "Nueva contraseña :"
        Me.LblConfirmar.Location = New System.Drawing.Point(20, 55)
        Me.LblConfirmar.Size = New System.Drawing.Size(110, 20)
        Me.LblConfirmar.Text = "Confirmar :"
        Me.TxtNueva.Location = New System.Drawing.Point(135, 20)
        Me.TxtNueva.Name = "TxtNueva"
        Me.TxtNueva.Size = New System.Drawing.Size(150, 20)
        Me.TxtNueva.UseSystemPasswordChar = True
        Me.TxtConfirmar.Location = New System.Drawing.Point(135, 52)
        Me.TxtConfirmar.Name = "TxtConfirmar"
        Me.TxtConfirmar.Size = New System.Drawing.Size(150, 20)
        Me.TxtConfirmar.UseSystemPasswordChar = True
        Me.CmdAceptar.Location = New System.Drawing.Point(210, 90)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(75, 25)
        Me.CmdAceptar.Text = "Aceptar"
        Me.AcceptButton = Me.CmdAceptar
        Me.ClientSize = New System.Drawing.Size(305, 130)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblNueva, Me.LblConfirmar, Me.txtPassword, Me.TxtNueva, Me.TxtConfirmar, Me.CmdAceptar})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmCambiarContraseña"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambiar Contraseña"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents LblNueva As System.Windows.Forms.Label
    Friend WithEvents LblConfirmar As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents TxtNueva As System.Windows.Forms.TextBox
    Friend WithEvents TxtConfirmar As System.Windows.Forms.TextBox
    Friend WithEvents CmdAceptar As System.Windows.Forms.Button
End Class
