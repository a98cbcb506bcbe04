' Lists received electronic invoices stored in the database and lets the user open their XML and
' PDF files or print them through a Crystal report. RellenaGrid runs a stored-procedure query
' filtered by the on-screen issuer RFC, date range, voucher type, fiscal folio, series and folio
' for the company RFC. For each invoice it adds one grid row, recomputes the expected total from
' the stored amounts, highlights problems, and finally appends a yellow totals row. A double-click
' on a row's print cell first loads the report file into Reporte, then calls
' GeneraReporteFacturaPDF. That call sets the report's formula fields and refills DtFactura, which
' the viewer then uses as its data source, so the load must come before the call.
Imports System.Data.SqlClient
Imports System.IO
Public Class frmComprobantesRecibidos


    ''' <summary>
    ''' Scratch row reused by GeneraReporteFacturaPDF for each detail line it adds to DtFactura.
    ''' </summary>
    Private RowTemp As DataRow
    ''' <summary>
    ''' Detail lines of the invoice being printed; GeneraReporteFacturaPDF clears and refills it,
    ''' and the grid's double-click handler then hands it to Reporte as the data source.
    ''' </summary>
    Private DtFactura As New Datos.rptFacturaDataTable
    ''' <summary>
    ''' UUID of the last double-clicked grid row; GeneraReporteFacturaPDF takes its own UUID
    ''' parameter, which hides this field inside that function.
    ''' </summary>
    Private UUID As String
    ''' <summary>
    ''' Issuer and receiver RFCs of the last double-clicked row; the receiver RFC selects which
    ''' report format to use for printing.
    ''' </summary>
    Private RfcEmisor As String = ""

    Private RfcReceptor As String = ""
    ''' <summary>
    ''' Styles the grid columns, then selects the first voucher type so the type filter passed to
    ''' the query starts with a value.
    ''' </summary>
    Private Sub frmXmlFacturas_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        FormateaGrid()


        CboTipoComprobanteConsulta.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Colours and aligns the named grid columns: amounts are right-aligned, codes and dates
    ''' centred. If any named column is missing, Grid.Columns returns Nothing and the property
    ''' access raises an error. The handler then shows it and the remaining formatting is skipped.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo L0

        Grid.Columns("ColRfcEmisor").DefaultCellStyle.BackColor = Color.LightCyan

        Grid.Columns("ColFecha").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColSerie").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColFolio").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow


        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColRfcEmisor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColSerie").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFolio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        Grid.Columns("ColUUID").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColVersion").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColTipoDeComprobante").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns("ColSubTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImpuestos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColRetenciones").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColDescuento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColTotalDet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        Grid.Columns("ColMoneda").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid.Columns("ColTipoCambio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColnoCertificado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColnoCertificadoSat").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns("ColFechaFact").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFechaTimbrado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        Grid.DefaultCellStyle.Font = New Font("Calibri", 8.25!, FontStyle.Regular)

        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub
    ''' <summary>
    ''' Keeps the tab control filling the form above the actions frame, with a 40-pixel margin; any
    ''' error from the assignment is ignored so resizing never shows a message.
    ''' </summary>
    Private Sub frmFacturasRecibidas_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next

        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub
    ''' <summary>
    ''' Re-runs the query with the current filter values; the grid is only filled on demand.
    ''' </summary>
    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click

        RellenaGrid()

    End Sub
    ''' <summary>
    ''' Clears the grid, reads every matching invoice from CONTA_SP_XmlComprobantes and adds one row
    ''' per invoice in the column order of the grid. The running sums SubTotal, Descuentos,
    ''' Impuesto, Retenciones and Total feed the final totals row, and SubTotalxFactura sums the
    ''' recomputed totals. With no matching records, only the totals row, all zeros, is added.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim Cont As Integer

        Dim SubTotal As Decimal = 0
        Dim Descuentos As Decimal = 0
        Dim Impuesto As Decimal = 0
        Dim Retenciones As Decimal = 0
        Dim Total As Decimal = 0
        ' Sum of the recomputed totals across all invoices, shown in the totals row next to the
        ' stored Total sum.
        Dim SubTotalxFactura As Decimal = 0

        ' Per-invoice values; they are reset to zero at the top of each loop pass so a non-numeric
        ' column in one record does not carry the previous record's amount.
        Dim SubTotalXml As Decimal = 0
        Dim TotalXml As Decimal = 0
        Dim TotalCalculadoXml As Decimal = 0
        Dim ImpuestosTrasladosXml As Decimal = 0
        Dim ImpuestosRetenidosXml As Decimal = 0
        Dim DescuentoXml As Decimal = 0

        Dim Xml As String = ""
        Dim Pdf As String = ""

        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()

        Dim RsConsulta As SqlDataReader

        RsConsulta = CONTA_SP_XmlComprobantes(1, Me.txtRfcEmisor.Text, Glb_Rfc_Empresa,
                                              DpFechaIni.Value, DpFechaFin.Value,
                                              CboTipoComprobanteConsulta.Text, TxtFolioFiscal.Text, TxtSerieConsulta.Text,
                                              TxtFolioConsulta.Text)


        If RsConsulta.HasRows Then
            Do While RsConsulta.Read
                ' The link cells show text only when the stored path exists on disk; an empty text
                ' also drives the red cell colouring below.
                Xml = If(File.Exists(RsConsulta!RutaXml), "Ver Xml", "")
                Pdf = If(File.Exists(RsConsulta!RutaPdf), "Ver Pdf", "")

                TotalXml = 0
                SubTotalXml = 0
                TotalCalculadoXml = 0
                ImpuestosTrasladosXml = 0
                ImpuestosRetenidosXml = 0
                DescuentoXml = 0

                ' Each amount is taken only when IsNumeric accepts it, so a null or non-numeric
                ' column counts as zero for this row and is left out of the running sums.
                If IsNumeric(RsConsulta!SubTotal) Then
                    SubTotalXml = RsConsulta!SubTotal

                    SubTotal = SubTotal + RsConsulta!SubTotal
                End If
                If IsNumeric(RsConsulta!Descuento) Then
                    DescuentoXml = RsConsulta!Descuento

                    Descuentos = Descuentos + RsConsulta!Descuento
                End If

                If IsNumeric(RsConsulta!Total) Then
                    TotalXml = RsConsulta!Total

                    Total = Total + RsConsulta!Total
                End If

                If IsNumeric(RsConsulta!TotalImpuestosTrasladados) Then
                    ImpuestosTrasladosXml = RsConsulta!TotalImpuestosTrasladados

                    Impuesto = Impuesto + RsConsulta!TotalImpuestosTrasladados
                End If

                If IsNumeric(RsConsulta!TotalImpuestosRetenidos) Then
                    ImpuestosRetenidosXml = RsConsulta!TotalImpuestosRetenidos

                    Retenciones = Retenciones + RsConsulta!TotalImpuestosRetenidos
                End If


                ' Expected total = subtotal + transferred taxes − withheld taxes − discount.
                ' Example: 1000 + 160 − 0 − 50 = 1110.
                TotalCalculadoXml = (SubTotalXml + ImpuestosTrasladosXml - ImpuestosRetenidosXml) - DescuentoXml

                SubTotalxFactura = SubTotalxFactura + TotalCalculadoXml

                ' Values are positional and must follow the grid's column order exactly; the first
                ' cell holds the fixed text "Imp", and the last two hold the full file paths that
                ' the double-click handler reads back by column name.
                Grid.Rows.Add("Imp", Xml, Pdf,
                              Trim(RsConsulta!Fecha),
                              Trim(RsConsulta!Serie),
                              Trim(RsConsulta!Folio),
                              Trim(RsConsulta!RfcEmisor),
                              Trim(RsConsulta!NombreEmisor),
                              FormatNumber(SubTotalXml, 2),
                              FormatNumber(DescuentoXml, 2),
                              FormatNumber(ImpuestosTrasladosXml, 2),
                              FormatNumber(ImpuestosRetenidosXml, 2),
                              FormatNumber(TotalXml, 2),
                              FormatNumber(TotalCalculadoXml, 2),
                              Trim(RsConsulta!Version),
                              Trim(RsConsulta!TipoComprobante),
                              Trim(RsConsulta!UUID),
                              Trim(RsConsulta!LugarExpedicion),
                              Trim(RsConsulta!MetodoPago),
                              Trim(RsConsulta!NoCtaPago),
                              Trim(RsConsulta!FormaPago),
                              Trim(RsConsulta!CondicionesPago),
                              Trim(RsConsulta!Moneda),
                              Trim(RsConsulta!TC),
                              Trim(RsConsulta!NoCertificado),
                              Trim(RsConsulta!NoCertificadoSAT),
                              Trim(RsConsulta!FechaTimbrado),
                              Trim(RsConsulta!FechaCargaXML),
                              Trim(RsConsulta!id_Usuario),
                              Trim(RsConsulta!RfcReceptor),
                              Trim(RsConsulta!RutaXml),
                              Trim(RsConsulta!RutaPdf))

                Cont += 1
                ' Maximum is raised to one above the count before Value is set, so Value never
                ' exceeds Maximum while the total number of records is still unknown.
                Barra.Maximum = Cont + 1
                Barra.Value = Cont


                ' Both totals are rounded to whole units before comparing, so only differences
                ' that survive rounding mark the row pink. Example: stored 1110.40 and computed
                ' 1110.00 both become 1110 and the row is not marked, while 1112 against 1110 is.
                If Convert.ToInt64(TotalXml) <> Convert.ToInt64(TotalCalculadoXml) Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Pink
                End If

                If Pdf = "" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColPdf").Style.BackColor = Color.Red
                End If

                If Xml = "" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells("ColXml").Style.BackColor = Color.Red
                End If

            Loop

        End If
        ' Fills the bar once reading ends, whatever the record count was.
        Barra.Value = Barra.Maximum
        Me.Cursor = Cursors.Default
        ' The reader is closed before the totals row is added; the error handler below closes it
        ' too when an error arrives mid-read.
        RsConsulta.Close()
        RsConsulta = Nothing

        ' Totals row: blank text cells and the five summed amounts plus the sum of recomputed
        ' totals, in the same column positions as the invoice rows.
        Grid.Rows.Add("", "", "",
             "",
             "",
             "",
             "",
             "",
             FormatNumber(SubTotal, 2),
             FormatNumber(Descuentos, 2),
             FormatNumber(Impuesto, 2),
             FormatNumber(Retenciones, 2),
             FormatNumber(Total, 2),
             FormatNumber(SubTotalxFactura, 2),
             "",
             "",
             "",
             "",
             "",
             "",
             "",
             "",
             "",
             "",
             "",
             "",
             "",
             "",
             "")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow


        Exit Sub
' On error, rows already added stay in the grid but no totals row is added; the reader is closed
' if open and the cursor restored before the message.
L0:
        If RsConsulta IsNot Nothing AndAlso Not RsConsulta.IsClosed Then RsConsulta.Close()
        RsConsulta = Nothing

        Me.Cursor = Cursors.Default


        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")

    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sends the grid contents to Exporta_a_Excel after a Yes/No confirmation, with a wait cursor
    ''' during the export.
    ''' </summary>
    Private Sub BtnExporta_a_Excel_Click(sender As Object, e As EventArgs) Handles BtnExporta_a_Excel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub


    ''' <summary>
    ''' Reads the invoice header from XmlRecibidos by UUID and writes each value into a formula
    ''' field of the already loaded Reporte. It then refills DtFactura with the invoice's detail
    ''' lines. It returns True only after both steps finish, and returns False when no header row
    ''' matches or any error occurs. Reporte must already be loaded by the caller, because the
    ''' formula fields belong to the loaded report.
    ''' </summary>
    Public Function GeneraReporteFacturaPDF(UUID As String) As Boolean
        On Error GoTo L0

        Dim CadenaOriginal As String
        Dim Cadena As String = ""

        Dim RsFactura As SqlDataReader

        Cadena = "Select * " &
                  "From XmlRecibidos " &
                  "Where UUID = @UUID"

        GeneraReporteFacturaPDF = False

        Dim Cmd As New SqlCommand(Cadena, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@UUID", Trim(UUID))
        Dim dr As SqlDataReader
        dr = Cmd.ExecuteReader

        ' No invoice with that UUID: the reader is closed and the function returns False as set
        ' above.
        If dr.HasRows = False Then dr.Close() : Exit Function

        dr.Read()
        Dim Total As Decimal = Trim(dr!Total)

        Dim MonD, MonDCanONLY As String
        Dim Decimales As Double

        Dim CadenaQr As String

        ' Formula text is wrapped in single quotes to form a string literal. For names and address
        ' parts, embedded quotes are doubled so a value such as a name containing an apostrophe
        ' stays inside the literal.
        Reporte.DataDefinition.FormulaFields("RfcEmisor").Text = "'" & Trim(dr!RfcEmisor) & "'"
        Reporte.DataDefinition.FormulaFields("NombreEmisor").Text = "'" & Replace(Trim(dr!NombreEmisor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("CalleEmisor").Text = "'" & Replace(Trim(dr!CalleEmisor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("ColoniaEmisor").Text = "'" & Replace(Trim(dr!ColoniaEmisor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("noExteriorEmisor").Text = "'" & Replace(Trim(dr!noExteriorEmisor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("noInteriorEmisor").Text = "'" & Replace(Trim(dr!noInteriorEmisor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("CodigoPostalEmisor").Text = "'" & Trim(dr!CodigoPostalEmisor) & "'"
        Reporte.DataDefinition.FormulaFields("LocalidadEmisor").Text = "'" & Replace(Trim(dr!LocalidadEmisor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("MunicipioEmisor").Text = "'" & Replace(Trim(dr!MunicipioEmisor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("EstadoEmisor").Text = "'" & Replace(Trim(dr!EstadoEmisor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("PaisEmisor").Text = "'" & Replace(Trim(dr!PaisEmisor), "'", "''") & "'"


        Reporte.DataDefinition.FormulaFields("RfcReceptor").Text = "'" & Trim(dr!RfcReceptor) & "'"
        Reporte.DataDefinition.FormulaFields("NombreReceptor").Text = "'" & Replace(Trim(dr!NombreReceptor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("CalleReceptor").Text = "'" & Replace(Trim(dr!CalleReceptor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("ColoniaReceptor").Text = "'" & Replace(Trim(dr!ColoniaReceptor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("noExteriorReceptor").Text = "'" & Replace(Trim(dr!noExteriorReceptor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("noInteriorReceptor").Text = "'" & Replace(Trim(dr!noInteriorReceptor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("CodigoPostalReceptor").Text = "'" & Trim(dr!CodigoPostalReceptor) & "'"
        Reporte.DataDefinition.FormulaFields("LocalidadReceptor").Text = "'" & Replace(Trim(dr!LocalidadReceptor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("MunicipioReceptor").Text = "'" & Replace(Trim(dr!MunicipioReceptor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("EstadoReceptor").Text = "'" & Replace(Trim(dr!EstadoReceptor), "'", "''") & "'"
        Reporte.DataDefinition.FormulaFields("PaisReceptor").Text = "'" & Replace(Trim(dr!PaisReceptor), "'", "''") & "'"

        Reporte.DataDefinition.FormulaFields("Serie").Text = "'" & Trim(dr!Serie) & "'"
        Reporte.DataDefinition.FormulaFields("Folio").Text = "'" & Trim(dr!Folio) & "'"
        Reporte.DataDefinition.FormulaFields("SerieFolio").Text = "'" & Trim(dr!Serie) & "  " & Trim(dr!Folio) & "'"
        Reporte.DataDefinition.FormulaFields("UUID").Text = "'" & Trim(dr!UUID) & "'"
        Reporte.DataDefinition.FormulaFields("version").Text = "'" & Trim(dr!version) & "'"
        Reporte.DataDefinition.FormulaFields("tipoDeComprobante").Text = "'" & Trim(dr!tipoDeComprobante) & "'"

        Reporte.DataDefinition.FormulaFields("CadenaOriginal").Text = "'" & Trim(dr!CadenaOriginal) & "'"
        Reporte.DataDefinition.FormulaFields("noCertificado").Text = "'" & Trim(dr!noCertificado) & "'"
        Reporte.DataDefinition.FormulaFields("certificado").Text = "'" & Trim(dr!certificado) & "'"
        Reporte.DataDefinition.FormulaFields("serie").Text = "'" & Trim(dr!serie) & "'"

        Reporte.DataDefinition.FormulaFields("metodoDePago").Text = "'" & Trim(dr!metodoDePago) & "'"
        Reporte.DataDefinition.FormulaFields("NumCtaPago").Text = "'" & Trim(dr!NumCtaPago) & "'"
        Reporte.DataDefinition.FormulaFields("formaDePago").Text = "'" & Trim(dr!formaDePago) & "'"
        Reporte.DataDefinition.FormulaFields("tipoCambio").Text = "'" & Trim(dr!tipoCambio) & "'"
        Reporte.DataDefinition.FormulaFields("Moneda").Text = "'" & Trim(dr!Moneda) & "'"

        Reporte.DataDefinition.FormulaFields("LugarExpedicion").Text = "'" & Trim(dr!LugarExpedicion) & "'"
        Reporte.DataDefinition.FormulaFields("CondicionesDePago").Text = "'" & Trim(dr!CondicionesDePago) & "'"

        Reporte.DataDefinition.FormulaFields("MotivoDescuento").Text = "'" & Trim(dr!MotivoDescuento) & "'"
        Reporte.DataDefinition.FormulaFields("Descuento").Text = "'" & Trim(dr!Descuento) & "'"


        Reporte.DataDefinition.FormulaFields("SubTotal").Text = "'" & FormatNumber(dr!SubTotal) & "'"
        Reporte.DataDefinition.FormulaFields("Total").Text = "'" & FormatNumber(dr!Total) & "'"

        Reporte.DataDefinition.FormulaFields("TotalImpuestosTrasladados").Text = "'" & FormatNumber(dr!TotalImpuestosTrasladados) & "'"
        Reporte.DataDefinition.FormulaFields("TotalImpuestosRetenidos").Text = "'" & FormatNumber(dr!TotalImpuestosRetenidos) & "'"

        ' Currency wording defaults to pesos with the MN suffix; the stored currency is
        ' upper-cased and matched against known spellings. Any unmatched value, including an empty
        ' one, falls back to pesos.
        MonD = "PESOS" : MonDCanONLY = "MN"

        Dim Mon As Object

        Mon = UCase(dr!MONEDA)

        If Mon = "PESO" OrElse Mon = "PESOS" OrElse Mon = "MN" _
        OrElse Mon = "MXN" OrElse Mon = "PESO MEXICANO" OrElse Mon = "PESOS MEXICANOS" Then
            MonD = "PESOS"
            MonDCanONLY = "MN"
        ElseIf Mon = "DOLAR" OrElse Mon = "DOLARES" OrElse Mon = "USD" OrElse Mon = "DOLÁR" _
            OrElse Mon = "DOLÁRES AMERICANOS" OrElse Mon = "DOLÁR AMERICANO" Then

            MonD = "DOLARES"
            MonDCanONLY = "ME"
        Else
            MonD = "PESOS"
            MonDCanONLY = "MN"
        End If

        CadenaQr = ""

        ' QR text has the form ?re=<issuer RFC>&rr=<receiver RFC>&tt=<total>&id=<UUID>, with the
        ' total padded to 12 integer and 6 decimal digits. Example: 1234.5 becomes
        ' 000000001234.500000.
        CadenaQr = "?re" & "=" & Trim(dr!RfcEmisor) &
                   "&rr" & "=" & Trim(dr!RfcReceptor)
        CadenaQr = CadenaQr & "&tt" & "=" & String.Format("{0:000000000000.000000}", dr!Total) &
                   "&id" & "=" & Trim(dr!UUID)


        ' Splits the total into whole units and cents for the amount-in-words field. Example:
        ' 1234.50 gives a fraction of 0.50, the whole part 1234 goes to NumeroToLetra and
        ' Decimales becomes 50. The text reads 'Son <words> PESOS 50/100 MN'.
        Total = dr!Total
        Decimales = FormatNumber(Total - Fix(Total), 2)
        Total = Total - Decimales
        Decimales = Decimales * 100
        Reporte.DataDefinition.FormulaFields("ImporteEnLetra").Text = "'Son " & NumeroToLetra(Total) & " " & Trim(MonD) & " " & Decimales & "/100 " & MonDCanONLY & "'"

        Reporte.DataDefinition.FormulaFields("noCertificadoSAT").Text = "'" & Trim(dr!noCertificadoSAT) & "'"

        Reporte.DataDefinition.FormulaFields("Fecha").Text = "'" & Format(dr!Fecha, "yyyy/MM/ddTHH:mm:ss") & "'"

        Reporte.DataDefinition.FormulaFields("FechaTimbrado").Text = "'" & Format(dr!FechaTimbrado, "yyyy/MM/ddTHH:mm:ss") & "'"
        Reporte.DataDefinition.FormulaFields("noCertificadoSAT").Text = "'" & Trim(dr!noCertificadoSAT) & "'"

        Reporte.DataDefinition.FormulaFields("selloSAT").Text = "'" & Trim(dr!selloSAT) & "'"
        Reporte.DataDefinition.FormulaFields("selloCFD").Text = "'" & Trim(dr!selloCFD) & "'"

        ' When no original string is stored, it is computed from the XML file with
        ' DameCadenaOriginal and saved back to XmlRecibidos, so later prints read it from the
        ' table. If the XML file is missing, the field is left empty.
        If Trim(dr!CadenaOriginal) = "" Then
            If File.Exists(dr!RutaXml) = True Then
                'Extrae el ComplementoTimbreFiscal del Xml para Calcular la Cadena Original del SAT
                CadenaOriginal = DameCadenaOriginal(XDocument.Load(dr!RutaXml))

                Dim CadenaUpdate As String = "Update XmlRecibidos Set CadenaOriginal = @CadenaOriginal" &
                         " Where UUID = @UUID"

                ' The header reader is closed before the update because the update runs on the
                ' same Glb_cnnServer connection that the open reader is still using.
                dr.Close()
                Dim CmdUpdate As New SqlCommand(CadenaUpdate, Glb_cnnServer)
                CmdUpdate.Parameters.AddWithValue("@CadenaOriginal", Trim(CadenaOriginal))
                CmdUpdate.Parameters.AddWithValue("@UUID", Trim(UUID))
                CmdUpdate.ExecuteNonQuery()
            Else
                CadenaOriginal = ""
            End If
        Else
            CadenaOriginal = Trim(dr!CadenaOriginal)

        End If

        Reporte.DataDefinition.FormulaFields("cadenaOriginal").Text = "'" & Trim(CadenaOriginal) & "'"

        dr.Close()
        dr = Nothing

        ' Detail lines are read in Renglon order, so the report lists them in their stored line
        ' sequence.
        Cadena = "Select * " &
                 "From XmlRecibidosDET " &
                  "Where UUID = @UUID Order By Renglon Asc "

        Cmd = New SqlCommand(Cadena, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@UUID", Trim(UUID))

        RsFactura = Cmd.ExecuteReader

        'Limpiamos los registros del DataSet
        DtFactura.Rows.Clear()

        If RsFactura.HasRows Then
            Do While RsFactura.Read

                RowTemp = DtFactura.NewRow()

                RowTemp("UUID") = Trim(RsFactura!UUID)
                RowTemp("Renglon") = Trim(RsFactura!Renglon)
                RowTemp("noIdentificacion") = Trim(RsFactura!noIdentificacion)

                RowTemp("unidad") = Trim(RsFactura!unidad)
                ' Quantity and unit value keep four decimals and the line amount two; the values
                ' are stored as formatted text.
                RowTemp("cantidad") = FormatNumber(RsFactura!Cantidad, 4)

                RowTemp("descripcion") = Trim(RsFactura!Descripcion)
                RowTemp("valorUnitario") = FormatNumber(RsFactura!ValorUnitario, 4)
                RowTemp("importe") = FormatNumber(RsFactura!Importe, 2)

                ' The same QR image, built from CadenaQr, is stored on every detail line. An
                ' invoice with no detail lines leaves the table empty and still returns True.
                RowTemp("CBB") = imgToByteConverter(GeneraQR(CadenaQr))

                DtFactura.Rows.Add(RowTemp)
            Loop

        End If
        RsFactura.Close()
        RsFactura = Nothing

        GeneraReporteFacturaPDF = True

        Exit Function
' Closes whichever reader is still open, returns False and shows the error, so the caller does not
' open the viewer.
L0:
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        If RsFactura IsNot Nothing AndAlso Not RsFactura.IsClosed Then RsFactura.Close()
        dr = Nothing
        GeneraReporteFacturaPDF = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteFacturaPDF ) ")
    End Function

    ''' <summary>
    ''' Acts on the clicked cell's column: the print column builds the report, the XML and PDF
    ''' columns open the stored file with its default program. The row count check requires at least
    ''' one row besides the totals row that RellenaGrid always appends.
    ''' </summary>
    Private Sub Grid_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentDoubleClick


        If Grid.Rows.Count > 1 Then

            Dim CadRutaXml As String
            Dim CadRutaPdf As String

            UUID = Grid.Rows(e.RowIndex).Cells("ColUUID").Value

            RfcEmisor = Grid.Rows(e.RowIndex).Cells("ColRfcEmisor").Value
            RfcReceptor = Grid.Rows(e.RowIndex).Cells("ColRfcReceptor").Value

            If UCase(Grid.Columns(e.ColumnIndex).Name) = "COLIMPRESION" Then

                ' The report format is chosen per user and receiver RFC; when none is configured,
                ' the default received-invoice report name is used.
                NombreReporteCrystal = DameFormatoReporteEmpresaUsuario(Glb_Usuario, "RECIBIDOS", RfcReceptor)
                If NombreReporteCrystal = "" Then
                    NombreReporteCrystal = NombreReportePDFRecibidoDefault
                End If

                ' Stops before printing if ChecarVersionReporte rejects the report and tells the
                ' user to update it from the report update section.
                If Not ChecarVersionReporte(NombreReporteCrystal) Then
                    MsgBox("El sistema : " & My.Application.Info.ProductName & " no pudo cargar el reporte : " & NombreReporteCrystal &
                    vbCr & "Actualiza el reporte desde la seccion Actualizar Reportes" &
                    vbCr & "Para poder continuar con la impresion del reporte en el sistema.", MsgBoxStyle.Critical, "Error al Verificar el Reporte")
                    Exit Sub
                End If

                ' The report path is built only when RUTA_REPORTE_AIMPRIMIR is blank; a path
                ' already held in that shared variable is reused as is.
                If Trim(RUTA_REPORTE_AIMPRIMIR) = "" Then RUTA_REPORTE_AIMPRIMIR = Path.Combine(GlbRutaAccesoReportes, NombreReporteCrystal)
                If Not File.Exists(RUTA_REPORTE_AIMPRIMIR) Then
                    MsgBox("El formato seleccionado para la generacion del reporte no existe" &
                    vbCr & "Reporte : " & Path.Combine(NombreReporteCrystal) &
                    vbCr & "Verifica el estatus del reporte en la seccion Actualizar Reportes ", MsgBoxStyle.Critical, "Estatus de Reporte Incorrecto")
                    Exit Sub
                End If

                If MsgBox("Deseas Generar la Representacion Impresa de la Factura : " & UUID,
                          MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar Impresion del Formato de la Factura") = MsgBoxResult.Yes Then

                    ' Loading must happen before GeneraReporteFacturaPDF, which writes formula
                    ' fields into this loaded report; DtFactura is attached only after that call
                    ' succeeds.
                    Reporte.Load(RUTA_REPORTE_AIMPRIMIR)


                    If GeneraReporteFacturaPDF(Trim(UUID)) Then
                        Dim Frm As New FrmReporte
                        Frm.Text = "Representacion Impresa de la Factura : " & UUID
                        Reporte.SetDataSource(DtFactura)
                        Frm.Visor.ReportSource = Reporte

                        Frm.Show()
                    End If
                End If

            End If
            If UCase(Grid.Columns(e.ColumnIndex).Name) = "COLXML" Then
                ' The path comes from the hidden path column filled by RellenaGrid, so a file
                ' moved since loading is caught by the existence check.
                CadRutaXml = Grid.Rows(e.RowIndex).Cells("ColRutaXml").Value

                If Not (System.IO.File.Exists(CadRutaXml)) Then
                    MsgBox("El Archivo Xml requerido no existe en la ruta especificada inicialmente." &
                       vbCr & CadRutaXml &
                       vbCr & "Verifica que la carpeta principal de organizacion de los archivos XML" &
                       vbCr & "cargados en el sistema no haya sido movida de lugar manualmente" &
                       vbCr & "en caso de ser necesario reorganiza los archivos Xml de nueva cuenta" &
                       vbCr & "Nota : Los archivos que ya se encuentren en el sistema solo seran" &
                       vbCr & "actualizados para reflejar la nueva ubicacion de los Archivos Xml" &
                       vbCr & "y de las representaciones impresas en PDF de aquellas que la tengan.", MsgBoxStyle.Critical, "Archivo Xml no Localizado, Verifica la Ruta de los Archivos")
                    Exit Sub
                End If


                Try
                    ' Opens the file with the program associated with its extension; failures are
                    ' shown in a message instead of ending the handler.
                    Process.Start(CadRutaXml)

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error al Abrir Archivo Xml", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End Try
            End If


            If UCase(Grid.Columns(e.ColumnIndex).Name) = "COLPDF" Then

                ' Same steps as the XML case, using the stored PDF path.
                CadRutaPdf = Grid.Rows(e.RowIndex).Cells("ColRutaPdf").Value

                If Not (System.IO.File.Exists(CadRutaPdf)) Then
                    MsgBox("El Archivo PDF requerido no existe en la ruta especificada inicialmente." &
                       vbCr & CadRutaPdf &
                       vbCr & "Verifica que la carpeta principal de organizacion de los archivos XML" &
                       vbCr & "cargados en el sistema no haya sido movida de lugar manualmente" &
                       vbCr & "en caso de ser necesario reorganiza los archivos Xml de nueva cuenta" &
                       vbCr & "Nota : Los archivos que ya se encuentren en el sistema solo seran" &
                       vbCr & "actualizados para reflejar la nueva ubicacion de los Archivos Xml" &
                       vbCr & "y de las representaciones impresas en PDF de aquellas que la tengan.", MsgBoxStyle.Critical, "Archivo Xml no Localizado, Verifica la Ruta de los Archivos")
                    Exit Sub
                End If

                Try
                    Process.Start(CadRutaPdf)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error al Abrir Archivo Xml", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End Try

            End If

        End If
    End Sub

    ''' <summary>
    ''' Empties the grid, totals row included.
    ''' </summary>
    Private Sub ChkRecibidos_CheckedChanged(sender As Object, e As EventArgs)

        Grid.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Opens the supplier picker modally, then reads the chosen RFC from Glb_RfcProveedor and looks
    ''' up the supplier's name with TraeProveedor. Any error skips the failing step and continues.
    ''' </summary>
    Private Sub cmdBuscaEmisor_Click(sender As Object, e As EventArgs) Handles cmdBuscaEmisor.Click
        On Error Resume Next

        frmSelProveedor.ShowDialog()

        txtRfcEmisor.Text = Trim(Glb_RfcProveedor)

        ' The name is shown with a leading space before the text returned by TraeProveedor.
        txtNombreEmisor.Text = " " & TraeProveedor(Trim(txtRfcEmisor.Text), "", "PROVEEDOR")

        cmdRefrescar.Focus()

    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub

End Class
