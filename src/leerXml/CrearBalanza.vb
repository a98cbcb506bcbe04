' Builds a trial-balance object from caller-supplied values and serializes it to an XML file.
' obtenerBalanza must run before crearBalanzaXml, because the constructor only creates an empty
' Balanza and the writer serializes whatever the balanza field holds at that moment. Saving asks
' before overwriting an existing file and reports failures in a message box instead of throwing.
Namespace leerXml
    Public Class CrearBalanza
        Private balanza As Balanza
        Private ctas() As BalanzaCtas

        Public Sub New()
            balanza = New Balanza()
        End Sub

        Public Sub obtenerBalanza(ByVal año As String, ByVal _balanzaCtas() As BalanzaCtas, ByVal _balanzaMes As BalanzaMes, ByVal Rfc As String, ByVal TipoEnvio As String, version As String)
            ' CInt throws on a non-numeric year string, and nothing here catches it, so the error
            ' reaches the caller.
            balanza.Anio = CInt(año)
            balanza.Ctas = _balanzaCtas
            balanza.Mes = _balanzaMes
            balanza.RFC = Rfc
            balanza.Version = version
            'Tomamos solo un caracter para TipoEnvio ( N = Normal / C = Complementaria) (Meses calendario con informaion)
            balanza.TipoEnvio = Mid(Trim(TipoEnvio), 1, 1)
        End Sub

        Function crearBalanzaXml(ByVal Archivo As String) As Boolean
            Try
                If System.IO.File.Exists(Archivo) Then
                    ' Answering No leaves the existing file untouched and returns False without
                    ' writing anything.
                    If MsgBox("El Archivo Xml a Generar : " & vbCr & Trim(Archivo) & vbCr & "ya existe en la carpeta especificada, deseas sobre escribir este archivo ?", vbYesNo + vbCritical, "Archivo Existente") = MsgBoxResult.No Then
                        Return False
                    End If
                End If

                Using Writer As New System.Xml.XmlTextWriter(Archivo, System.Text.Encoding.UTF8)
                Dim namespaces As New System.Xml.Serialization.XmlSerializerNamespaces()
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(Balanza))
                ' Registering these prefixes lets the serializer write elements of these
                ' namespaces with BCE and xsi instead of prefixes it generates.
                namespaces.Add("BCE", "http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/BalanzaComprobacion")
                namespaces.Add("xsi", "http://www.w3.org/2001/XMLSchema-instance")
                serializer.Serialize(Writer, balanza, namespaces)
                End Using


                ' This reload must come after the Using block, so the writer has flushed and
                ' released the file. Saving through XDocument then rewrites the file with LINQ to
                ' XML's default formatting.
                Dim documento As XDocument = XDocument.Load(Archivo)
                documento.Save(Archivo)

                Return True
            Catch ex As Exception
                ' Any failure, including a serialization error or a locked file, gives False after
                ' the message box.
                crearBalanzaXml = False
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al crear Xml de la Balanza Contable Contable")
            End Try
        End Function


    End Class
End Namespace
