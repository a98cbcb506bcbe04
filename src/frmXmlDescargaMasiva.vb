' Lets the user sign in to the SAT CFDI portal inside an embedded browser, then bulk-downloads the
' invoice XML files listed on the results page. The download click scrapes each download button's
' link, reuses the browser's session cookies in a WebClient, and saves each file under a temporary
' numbered name. It reads the date, RFCs, totals and stamp UUID from each file, registers received
' files through a stored procedure, then moves the file into a year-month/RFC/RFC/UUID.xml tree.
' The Recibidos checkbox picks the portal query page, the target folder and whether the database
' step runs, so it must match the results the browser is showing when the download starts.
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient


Imports ThoughtWorks.QRCode.Codec

Imports ThoughtWorks.QRCode.Codec.Data

Imports System.Drawing.Imaging

Imports System.Runtime.InteropServices
Imports System.Text


Public Class frmXmlDescargaMasiva

    Dim Transa As SqlTransaction
    ''' <summary>
    ''' Number of download links found on the current results page; reset at the start of each run
    ''' and used as the "of N" in the progress labels.
    ''' </summary>
    Dim ContadorXml As Integer = 0
    ''' <summary>
    ''' Holds the most recently downloaded file; replaced for every file in the download loop.
    ''' </summary>
    Private Xml As XmlDocument
    Dim Psi As New ProcessStartInfo

    Dim Valida As Boolean
    Dim FormatoSerie As String
    Dim Contador As Integer
    Dim ExtensionesIncorrectas As Integer
    Dim TextoXML As String = ""
    Dim UUID As String = ""
    Dim ExistePdf As Boolean = False
    ''' <summary>
    ''' CadIni and CadFin hold the 1-based InStr positions used to cut the download query out of
    ''' each button's HTML.
    ''' </summary>
    Dim CadIni As Integer = 0
    Dim CadFin As Integer = 0
    ''' <summary>
    ''' Root folder of the current run, taken from the emitidos or recibidos text box at the start
    ''' of the run and again for each file.
    ''' </summary>
    Dim RutaXmlDescarga As String

    ''' <summary>
    ''' Clears only the form-level UUID field; the download loop calls it after each file.
    ''' </summary>
    Private Sub ResetVariables()
        UUID = ""
    End Sub

    ''' <summary>
    ''' Throws IOException unless every cumulative prefix of Base plus Partes resolves inside Base.
    ''' Each part is appended in turn and normalised with GetFullPath, so ".." segments and rooted
    ''' parts are caught as well as the final path. For example, Base "C:\Xml" with parts "20243"
    ''' and ".." resolves to "C:\" at the second step, which does not start with "C:\Xml\", so it
    ''' throws. The exception reaches the download handler's Catch and stops the remaining files.
    ''' </summary>
    Private Shared Sub ValidaRutaDescarga(ByVal Base As String, ByVal ParamArray Partes() As String)
        Dim Separadores() As Char = {Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar}
        ' Trailing separators are trimmed and exactly one is added back, so "C:\Xml" cannot match
        ' a sibling folder such as "C:\XmlOtro" by prefix. The comparison ignores case.
        Dim RutaBase As String = Path.GetFullPath(Base).TrimEnd(Separadores) & Path.DirectorySeparatorChar
        Dim Ruta As String = Base
        For Each Parte As String In Partes
            Ruta = Path.Combine(Ruta, Parte)
            Dim Completa As String = Path.GetFullPath(Ruta).TrimEnd(Separadores) & Path.DirectorySeparatorChar
            If Not Completa.StartsWith(RutaBase, StringComparison.OrdinalIgnoreCase) Then
                Throw New IOException("El comprobante contiene datos que no forman una ruta valida dentro del directorio de descarga : " & Trim(Base))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads cookies from the WinINet store, which is also used by the WebBrowser control in this
    ''' process. This is how the portal session the user opened in the browser is passed on to the
    ''' WebClient.
    ''' </summary>
    <DllImport("wininet.dll", SetLastError:=True, CharSet:=CharSet.Auto)>
    Private Shared Function InternetGetCookieEx(ByVal pchURL As String, ByVal pchCookieName As String,
                                                ByVal pchCookieData As System.Text.StringBuilder,
                                                ByRef pcchCookieData As UInt32, ByVal dwFlags As Int32,
                                                ByVal lpReserved As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Flag that makes InternetGetCookieEx also return HttpOnly cookies, which are hidden from page
    ''' script.
    ''' </summary>
    Const INTERNET_COOKIE_HTTPONLY As Int32 = &H2000

    ''' <summary>
    ''' Returns every cookie for url as one header string (a Nothing cookie name asks for all of
    ''' them). It returns Nothing when the call fails, for example when the data does not fit the
    ''' 8192-character buffer, or when there are no cookies.
    ''' </summary>
    Public Shared Function GetGlobalCookies(ByVal url As String) As String

        Dim datasize As UInt32 = 8192
        Dim cookieData As StringBuilder = New StringBuilder(CInt(datasize))
        ' datasize is passed ByRef, so the API can update it with the length it needed or wrote.
        If InternetGetCookieEx(url, Nothing, cookieData, datasize, INTERNET_COOKIE_HTTPONLY, IntPtr.Zero) AndAlso cookieData.Length > 0 Then
            Return cookieData.ToString()
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Loads the global parameters, shows the download tab, fills both folder boxes from the
    ''' RUTA_DESCARGARXML_* globals, then asks VOficina to create the download folders.
    ''' </summary>
    Private Sub frmXMLDescargaMasiva_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Conexiones.GlbNetParametros()

        ' Re-parents the download tab into SSTab and selects it, so the form always opens on that
        ' tab.
        Me.TabDescarga.Parent = Me.SSTab
        Me.SSTab.SelectedTab = Me.TabDescarga

        Me.TxtDirectorioDescargaSATEmitidos.Text = RUTA_DESCARGARXML_EMITIDOS
        Me.TxtDirectorioDescargaSATRecibidos.Text = RUTA_DESCARGARXML_RECIBIDOS
        Call VOficina.CrearCarpetasDescargaXML()

    End Sub

    ''' <summary>
    ''' Gives the browser whatever height is left after the two panels and a 35-pixel margin. On
    ''' Error Resume Next silently ignores any error raised while setting these sizes.
    ''' </summary>
    Private Sub frmXmlDescargaMasiva_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        Me.SSTab.Height = Me.Height - 40
        Me.Navegador.Height = Me.SSTab.Height - Me.PanelParametrosDescarga.Height - Me.PanelEncabezadosNavegador.Height - 35
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ejercicio and Periodo come from the Fecha attribute of the last parsed document and are
    ''' joined without padding to name the first folder level. Month 3 adds "3" and month 11 adds
    ''' "11", so the folder name is the four-digit year followed by one or two digits.
    ''' </summary>
    Dim Ejercicio As String = ""
    Dim Periodo As String = ""

    ''' <summary>
    ''' Renombrar is the final file name without extension (the UUID), and Archivo is the temporary
    ''' path of the file being processed.
    ''' </summary>
    Dim Renombrar As String = ""
    Dim Archivo As String = ""
    Dim ValidaNomenclatura As Boolean = True

#Region "Descarga Masiva XML del SAT"
    ''' <summary>
    ''' Runs the whole bulk download. It checks the target folder, collects the links, asks for
    ''' confirmation, and then handles each file in turn: download, parse, optional database
    ''' registration, path check, folder creation, and a move or delete. Any exception jumps to the
    ''' single Catch, which aborts every remaining file. Files already moved stay in place, and the
    ''' current temporary file is left where it is.
    ''' </summary>
    Private Sub cmdDescargarXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDescargarXML.Click


        Dim htmlElCol As HtmlElementCollection
        Dim htmlEl As HtmlElement
        Dim id As String

        Dim Fila As Integer
        Dim Columna As Integer
        Dim Valor As String
        Dim URlArchivo As String

        Dim wc As System.Net.WebClient
        Dim J As Integer
        Try
            J = 0
            ' Temporary maximum used before the real number of files is known; it is replaced once
            ' the links have been counted.
            BarraCargaNavegador.Maximum = 500
            ' The portal renders its download buttons as images, so only the page's Images
            ' collection is scanned, and only elements whose id is "BtnDescarga" are used.
            htmlElCol = Navegador.Document.Images

            Fila = 0
            Columna = 0

            ContadorXmlEmitidosRepetidos = 0
            ContadorXmlRecibidosRepetidos = 0

            If ChkRecibidos.Checked = True Then
                RutaXmlDescarga = TxtDirectorioDescargaSATRecibidos.Text
            Else
                RutaXmlDescarga = TxtDirectorioDescargaSATEmitidos.Text
            End If
            ' Only the root folder must already exist; the year-month and RFC subfolders are
            ' created per file further down.
            If Directory.Exists(RutaXmlDescarga) = False Then
                MsgBox("El directorio especificado : " & Trim(RutaXmlDescarga) & vbCr _
                               & "para la descarga de los archivos XML no existe, Verifica Directorio.", MsgBoxStyle.Critical,
                               "Directorio de Descarga no Existente")
                Exit Sub
            End If
            ' The list box is the work queue: each entry is one download URL, and the index of an
            ' entry is later used as that file's temporary name.
            ListaArchivos.Items.Clear()

            ContadorXml = 0
            ContadorXmlEmitidosRepetidos = 0
            ContadorXmlRecibidosRepetidos = 0

            For Each htmlEl In htmlElCol
                id = htmlEl.GetAttribute("id")
                If id = "BtnDescarga" Then
                    ' Double quotes are stripped first so the two markers can be found however the
                    ' attribute is quoted.
                    id = Replace(htmlEl.OuterHtml, Chr(34), "")
                    CadIni = InStr(id, "?Datos=")
                    CadFin = InStr(id, "','Recuperacion')")
                    ' InStr is 1-based and Substring is 0-based, so starting at CadIni skips the
                    ' "?" and the length ends just before the closing quote. For
                    ' "x?Datos=AB','Recuperacion')", CadIni is 2 and CadFin is 11, so the length
                    ' is 8 and the result is "Datos=AB". If either marker is missing, InStr
                    ' returns 0, Substring throws, and the run ends in the Catch.
                    id = id.Substring(CadIni, CadFin - CadIni - 1)
                    ' Puts the portal's recovery page address and the "?" separator in front of
                    ' the extracted query string.
                    id = "https://portalcfdi.facturaelectronica.sat.gob.mx/RecuperaCfdi.aspx?" & id

                    ListaArchivos.Items.Add(id)
                    ContadorXml = ContadorXml + 1

                    LblAvanceDescarga.Text = "Contando Xml Para Descargar (" & ContadorXml & ")"
                    LblAvanceDescarga.Refresh()
                End If
            Next


            ' If no links were found, or the user answers No, the handler returns before any file
            ' is downloaded.
            If ContadorXml <= 0 Then
                MsgBox("No se encontraron Documentos Xml Para Descargar, Verifica Periodo.", MsgBoxStyle.Exclamation,
                       "Verifica Periodo de Descarga de XML")
                Exit Sub
            Else
                If MsgBox("El sistema encontro (" & ContadorXml & ") archivos xml en el portal del SAT " & vbCr _
                                & " Deseas proceder a descargarlos ?" & vbCr _
                                & "Nota : Para evitar errores en la descarga de los archivos del SAT" & vbCr _
                                & "Se recomienda esperar mientras el proceso de descarga se termina.", MsgBoxStyle.Question +
                                MsgBoxStyle.YesNo,
                                "Confirmar la Descarga de Archivos Xml") = MsgBoxResult.No Then Exit Sub
            End If


            Me.Cursor = Cursors.WaitCursor

            wc = New System.Net.WebClient
            ' Sends the browser's session cookies with every request, so the portal serves the
            ' files to the signed-in user.
            wc.Headers.Add(System.Net.HttpRequestHeader.Cookie, GetGlobalCookies(Navegador.Document.Url.ToString()))

            BarraCargaNavegador.Maximum = Me.ListaArchivos.Items.Count
            BarraCargaNavegador.Value = 0
            ' The global limit is set to the list size here, and the loop below also stops if J
            ' reaches it.
            GlbSistema_XmlADescargar = Me.ListaArchivos.Items.Count

            For J = 0 To ListaArchivos.Items.Count - 1
                If J >= NetVariables.GlbSistema_XmlADescargar Then Exit For
                URlArchivo = Me.ListaArchivos.Items(J).ToString.Trim

                ' Flujo de Descargar XML
                Archivo = Path.Combine(RutaXmlDescarga, J.ToString & ".xml")
                wc.DownloadFile(URlArchivo, Archivo)
                ' Leemos el archivo XML Recién Descargado
                Xml = New XmlDocument()
                ' A null resolver keeps the downloaded content from pulling in external DTDs or
                ' entities while it loads.
                Xml.XmlResolver = Nothing
                Xml.Load(Trim(Archivo))
                Dim Raiz As XmlElement

                Raiz = Xml.DocumentElement
                Dim SelloSAT As String = ""
                Dim SelloCFD As String = ""
                ' These values are re-initialised for every file because they are declared inside
                ' the loop with initial values. Totals that are absent from the XML therefore stay
                ' 0, and the exchange rate stays 1.
                Dim UUID As String = ""
                Dim RfcEmisor As String = ""
                Dim RfcReceptor As String = ""

                Dim Fecha As Date
                Dim Tipo As String = ""
                Dim Moneda As String = ""
                Dim TipoCambio As Double = 1
                Dim SubTotal As Double = 0
                Dim ImpuestosT As Double = 0
                Dim ImpuestosR As Double = 0

                Dim TotalSuma As Double = 0
                Dim MetodoPago As String = ""
                Dim FormaPago As String = ""
                Dim Version As String = ""
                Dim i1, i2, i3, i4 As Integer
                i1 = 0
                i2 = 0
                i3 = 0
                i4 = 0
                ' Walks the document's top-level nodes and compares the uppercased qualified
                ' names. The root must use the literal prefix "cfdi" to be read as an invoice; an
                ' "Acuse" root is read as a cancellation receipt.
                While i1 < Xml.ChildNodes.Count
                    If Xml.ChildNodes(i1).Name.Trim.ToUpper = "CFDI:COMPROBANTE" Then
                        While i2 < Xml.ChildNodes(i1).Attributes.Count
                            If Xml.ChildNodes(i1).Attributes.Item(i2).Name.Trim.ToUpper = "FECHA" Then
                                ' Ejercicio and Periodo are updated as soon as Fecha is read, and
                                ' they decide the first folder level for this file.
                                Fecha = CDate(Xml.ChildNodes(i1).Attributes.Item(i2).Value)
                                Ejercicio = Year(Fecha)
                                Periodo = Month(Fecha)
                            End If
                            If Xml.ChildNodes(i1).Attributes.Item(i2).Name.Trim.ToUpper = "VERSION" Then
                                Version = Xml.ChildNodes(i1).Attributes.Item(i2).Value
                            End If
                            If Xml.ChildNodes(i1).Attributes.Item(i2).Name.Trim.ToUpper = "MONEDA" Then
                                Moneda = Xml.ChildNodes(i1).Attributes.Item(i2).Value
                            End If
                            If Xml.ChildNodes(i1).Attributes.Item(i2).Name.Trim.ToUpper = "TIPOCAMBIO" Then
                                TipoCambio = CDbl(Xml.ChildNodes(i1).Attributes.Item(i2).Value)
                            End If
                            If Xml.ChildNodes(i1).Attributes.Item(i2).Name.Trim.ToUpper = "TOTAL" Then
                                TotalSuma = CDbl(Xml.ChildNodes(i1).Attributes.Item(i2).Value)
                            End If
                            If Xml.ChildNodes(i1).Attributes.Item(i2).Name.Trim.ToUpper = "SUBTOTAL" Then
                                SubTotal = CDbl(Xml.ChildNodes(i1).Attributes.Item(i2).Value)
                            End If
                            If Xml.ChildNodes(i1).Attributes.Item(i2).Name.Trim.ToUpper = "METODOPAGO" Then
                                MetodoPago = Xml.ChildNodes(i1).Attributes.Item(i2).Value
                            End If
                            If Xml.ChildNodes(i1).Attributes.Item(i2).Name.Trim.ToUpper = "TIPODECOMPROBANTE" Then
                                Tipo = Xml.ChildNodes(i1).Attributes.Item(i2).Value
                            End If
                            If Xml.ChildNodes(i1).Attributes.Item(i2).Name.Trim.ToUpper = "FORMAPAGO" Then
                                FormaPago = Xml.ChildNodes(i1).Attributes.Item(i2).Value
                            End If
                            i2 = i2 + 1
                        End While
                        ' Scans only the direct children of the comprobante: emisor, receptor,
                        ' document-level impuestos and complemento. i4 is reset for each child so
                        ' every child's attribute scan starts at its first attribute.
                        While i3 < Xml.ChildNodes(i1).ChildNodes.Count
                            i4 = 0
                            If Xml.ChildNodes(i1).ChildNodes(i3).Name.ToUpper.Trim = "CFDI:EMISOR" Then
                                While i4 < Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Count
                                    If Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Item(i4).Name.ToUpper.Trim = "RFC" Then
                                        RfcEmisor = Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Item(i4).Value
                                    End If
                                    i4 = i4 + 1
                                End While
                            End If
                            If Xml.ChildNodes(i1).ChildNodes(i3).Name.ToUpper.Trim = "CFDI:RECEPTOR" Then
                                While i4 < Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Count
                                    If Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Item(i4).Name.ToUpper.Trim = "RFC" Then
                                        RfcReceptor = Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Item(i4).Value
                                    End If
                                    If Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Item(i4).Name.ToUpper.Trim = "USOCFDI" Then
                                        Dim UsoCFDI As String = Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Item(i4).Value
                                    End If
                                    i4 = i4 + 1
                                End While
                            End If
                            ' Only the tax totals of the comprobante-level Impuestos node are
                            ' read; tax nodes under individual concepts are not visited.
                            If Xml.ChildNodes(i1).ChildNodes(i3).Name.ToUpper.Trim = "CFDI:IMPUESTOS" Then
                                While i4 < Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Count
                                    If Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Item(i4).Name.ToUpper.Trim =
                                       "TOTALIMPUESTOSTRASLADADOS" Then
                                        ImpuestosT = CDbl(Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Item(i4).Value)
                                    End If
                                    If Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Item(i4).Name.ToUpper.Trim =
                                       "TOTALIMPUESTOSRETENIDOS" Then
                                        ImpuestosR = CDbl(Xml.ChildNodes(i1).ChildNodes(i3).Attributes.Item(i4).Value)
                                    End If
                                    i4 = i4 + 1
                                End While
                            End If
                            If Xml.ChildNodes(i1).ChildNodes(i3).Name.ToUpper.Trim = "CFDI:COMPLEMENTO" Then
                                i4 = 0
                                While i4 < Xml.ChildNodes(i1).ChildNodes(i3).ChildNodes.Count
                                    ' Unlike the other checks, this comparison is exact and
                                    ' case-sensitive on the prefixed name.
                                    If Xml.ChildNodes(i1).ChildNodes(i3).ChildNodes(i4).Name = "tfd:TimbreFiscalDigital" Then
                                        Dim El As XmlElement = CType(Xml.ChildNodes(i1).ChildNodes(i3).ChildNodes(i4), XmlElement)


                                        If El.HasAttribute("UUID") Then
                                            ' This UUID becomes the file name and is sent to the
                                            ' stored procedure.
                                            UUID = Xml.ChildNodes(i1).ChildNodes(i3).ChildNodes(i4).Attributes("UUID").InnerText
                                        End If

                                        If El.HasAttribute("FechaTimbrado") Then
                                            Dim FechaTimbrado As Date = CDate(Xml.ChildNodes(i1).ChildNodes(i3).ChildNodes(i4).Attributes _
                                                ("FechaTimbrado").InnerText)
                                        End If
                                    End If
                                    i4 = i4 + 1
                                End While
                            End If
                            i3 = i3 + 1
                        End While
                    End If
                    ' Es un Xml Cancelado
                    If Xml.ChildNodes(i1).Name.Trim.ToUpper = "ACUSE" Then
                        i3 = 0
                        i4 = 0
                        While i2 < Xml.ChildNodes(i1).Attributes.Count

                            If Xml.ChildNodes(i1).Attributes.Item(i2).Name.Trim.ToUpper = "FECHA" Then
                                Fecha = CDate(Xml.ChildNodes(i1).Attributes.Item(i2).Value)
                                Ejercicio = Year(Fecha)
                                Periodo = Month(Fecha)
                            End If
                            If Xml.ChildNodes(i1).Attributes.Item(i2).Name.Trim.ToUpper = "RFCEMISOR" Then
                                RfcEmisor = "CANCELADOS"
                                RfcReceptor = Xml.ChildNodes(i1).Attributes.Item(i2).Value
                            End If
                            i2 = i2 + 1
                        End While
                        While i3 < Xml.ChildNodes(i1).ChildNodes.Count
                            i4 = 0
                            ' The cancelled UUID is read from the text of a UUID element under
                            ' Folios.
                            If Xml.ChildNodes(i1).ChildNodes(i3).Name.Trim.ToUpper = "FOLIOS" Then
                                While i4 < Xml.ChildNodes(i1).ChildNodes(i3).ChildNodes.Count
                                    If Xml.ChildNodes(i1).ChildNodes(i3).ChildNodes(i4).Name.Trim.ToUpper = "UUID" Then
                                        UUID = Xml.ChildNodes(i1).ChildNodes(i3).ChildNodes(i4).InnerText
                                    End If
                                    i4 = i4 + 1
                                End While
                            End If
                            If Xml.ChildNodes(i1).ChildNodes(i3).Name.Trim.ToUpper = "SIGNATURE" Then
                                While i4 < Xml.ChildNodes(i1).ChildNodes(i3).ChildNodes.Count
                                    If Xml.ChildNodes(i1).ChildNodes(i3).ChildNodes(i4).Name.Trim.ToUpper =
                                       "SIGNATUREVALUE" Then
                                        ' The receipt's signature value is sent as @sAcuseCANC;
                                        ' for regular invoices it stays empty.
                                        SelloSAT = Xml.ChildNodes(i1).ChildNodes(i3).ChildNodes(i4).InnerText
                                    End If

                                    i4 = i4 + 1
                                End While
                            End If
                            i3 = i3 + 1
                        End While
                    End If
                    i1 = i1 + 1
                End While

                ' Only received documents are registered in the database; issued ones are just
                ' filed. The command runs on the shared global connection, with no transaction.
                If ChkRecibidos.Checked = True Then
                    ' A second reader over the temporary file streams the XML into the SqlXml
                    ' parameter. Its resolver is also disabled.
                    Dim Rd As New XmlTextReader(Archivo)
                    Rd.XmlResolver = Nothing

                    Dim MiXml As New Data.SqlTypes.SqlXml(Rd)
                    Dim Cmd As New SqlCommand("SP_InsertaXML_Recibidos", Conexiones.Glb_cnnServer)
                    Cmd.CommandType = CommandType.StoredProcedure

                    '@Fecha Datetime,
                    '@UUID Nvarchar(50),
                    '@RfcEmisor Nvarchar (30), 
                    '@RfcReceptor Nvarchar (30),
                    '@Tipo Nvarchar (30),
                    '@Moneda Nvarchar (25) ,
                    '@TC money,
                    '@Subtotal Money,
                    '@impuestost Money,
                    '@impuestosr Money,
                    '@Total money ,
                    '@MetodoPago Nvarchar (30),
                    '@FormaPago Nvarchar (30),
                    '@Version Nvarchar (6),
                    '@Id_Usuario Nvarchar (15),
                    '@sXml Xml,
                    '@sAcuseCANC Nvarchar(500)

                    Cmd.Parameters.Add("@Fecha", SqlDbType.DateTime)
                    Cmd.Parameters.Item("@Fecha").Value = Fecha
                    Cmd.Parameters.Item("@Fecha").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@UUID", SqlDbType.NVarChar, 50)
                    Cmd.Parameters.Item("@UUID").Value = UUID
                    Cmd.Parameters.Item("@UUID").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@RfcEmisor", SqlDbType.NVarChar, 30)
                    Cmd.Parameters.Item("@RfcEmisor").Value = RfcEmisor
                    Cmd.Parameters.Item("@RfcEmisor").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@RfcReceptor", SqlDbType.NVarChar, 30)
                    Cmd.Parameters.Item("@RfcReceptor").Value = RfcReceptor
                    Cmd.Parameters.Item("@RfcReceptor").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@Tipo", SqlDbType.NVarChar, 30)
                    Cmd.Parameters.Item("@Tipo").Value = Tipo
                    Cmd.Parameters.Item("@Tipo").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@Moneda", SqlDbType.NVarChar, 25)
                    Cmd.Parameters.Item("@Moneda").Value = Moneda
                    Cmd.Parameters.Item("@Moneda").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@TC", SqlDbType.Money)
                    Cmd.Parameters.Item("@TC").Value = TipoCambio
                    Cmd.Parameters.Item("@TC").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@Subtotal", SqlDbType.Money)
                    Cmd.Parameters.Item("@Subtotal").Value = SubTotal
                    Cmd.Parameters.Item("@Subtotal").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@impuestost", SqlDbType.Money)
                    Cmd.Parameters.Item("@impuestost").Value = ImpuestosT
                    Cmd.Parameters.Item("@impuestost").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@impuestosr", SqlDbType.Money)
                    Cmd.Parameters.Item("@impuestosr").Value = ImpuestosR
                    Cmd.Parameters.Item("@impuestosr").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@Total", SqlDbType.Money)
                    Cmd.Parameters.Item("@Total").Value = TotalSuma
                    Cmd.Parameters.Item("@Total").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@MetodoPago", SqlDbType.NVarChar, 30)
                    Cmd.Parameters.Item("@MetodoPago").Value = MetodoPago
                    Cmd.Parameters.Item("@MetodoPago").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@FormaPago", SqlDbType.NVarChar, 30)
                    Cmd.Parameters.Item("@FormaPago").Value = FormaPago
                    Cmd.Parameters.Item("@FormaPago").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@Version", SqlDbType.NVarChar, 6)
                    Cmd.Parameters.Item("@Version").Value = Version
                    Cmd.Parameters.Item("@Version").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@Id_Usuario", SqlDbType.NVarChar, 15)
                    Cmd.Parameters.Item("@Id_Usuario").Value = glb_Usuario
                    Cmd.Parameters.Item("@Id_Usuario").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@sXml", SqlDbType.Xml)
                    Cmd.Parameters.Item("@sXml").Value = MiXml
                    Cmd.Parameters.Item("@sXml").Direction = ParameterDirection.Input

                    Cmd.Parameters.Add("@sAcuseCANC", SqlDbType.NVarChar, 500)
                    Cmd.Parameters.Item("@sAcuseCANC").Value = SelloSAT
                    Cmd.Parameters.Item("@sAcuseCANC").Direction = ParameterDirection.Input

                    ' @iError and @msg are filled by the stored procedure; only @iError is read
                    ' here.
                    Cmd.Parameters.Add("@iError", SqlDbType.Int)
                    Cmd.Parameters.Item("@iError").Direction = ParameterDirection.Output

                    Cmd.Parameters.Add("@msg", SqlDbType.NVarChar, 250)
                    Cmd.Parameters.Item("@msg").Direction = ParameterDirection.Output

                    Try
                        ' The reader is closed in Finally even if the call fails, because the
                        ' temporary file is moved or deleted below and an open handle would block
                        ' that.
                        Cmd.ExecuteNonQuery()
                    Finally
                        Rd.Close()
                    End Try
                    ' Columna counts only the files the procedure reported with error code 0; a
                    ' failing call throws and ends the run instead.
                    If Cmd.Parameters.Item("@iError").Value = 0 Then
                        Columna = Columna + 1
                    End If

                End If


                If J = 0 Then
                    If ChkRecibidos.Checked = True Then
                    End If
                End If


                ' Si se Esta Descargando Los XML Recibidos
                If ChkRecibidos.Checked = True Then
                    RutaXmlDescarga = TxtDirectorioDescargaSATRecibidos.Text
                    ' Every RFC, period and UUID taken from the downloaded XML is checked before
                    ' any folder is created from them. Received files use receptor then emisor;
                    ' issued files reverse that order.
                    ValidaRutaDescarga(RutaXmlDescarga, Ejercicio & Periodo, RfcReceptor, RfcEmisor, UUID & ".xml")

                    If Directory.Exists(Path.Combine(RutaXmlDescarga)) = False Then _
                    Directory.CreateDirectory(Path.Combine(RutaXmlDescarga))

                    If Directory.Exists(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo)) = False Then _
                    Directory.CreateDirectory(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo))

                    If Directory.Exists(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo, RfcReceptor)) = False Then _
                    Directory.CreateDirectory(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo, RfcReceptor))

                    If Directory.Exists(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo, RfcReceptor, RfcEmisor)) = False Then _
                    Directory.CreateDirectory(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo, RfcReceptor, RfcEmisor))
                Else
                    RutaXmlDescarga = TxtDirectorioDescargaSATEmitidos.Text
                    ' Same check for issued files, with the RFC order reversed so the issuer is
                    ' the upper folder level.
                    ValidaRutaDescarga(RutaXmlDescarga, Ejercicio & Periodo, RfcEmisor, RfcReceptor, UUID & ".xml")
                    If Directory.Exists(Path.Combine(RutaXmlDescarga)) = False Then _
                    Directory.CreateDirectory(Path.Combine(RutaXmlDescarga))


                    If Directory.Exists(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo)) = False Then _
                    Directory.CreateDirectory(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo))

                    If Directory.Exists(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo, RfcEmisor)) = False Then _
                   Directory.CreateDirectory(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo, RfcEmisor))

                    If Directory.Exists(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo, RfcEmisor, RfcReceptor)) = False Then _
                    Directory.CreateDirectory(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo, RfcEmisor, RfcReceptor))
                End If
                ' When no UUID was found it stays empty, and the file is saved as just ".xml".
                Renombrar = UUID

                If ChkRecibidos.Checked = True Then
                    ' If the target already exists, the existing file is kept, the new download is
                    ' deleted and counted as a duplicate. The database call above has already run
                    ' either way.
                    If File.Exists(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo, RfcReceptor, RfcEmisor, Renombrar & ".xml")) = False Then
                        File.Move(Archivo, (Path.Combine(RutaXmlDescarga, Ejercicio & Periodo, RfcReceptor, RfcEmisor, Renombrar & ".xml")))
                    Else
                        ContadorXmlRecibidosRepetidos = ContadorXmlRecibidosRepetidos + 1
                        File.Delete(Archivo)
                    End If
                Else
                    If File.Exists(Path.Combine(RutaXmlDescarga, Ejercicio & Periodo, RfcEmisor, RfcReceptor, Renombrar & ".xml")) = False Then
                        File.Move(Archivo, (Path.Combine(RutaXmlDescarga, Ejercicio & Periodo, RfcEmisor, RfcReceptor, Renombrar & ".xml")))
                    Else
                        ContadorXmlEmitidosRepetidos = ContadorXmlEmitidosRepetidos + 1
                        File.Delete(Archivo)
                    End If
                End If
                ' Actualiza Avance de la Barra de Progreso 
                BarraCargaNavegador.Maximum = Math.Max(BarraCargaNavegador.Maximum, BarraCargaNavegador.Value + 1)
                ' Maximum is at least Value + 1 after the line above, so this stays in range. A
                ' ProgressBar throws when Value goes past Maximum.
                BarraCargaNavegador.Value = BarraCargaNavegador.Value + 1

                ' + binds tighter than &, so J + 1 is added before concatenation: J = 0 shows "( 1
                ' )".
                LblAvanceDescarga.Text = "Descargando Xml ( " & J + 1 & " ) De ( " & ContadorXml & " )"
                LblAvanceDescarga.Refresh()
                ' The two duplicate counters are added together before being joined into the text.
                LblContadorRepetidos.Text = "Xml(s) Duplicados ( " & ContadorXmlEmitidosRepetidos + ContadorXmlRecibidosRepetidos & " ) De ( " & ContadorXml & " )"
                LblContadorRepetidos.Refresh()

                ResetVariables()

            Next
            Me.Cursor = Cursors.Default
            ' Fills the bar at the end, whatever value it reached during the loop.
            BarraCargaNavegador.Value = BarraCargaNavegador.Maximum


            ' After a completed For loop, J is one past the last index, so with 5 links the
            ' message reports 5.
            MsgBox("La Descarga de (" & J & ") Archivos Xml Se termino Correctamente", MsgBoxStyle.Information,
                   "Descarga de Archivos Xml Completada")
            ' Issued-document runs never call the procedure, so this count is 0 for them.
            MsgBox("Se Registraron " & Columna & " Xml Correctamente en la Base de Datos ", MsgBoxStyle.Information,
                   "Registro de Archivos Xml en BD")

        Catch ex As Exception
            ' Catches errors from parsing, downloading, the database call, the path check and the
            ' file moves; the message is the only report, and the remaining files are skipped.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al Descargar Archivos XML")
        End Try
    End Sub

#End Region

    Private Sub Navegador_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles Navegador.Navigated
        ' Keeps the address box in step with the page actually shown, including after redirects
        ' and back/forward.
        Me.CboPagina.Text = Me.Navegador.Url.ToString
    End Sub

    ''' <summary>
    ''' Shows page-load progress on the same bar the download loop uses. Error 380 resumes at the
    ''' next statement; any other error simply ends the handler.
    ''' </summary>
    Private Sub Navegador_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles Navegador.ProgressChanged
        On Error GoTo NoImprime
        Me.BarraCargaNavegador.Maximum = e.MaximumProgress
        Me.BarraCargaNavegador.Value = e.CurrentProgress
        Exit Sub
NoImprime:
        If Err.Number = 380 Then
            Resume Next
        End If
    End Sub

    Private Sub Navegador_StatusTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Navegador.StatusTextChanged
        Me.LabelEstado.Text = Me.Navegador.StatusText
    End Sub

    Private Sub BtnNavegar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNavegar.Click
        ' Navigates to whatever is typed in the address box, trimmed.
        Navegador.Navigate(Trim(Me.CboPagina.Text))
    End Sub

    Private Sub BtnAtras_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAtras.Click
        Navegador.GoBack()
    End Sub

    Private Sub BtnAdelante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdelante.Click
        Navegador.GoForward()
    End Sub

    Private Sub BtnActualiza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnActualiza.Click
        Navegador.Refresh()
    End Sub

    Private Sub CboPagina_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles CboPagina.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the address box behaves like the navigate button.
            Navegador.Navigate(Trim(Me.CboPagina.Text))
        End If
    End Sub

    Private Sub BtnIconoSAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIconoSAT.Click
        ' Puts the SAT home address in the box before navigating, so the box and the page stay in
        ' step.
        CboPagina.Text = "http://www.sat.gob.mx/"
        Navegador.Navigate(Trim(Me.CboPagina.Text))
    End Sub


    Private Sub BtnSeleccionaRutaDescargaRecibidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnSeleccionaRutaDescargaRecibidos.Click
        Try


            ' Reset clears the previous dialog settings. The dialog opens on the user's Documents
            ' folder inside a desktop-rooted tree, and only an OK result replaces the folder text.
            BrowseFolder.Reset()
            BrowseFolder.Description = "Selecciona la Carpeta Para Descargar los Xml Recibidos del SAT"
            BrowseFolder.RootFolder = Environment.SpecialFolder.DesktopDirectory
            BrowseFolder.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            BrowseFolder.ShowNewFolderButton = True
            If BrowseFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.TxtDirectorioDescargaSATRecibidos.Text = Me.BrowseFolder.SelectedPath
            End If
            BrowseFolder.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ChkRecibidos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ChkRecibidos.CheckedChanged
        ' Enables only the folder controls for the selected kind and loads the matching portal
        ' query page (receptor or emisor). Toggling reloads the browser and discards the results
        ' currently shown.
        If Me.ChkRecibidos.Checked = True Then
            BtnSeleccionaRutaDescargaEmitidos.Enabled = False
            TxtDirectorioDescargaSATEmitidos.Enabled = False
            BtnSeleccionaRutaDescargaRecibidos.Enabled = True
            TxtDirectorioDescargaSATRecibidos.Enabled = True
            Navegador.Navigate("https://portalcfdi.facturaelectronica.sat.gob.mx/ConsultaReceptor.aspx")
        Else
            BtnSeleccionaRutaDescargaEmitidos.Enabled = True
            TxtDirectorioDescargaSATEmitidos.Enabled = True
            BtnSeleccionaRutaDescargaRecibidos.Enabled = False
            TxtDirectorioDescargaSATRecibidos.Enabled = False
            Navegador.Navigate("https://portalcfdi.facturaelectronica.sat.gob.mx/ConsultaEmisor.aspx")
        End If
    End Sub

    Private Sub BtnSeleccionaRutaDescargaEmitidos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnSeleccionaRutaDescargaEmitidos.Click
        Try
            ' Same dialog flow as the received-folder button, but it writes to the issued-folder
            ' box.
            BrowseFolder.Reset()
            BrowseFolder.Description = "Selecciona la Carpeta Para Descargar los Xml Emitidos del SAT"
            BrowseFolder.RootFolder = Environment.SpecialFolder.DesktopDirectory
            BrowseFolder.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            BrowseFolder.ShowNewFolderButton = True
            If BrowseFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.TxtDirectorioDescargaSATEmitidos.Text = Me.BrowseFolder.SelectedPath
            End If
            BrowseFolder.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
