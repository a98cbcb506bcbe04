' Finds CFDI XML files under a chosen source folder and lists them in a grid. On confirmation, it
' reads each file's key invoice or cancellation-acknowledgement values. In received mode it stores
' those values with the full XML through a stored procedure. It then moves each file into a
' year-month, RFC and RFC folder tree, named by its UUID. The load button fills the grid, the grid
' click handler lets a missing PDF be placed beside its XML, and the validate button walks the
' grid rows in order, sharing parsed values through form-level fields that ResetVariables clears
' after each file.
Imports ThoughtWorks.QRCode.Codec
Imports System.Xml
Imports System.Security.Cryptography
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports Guifreaks.NavigationBar
Imports CD_Archivo13


''' <summary>
''' Per-file parse results are form fields rather than locals so the long import handler and
''' ResetVariables can share them; they hold one file's values only between its parse and the reset
''' at the end of its loop pass.
''' </summary>
Public Class frmXmlOrganizacionMasiva


    Dim Transa As SqlTransaction
    Dim ContadorXml As Integer = 0
    ''' <summary>
    ''' Reassigned to a fresh document for every file the import loop opens.
    ''' </summary>
    Dim Xml As XmlDocument
    Dim Psi As New System.Diagnostics.ProcessStartInfo
    Dim Valida As Boolean
    Dim FormatoSerie As String
    Dim Contador As Integer
    Dim ExtensionesIncorrectas As Integer
    Dim Fecha As String
    ''' <summary>
    ''' Folder-name parts; for a cancellation acknowledgement RfcEmisor becomes the literal
    ''' CANCELADOS and RfcReceptor takes the acknowledgement's issuer RFC.
    ''' </summary>
    Dim RfcEmisor As String
    Dim RfcReceptor As String
    ''' <summary>
    ''' Holds the SignatureValue text of a cancellation acknowledgement and stays empty for ordinary
    ''' invoices.
    ''' </summary>
    Dim sAcuseCANC As String = ""
    Dim dFechaTimbre As Date
    Dim dFecha As Date
    ''' <summary>
    ''' Becomes the destination file name, so each organized XML is named by the UUID found in its
    ''' timbre or folio list.
    ''' </summary>
    Dim sUUID As String = ""
    Dim sTipoComprobante As String = ""
    Dim sMoneda As String = ""
    ''' <summary>
    ''' Starts at 1.0 so a document without a TipoCambio attribute is stored with a rate of one.
    ''' </summary>
    Dim dTipoCambio As Double = 1.0
    ''' <summary>
    ''' Amounts are filled by implicit string-to-Double conversion of attribute text; text that
    ''' cannot convert throws and ends the batch in the outer Catch of the import handler.
    ''' </summary>
    Dim dSubTotal As Double = 0
    Dim dImpuestosT As Double = 0
    Dim dImpuestosR As Double = 0
    Dim dTotal As Double = 0
    Dim sMetodoPago As String = ""
    Dim sFormaPago As String = ""
    Dim sVersion As String = ""
    Dim sUsoCfdi As String = ""
    Dim RutaXml As String
    Dim RutaPdf As String
    Dim XmlActual As String
    Dim XmlConErrores As Integer
    Dim XmlSinPdf As Integer
    Dim XmlCorrectos As Integer
    Dim XmlValidacionCorrectos As Integer
    Dim XmlValidacionErrores As Integer
    Dim XmlDuplicados As Integer
    Dim XmlSeleccionados As Integer
    Dim ExistePdf As Boolean
    Dim Renglon As Integer
    Dim Cantidad As String
    Dim Unidad As String
    Dim noIdentificacion As String
    Dim Descripcion As String
    Dim ValorUnitario As String
    Dim Importe As String
    Dim AccionImportar As Boolean
    Dim RowTemp As DataRow
    Dim DtFactura As New Datos.rptFacturaDataTable

    '*** INICIALIZACION ***********************************************************
    Private Sub ResetVariables()



        ' Restores every parsed value to its empty default; it runs at the end of each import pass
        ' so a file lacking an attribute cannot inherit the previous file's value.
        RfcEmisor = ""
        RfcReceptor = ""
        sAcuseCANC = ""
        ' The string is converted implicitly to Date; this fixed placeholder is what reaches
        ' @Fecha when a document has no Fecha attribute.
        dFechaTimbre = "1999/01/01"
        dFecha = "1999/01/01"
        sUUID = ""
        RfcEmisor = ""
        RfcReceptor = ""
        sTipoComprobante = ""
        sMoneda = ""
        dTipoCambio = 1.0
        dSubTotal = 0
        dImpuestosT = 0
        dImpuestosR = 0
        dTotal = 0
        sMetodoPago = ""
        sFormaPago = ""
        sVersion = ""
        sUsoCfdi = ""

    End Sub
    '*******************************************************************************
    Private Sub FormateaGrid()
        ' Any failure, such as a column name not present in the grid, jumps to L0 and is reported
        ' with this procedure's name instead of breaking the form load.
        On Error GoTo L0

        Me.GridArchivosXml.Columns.Item("ColNumero").DefaultCellStyle.BackColor = System.Drawing.Color.LightCyan
        Me.GridArchivosXml.Columns.Item("ColRutaArchivoXml").DefaultCellStyle.BackColor = System.Drawing.Color.LightGreen
        Me.GridArchivosXml.Columns.Item("ColNumero").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridArchivosXml.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
        Exit Sub
L0:
        MsgBox(Err.Description, vbCritical, "Error ( FormateaGrid )")
        Exit Sub
    End Sub
    '******************************************************************************

    Private Sub frmXMLOrganizacionMasiva_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try


            ' The setup calls come before the text boxes are filled from the global path values;
            ' an exception in any step skips the remaining ones and is only reported.
            Call GlbNetParametros()
            Call VOficina.CrearCarpetasDescargaXML()
            Call FormateaGrid()

            TxtDirectorioOrigenRecibidos.Text = RUTA_DESCARGARXML_RECIBIDOS
            TxtDirectorioOrigenEmitidos.Text = RUTA_DESCARGARXML_EMITIDOS
            TxtDirectorioDestinoEmitidos.Text = RUTA_ORGANIZARXML_EMITIDOS
            TxtDirectorioDestinoRecibidos.Text = RUTA_ORGANIZARXML_RECIBIDOS
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error al Establecer los Parametros Iniciales")
        End Try

    End Sub

    Private Sub frmXmlOrganizacionMasiva_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' Errors are ignored so a resize that yields an invalid size, for example while the window
        ' is very small, does not interrupt the user.
        On Error Resume Next
        SSTab.Height = Me.Height - 40
        ' The tab control takes the container height minus its own top offset, the parameters
        ' panel and a 30-pixel margin, so it fills the space under the panel.
        TabControl1.Height = SSTab.Height - TabControl1.Top - PanelParametrosOrganiza.Height - 30
        TabControl1.Width = SSTab.Width - 20

    End Sub

    Private Sub BtnBuscarRutaOrigenRecibidos_Click(sender As Object, e As EventArgs) Handles BtnBuscarRutaOrigenRecibidos.Click

        Try

            ' Reset clears the description and path left by the other browse button, since both
            ' buttons share this dialog component.
            BrowseFolder.Reset()
            BrowseFolder.Description = "Selecciona la Carpeta de Origen de los Archivos Xml Recibidos"
            ' The folder tree is rooted at the desktop with the user's Documents folder
            ' preselected; the text box changes only when the user confirms with OK.
            BrowseFolder.RootFolder = Environment.SpecialFolder.DesktopDirectory
            BrowseFolder.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            BrowseFolder.ShowNewFolderButton = True

            If BrowseFolder.ShowDialog = DialogResult.OK Then

                TxtDirectorioOrigenRecibidos.Text = BrowseFolder.SelectedPath

            End If

            BrowseFolder.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub
    Private Sub BtnCargarArchivosXml_Click(sender As Object, e As EventArgs) Handles BtnCargarArchivosXml.Click
        ' Lists every .xml file under the source folder of the current mode, numbering rows from
        ' 1; the grid is cleared first so a reload never mixes two scans.
        Dim Contador As Integer = 0

        Me.GridArchivosXml.Rows.Clear()

        TabControl1.SelectedTab = TabArchivosXml

        If ChkRecibidos.Checked = True Then

            ' A missing source folder stops here with a warning and leaves the grid empty.
            If Directory.Exists(Trim(TxtDirectorioOrigenRecibidos.Text)) = False Then
                MsgBox("La Ruta Seleccionada de origen de los Archivos Xml No Existe, Verifica que la Ruta de origen sea Correcta", MsgBoxStyle.Exclamation, "Ruta de Origen de Xml's no Existe")
                Return
            End If

        Else
            If Directory.Exists(Trim(TxtDirectorioOrigenEmitidos.Text)) = False Then
                MsgBox("La Ruta Seleccionada de origen de los Archivos Xml No Existe, Verifica que la Ruta de origen sea Correcta", MsgBoxStyle.Exclamation, "Ruta de Origen de Xml's no Existe")
                Return
            End If

        End If


        ' AllDirectories makes the scan recursive, so files in nested folders are listed too.
        Dim cper As IO.SearchOption = IO.SearchOption.AllDirectories

        Me.BarraCarga.Value = 0
        Me.Cursor = Cursors.WaitCursor

        If ChkRecibidos.Checked = True Then

            For Each Archivo In Directory.GetFiles(LCase(Trim(TxtDirectorioOrigenRecibidos.Text)), "*.xml", cper)

                Contador = Contador + 1

                Me.GridArchivosXml.Rows.Add(Contador, Archivo.ToString)
                ' Maximum is raised to the running count before Value is incremented, so Value
                ' never exceeds Maximum; the import later steps this same bar once per row and
                ' ends at full.
                Me.BarraCarga.Maximum = Contador
                Me.BarraCarga.Value = Me.BarraCarga.Value + 1

            Next

        Else

            For Each Archivo In Directory.GetFiles(LCase(Trim(TxtDirectorioOrigenEmitidos.Text)), "*.xml", cper)

                Contador = Contador + 1

                Me.GridArchivosXml.Rows.Add(Contador, Archivo.ToString)
                Me.BarraCarga.Maximum = Contador
                Me.BarraCarga.Value = Me.BarraCarga.Value + 1

            Next
        End If


        Me.Cursor = Cursors.Default
        ' The title reports the count; no matches leave an empty grid and a title showing (0).
        Me.Text = "Se encontraron (" & Contador & ") Archivos Xml Para Organizar"

    End Sub
    ''' <summary>
    ''' Counts rows whose check-box cell is True; a cell never touched holds Nothing, which compares
    ''' as not True, so it counts as unselected.
    ''' </summary>
    Private Sub CuentaSeleccionados()

        XmlSeleccionados = 0

        For h = 0 To Me.GridArchivosXml.Rows.Count - 1

            If Me.GridArchivosXml.Rows(h).Cells("ColChk").Value = True Then XmlSeleccionados = XmlSeleccionados + 1

        Next

    End Sub
    ''' <summary>
    ''' Recounts after an edit finishes so XmlSeleccionados follows the check boxes.
    ''' </summary>
    Private Sub GridArchivosXml_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)

        Call CuentaSeleccionados()

    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()

    End Sub
    ''' <summary>
    ''' Lets the user attach a PDF to a row marked NO in the PDF column: a file dialog picks the
    ''' PDF, which is moved next to the XML under the XML's base name, and the row is marked SI and
    ''' recoloured.
    ''' </summary>
    Private Sub GridArchivosXml_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridArchivosXml.CellContentClick

        Dim RutaArchivoXml As String
        Dim RutaDirectorio As String
        Dim RutaArchivoPdf As String
        Dim DestinoArchivoPdf As String = ""

        Try


            ' Only clicks in the third column (index 2) act; other cells do nothing.
            If Me.GridArchivosXml.CurrentCell.ColumnIndex = 2 Then

                RutaArchivoXml = Me.GridArchivosXml.Rows(Me.GridArchivosXml.CurrentCell.RowIndex).Cells("ColRutaArchivoXml").Value

                ' Rows marked SI, or rows whose PDF column was never filled (Trim of Nothing gives
                ' an empty string), skip the dialog.
                If Trim(Me.GridArchivosXml.Rows(Me.GridArchivosXml.CurrentCell.RowIndex).Cells("ColExistePdf").Value) = "NO" Then

                    If System.IO.File.Exists(RutaArchivoXml) = True Then

                        ' The PDF path is derived by replacing .xml with .pdf in the full path; VB
                        ' Replace is case-sensitive here, so only a lowercase extension is
                        ' swapped.
                        If System.IO.File.Exists(Replace(Me.GridArchivosXml.Rows(Me.GridArchivosXml.CurrentCell.RowIndex).Cells("ColRutaArchivoXml").Value, ".xml", ".pdf")) = False Then

                            If System.IO.File.Exists(Replace(RutaArchivoXml, ".xml", ".pdf")) = False Then

                                ' The title shows only the file part, taken after the last
                                ' backslash.
                                Dialogo.Title = "Selecciona el Archivo (.pdf) Corresponiente al Archivo Xml : " & RutaArchivoXml.Substring(RutaArchivoXml.LastIndexOf("\") + 1).ToString

                                ' Removing the file name leaves the folder with its trailing
                                ' backslash as the dialog's start folder, e.g. C:\A\f.xml gives
                                ' C:\A\.
                                RutaDirectorio = Replace(RutaArchivoXml, RutaArchivoXml.Substring(RutaArchivoXml.LastIndexOf("\") + 1).ToString, "")
                                Dialogo.InitialDirectory = RutaDirectorio

                                Dialogo.ValidateNames = True
                                Dialogo.CheckFileExists = True
                                Dialogo.CheckPathExists = True
                                Dialogo.FileName = Replace(RutaArchivoXml.Substring(RutaArchivoXml.LastIndexOf("\") + 1).ToString, ".xml", ".pdf")
                                ' A second replace covers names ending in uppercase .XML, so the
                                ' suggested name still ends in .pdf.
                                Dialogo.FileName = Replace(Dialogo.FileName, ".XML", ".pdf")
                                Dialogo.DefaultExt = ".pdf"
                                Dialogo.Filter = "File pdf|*.pdf|File pdf|*.pdf"
                                ' The dialog result is not checked; a cancel leaves FileName at
                                ' the suggested name, and the File.Exists test below decides
                                ' whether a move happens.
                                Dialogo.ShowDialog()
                                RutaArchivoPdf = Dialogo.FileName
                                ' Destination is the XML's folder plus the XML name with .xml
                                ' turned into .pdf, e.g. C:\A\f.xml gives C:\A\f.pdf, so the PDF
                                ' sits beside its XML.
                                DestinoArchivoPdf = Replace(RutaArchivoXml, RutaArchivoXml.Substring(RutaArchivoXml.LastIndexOf("\") + 1).ToString, "") & (Replace(RutaArchivoXml.Substring(RutaArchivoXml.LastIndexOf("\") + 1).ToString, ".xml", ".pdf"))


                                If Dialogo.FileName <> "" Then

                                    If File.Exists(RutaArchivoPdf) = True Then

                                        ' Overwrite is False, so an existing PDF at the
                                        ' destination raises an error that the Catch below reports
                                        ' with the destination path.
                                        My.Computer.FileSystem.MoveFile(RutaArchivoPdf, DestinoArchivoPdf, False)
                                        Me.GridArchivosXml.Rows(Me.GridArchivosXml.CurrentCell.RowIndex).Cells("ColExistePdf").Value = "SI"
                                        Me.GridArchivosXml.Rows(Me.GridArchivosXml.CurrentCell.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.White
                                        Me.GridArchivosXml.Rows(Me.GridArchivosXml.CurrentCell.RowIndex).Cells("ColChk").Style.BackColor = System.Drawing.Color.LightGreen

                                    End If
                                End If
                            End If
                        End If

                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox("Error al Modificar Factura Pdf : " & DestinoArchivoPdf & vbCr & ex.Message, vbCritical, "Error al Mover Pdf")
        End Try

    End Sub


    Private Sub BtnValidarArchivosXml_Click_1(sender As Object, e As EventArgs) Handles BtnValidarArchivosXml.Click

        ' Processes grid rows in order: parse the XML into the form fields, insert it through
        ' SP_InsertaXML_Recibidos in received mode, check and create destination folders, move the
        ' file under its UUID name, then reset the fields. An exception leaves already moved files
        ' in place, skips the remaining rows and keeps the grid.
        Dim Cnt As Integer = 0
        Dim RutaArchivoXml As String = ""
        Dim RutaDestinoRaiz As String
        Dim DirectorioYear As String = ""
        Dim DirectorioMes As String = ""
        Dim NomArchivoXml As String = ""
        Dim IngresoCorrecto As Integer = 0


        If Me.GridArchivosXml.Rows.Count <= 0 Then
            MsgBox("No has cargado los archivos que deseas importar y Organizar, Verifica.", MsgBoxStyle.Critical, "Selecciona los Archivos a Organizar")
            Return
        End If

        ' Answering No returns before any file or record is touched.
        If MsgBox("Deseas importar al servidor y organizar en carpetas los archivos xml ?" & vbCr & "Este proceso importara al servidor la informacion de cada uno de" & vbCr & "los Archivos Xml Para ser consultado en el sistema posteriormente" & vbCr & "Tambien se podra generar la version para imprimir (PDF) de las facturas" & vbCr & "descargadas y organizadas mediante el sistema de ORGANIZAXML", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar la Organizacion de Archivos Xml") = vbNo Then Return

        Try

            BarraCarga.Value = 0
            Me.Cursor = Cursors.WaitCursor

            '**** VARIABLES DE CONTROL ****

            GlbSistema_XmlADescargar = Me.GridArchivosXml.Rows.Count

            ' Cnt advances for every row, including rows whose file no longer exists, so the final
            ' message reports rows visited rather than files imported.
            While Cnt < Me.GridArchivosXml.Rows.Count


                '*** Obtiene Variables de Cada Registro del GridXml ***
                RutaArchivoXml = Me.GridArchivosXml.Rows(Cnt).Cells("ColRutaArchivoXml").Value


                ' A path that no longer exists, for example one already moved in an earlier run,
                ' is skipped without parsing, inserting or moving.
                If System.IO.File.Exists(RutaArchivoXml) = True Then

                    ' Caps the work at the row count captured in GlbSistema_XmlADescargar before
                    ' the loop.
                    If Cnt >= GlbSistema_XmlADescargar Then Exit While

                    '/// OBTIENE LAS VARIABLES DEL XML CARGADO EN MEMORIA ///

                    Xml = New XmlDocument
                    ' Load throws on malformed XML, which ends the whole batch in the outer Catch.
                    Xml.Load(Trim(RutaArchivoXml))

                    Dim Nodo = Xml.DocumentElement

                    Dim X = 0
                    Dim Y = 0
                    Dim Z = 0
                    Dim Atributo = 0

                    ' Scans the document's top-level nodes and handles either a CFDI invoice root
                    ' or an Acuse root; names are compared after Trim and ToUpper, so letter case
                    ' does not matter.
                    While X < Xml.ChildNodes.Count


                        If Xml.ChildNodes(X).Name.Trim.ToUpper = "CFDI:COMPROBANTE" Then

                            While Y < Xml.ChildNodes(X).Attributes.Count

                                ' The date sets the folder name as year followed by unpadded
                                ' month; month 3 gives a suffix of 3 and month 11 a suffix of 11,
                                ' and both are later joined into one folder name.
                                If Xml.ChildNodes(X).Attributes.Item(Y).Name.Trim.ToUpper = "FECHA" Then
                                    dFecha = Xml.ChildNodes(X).Attributes.Item(Y).Value
                                    DirectorioYear = Year(dFecha)
                                    DirectorioMes = Month(dFecha)
                                End If

                                If Xml.ChildNodes(X).Attributes.Item(Y).Name.Trim.ToUpper = "VERSION" Then

                                    sVersion = Xml.ChildNodes(X).Attributes.Item(Y).Value

                                End If

                                If Xml.ChildNodes(X).Attributes.Item(Y).Name.Trim.ToUpper = "MONEDA" Then

                                    sMoneda = Xml.ChildNodes(X).Attributes.Item(Y).Value

                                End If

                                If Xml.ChildNodes(X).Attributes.Item(Y).Name.Trim.ToUpper = "TIPOCAMBIO" Then

                                    dTipoCambio = Xml.ChildNodes(X).Attributes.Item(Y).Value

                                End If

                                If Xml.ChildNodes(X).Attributes.Item(Y).Name.Trim.ToUpper = "TOTAL" Then

                                    dTotal = Xml.ChildNodes(X).Attributes.Item(Y).Value

                                End If

                                If Xml.ChildNodes(X).Attributes.Item(Y).Name.Trim.ToUpper = "SUBTOTAL" Then

                                    dSubTotal = Xml.ChildNodes(X).Attributes.Item(Y).Value

                                End If

                                If Xml.ChildNodes(X).Attributes.Item(Y).Name.Trim.ToUpper = "METODOPAGO" Then

                                    sMetodoPago = Xml.ChildNodes(X).Attributes.Item(Y).Value

                                End If

                                If Xml.ChildNodes(X).Attributes.Item(Y).Name.Trim.ToUpper = "TIPODECOMPROBANTE" Then

                                    sTipoComprobante = Xml.ChildNodes(X).Attributes.Item(Y).Value

                                End If

                                If Xml.ChildNodes(X).Attributes.Item(Y).Name.Trim.ToUpper = "FORMAPAGO" Then

                                    sFormaPago = Xml.ChildNodes(X).Attributes.Item(Y).Value

                                End If

                                Y = Y + 1

                            End While

                            '****** RFC EMISOR Y RECEPTOR ********
                            While Z < Xml.ChildNodes(X).ChildNodes.Count

                                ' Atributo is reset for each child so the Emisor, Receptor and
                                ' Impuestos scans each start at the first attribute.
                                Atributo = 0

                                ' The issuer and receiver RFCs form the two folder levels under
                                ' the year-month folder, in an order that depends on received or
                                ' issued mode.
                                If Xml.ChildNodes(X).ChildNodes.Item(Z).Name.ToUpper.Trim = "CFDI:EMISOR" Then

                                    While Atributo < Xml.ChildNodes(X).ChildNodes(Z).Attributes.Count

                                        If Xml.ChildNodes(X).ChildNodes(Z).Attributes.Item(Atributo).Name.ToUpper.Trim = "RFC" Then

                                            RfcEmisor = Xml.ChildNodes(X).ChildNodes(Z).Attributes.Item(Atributo).Value

                                        End If

                                        Atributo = Atributo + 1

                                    End While

                                End If

                                '*** Obtiene RFC RECEPTOR ***
                                If Xml.ChildNodes(X).ChildNodes.Item(Z).Name.ToUpper.Trim = "CFDI:RECEPTOR" Then

                                    While Atributo < Xml.ChildNodes(X).ChildNodes(Z).Attributes.Count

                                        If Xml.ChildNodes(X).ChildNodes(Z).Attributes.Item(Atributo).Name.ToUpper.Trim = "RFC" Then

                                            RfcReceptor = Xml.ChildNodes(X).ChildNodes(Z).Attributes.Item(Atributo).Value

                                        End If

                                        If Xml.ChildNodes(X).ChildNodes(Z).Attributes.Item(Atributo).Name.ToUpper.Trim = "USOCFDI" Then

                                            sUsoCfdi = Xml.ChildNodes(X).ChildNodes(Z).Attributes.Item(Atributo).Value

                                        End If

                                        Atributo = Atributo + 1

                                    End While

                                End If

                                '*** IMPUESTOS TRASLADADOS Y RETENIDOS ****

                                If Xml.ChildNodes(X).ChildNodes.Item(Z).Name.ToUpper.Trim = "CFDI:IMPUESTOS" Then

                                    ' Only the Impuestos element directly under the root is read,
                                    ' so these are the document-level transferred and withheld
                                    ' totals, not per-concept taxes.
                                    While Atributo < Xml.ChildNodes(X).ChildNodes(Z).Attributes.Count

                                        If Xml.ChildNodes(X).ChildNodes(Z).Attributes.Item(Atributo).Name.ToUpper.Trim = "TOTALIMPUESTOSTRASLADADOS" Then

                                            dImpuestosT = Xml.ChildNodes(X).ChildNodes(Z).Attributes.Item(Atributo).Value

                                        End If

                                        If Xml.ChildNodes(X).ChildNodes(Z).Attributes.Item(Atributo).Name.ToUpper.Trim = "TOTALIMPUESTOSRETENIDOS" Then

                                            dImpuestosR = Xml.ChildNodes(X).ChildNodes(Z).Attributes.Item(Atributo).Value

                                        End If

                                        Atributo = Atributo + 1

                                    End While

                                End If

                                '**** UUID TIMBRADO ****
                                If Xml.ChildNodes(X).ChildNodes.Item(Z).Name.ToUpper.Trim = "CFDI:COMPLEMENTO" Then
                                    Atributo = 0

                                    While Atributo < Xml.ChildNodes(X).ChildNodes(Z).ChildNodes.Count

                                        ' Unlike the other matches, this name is compared exactly,
                                        ' including the tfd prefix and letter case.
                                        If Xml.ChildNodes(X).ChildNodes(Z).ChildNodes.Item(Atributo).Name = "tfd:TimbreFiscalDigital" Then

                                            Dim xElem As XmlElement = Xml.ChildNodes(X).ChildNodes(Z).ChildNodes.Item(Atributo)

                                            ' HasAttribute guards each read, so a timbre without
                                            ' UUID or FechaTimbrado keeps the reset value.
                                            If xElem.HasAttribute("UUID") = True Then
                                                sUUID = Xml.ChildNodes(X).ChildNodes(Z).ChildNodes.Item(Atributo).Attributes("UUID").InnerText
                                            End If

                                            If xElem.HasAttribute("FechaTimbrado") = True Then
                                                dFechaTimbre = Xml.ChildNodes(X).ChildNodes(Z).ChildNodes.Item(Atributo).Attributes("FechaTimbrado").InnerText
                                            End If

                                        End If

                                        Atributo = Atributo + 1

                                    End While

                                End If


                                Z = Z + 1


                            End While


                        End If


                        ' Cancellation acknowledgements use an Acuse root and fill the same
                        ' fields: date, issuer RFC, folio UUID and signature value.
                        If Xml.ChildNodes(X).Name.Trim.ToUpper = "ACUSE" Then


                            Z = 0
                            Atributo = 0


                            '***** FECHA RFC EMISOR Y FOLIO CANCELACION ****
                            While Y < Xml.ChildNodes(X).Attributes.Count

                                If Xml.ChildNodes(X).Attributes.Item(Y).Name.Trim.ToUpper = "FECHA" Then
                                    dFecha = Xml.ChildNodes(X).Attributes.Item(Y).Value
                                    DirectorioYear = Year(dFecha)
                                    DirectorioMes = Month(dFecha)
                                End If

                                ' The issuer RFC goes into RfcReceptor while RfcEmisor becomes
                                ' CANCELADOS, so received mode files it under
                                ' YearMonth\IssuerRFC\CANCELADOS and issued mode under
                                ' YearMonth\CANCELADOS\IssuerRFC.
                                If Xml.ChildNodes(X).Attributes.Item(Y).Name.Trim.ToUpper = "RFCEMISOR" Then
                                    RfcEmisor = "CANCELADOS"
                                    RfcReceptor = Xml.ChildNodes(X).Attributes.Item(Y).Value
                                End If

                                Y = Y + 1

                            End While

                            '*** DESGLOZA EL NODO PRINCIPAL ***
                            While Z < Xml.ChildNodes(X).ChildNodes.Count

                                If Xml.ChildNodes(X).ChildNodes(Z).Name.Trim.ToUpper = "FOLIOS" Then

                                    Atributo = 0

                                    While Atributo < Xml.ChildNodes(X).ChildNodes(Z).ChildNodes.Count

                                        ' With several UUID children under Folios, each overwrites
                                        ' sUUID, so the last one names the file.
                                        If Xml.ChildNodes(X).ChildNodes(Z).ChildNodes(Atributo).Name.Trim.ToUpper = "UUID" Then

                                            sUUID = Xml.ChildNodes(X).ChildNodes(Z).ChildNodes(Atributo).InnerText

                                        End If

                                        Atributo = Atributo + 1

                                    End While


                                End If


                                '**** DESGLOZA SIGNATURE ACUSE CANCELADO ****
                                If Xml.ChildNodes(X).ChildNodes(Z).Name.Trim.ToUpper = "SIGNATURE" Then

                                    Atributo = 0

                                    While Atributo < Xml.ChildNodes(X).ChildNodes(Z).ChildNodes.Count

                                        ' The signature value is kept as text and later sent as
                                        ' @sAcuseCANC.
                                        If Xml.ChildNodes(X).ChildNodes(Z).ChildNodes(Atributo).Name.Trim.ToUpper = "SIGNATUREVALUE" Then

                                            sAcuseCANC = Xml.ChildNodes(X).ChildNodes(Z).ChildNodes(Atributo).InnerText

                                        End If


                                        Atributo = Atributo + 1

                                    End While

                                End If


                                Z = Z + 1

                            End While


                        End If

                        X = X + 1

                    End While

                    '************* DATOS BASICOS DEL XML ****************
                    '/// FIN DE CARGAR VALORES DEL XML EN MEMORIA ///

                    '/// INSERTA ESTRUCTURA DE ARCHIVOS XML DENTRO DE SERVIDORS RECIBIDOS ***

                    '*** Antes de Organizarlos los Inserta en la BD ****
                    If TxtDirectorioOrigenRecibidos.Enabled = True Then

                        ' Only received mode writes to the server; the file is opened again as a
                        ' stream to build the SqlXml value sent as @sXml.
                        Dim XmlText As XmlTextReader = New XmlTextReader(RutaArchivoXml)
                        ' With no resolver, external DTDs or entities referenced by the document
                        ' are not fetched while it is read.
                        XmlText.XmlResolver = Nothing
                        Dim Sqlxml As SqlTypes.SqlXml = New SqlTypes.SqlXml(XmlText)
                        Dim toInsertsXml As SqlClient.SqlCommand

                        ' Runs on the shared global connection; each parsed field goes in as a
                        ' typed input parameter, and the procedure answers through @iError and
                        ' @msg.
                        toInsertsXml = New SqlClient.SqlCommand("SP_InsertaXML_Recibidos", Glb_cnnServer)
                        toInsertsXml.CommandType = CommandType.StoredProcedure

                        toInsertsXml.Parameters.Add("@Fecha", SqlDbType.DateTime)
                        toInsertsXml.Parameters("@Fecha").Value = dFecha
                        toInsertsXml.Parameters("@Fecha").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@UUID", SqlDbType.NVarChar, 50)
                        toInsertsXml.Parameters("@UUID").Value = sUUID
                        toInsertsXml.Parameters("@UUID").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@RfcEmisor", SqlDbType.NVarChar, 30)
                        toInsertsXml.Parameters("@RfcEmisor").Value = RfcEmisor
                        toInsertsXml.Parameters("@RfcEmisor").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@RfcReceptor", SqlDbType.NVarChar, 30)
                        toInsertsXml.Parameters("@RfcReceptor").Value = RfcReceptor
                        toInsertsXml.Parameters("@RfcReceptor").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@Tipo", SqlDbType.NVarChar, 30)
                        toInsertsXml.Parameters("@Tipo").Value = sTipoComprobante
                        toInsertsXml.Parameters("@Tipo").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@Moneda", SqlDbType.NVarChar, 25)
                        toInsertsXml.Parameters("@Moneda").Value = sMoneda
                        toInsertsXml.Parameters("@Moneda").Direction = ParameterDirection.Input

                        ' Money parameters receive the Double values exactly as converted from the
                        ' attribute text.
                        toInsertsXml.Parameters.Add("@TC", SqlDbType.Money)
                        toInsertsXml.Parameters("@TC").Value = dTipoCambio
                        toInsertsXml.Parameters("@TC").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@Subtotal", SqlDbType.Money)
                        toInsertsXml.Parameters("@Subtotal").Value = dSubTotal
                        toInsertsXml.Parameters("@Subtotal").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@impuestost", SqlDbType.Money)
                        toInsertsXml.Parameters("@impuestost").Value = dImpuestosT
                        toInsertsXml.Parameters("@impuestost").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@impuestosr", SqlDbType.Money)
                        toInsertsXml.Parameters("@impuestosr").Value = dImpuestosR
                        toInsertsXml.Parameters("@impuestosr").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@Total", SqlDbType.Money)
                        toInsertsXml.Parameters("@Total").Value = dTotal
                        toInsertsXml.Parameters("@Total").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@MetodoPago", SqlDbType.NVarChar, 30)
                        toInsertsXml.Parameters("@MetodoPago").Value = sMetodoPago
                        toInsertsXml.Parameters("@MetodoPago").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@FormaPago", SqlDbType.NVarChar, 30)
                        toInsertsXml.Parameters("@FormaPago").Value = sFormaPago
                        toInsertsXml.Parameters("@FormaPago").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@Version", SqlDbType.NVarChar, 6)
                        toInsertsXml.Parameters("@Version").Value = sVersion
                        toInsertsXml.Parameters("@Version").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@Id_Usuario", SqlDbType.NVarChar, 15)
                        toInsertsXml.Parameters("@Id_Usuario").Value = Glb_Usuario
                        toInsertsXml.Parameters("@Id_Usuario").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@sXml", SqlDbType.Xml)
                        toInsertsXml.Parameters("@sXml").Value = Sqlxml
                        toInsertsXml.Parameters("@sXml").Direction = ParameterDirection.Input

                        toInsertsXml.Parameters.Add("@sAcuseCANC", SqlDbType.NVarChar, 500)
                        toInsertsXml.Parameters("@sAcuseCANC").Value = sAcuseCANC
                        toInsertsXml.Parameters("@sAcuseCANC").Direction = ParameterDirection.Input


                        toInsertsXml.Parameters.Add("@iError", SqlDbType.Int)
                        toInsertsXml.Parameters("@iError").Direction = ParameterDirection.Output

                        toInsertsXml.Parameters.Add("@msg", SqlDbType.NVarChar, 250)
                        toInsertsXml.Parameters("@msg").Direction = ParameterDirection.Output


                        ' Finally closes the reader and disposes the command even when the
                        ' procedure throws; the exception still propagates and ends the batch.
                        Try
                            toInsertsXml.ExecuteNonQuery()
                        Finally
                            XmlText.Close()
                            toInsertsXml.Dispose()
                        End Try

                        ' An @iError of zero counts as a successful insert; a non-zero value does
                        ' not stop the file from being moved below.
                        If toInsertsXml.Parameters("@iError").Value = 0 Then IngresoCorrecto += 1


                    End If

                    '*** Fin Inserta R Servidor ***




                '<>>> Establece los Directorios de Emisor y Receptor Segun se Cargue Com REcibidos o Emitidos <<<>>>>

                If TxtDirectorioOrigenRecibidos.Enabled = True Then


                    ' Received layout is root\YearMonth\ReceiverRFC\IssuerRFC\UUID.xml.
                    RutaDestinoRaiz = TxtDirectorioDestinoRecibidos.Text

                    ' RFCs and UUID come from file contents, so each combined path is checked with
                    ' EstaDentroDe before any folder is created; a value that climbs out of the
                    ' root or is an absolute path throws and ends the batch.
                    If Not (EstaDentroDe(RutaDestinoRaiz, Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcReceptor)) _
                        AndAlso EstaDentroDe(RutaDestinoRaiz, Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcReceptor, RfcEmisor)) _
                        AndAlso EstaDentroDe(RutaDestinoRaiz, Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcReceptor, RfcEmisor, sUUID & ".xml"))) Then
                        Throw New IOException("La ruta de destino del archivo Xml queda fuera de la carpeta de destino : " & RutaArchivoXml)
                    End If

                    '**** SI NO EXISTEN LOS DIRECTORIOS CREALOS ****

                    If Not Directory.Exists(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes)) Then
                        ' Each level is created only when it is missing.
                        Directory.CreateDirectory(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes))
                    End If
                    If Not Directory.Exists(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcReceptor)) Then
                        Directory.CreateDirectory(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcReceptor))
                    End If
                    If Not Directory.Exists(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcReceptor, RfcEmisor)) Then
                        Directory.CreateDirectory(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcReceptor, RfcEmisor))
                    End If


                Else

                    ' Issued layout swaps the RFC levels:
                    ' root\YearMonth\IssuerRFC\ReceiverRFC\UUID.xml.
                    RutaDestinoRaiz = TxtDirectorioDestinoEmitidos.Text

                    If Not (EstaDentroDe(RutaDestinoRaiz, Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcEmisor)) _
                        AndAlso EstaDentroDe(RutaDestinoRaiz, Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcEmisor, RfcReceptor)) _
                        AndAlso EstaDentroDe(RutaDestinoRaiz, Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcEmisor, RfcReceptor, sUUID & ".xml"))) Then
                        Throw New IOException("La ruta de destino del archivo Xml queda fuera de la carpeta de destino : " & RutaArchivoXml)
                    End If

                    '**** SI NO EXISTEN LOS DIRECTORIOS CREALOS ****

                    If Not Directory.Exists(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes)) Then
                        Directory.CreateDirectory(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes))
                    End If
                    If Not Directory.Exists(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcEmisor)) Then
                        Directory.CreateDirectory(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcEmisor))
                    End If
                    If Not Directory.Exists(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcEmisor, RfcReceptor)) Then
                        Directory.CreateDirectory(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcEmisor, RfcReceptor))
                    End If


                End If


                ' The UUID alone becomes the file name, whatever the source file was called.
                NomArchivoXml = sUUID

                If TxtDirectorioOrigenRecibidos.Enabled = True Then


                    ' If a file with this UUID already exists at the destination, the incoming
                    ' copy is deleted instead of moved, so re-importing the same documents leaves
                    ' one file per UUID.
                    If System.IO.File.Exists(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcReceptor, RfcEmisor, NomArchivoXml & ".xml")) = False Then
                        ' Rename moves the source into the new folder under its new name.
                        Rename(RutaArchivoXml, Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcReceptor, RfcEmisor, NomArchivoXml & ".xml"))
                    Else
                        System.IO.File.Delete(RutaArchivoXml)

                    End If


                Else

                    If System.IO.File.Exists(Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcEmisor, RfcReceptor, NomArchivoXml & ".xml")) = False Then
                        Rename(RutaArchivoXml, Path.Combine(RutaDestinoRaiz, DirectorioYear & DirectorioMes, RfcEmisor, RfcReceptor, NomArchivoXml & ".xml"))
                    Else
                        System.IO.File.Delete(RutaArchivoXml)

                    End If


                End If

                End If

                '*** BARRA DE PROGRESO DE CARGA DE ARCHIVOS XML ***
                Me.Cursor = Cursors.WaitCursor
                ' The loader left the bar's Maximum at the row count, so one step per row ends at
                ' full.
                Me.BarraCarga.Value = Me.BarraCarga.Value + 1
                Cnt = Cnt + 1
                LblAvanceDescarga.Text = "Importando Archivo (" & Cnt & ") De ( " & Me.GridArchivosXml.Rows.Count & ")"
                LblAvanceDescarga.Refresh()
                ' Shows the sum of the two global repeat counters against the row count.
                LblContadorRepetidos.Text = "Archivos Duplicados (" & ContadorXmlEmitidosRepetidos + ContadorXmlRecibidosRepetidos & ") De ( " & Me.GridArchivosXml.Rows.Count & ")"
                LblContadorRepetidos.Refresh()
                ' Resetting at the end of every pass keeps one file's values from carrying into
                ' the next.
                ResetVariables()

            End While


            '*** OCULTA EL PROCESO DE CARGA *******
            Me.Cursor = Cursors.Default
            ' The grid is cleared only after a full pass; after an error the rows remain for
            ' another attempt, and already moved files are then skipped as missing.
            Me.BarraCarga.Value = Me.BarraCarga.Maximum
            GridArchivosXml.Rows.Clear()

            MsgBox("La Importacion de (" & Cnt & ") Archivos Xml Se termino Correctamente", vbInformation, "Descarga de Archivos Xml Completada")


        Catch ex As Exception
            ' Parsing, database and file-system errors all land here and stop the batch at the
            ' failing row.
            MsgBox(ex.Message, vbCritical, "Error al Importar Archivos XML")

        End Try


    End Sub

    ''' <summary>
    ''' Resolves both paths to absolute form and checks, ignoring case, that the target starts with
    ''' the base plus one separator; an empty base means the current directory. With base C:\Org,
    ''' C:\Org\A\X passes while C:\Org2\X and C:\Org\..\X fail.
    ''' </summary>
    Private Shared Function EstaDentroDe(ByVal RutaBase As String, ByVal Ruta As String) As Boolean
        ' Trailing separators are trimmed and exactly one is appended, so a base with or without a
        ' final backslash behaves the same and a sibling folder sharing the prefix is rejected.
        Dim Base As String = Path.GetFullPath(If(String.IsNullOrEmpty(RutaBase), ".", RutaBase)).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        ' GetFullPath collapses . and .. segments, so a climb hidden inside an RFC or UUID value
        ' shows up before the comparison.
        Dim Completa As String = Path.GetFullPath(Ruta)
        Return Completa.StartsWith(Base, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Works like the received browse button but fills the issued source path.
    ''' </summary>
    Private Sub BtnBuscarRutaOrigenEmitidos_Click(sender As Object, e As EventArgs) Handles BtnBuscarRutaOrigenEmitidos.Click

        Try

            BrowseFolder.Reset()
            BrowseFolder.Description = "Selecciona la Carpeta Donde Organizar los Archivos Xml"
            BrowseFolder.RootFolder = Environment.SpecialFolder.DesktopDirectory
            BrowseFolder.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            BrowseFolder.ShowNewFolderButton = True

            If BrowseFolder.ShowDialog = DialogResult.OK Then

                TxtDirectorioOrigenEmitidos.Text = BrowseFolder.SelectedPath

            End If

            BrowseFolder.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try


    End Sub

    ''' <summary>
    ''' Switches between received and issued mode; the grid is cleared so rows loaded from one
    ''' source are not processed under the other mode.
    ''' </summary>
    Private Sub ChkRecibidos_CheckedChanged(sender As Object, e As EventArgs) Handles ChkRecibidos.CheckedChanged


        Me.GridArchivosXml.Rows.Clear()

        ' The Enabled state of the received text box is the flag the import loop reads to choose
        ' the received layout and the database insert.
        If ChkRecibidos.Checked = True Then
            BtnBuscarRutaOrigenRecibidos.Enabled = True
            TxtDirectorioOrigenRecibidos.Enabled = True

            BtnBuscarRutaOrigenEmitidos.Enabled = False
            TxtDirectorioOrigenEmitidos.Enabled = False

        Else
            BtnBuscarRutaOrigenRecibidos.Enabled = False
            TxtDirectorioOrigenRecibidos.Enabled = False

            BtnBuscarRutaOrigenEmitidos.Enabled = True
            TxtDirectorioOrigenEmitidos.Enabled = True

        End If

    End Sub
End Class
