' Fills an account-catalog object from caller values and writes it as XML to a chosen file.
' obtenerCatalogo must run before CrearCatalogosXml, or the empty catalogocuentas from the
' constructor is what gets serialized. An existing file is overwritten only after the user
' confirms, and errors appear as a message box with a False result.
Namespace leerXml

    Public Class CrearCatalogo


        Private Catalogo As catalogocuentas

        Public Sub New()
            Catalogo = New catalogocuentas()
        End Sub

        Public Sub obtenerCatalogo(ByVal mes As CatalogoMes, ByVal año As Integer, ByVal _catalogoCtas() As CatalogoCtas, ByVal rfc As String, ByVal totalCtas As Integer, ByVal version As String)
            Catalogo.Mes = mes
            Catalogo.Anio = año
            Catalogo.Ctas = _catalogoCtas
            Catalogo.RFC = rfc
            Catalogo.Version = version
        End Sub

        Function CrearCatalogosXml(ByVal NombreArchivo As String) As Boolean
            Try
                If System.IO.File.Exists(NombreArchivo) Then
                    ' Choosing No keeps the old file and returns False before any writer is
                    ' opened.
                    If MsgBox("El Archivo Xml a Generar : " & vbCr & Trim(NombreArchivo) & vbCr & "ya existe en la carpeta especificada, deseas sobre escribir este archivo ?", vbYesNo + vbCritical, "Archivo Existente") = MsgBoxResult.No Then
                        Return False
                    End If
                End If

                Using Writer As New System.Xml.XmlTextWriter(NombreArchivo, System.Text.Encoding.UTF8)
                Dim namespaces As New System.Xml.Serialization.XmlSerializerNamespaces()
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(catalogocuentas))
                ' Only the xsi prefix is registered here.
                namespaces.Add("xsi", "http://www.w3.org/2001/XMLSchema-instance")
                serializer.Serialize(Writer, Catalogo, namespaces)
                Writer.Close()
                End Using

                ' The file is reloaded after the Using block has released it, then saved again
                ' through XDocument.
                Dim documento As XDocument = XDocument.Load(NombreArchivo)
                documento.Save(NombreArchivo)

                Return True
            Catch ex As Exception
                ' Exceptions from writing, reloading or saving all end here and return False.
                CrearCatalogosXml = False
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al crear Xml del Catalogo Contable")
            End Try
        End Function
    End Class
End Namespace
