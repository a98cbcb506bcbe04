'Copies the report files from the reports source (My.Settings.RutaReportesOrigen) into the folder in txtDestino.
Public Class frmDescargarReportes

    Private Sub CmdDescargar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDescargar.Click
        ' Any error while creating folders or copying, such as a missing source folder or a bad
        ' destination path, jumps to L0 and shows the message; files copied before the error stay
        ' in place.
        On Error GoTo L0
        Dim Origen As String = My.Settings.RutaReportesOrigen
        Dim Copiados As Integer = 0
        IO.Directory.CreateDirectory(txtDestino.Text)
        For Each Archivo As String In IO.Directory.GetFiles(Origen, "*", IO.SearchOption.AllDirectories)
            ' Keeps each file's path relative to the source, so subfolders are rebuilt under the
            ' destination: with source C:\Rep, C:\Rep\Ventas\a.rpt goes to
            ' txtDestino\Ventas\a.rpt; TrimStart keeps Combine from treating the remainder as a
            ' rooted path.
            Dim Destino As String = IO.Path.Combine(txtDestino.Text, Archivo.Substring(Origen.Length).TrimStart(IO.Path.DirectorySeparatorChar))
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Destino))
            IO.File.Copy(Archivo, Destino, True)
            Copiados += 1
        Next
        MsgBox(Copiados & " archivo(s) de " & lblopcion.Text & " copiados a " & txtDestino.Text, MsgBoxStyle.Information, Me.Text)
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( " & Me.Text & " )")
    End Sub

End Class
