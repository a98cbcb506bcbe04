Imports System.Data.SqlClient
Imports System.Globalization

'Electronic accounting: the folders of the CFDI XML files, reading a CFDI (its data, the SAT stamp's
'original string, the QR of its printed form), the received-invoice query and the links between
'posted entries and invoices.
Partial Public Module Conexiones

    'Rows that a stored procedure returns, run on the program's connection; each pair in Parametros
    'is a name and its value (Nothing is sent as NULL).
    Friend Function TablaDeProcedimiento(ByVal Nombre As String, ByVal ParamArray Parametros() As Object) As DataTable
        Return LlenaTabla(New SqlCommand(Nombre, Glb_cnnServer()) With {.CommandType = CommandType.StoredProcedure}, Parametros)
    End Function

    '##### Carpetas de los XML #####

    'Loads the download and organisation folders from NetParametros; a folder not stored yet gets
    'one under the user's documents, which is stored for the next time (and for SP_InsertaXML_Recibidos).
    'Their names are lower-case: frmXmlOrganizacionMasiva reads its origin folder through LCase.
    Public Sub GlbNetParametros()
        Dim Base As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), LCase(My.Application.Info.ProductName), "xml")
        RUTA_DESCARGARXML_EMITIDOS = ParametroRed("RUTA_DESCARGARXML_EMITIDOS", IO.Path.Combine(Base, "descarga", "emitidos"))
        RUTA_DESCARGARXML_RECIBIDOS = ParametroRed("RUTA_DESCARGARXML_RECIBIDOS", IO.Path.Combine(Base, "descarga", "recibidos"))
        RUTA_ORGANIZARXML_EMITIDOS = ParametroRed("RUTA_ORGANIZARXML_EMITIDOS", IO.Path.Combine(Base, "emitidos"))
        RUTA_ORGANIZARXML_RECIBIDOS = ParametroRed("RUTA_ORGANIZARXML_RECIBIDOS", IO.Path.Combine(Base, "recibidos"))
    End Sub

    Private Function ParametroRed(ByVal Parametro As String, ByVal Omision As String) As String
        Dim Dato As String = Trim(EscalarAparte("Select valor From NetParametros Where parametro = @Parametro", "@Parametro", Parametro) & "")
        If Dato <> "" Then Return Dato
        Dim Cmd As New SqlCommand("Insert Into NetParametros (parametro, valor) Values (@Parametro, @Valor)", Glb_cnnServer())
        Cmd.Parameters.AddWithValue("@Parametro", Parametro)
        Cmd.Parameters.AddWithValue("@Valor", Omision)
        Cmd.ExecuteNonQuery()
        Return Omision
    End Function

    '##### Lectura de un CFDI #####

    'Attribute of a CFDI element whatever the case of its name (CFDI 3.2 writes "rfc", 3.3 "Rfc"); "" when absent.
    Private Function AtributoCfdi(ByVal Elemento As XElement, ByVal Nombre As String) As String
        If Elemento Is Nothing Then Return ""
        Dim Atributo As XAttribute = Elemento.Attributes().FirstOrDefault(Function(a) String.Equals(a.Name.LocalName, Nombre, StringComparison.OrdinalIgnoreCase))
        Return If(Atributo Is Nothing, "", Atributo.Value)
    End Function

    Private Function ElementoCfdi(ByVal Padre As XElement, ByVal Nombre As String) As XElement
        Return Padre.Descendants().FirstOrDefault(Function(x) x.Name.LocalName = Nombre)
    End Function

    'Issuer RFC, date (text of the current culture), currency, total and UUID of a CFDI file. A file
    'that is not well-formed XML, or not a Comprobante, raises an XmlException.
    Public Function ExtraerInfoXml(ByVal Archivo As String) As String()
        Dim Raiz As XElement = XDocument.Load(Archivo).Root
        If Raiz.Name.LocalName <> "Comprobante" Then Throw New Xml.XmlException("El archivo " & Archivo & " no es un comprobante fiscal (CFDI).")
        Dim Fecha As Date = Xml.XmlConvert.ToDateTime(AtributoCfdi(Raiz, "Fecha"), Xml.XmlDateTimeSerializationMode.Unspecified)
        Return {AtributoCfdi(ElementoCfdi(Raiz, "Emisor"), "Rfc"), Fecha.ToString(), AtributoCfdi(Raiz, "Moneda"),
                AtributoCfdi(Raiz, "Total"), AtributoCfdi(ElementoCfdi(Raiz, "TimbreFiscalDigital"), "UUID")}
    End Function

    'Original string of the SAT stamp (TimbreFiscalDigital 1.0 or 1.1) of a CFDI; "" without a stamp.
    Public Function DameCadenaOriginal(ByVal Documento As XDocument) As String
        Dim Timbre As XElement = ElementoCfdi(Documento.Root, "TimbreFiscalDigital")
        If Timbre Is Nothing Then Return ""
        Dim Version As String = AtributoCfdi(Timbre, "Version")
        Dim Campos As New List(Of String) From {Version, AtributoCfdi(Timbre, "UUID"), AtributoCfdi(Timbre, "FechaTimbrado")}
        If Version <> "1.0" Then
            Campos.Add(AtributoCfdi(Timbre, "RfcProvCertif"))
            If AtributoCfdi(Timbre, "Leyenda") <> "" Then Campos.Add(AtributoCfdi(Timbre, "Leyenda"))
        End If
        Campos.Add(AtributoCfdi(Timbre, "SelloCFD"))
        Campos.Add(AtributoCfdi(Timbre, "NoCertificadoSAT"))
        Return "||" & String.Join("|", Campos) & "||"
    End Function

    'QR code of the text (the printed invoice's verification data).
    Public Function GeneraQR(ByVal Texto As String) As Image
        Using Generador As New QRCoder.QRCodeGenerator()
            Using Datos As QRCoder.QRCodeData = Generador.CreateQrCode(Texto, QRCoder.QRCodeGenerator.ECCLevel.Q)
                Using Flujo As New IO.MemoryStream(New QRCoder.PngByteQRCode(Datos).GetGraphic(4))
                    Return New Bitmap(Image.FromStream(Flujo))
                End Using
            End Using
        End Using
    End Function

    'PNG bytes of an image, as a report's picture field takes them.
    Public Function imgToByteConverter(ByVal Imagen As Image) As Byte()
        Using Flujo As New IO.MemoryStream()
            Imagen.Save(Flujo, Imaging.ImageFormat.Png)
            Return Flujo.ToArray()
        End Using
    End Function

    '##### Comprobantes guardados #####

    'Stored invoices (Opcion 1 received, any other issued) of an issuer and receiver RFC between two
    'dates; blank filters and the type TODOS match every invoice.
    Public Function CONTA_SP_XmlComprobantes(ByVal Opcion As Integer, ByVal RfcEmisor As String, ByVal RfcReceptor As String, ByVal FechaIni As Date, ByVal FechaFin As Date,
                                             ByVal Tipo As String, ByVal FolioFiscal As String, ByVal Serie As String, ByVal Folio As String) As SqlDataReader
        Dim Cmd As New SqlCommand("CONTA_SP_XmlComprobantes", Glb_cnnServer()) With {.CommandType = CommandType.StoredProcedure}
        Cmd.Parameters.AddWithValue("@Opcion", Opcion)
        Cmd.Parameters.AddWithValue("@Emisor", Trim(RfcEmisor & ""))
        Cmd.Parameters.AddWithValue("@Receptor", Trim(RfcReceptor & ""))
        Cmd.Parameters.AddWithValue("@FechaIni", FechaIni.Date)
        Cmd.Parameters.AddWithValue("@FechaFin", FechaFin.Date)
        Cmd.Parameters.AddWithValue("@Tipo", Trim(Tipo & ""))
        Cmd.Parameters.AddWithValue("@FolioFiscal", Trim(FolioFiscal & ""))
        Cmd.Parameters.AddWithValue("@SerieCfdi", Trim(Serie & ""))
        Cmd.Parameters.AddWithValue("@FolioCfdi", Trim(Folio & ""))
        Return Cmd.ExecuteReader()
    End Function

    'Links the CFDI file to the posted entry of the company in use (Accion 1), or removes the link
    'IdRel (Accion 0). A refusal (entry not found, invoice already linked) or a file that cannot be
    'read is shown and gives False.
    Public Function SP_SetXMLtoRelPolizaComprobante(ByVal Archivo As String, ByVal Poliza As String, ByVal Accion As Integer, ByVal IdRel As Integer) As Boolean
        Try
            Dim Datos() As String = {"", "", "", "0", ""}
            Dim Contenido As String = ""
            If Accion = 1 Then
                Datos = ExtraerInfoXml(Archivo)
                Contenido = IO.File.ReadAllText(Archivo)
            End If
            Dim Resultado As DataTable = TablaDeProcedimiento("SP_SetXMLtoRelPolizaComprobante",
                "@Id_Empresa", Trim(Glb_Id_Empresa), "@Poliza", Trim(Poliza & ""), "@Accion", Accion, "@Id_Rel", IdRel,
                "@UUID", Datos(4), "@Rfc_Emisor", Datos(0), "@Fecha_Comprobante", If(Accion = 1, CObj(CDate(Datos(1))), Nothing),
                "@Moneda", Datos(2), "@Total", Decimal.Parse(Datos(3), CultureInfo.InvariantCulture), "@CFDI_XML", Contenido, "@Id_Usuario", Glb_Usuario)
            If Resultado.Rows(0)("ierror") <> 0 Then
                MsgBox(Resultado.Rows(0)("msg"), MsgBoxStyle.Exclamation, "Relacion Poliza - Comprobante")
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error ( SP_SetXMLtoRelPolizaComprobante )")
            Return False
        End Try
    End Function

End Module
