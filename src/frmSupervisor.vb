'Supervisor authorisation: a supervisor (or a user holding the permission in txtPermisoAutorizacion)
'types his user and password; Supervisor is left in "SI" when they are right, "NO" otherwise.
Public Class frmSupervisor

    'Runs each time the dialog is shown (the default instance is shown again and again).
    Private Sub frmSupervisor_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Supervisor = "NO"
        txtUsuario.Text = ""
        txtPassword.Text = ""
        txtUsuario.Focus()
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        Dim Tabla As DataTable = ConsultaAparte("Select U.password, U.supervisor, (Select Count(*) From Gob_Usuarios_Permisos P Where P.usuario = U.usuario And P.permiso = @Permiso) As permisos From Gob_Usuarios U Where U.usuario = @Usuario And U.estatus = 1",
                                                "@Usuario", Trim(txtUsuario.Text), "@Permiso", Trim(txtPermisoAutorizacion.Text))
        If Tabla.Rows.Count = 0 OrElse Trim(Tabla.Rows(0)("password") & "") <> txtPassword.Text Then
            Supervisor = "NO"
            MsgBox("Usuario o contraseña incorrectos.", MsgBoxStyle.Critical, "Autorizacion de Supervisor")
            txtPassword.Text = ""
            txtPassword.Focus()
            Exit Sub
        End If
        If Valor(Tabla.Rows(0)("supervisor")) <> 1 And Valor(Tabla.Rows(0)("permisos")) = 0 Then
            Supervisor = "NO"
            MsgBox("El usuario " & Trim(txtUsuario.Text) & " no puede autorizar la operacion " & Trim(txtPermisoAutorizacion.Text), MsgBoxStyle.Critical, "Autorizacion de Supervisor")
            Exit Sub
        End If
        Supervisor = "SI"
        Me.Close()
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        Supervisor = "NO"
        Me.Close()
    End Sub

End Class
