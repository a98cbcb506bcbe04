' Lets the user pick a starting account from a selection dialog or by typing, and shows that
' account's name for the current company; another button opens FrmModalProrrateoNuevo modally.
Option Explicit On

Public Class FrmProrrateoConfiguracion

    Private Sub BtnBuscaCuenta1_Click(sender As Object, e As EventArgs) Handles BtnBuscaCuenta1.Click
        ' Cleared first so that a dialog closed without a choice leaves this blank and the text
        ' box keeps its old value.
        NetVariables.NumCuentaContable = ""
        Try
        FrmSelCuentaContable.ShowDialog()
        If Trim(NetVariables.NumCuentaContable) <> "" Then
            TxtCuentaInicial.Text = NetVariables.NumCuentaContable
            TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(NetVariables.Glb_Id_Empresa), Trim(TxtCuentaInicial.Text))
        End If
        Catch ex As Exception
            TxtNombreCuentaInicial.Text = ""
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TxtCuentaInicial_TextChanged(sender As Object, e As EventArgs) Handles TxtCuentaInicial.TextChanged
        If Trim(TxtCuentaInicial.Text) <> "" Then
            ' Runs on every edit, including the one made by the selection button; a blank box
            ' keeps the previous name.
            TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(NetVariables.Glb_Id_Empresa), Trim(TxtCuentaInicial.Text))
        End If
    End Sub

    Private Sub btn_NuevoProrrateo_Click(sender As Object, e As EventArgs) Handles btn_NuevoProrrateo.Click


        Dim ModalProrrateo As New FrmModalProrrateoNuevo
        ModalProrrateo.ShowDialog()

    End Sub

    Private Sub btn_selAll_Click(sender As Object, e As EventArgs)

    End Sub
End Class
