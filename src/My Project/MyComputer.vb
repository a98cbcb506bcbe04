Namespace My

    'Replacement of one member of My.Computer.Network: DownloadFile with user, password, showUI,
    'timeout and overwrite (frmNetControl's call). Its progress dialog (showUI) fails under Mono, so the
    'file is downloaded without one, through the proxy the settings name (app.config, system.net). As
    'on Windows, a "\" of the destination separates its folders and a missing folder is created (under
    'Mono, "C:\NetVOficina\Temporal.accdb" lands in C:/NetVOficina of the current folder).
    Partial Friend Class MyComputer

        Private ReadOnly Red As New RedSinDialogo

        Public Shadows ReadOnly Property Network As RedSinDialogo
            Get
                Return Red
            End Get
        End Property

    End Class

    Friend Class RedSinDialogo
        Inherits Global.Microsoft.VisualBasic.Devices.Network

        Public Overloads Sub DownloadFile(address As String, destinationFileName As String, userName As String, password As String, showUI As Boolean, connectionTimeout As Integer, overwrite As Boolean)
            Dim Destino As String = destinationFileName.Replace("\"c, IO.Path.DirectorySeparatorChar)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Destino))
            MyBase.DownloadFile(address, Destino, userName, password, False, connectionTimeout, overwrite)
        End Sub

    End Class
End Namespace
