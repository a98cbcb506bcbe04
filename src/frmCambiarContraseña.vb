Imports System.Data.SqlClient

'Change of the user's password, required while Gob_Usuarios.cambiar_password is 1.
Public Class frmCambiarContraseña

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        On Error GoTo L0
        ' The new password is refused when blank after trimming, when it differs from the
        ' confirmation, or when it equals txtPassword; only the blank check trims.
        If Trim(TxtNueva.Text) = "" Or TxtNueva.Text <> TxtConfirmar.Text Or TxtNueva.Text = txtPassword.Text Then
            MsgBox("La nueva contraseña debe ser distinta de la actual y coincidir con su confirmación.", MsgBoxStyle.Exclamation, "Cambiar Contraseña")
            Exit Sub
        End If
        ' One statement sets the password and clears the flag, so both change together or neither
        ' does.
        Dim Cmd As New SqlCommand("Update Gob_Usuarios Set password = @Password, cambiar_password = 0 Where usuario = @Usuario", Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Password", TxtNueva.Text)
        Cmd.Parameters.AddWithValue("@Usuario", Glb_Usuario)
        Cmd.ExecuteNonQuery()
        ' The globals change only after the update succeeds, because an error jumps to L0 first.
        Glb_user_pass = TxtNueva.Text
        Glb_iCambiar_pass = 0
        Me.Close()
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( Cambiar Contraseña )")
    End Sub

End Class
