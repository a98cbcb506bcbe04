''' <summary>
''' On load, builds the report address from Glb_Usuario, Glb_Id_Empresa and Glb_GrupoUsuario and
''' opens it in WebBrowser1; CmdSalir closes the form.
''' </summary>
Public Class conta_gastos
    Private Sub conta_gastos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Overwrites the shared Glb_sURL_Rpts each time the form loads.
        Glb_sURL_Rpts = "http://reportes.example:8081/app_Reportes/modulos/contabilidad/conta-gastos.php?I=" + Glb_Usuario + "&E=" + Glb_Id_Empresa + "&G=" + Glb_GrupoUsuario
        WebBrowser1.Navigate(Glb_sURL_Rpts)
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub
End Class
