Imports System.Data.Odbc

Public Class frmNetControl


    Private Sub BtnCopiarBaseTempo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopiarBaseTempo.Click
        ' Any error, such as a failed folder creation or download, jumps to siguiente, which shows
        ' the error description in a message box.
        On Error GoTo siguiente
        Dim RutaTempo As String
        RutaTempo = "C:\NetVOficina\"
        Dim ArchivoTemporal As String = "C:\NetVOficina\Temporal.accdb"
        ' Creating the folder first gives DownloadFile a destination directory to write
        ' Temporal.accdb into.
        If Not System.IO.Directory.Exists(RutaTempo) Then
            Dim Carpeta As System.IO.DirectoryInfo = System.IO.Directory.CreateDirectory(RutaTempo)
        End If

        ' An existing local copy is replaced only when the user answers Yes; answering No leaves
        ' the file as it is and exits.
        If System.IO.File.Exists(ArchivoTemporal) = True Then
            Dim DeseaActualizar As MsgBoxResult = MsgBox("La Carpeta  'C:\NetVOficina\' ya contiene un archivo 'Temporal.Accdb', " + Chr(13) + "Deseas actualizar a la ultima version de base de datos Temporal ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Actualizar Base De Datos")
            If DeseaActualizar = MsgBoxResult.Yes Then
                ' The arguments pass empty credentials, show the progress dialog, allow a 1000 ms
                ' connection timeout and overwrite the existing file.
                My.Computer.Network.DownloadFile( _
                "http://updates.example/aplicaciones/Temporal.accdb", _
                "C:\NetVOficina\Temporal.accdb", "", "", True, _
                1000, True)
                MsgBox("El Directorio '" & Trim(RutaTempo) & "' y la base de datos temporal se creo correctamente", MsgBoxStyle.Information, "Directorio Creado Correctamente")
            Else
                Exit Sub
            End If
        Else
            ' With no local copy yet, the same download runs without asking the user first.
            My.Computer.Network.DownloadFile( _
                "http://updates.example/aplicaciones/Temporal.accdb", _
                "C:\NetVOficina\Temporal.accdb", "", "", True, _
                1000, True)
            MsgBox("El Directorio '" & Trim(RutaTempo) & "' y la base de datos temporal se creo correctamente", MsgBoxStyle.Information, "Directorio Creado Correctamente")
        End If

        ' Leaving here keeps the success path from falling into the error handler.
        Exit Sub
siguiente:
        MsgBox(Err.Description, , "Error ( Crear Directorio Temporal )")
    End Sub

    ''' <summary>
    ''' Opens an ODBC connection through the Access driver and closes it after showing Connected;
    ''' with no error handler, a failing Open raises an exception before any message appears.
    ''' </summary>
    Private Sub BtnCrearODBC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim MiConex As OdbcConnection
        Dim SqlTexto As String
        Dim MiCmd As OdbcCommand
        MiConex = New OdbcConnection("Driver={Microsoft Access Driver (*.accdb)}; DBQ=C:\NetVOficina\Temporal.accd; UID=;PWD=")
        SqlTexto = "Select * from Titles"
        MiCmd = New OdbcCommand(SqlTexto)
        MiConex.Open()
        MsgBox("Connected")
        MiConex.Close()
    End Sub

End Class
