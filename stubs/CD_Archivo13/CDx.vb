' Stand-in for CD_Archivo13, the library that writes the SAT electronic-accounting files of
' version 1.3 (Contabilidad Electrónica): the chart of accounts (catalogocuentas:Catalogo) and the
' trial balance (BCE:Balanza). Only what frmCrearCatalogoXml and frmBalanzaCom call. It writes
' unsealed files: sealing (key, password, certificate) is not part of this stand-in.
Imports System.Globalization
Imports System.Xml

Namespace CD_Archivo13

    ''' <summary>Month of a file; E1 is January (value 1) through E12, December (value 12).</summary>
    Public Enum CatalogoMes
        E1 = 1
        E2
        E3
        E4
        E5
        E6
        E7
        E8
        E9
        E10
        E11
        E12
    End Enum

    ''' <summary>
    ''' Collects the header and the accounts of a catalog or a trial balance and writes the XML file.
    ''' Attributes with an empty value are left out (the optional ones: SubCtaDe, FechaModBal, Sello,
    ''' noCertificado, Certificado).
    ''' </summary>
    Public Class CDx
        Private Const NsCatalogo As String = "http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/CatalogoCuentas"
        Private Const NsBalanza As String = "http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/BalanzaComprobacion"
        Private Const NsXsi As String = "http://www.w3.org/2001/XMLSchema-instance"

        Private Shared ReadOnly AtrCatalogo() As String = {"Version", "RFC", "Mes", "Anio", "Sello", "noCertificado", "Certificado"}
        Private Shared ReadOnly AtrCtaCatalogo() As String = {"CodAgrup", "NumCta", "Desc", "SubCtaDe", "Nivel", "Natur"}
        Private Shared ReadOnly AtrBalanza() As String = {"Version", "RFC", "Mes", "Anio", "TipoEnvio", "FechaModBal", "Sello", "noCertificado", "Certificado"}
        Private Shared ReadOnly AtrCtaBalanza() As String = {"NumCta", "SaldoIni", "Debe", "Haber", "SaldoFin"}

        Private cabCatalogo() As String
        Private ReadOnly ctasCatalogo As New List(Of String())
        Private cabBalanza() As String
        Private ReadOnly ctasBalanza As New List(Of String())

        ''' <summary>Header of the catalog.</summary>
        Public Sub Catalogo(Version As String, RFC As String, Mes As CatalogoMes, Anio As Integer, Sello As String, noCertificado As String, Certificado As String)
            cabCatalogo = {Version, RFC, CInt(Mes).ToString("00"), Anio.ToString(), Sello, noCertificado, Certificado}
        End Sub

        ''' <summary>
        ''' One account of the catalog. SubCtaDe (the parent account) is written only for accounts
        ''' below level 1 whose parent is another account.
        ''' </summary>
        Public Sub AgregaCuentas(CodAgrup As String, NumCta As String, Desc As String, Natur As String, Nivel As Integer, SubCtaDe As String)
            If Nivel <= 1 OrElse SubCtaDe = NumCta Then SubCtaDe = ""
            ctasCatalogo.Add({CodAgrup, NumCta, Desc, SubCtaDe, Nivel.ToString(), Natur})
        End Sub

        Public Function CreaArchivoXML(Archivo As String, ByRef Errores As String, RutaLlave As String, ClaveLlave As String, RutaCertificado As String) As Boolean
            Return Escribe(Archivo, Errores, RutaLlave & ClaveLlave & RutaCertificado, "catalogocuentas", "Catalogo", NsCatalogo,
                           "CatalogoCuentas_1_3.xsd", AtrCatalogo, cabCatalogo, AtrCtaCatalogo, ctasCatalogo)
        End Function

        ''' <summary>
        ''' Header of the trial balance. Mes is the month number ("1" to "12", as CStr of a
        ''' CatalogoMes gives) or the member name ("E1" to "E12"); it is written as two digits.
        ''' TipoEnvio is written as its last letter, N (normal) or C (complementaria), so the
        ''' caller's "BN"/"BC" gives N/C.
        ''' </summary>
        Public Sub Balanza(Version As String, RFC As String, Mes As String, Anio As Integer, TipoEnvio As String, FechaModBal As String, Sello As String, noCertificado As String, Certificado As String)
            Dim numMes As String = Trim(Mes).TrimStart("E"c, "e"c)
            If IsNumeric(numMes) Then numMes = CInt(numMes).ToString("00")
            cabBalanza = {Version, RFC, numMes, Anio.ToString(), UCase(Right(Trim(TipoEnvio), 1)), FechaModBal, Sello, noCertificado, Certificado}
        End Sub

        ''' <summary>One account of the trial balance; amounts are written with two decimals.</summary>
        Public Sub AgregaCuentasBalanza(NumCta As String, SaldoIni As Decimal, Debe As Decimal, Haber As Decimal, SaldoFin As Decimal)
            ctasBalanza.Add({NumCta, Importe(SaldoIni), Importe(Debe), Importe(Haber), Importe(SaldoFin)})
        End Sub

        Public Function CreaArchivoXMLBalanza(Archivo As String, ByRef Errores As String, RutaLlave As String, ClaveLlave As String, RutaCertificado As String) As Boolean
            Return Escribe(Archivo, Errores, RutaLlave & ClaveLlave & RutaCertificado, "BCE", "Balanza", NsBalanza,
                           "BalanzaComprobacion_1_3.xsd", AtrBalanza, cabBalanza, AtrCtaBalanza, ctasBalanza)
        End Function

        Private Shared Function Importe(valor As Decimal) As String
            Return Math.Round(valor, 2).ToString("0.00", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Writes the root element with the header attributes and one Ctas element per account.
        ''' Returns False with the reason in Errores when the header is missing, there are no
        ''' accounts, a seal is asked for or the file cannot be written.
        ''' </summary>
        Private Shared Function Escribe(archivo As String, ByRef errores As String, sellado As String, prefijo As String, raiz As String, ns As String,
                                        xsd As String, atrCab() As String, cab() As String, atrCta() As String, ctas As List(Of String())) As Boolean
            errores = ""
            If cab Is Nothing Then errores = "Faltan los datos generales del archivo (" & raiz & ")."
            If ctas.Count = 0 Then errores &= If(errores = "", "", vbCrLf) & "El archivo no tiene cuentas."
            If sellado <> "" Then errores &= If(errores = "", "", vbCrLf) & "El sellado del archivo no está disponible."
            If errores <> "" Then Return False
            Try
                Dim ajustes As New XmlWriterSettings With {.Indent = True, .Encoding = New System.Text.UTF8Encoding(False)}
                Using w As XmlWriter = XmlWriter.Create(archivo, ajustes)
                    w.WriteStartDocument()
                    w.WriteStartElement(prefijo, raiz, ns)
                    w.WriteAttributeString("xmlns", "xsi", Nothing, NsXsi)
                    w.WriteAttributeString("xsi", "schemaLocation", NsXsi, ns & " " & ns & "/" & xsd)
                    Atributos(w, atrCab, cab)
                    For Each cta As String() In ctas
                        w.WriteStartElement(prefijo, "Ctas", ns)
                        Atributos(w, atrCta, cta)
                        w.WriteEndElement()
                    Next
                    w.WriteEndElement()
                End Using
                Return True
            Catch ex As Exception
                errores = ex.Message
                Return False
            End Try
        End Function

        Private Shared Sub Atributos(w As XmlWriter, nombres() As String, valores() As String)
            For i As Integer = 0 To nombres.Length - 1
                If Trim(valores(i)) <> "" Then w.WriteAttributeString(nombres(i), Trim(valores(i)))
            Next
        End Sub
    End Class
End Namespace
