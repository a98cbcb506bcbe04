' Stand-in for the web hosts named in the program's code: the updates server
' (http://updates.example/aplicaciones/..., frmNetControl downloads Temporal.accdb from it) and the
' reports web application (http://reportes.example:8081/app_Reportes/..., conta_gastos shows its
' expenses page). A plain HTTP/1.1 server bound to 127.0.0.1; the program reaches it as its HTTP
' proxy (app.config, system.net/defaultProxy), so requests arrive with the full address
' ("GET http://updates.example/... HTTP/1.1") and are answered by their path:
'   /app_Reportes/modulos/contabilidad/conta-gastos.php?I=user&E=company&G=group  -> an HTML page
'   any other path -> the file of that path under the files folder (404 when there is none).
' Usage: dotnet WebServer.dll [port (8088)] [files folder (files beside the program)]
Module Program

    Private Raiz As String

    Sub Main(args As String())
        Dim Puerto As Integer = If(args.Length > 0, CInt(args(0)), 8088)
        Raiz = If(args.Length > 1, args(1), Path.Combine(AppContext.BaseDirectory, "files"))
        Dim Escucha As New TcpListener(IPAddress.Loopback, Puerto)
        Escucha.Start()
        Console.WriteLine("WebServer on 127.0.0.1:" & Puerto & ", files in " & Raiz)
        Do
            Dim Cliente As TcpClient = Escucha.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Atiende(Cliente))
        Loop
    End Sub

    Private Sub Atiende(Cliente As TcpClient)
        Try
            Using Flujo As NetworkStream = Cliente.GetStream()
                Dim Lector As New StreamReader(Flujo, Encoding.ASCII)
                Dim Linea As String = Lector.ReadLine()
                If String.IsNullOrEmpty(Linea) Then Return
                While Not String.IsNullOrEmpty(Lector.ReadLine()) ' headers are not needed
                End While
                Dim Partes As String() = Linea.Split(" "c)
                Dim Destino As String = If(Partes.Length > 1, Partes(1), "/")
                If Destino.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then Destino = New Uri(Destino).PathAndQuery
                Dim Ruta As String = Uri.UnescapeDataString(Destino.Split("?"c)(0))
                Dim Consulta As String = If(Destino.Contains("?"), Destino.Substring(Destino.IndexOf("?"c) + 1), "")
                Console.WriteLine(Partes(0) & " " & Destino)
                If Ruta.EndsWith("/conta-gastos.php", StringComparison.OrdinalIgnoreCase) Then
                    Responde(Flujo, 200, "text/html; charset=utf-8", Encoding.UTF8.GetBytes(PaginaGastos(Consulta)))
                    Return
                End If
                Dim Archivo As String = Path.GetFullPath(Path.Combine(Raiz, Ruta.TrimStart("/"c)))
                If Archivo.StartsWith(Path.GetFullPath(Raiz)) AndAlso File.Exists(Archivo) Then
                    Responde(Flujo, 200, "application/octet-stream", File.ReadAllBytes(Archivo))
                Else
                    Responde(Flujo, 404, "text/plain", Encoding.ASCII.GetBytes("Not found: " & Ruta))
                End If
            End Using
        Catch ex As Exception
            Console.WriteLine("error: " & ex.Message)
        Finally
            Cliente.Close()
        End Try
    End Sub

    Private Sub Responde(Flujo As Stream, Codigo As Integer, Tipo As String, Cuerpo As Byte())
        Dim Cabecera As String = "HTTP/1.1 " & Codigo & If(Codigo = 200, " OK", " Not Found") & vbCrLf &
            "Content-Type: " & Tipo & vbCrLf & "Content-Length: " & Cuerpo.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
        Dim Bytes As Byte() = Encoding.ASCII.GetBytes(Cabecera)
        Flujo.Write(Bytes, 0, Bytes.Length)
        Flujo.Write(Cuerpo, 0, Cuerpo.Length)
    End Sub

    ' The expenses page for the user (I), company (E) and group (G) it was asked for.
    Private Function PaginaGastos(Consulta As String) As String
        Dim Valores As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each Par As String In Consulta.Split("&"c, StringSplitOptions.RemoveEmptyEntries)
            Dim i As Integer = Par.IndexOf("="c)
            If i > 0 Then Valores(Par.Substring(0, i)) = WebUtility.HtmlEncode(Uri.UnescapeDataString(Par.Substring(i + 1).Replace("+", " ")))
        Next
        Dim Valor = Function(k As String) If(Valores.ContainsKey(k), Valores(k), "")
        Return "<!DOCTYPE html><html><head><meta charset=""utf-8""><title>Reporte de Gastos</title></head><body>" &
            "<h1>Reporte de Gastos</h1><table>" &
            "<tr><th>Usuario</th><td id=""usuario"">" & Valor("I") & "</td></tr>" &
            "<tr><th>Empresa</th><td id=""empresa"">" & Valor("E") & "</td></tr>" &
            "<tr><th>Grupo</th><td id=""grupo"">" & Valor("G") & "</td></tr>" &
            "</table></body></html>"
    End Function

End Module
