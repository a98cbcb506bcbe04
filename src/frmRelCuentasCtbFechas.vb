' When the form loads, passes its cmdRefrescar button to VOficina.btnMostrar.
Imports CD_Archivo13

Public Class frmRelCuentasCtbFechas
    Private Sub frmRelCuentasCtbFechas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(cmdRefrescar)
    End Sub
End Class
