' Fills a journal-entries object and serializes it to a fixed output path using the PLZ namespace
' prefix. obtenerPolizas must be called before crearPolizaXml. The Finally block closes the writer
' even when serialization throws, and the file is then reloaded and saved again through XDocument.
' There is no overwrite prompt, and exceptions reach the caller.
Imports System.Xml
Imports System.Text
Imports System.Xml.Serialization
Imports System.Xml.Linq


Namespace leerXml
    Public Class CrearPoliza
        Private poliza As Polizas

        Public Sub New()
            poliza = New Polizas()
        End Sub

        Public Sub obtenerPolizas(ByVal año As Integer, ByVal _polizaMes As PolizasMes, ByVal _polizasPoliza() As PolizasPoliza, ByVal rfc As String, ByVal version As String)
            poliza.Ano = año
            poliza.Mes = _polizaMes
            poliza.Poliza = _polizasPoliza
            poliza.RFC = rfc
            poliza.Version = version
        End Sub

        Sub crearPolizaXml()
            Dim dir As String = "C:\DropBox\xmlPoliza.xml"
            ' XmlTextWriter creates or truncates the file at once, before any content is
            ' serialized.
            Dim Writer As New System.Xml.XmlTextWriter(dir, System.Text.Encoding.UTF8)
            Try
            Dim namespaces As New System.Xml.Serialization.XmlSerializerNamespaces()
            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(Polizas))
            namespaces.Add("PLZ", "http://www.sat.gob.mx/polizas")
            serializer.Serialize(Writer, poliza, namespaces)
            Finally
                Writer.Close()
            End Try

            ' If Serialize threw, Finally still closes the writer, but the exception skips this
            ' reload.
            Dim documento As XDocument = XDocument.Load(dir)
            documento.Save(dir)
        End Sub

    End Class
End Namespace
