'The "loading" window that a screen shows while a long task runs: IniciarModal shows it (1 the
'program's start, 2 a screen's process), CancelarModal closes it.
Public Class miBackWorker

    Private Ventana As Form

    Public Sub IniciarModal(ByVal Tipo As Integer)
        CancelarModal()
        Ventana = New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.CenterScreen,
                                 .Size = New Size(260, 90), .ShowInTaskbar = False}
        Dim Imagen As New PictureBox With {.Dock = DockStyle.Left, .Width = 60, .SizeMode = PictureBoxSizeMode.Zoom,
                                           .Image = My.Resources.cargando_001}
        Dim Mensaje As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                       .Text = If(Tipo = 1, "Iniciando " & My.Application.Info.ProductName & "...", "Procesando, espere...")}
        Ventana.Controls.Add(Mensaje)
        Ventana.Controls.Add(Imagen)
        Ventana.Show()
        Ventana.Refresh()
    End Sub

    Public Sub CancelarModal()
        If Ventana IsNot Nothing Then
            Ventana.Close()
            Ventana.Dispose()
            Ventana = Nothing
        End If
    End Sub

End Class
