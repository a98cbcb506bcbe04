Imports System.Data.SqlClient

'Entry to the program: checks the user and password against Gob_Usuarios, loads the user's profile
'and its menu rows, then opens the main window (which closes this one when it loads).
Public Class frmLogin

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ' An error from either query or from reading the row jumps to L0, which shows the message
        ' and leaves this window open.
        On Error GoTo L0
        ' The inner join with Gob_Perfiles means only active users whose profile exists are found;
        ' the typed name is trimmed and passed as a parameter.
        Dim Usuario As DataTable = TraeTabla("Select U.usuario, U.nombre, U.password, U.id_grupo, U.cambiar_password, U.id_empresa, U.id_sucursal, U.id_empleado, P.id_perfil, P.tipo From Gob_Usuarios U Join Gob_Perfiles P On P.id_perfil = U.id_perfil Where U.usuario = @Usuario And U.estatus = 1", "@Usuario", Trim(TxtUsuario.Text))
        ' An unknown user and a wrong password get the same message, and only the password box is
        ' cleared so the user name can be kept.
        If Usuario.Rows.Count = 0 OrElse Trim(Usuario.Rows(0)("password")) <> TxtPassword.Text Then
            MsgBox("Usuario o contraseña incorrectos.", MsgBoxStyle.Critical, "Acceso")
            TxtPassword.Text = ""
            TxtPassword.Focus()
            Exit Sub
        End If
        ' Each & "" turns a null column into an empty string before Trim, so optional columns such
        ' as id_empleado or id_sucursal do not fail when null.
        With Usuario.Rows(0)
            Glb_Usuario = Trim(.Item("usuario"))
            Glb_Id_Usuario = Trim(.Item("usuario"))
            Glb_GrupoUsuario = Trim(.Item("id_grupo") & "")
            Glb_TipoPerfil = Trim(.Item("tipo") & "")
            Glb_iCambiar_pass = .Item("cambiar_password")
            Glb_user_pass = Trim(.Item("password"))
            Glb_Id_Empresa = Trim(.Item("id_empresa") & "")
            Glb_Id_Sucursal = Trim(.Item("id_sucursal") & "")
            Glb_Id_Empleado = Trim(.Item("id_empleado") & "")
            Glb_Nombre_Empleado = Trim(.Item("nombre") & "")
            Glb_NombreUsuario = Trim(.Item("nombre") & "")
            ' Ordering by orden_grupo, grupo and then orden keeps the access rows of one group
            ' together and in their set order.
            Glb_dtAccesos_Perfil = TraeTabla("Select grupo, tipo, forma, descripcion, alta, modificar, consultar, eliminar From Gob_Perfiles_Accesos Where id_perfil = @Perfil Order By orden_grupo, grupo, orden", "@Perfil", .Item("id_perfil"))
        End With
        Me.Hide()
        MdiPrincipal.Show()
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( Acceso )")
    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        Me.Close()
    End Sub

End Class
