' Queries stored electronic invoices, either received or issued depending on ChkRecibidos, joined
' with their line items, and lists them in the grid as one row per line item followed by a yellow
' totals row. The refresh button runs RellenaGrid, which gets its SQL text from EstableceSql.
' EstableceSql also refills the shared ParametrosSql list, so the two must always be used together
' and in that order. Double-clicking a grid cell opens the stored XML or PDF, or builds a Crystal
' printed representation. To build it, the form loads the report file into Reporte,
' GeneraReporteFacturaPDF fills Reporte's formula fields and the DtFactura table, and DtFactura is
' then bound as the report's data source.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Xml
Imports System.Math
Imports System.Security.Cryptography
Imports ThoughtWorks
Imports Datos.DDataAccess
Imports CrystalDecisions.Shared

Imports CrystalDecisions.CrystalReports.Engine

Public Class frmXmlFacturasDet

    ''' <summary>
    ''' Reusable row buffer for DtFactura; GeneraReporteFacturaPDF assigns a fresh NewRow to it for
    ''' each detail line before adding it.
    ''' </summary>
    Dim RowTemp As DataRow

    ''' <summary>
    ''' Line-item data source for the printed report; it is cleared and refilled on every
    ''' GeneraReporteFacturaPDF call and then passed to Reporte.SetDataSource by the double-click
    ''' handler.
    ''' </summary>
    Private DtFactura As New Datos.rptFacturaDataTable

    ''' <summary>
    ''' UUID of the last double-clicked grid row; GeneraReporteFacturaPDF receives it as a parameter
    ''' whose name shadows this field.
    ''' </summary>
    Private UUID As String

    ''' <summary>
    ''' RFCs of the last double-clicked row, used to look up the report format configured for that
    ''' company and the current user.
    ''' </summary>
    Private RfcEmisor As String = ""
    Private RfcReceptor As String = ""

    ''' <summary>
    ''' Parameters that match the placeholders in the SQL returned by EstableceSql; that method
    ''' clears the list and adds one entry per active filter, so RellenaGrid must attach them only
    ''' after calling it.
    ''' </summary>
    Private ParametrosSql As New List(Of SqlClient.SqlParameter)

    ''' <summary>
    ''' Prepares the form: it styles the refresh button and the grid, loads company RFCs into the
    ''' receptor combo and puts every filter combo on its first item.
    ''' </summary>
    Private Sub frmXmlFacturas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call VOficina.btnMostrar(cmdRefrescar)

        Call FormateaGrid()

        Call VOficina.CargaRFCEmpresas(CboRfcReceptorConsulta, True)

        CboRfcReceptorConsulta.SelectedIndex = 0
        cboRfcEmisorConsulta.SelectedIndex = 0
        CboTipoComprobanteConsulta.SelectedIndex = 0

        ' The XSLT check runs only when cadenaoriginal_3_2.xslt is missing from
        ' GlbRUTA_ARCHIVOS_SAT.
        If Not File.Exists(Path.Combine(GlbRUTA_ARCHIVOS_SAT, "cadenaoriginal_3_2.xslt")) Then
            Call VOficina.ChecaXsltCadenaOriginal()
        End If
    End Sub
    ''' <summary>
    ''' Colours the identification columns and aligns text, dates and amounts. Any column name
    ''' missing from the grid raises an error that jumps to L0, skips the remaining formatting and
    ''' shows the message.
    ''' </summary>
    Private Sub FormateaGrid()

        On Error GoTo L0

        Grid.Columns("ColRfcEmisor").DefaultCellStyle.BackColor = Color.LightCyan

        Grid.Columns("ColRfcReceptor").DefaultCellStyle.BackColor = Color.LightGreen

        Grid.Columns("ColFecha").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColSerie").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColFolio").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow

        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColRfcEmisor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColRfcReceptor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColConceptos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns("ColSerie").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFolio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColUUID").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColTipoDeComprobante").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns("ColSubTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImpuestos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColRetenciones").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColDescuento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColTotalDet").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColMoneda").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        Grid.Columns("ColUnidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColNoIdentificacion").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColRenglon").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColCantidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColImporte").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColValorUnitario").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.DefaultCellStyle.Font = New Font("Calibri", 8.25, FontStyle.Regular)

        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")
    End Sub

    ''' <summary>
    ''' Keeps the tab control filling the form above the action frame, leaving a 40-pixel margin;
    ''' any error from the assignment is ignored.
    ''' </summary>
    Private Sub frmFacturasRecibidas_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        Call RellenaGrid()
    End Sub

    ''' <summary>
    ''' Fills the grid with one row per invoice line. The query repeats header amounts on every line
    ''' of the same invoice, so header totals are added only on the first line of each UUID, while
    ''' quantities and line amounts are summed on every line. Any runtime error jumps to L0, which
    ''' closes the reader and restores the cursor.
    ''' </summary>
    Private Sub RellenaGrid()

        On Error GoTo L0

        Dim Registros As Integer

        Dim Sql As String
        Dim Cm As SqlClient.SqlCommand

        Dim Dr As SqlClient.SqlDataReader

        ' Grand totals for the yellow footer row: the first six are per-invoice sums, and
        ' TotalContabilizable and TotalCantidad are per-line sums.
        Dim TotalImportes As Decimal = 0
        Dim TotalDescuentos As Decimal = 0
        Dim TotalImpuestos As Decimal = 0
        Dim TotalRetenciones As Decimal = 0
        Dim TotalTotales As Decimal = 0
        Dim TotalNetos As Decimal = 0
        Dim TotalContabilizable As Decimal = 0
        Dim TotalCantidad As Decimal = 0

        ' Per-row header amounts, reset at the top of each iteration so that a non-numeric or null
        ' column shows 0.00 instead of the previous row's value.
        Dim SubTotalFactura As Decimal = 0
        Dim DescuentoFactura As Decimal = 0
        Dim ImpuestoTrasladadoFactura As Decimal = 0
        Dim ImpuestoRetenidoFactura As Decimal = 0
        Dim TotalFactura As Decimal = 0

        Dim TotalNetoFactura As Decimal = 0

        Dim UUIDAnterior As String = ""
        Dim EsNuevaFactura As Boolean

        Dim RutaPdfTemp As String = ""
        Dim RutaXmlTemp As String = ""

        Me.Cursor = Cursors.WaitCursor

        Sql = EstableceSql()

        Grid.Rows.Clear()
        Cm = New SqlClient.SqlCommand(Sql, Conexiones.Glb_cnnServer)
        Cm.Parameters.AddRange(ParametrosSql.ToArray())
        Dr = Cm.ExecuteReader

        If Dr.HasRows Then
            While Dr.Read()

                RutaPdfTemp = ""
                RutaXmlTemp = ""

                SubTotalFactura = 0
                DescuentoFactura = 0
                ImpuestoTrasladadoFactura = 0
                ImpuestoRetenidoFactura = 0
                TotalFactura = 0

                ' The comparison depends on the ORDER BY ending in Xml.UUID, so an invoice's lines
                ' arrive together. For UUIDs A, A, B the flag is True, False, True, so a
                ' three-line invoice with SubTotal 100 adds 100 to TotalImportes once, not 300.
                EsNuevaFactura = (Trim(Dr("UUID")) <> UUIDAnterior)
                UUIDAnterior = Trim(Dr("UUID"))

                ' The IsNumeric guards leave the amount at 0 for DBNull or non-numeric text, both
                ' in the row and in the totals.
                If IsNumeric(Dr("SubTotal")) Then
                    SubTotalFactura = CDec(Dr("SubTotal"))
                    If EsNuevaFactura Then TotalImportes += Dr("SubTotal")
                End If

                If IsNumeric(Dr("Descuento")) Then
                    DescuentoFactura = CDec(Dr("Descuento"))
                    If EsNuevaFactura Then TotalDescuentos += Dr("Descuento")
                End If


                If IsNumeric(Dr("Total")) Then
                    TotalFactura = CDec(Dr("Total"))
                    If EsNuevaFactura Then TotalTotales += Dr("Total")
                End If

                If IsNumeric(Dr("TotalImpuestosTrasladados")) Then
                    ImpuestoTrasladadoFactura = CDec(Dr("TotalImpuestosTrasladados"))
                    If EsNuevaFactura Then TotalImpuestos += Dr("TotalImpuestosTrasladados")
                End If

                If IsNumeric(Dr("TotalImpuestosRetenidos")) Then
                    ImpuestoRetenidoFactura = CDec(Dr("TotalImpuestosRetenidos"))
                    If EsNuevaFactura Then TotalRetenciones += Dr("TotalImpuestosRetenidos")
                End If

                ' Net amount recomputed from its parts. For example, SubTotal 1000, transferred
                ' taxes 160, withheld taxes 100 and discount 50 give 1000 + 160 - 100 - 50 = 1010,
                ' which is later compared with the stored Total.
                TotalNetoFactura = SubTotalFactura + ImpuestoTrasladadoFactura - ImpuestoRetenidoFactura - DescuentoFactura
                If EsNuevaFactura Then TotalNetos += TotalNetoFactura
                ' The line-level sums are added on every row, not just the first of each invoice.
                TotalContabilizable += Dr("Importe")
                TotalCantidad += Dr("Cantidad")

                ' Despite the variable names, RutaPdfTemp holds the XML link text and RutaXmlTemp
                ' holds the PDF link text. They fill the second and third cells, and an empty
                ' value turns ColXml or ColPdf red further down.
                If File.Exists(Dr("RutaXml")) Then
                    RutaPdfTemp = "Ver Xml"
                Else
                    RutaPdfTemp = ""
                End If

                If File.Exists(Dr("RutaPdf")) Then
                    RutaXmlTemp = "Ver Pdf"
                Else
                    RutaXmlTemp = ""
                End If

                ' The 29 values must follow the grid's column order: print label, XML link, PDF
                ' link, invoice identity, parties, line count, six header amounts, type, currency,
                ' then line-item fields and finally the two file paths read by the double-click
                ' handler.
                Grid.Rows.Add("Imp", RutaPdfTemp, RutaXmlTemp,
                              Trim(Dr("FechaFact")), Trim(Dr("UUID")), Trim(Dr("Serie")), Trim(Dr("Folio")),
                              Trim(Dr("RfcEmisor")), Trim(Dr("NombreEmisor")), Trim(Dr("RfcReceptor")), Trim(Dr("NombreReceptor")),
                              Trim(Dr("Conceptos")),
                              FormatNumber(SubTotalFactura, 2), FormatNumber(DescuentoFactura, 2), FormatNumber(ImpuestoTrasladadoFactura, 2),
                              FormatNumber(ImpuestoRetenidoFactura, 2),
                              FormatNumber(TotalFactura, 2), FormatNumber(TotalNetoFactura, 2),
                               Trim(Dr("tipoDeComprobante")), Trim(Dr("Moneda")), Trim(Dr("Renglon")),
                               FormatNumber(Dr("Cantidad"), 2), Trim(Dr("Unidad")),
                               Trim(Dr("noIdentificacion")), Trim(Dr("Descripcion")),
                               FormatNumber(Dr("ValorUnitario"), 2), FormatNumber(Dr("Importe"), 2),
                               Trim(Dr("RutaXml")), Trim(Dr("RutaPdf")))

                ' The total row count is unknown while streaming from the reader, so the maximum
                ' is kept one ahead of the value. This way the bar grows without the value ever
                ' exceeding the maximum.
                Registros += 1
                Barra.Maximum = Registros + 1
                Barra.Value = Registros

                ' Only whole amounts are compared because CLng rounds both sides. A Total of
                ' 1010.40 and a net of 1010.45 both become 1010 and stay white, while 1010 against
                ' 1011 turns the row pink.
                If CLng(TotalFactura) <> CLng(TotalNetoFactura) Then
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Pink
                End If

                If RutaXmlTemp = "" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells.Item("ColPdf").Style.BackColor = Color.Red
                End If

                If RutaPdfTemp = "" Then
                    Grid.Rows(Grid.Rows.Count - 1).Cells.Item("ColXml").Style.BackColor = Color.Red
                End If

            End While
        End If
        ' The bar is set to full at the end, even when the query returned no rows.
        Me.Barra.Value = Me.Barra.Maximum
        Me.Cursor = Cursors.Default

        Dr.Close()
        Dr = Nothing

        ' The caption shows the direction and Registros, which counts line-item rows, not
        ' invoices.
        If ChkRecibidos.Checked = True Then
            Me.Text = "Consultar Facturas Xml Electronicas RECIBIDAS (" & CStr(Registros) & ")"
        Else
            Me.Text = "Consultar Facturas Xml Electronicas EMITIDAS (" & CStr(Registros) & ")"

        End If

        ' The footer is added even for an empty result. Its 29 cells line up with the data rows:
        ' 12 blanks, the six header totals, three blanks, TotalCantidad, four blanks,
        ' TotalContabilizable and two blanks.
        Grid.Rows.Add("", "", "", "", "", "", "", "", "", "", "", "", FormatNumber(TotalImportes, 2), FormatNumber(TotalDescuentos, 2),
                                                        FormatNumber(TotalImpuestos, 2), FormatNumber(TotalRetenciones, 2), FormatNumber(TotalTotales, 2),
                                                        FormatNumber(TotalNetos, 2), "", "", "",
                                                        FormatNumber(TotalCantidad, 2), "", "", "", "", FormatNumber(TotalContabilizable, 2), "", "")

        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow

        Exit Sub
L0:
        ' The reader is closed before reporting the error, because an open reader would block
        ' further commands on the shared connection.
        If Dr IsNot Nothing AndAlso Not Dr.IsClosed Then Dr.Close()
        Dr = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")
    End Sub

    ''' <summary>
    ''' Builds the listing query: header and detail tables are joined through the WHERE clause on
    ''' UUID, and a correlated subquery counts each invoice's detail lines as Conceptos. The
    ''' ChkRecibidos state chooses the Recibidos or Emitidos tables. User-typed filter values go
    ''' into ParametrosSql, while the date range is written directly into the text.
    ''' </summary>
    Private Function EstableceSql() As String

        Dim Sql As String = ""

        ParametrosSql.Clear()

        Sql &= " Select            "
        Sql &= " Fecha,            "
        Sql &= " FechaFact,        "
        Sql &= " RfcEmisor,        "
        Sql &= " RfcReceptor,      "
        Sql &= " NombreEmisor,     "
        Sql &= " NombreReceptor,   "
        Sql &= " Folio,            "
        Sql &= " Xml.UUID,         "
        Sql &= " Version,          "
        Sql &= " tipoDeComprobante,"

        Sql &= " serie,            "
        Sql &= " Moneda,           "

        Sql &= " TotalImpuestosTrasladados,    "
        Sql &= " TotalImpuestosRetenidos,      "

        Sql &= " descuento,        "
        Sql &= " subtotal,         "
        Sql &= " total,            "
        Sql &= " RutaPdf,          "
        Sql &= " RutaXml,          "

        Sql &= " Det.Renglon,      "
        Sql &= " Det.Cantidad,     "
        Sql &= " Det.Unidad,       "
        Sql &= " Det.noIdentificacion, "
        Sql &= " Det.Descripcion,  "
        Sql &= " Det.ValorUnitario,"
        Sql &= " Det.Importe,      "

        If ChkRecibidos.Checked = True Then
            Sql &= " (Select CoalEsce(Count(*),0) From XmlRecibidosDet "
            Sql &= " Where UUID = Xml.UUID ) As Conceptos              "
            Sql &= " From XmlRecibidos Xml , XmlRecibidosDet Det       "
        Else
            Sql &= " (Select CoalEsce(Count(*),0) From XmlEmitidosDet  "
            Sql &= " Where UUID = xml.UUID ) As Conceptos              "
            Sql &= " From XmlEmitidos Xml  , XmlEmitidosDet Det        "
        End If

        ' The date bounds run from 00:00 on the start date to 23:59 on the end date, both
        ' inclusive, and apply to FechaFact.
        Sql &= " Where Xml.UUID = Det.UUID                               "
        Sql &= " And FechaFact >= '" & Format(DpFechaIni.Value, "yyyy/MM/dd") & " 00:00'   "
        Sql &= " And FechaFact <= '" & Format(DpFechaFin.Value, "yyyy/MM/dd") & " 23:59'   "

        '// En esta seccion se reparsan los Criterios de Busqqueda Capturados para la Formacion del sql definitivo
        If Trim(TxtNombreEmisorFiltro.Text) <> "" Then
            ' Name filters are substring matches: the server wraps the parameter in %, so any
            ' percent or underscore the user types still acts as a LIKE wildcard.
            Sql &= " And NombreEmisor Like ('%' + @NombreEmisor + '%')  "
            ParametrosSql.Add(New SqlClient.SqlParameter("@NombreEmisor", Trim(TxtNombreEmisorFiltro.Text)))
        End If

        If Trim(TxtNombreReceptorFiltro.Text) <> "" Then
            Sql &= " And NombreReceptor Like ('%' + @NombreReceptor + '%')     "
            ParametrosSql.Add(New SqlClient.SqlParameter("@NombreReceptor", Trim(TxtNombreReceptorFiltro.Text)))
        End If

        If Trim(cboRfcEmisorConsulta.Text) <> "" And Trim(cboRfcEmisorConsulta.Text) <> "TODAS" And Trim(cboRfcEmisorConsulta.Text) <> "TODOS" Then
            Sql &= " And RfcEmisor  Like ('%' + @RfcEmisor + '%')     "
            ParametrosSql.Add(New SqlClient.SqlParameter("@RfcEmisor", Trim(cboRfcEmisorConsulta.Text)))
        End If

        If Trim(CboRfcReceptorConsulta.Text) <> "" And Trim(CboRfcReceptorConsulta.Text) <> "TODAS" And Trim(CboRfcReceptorConsulta.Text) <> "TODOS" Then
            Sql &= " And RfcReceptor Like ('%' + @RfcReceptor + '%')  "
            ParametrosSql.Add(New SqlClient.SqlParameter("@RfcReceptor", Trim(CboRfcReceptorConsulta.Text)))
        End If

        If Trim(TxtSerieConsulta.Text) <> "" And Trim(TxtSerieConsulta.Text) <> "TODOS" And Trim(TxtSerieConsulta.Text) <> "TODAS" Then
            ' Serie and Folio, unlike the name and RFC filters, must match exactly.
            Sql &= " And Serie = @Serie                 "
            ParametrosSql.Add(New SqlClient.SqlParameter("@Serie", Trim(TxtSerieConsulta.Text)))
        End If

        If Trim(TxtFolioConsulta.Text) <> "" And Trim(TxtFolioConsulta.Text) <> "TODOS" And Trim(TxtFolioConsulta.Text) <> "TODAS" Then
            Sql &= " And Folio = @Folio                     "
            ParametrosSql.Add(New SqlClient.SqlParameter("@Folio", Trim(TxtFolioConsulta.Text)))
        End If

        If Trim(TxtConceptoFacturas.Text) <> "" Then
            ' Description and identification filters apply to the detail table, so only the
            ' matching lines of an invoice are listed. The Conceptos count still reports all of
            ' that invoice's lines.
            Sql &= " And Det.Descripcion Like ('%' + @Descripcion + '%')         "
            ParametrosSql.Add(New SqlClient.SqlParameter("@Descripcion", Trim(TxtConceptoFacturas.Text)))
        End If

        If Trim(TxtNoIdentificacion.Text) <> "" Then
            Sql &= " And Det.noIdentificacion Like ('%' + @NoIdentificacion + '%')    "
            ParametrosSql.Add(New SqlClient.SqlParameter("@NoIdentificacion", Trim(TxtNoIdentificacion.Text)))
        End If

        If Trim(CboTipoComprobanteConsulta.Text) <> "" And Trim(CboTipoComprobanteConsulta.Text) <> "TODOS" And Trim(CboTipoComprobanteConsulta.Text) <> "TODAS" Then
            ' Filters on the Tipo column using the combo text as selected.
            Sql &= " And Tipo = @Tipo                "
            ParametrosSql.Add(New SqlClient.SqlParameter("@Tipo", CboTipoComprobanteConsulta.Text))
        End If

        ' Sorting by UUID last keeps each invoice's lines together, and RellenaGrid's first-line
        ' detection relies on that.
        Sql &= " Order By Fecha Asc , RfcReceptor Asc , Xml.UUID Asc   "
        Return Sql

    End Function

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click

        ' The export only runs after the user confirms, and it shows a wait cursor while it runs.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Call Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Loads one invoice header by UUID and writes its values into the formula fields of the
    ''' already loaded Reporte. It also builds the amount in words and the QR query text, makes sure
    ''' a CadenaOriginal value is available, and fills DtFactura with the invoice's lines. It
    ''' returns True only when the header exists; otherwise it returns False and leaves DtFactura
    ''' untouched. The header reader always runs on the shared connection, so it is closed before
    ''' any further command.
    ''' </summary>
    Public Function GeneraReporteFacturaPDF(ByVal UUID As String) As Boolean

        Dim Sql As String = ""

        If ChkRecibidos.Checked = True Then
            Sql = "Select * From XmlRecibidos Where UUID = @UUID"
        Else
            Sql = "Select * From XmlEmitidos Where UUID = @UUID"
        End If

        Dim cadenaoriginal_TFD_1_1 As String

        Dim MontoFact As Decimal

        GeneraReporteFacturaPDF = False
        Dim cm As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        cm.Parameters.AddWithValue("@UUID", Trim(UUID))
        Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
        Dim MontoEnLetra As Double
        Try

        If dr.HasRows Then
            dr.Read()
            ' Provisional value; MontoFact is reassigned from Total again before the amount in
            ' words is computed.
            MontoFact = Trim(dr("Total"))

            ' Each value is wrapped in single quotes to form a Crystal string literal. Name and
            ' address values go through TextoFormula, which doubles any single quote inside.
            Reporte.DataDefinition.FormulaFields("RfcEmisor").Text = "'" & Trim(dr("RfcEmisor")) & "'"
            Reporte.DataDefinition.FormulaFields("NombreEmisor").Text = TextoFormula(dr("NombreEmisor"))
            Reporte.DataDefinition.FormulaFields("CalleEmisor").Text = TextoFormula(dr("CalleEmisor"))
            Reporte.DataDefinition.FormulaFields("ColoniaEmisor").Text = TextoFormula(dr("ColoniaEmisor"))

            Reporte.DataDefinition.FormulaFields("noExteriorEmisor").Text = TextoFormula(dr("noExteriorEmisor"))
            Reporte.DataDefinition.FormulaFields("noInteriorEmisor").Text = TextoFormula(dr("noInteriorEmisor"))
            Reporte.DataDefinition.FormulaFields("CodigoPostalEmisor").Text = "'" & Trim(dr("CodigoPostalEmisor")) & "'"
            Reporte.DataDefinition.FormulaFields("LocalidadEmisor").Text = TextoFormula(dr("LocalidadEmisor"))
            Reporte.DataDefinition.FormulaFields("MunicipioEmisor").Text = TextoFormula(dr("MunicipioEmisor"))
            Reporte.DataDefinition.FormulaFields("EstadoEmisor").Text = TextoFormula(dr("EstadoEmisor"))
            Reporte.DataDefinition.FormulaFields("PaisEmisor").Text = TextoFormula(dr("PaisEmisor"))

            Reporte.DataDefinition.FormulaFields("RfcReceptor").Text = "'" & Trim(dr("RfcReceptor")) & "'"
            Reporte.DataDefinition.FormulaFields("NombreReceptor").Text = TextoFormula(dr("NombreReceptor"))
            Reporte.DataDefinition.FormulaFields("CalleReceptor").Text = TextoFormula(dr("CalleReceptor"))
            Reporte.DataDefinition.FormulaFields("ColoniaReceptor").Text = TextoFormula(dr("ColoniaReceptor"))
            Reporte.DataDefinition.FormulaFields("noExteriorReceptor").Text = TextoFormula(dr("noExteriorReceptor"))
            Reporte.DataDefinition.FormulaFields("noInteriorReceptor").Text = TextoFormula(dr("noInteriorReceptor"))

            Reporte.DataDefinition.FormulaFields("CodigoPostalReceptor").Text = "'" & Trim(dr("CodigoPostalReceptor")) & "'"
            Reporte.DataDefinition.FormulaFields("LocalidadReceptor").Text = TextoFormula(dr("LocalidadReceptor"))
            Reporte.DataDefinition.FormulaFields("MunicipioReceptor").Text = TextoFormula(dr("MunicipioReceptor"))
            Reporte.DataDefinition.FormulaFields("EstadoReceptor").Text = TextoFormula(dr("EstadoReceptor"))
            Reporte.DataDefinition.FormulaFields("PaisReceptor").Text = TextoFormula(dr("PaisReceptor"))

            Reporte.DataDefinition.FormulaFields("Serie").Text = "'" & Trim(dr("Serie")) & "'"
            Reporte.DataDefinition.FormulaFields("Folio").Text = "'" & Trim(dr("Folio")) & "'"
            ' Combined label with two spaces between serie and folio.
            Reporte.DataDefinition.FormulaFields("SerieFolio").Text = "'" & Trim(dr("Serie")) & "  " & Trim(dr("Folio")) & "'"

            Reporte.DataDefinition.FormulaFields("UUID").Text = "'" & Trim(dr("UUID")) & "'"
            Reporte.DataDefinition.FormulaFields("version").Text = "'" & Trim(dr("version")) & "'"

            Reporte.DataDefinition.FormulaFields("tipoDeComprobante").Text = "'" & Trim(dr("tipoDeComprobante")) & "'"


            ' The later "cadenaOriginal" assignment writes the value that was either read from the
            ' database or computed from the XML file.
            Reporte.DataDefinition.FormulaFields("CadenaOriginal").Text = "'" & Trim(dr("CadenaOriginal")) & "'"
            Reporte.DataDefinition.FormulaFields("noCertificado").Text = "'" & Trim(dr("noCertificado")) & "'"
            Reporte.DataDefinition.FormulaFields("certificado").Text = "'" & Trim(dr("certificado")) & "'"

            Reporte.DataDefinition.FormulaFields("serie").Text = "'" & Trim(dr("serie")) & "'"
            Reporte.DataDefinition.FormulaFields("metodoDePago").Text = "'" & Trim(dr("metodoDePago")) & "'"

            Reporte.DataDefinition.FormulaFields("NumCtaPago").Text = "'" & Trim(dr("NumCtaPago")) & "'"
            Reporte.DataDefinition.FormulaFields("formaDePago").Text = "'" & Trim(dr("formaDePago")) & "'"


            Reporte.DataDefinition.FormulaFields("tipoCambio").Text = "'" & Trim(dr("tipoCambio")) & "'"


            Reporte.DataDefinition.FormulaFields("Moneda").Text = "'" & Trim(dr("Moneda")) & "'"

            Reporte.DataDefinition.FormulaFields("LugarExpedicion").Text = "'" & Trim(dr("LugarExpedicion")) & "'"
            Reporte.DataDefinition.FormulaFields("CondicionesDePago").Text = "'" & Trim(dr("CondicionesDePago")) & "'"

            Reporte.DataDefinition.FormulaFields("MotivoDescuento").Text = "'" & Trim(dr("MotivoDescuento")) & "'"
            Reporte.DataDefinition.FormulaFields("Descuento").Text = "'" & Trim(dr("Descuento")) & "'"

            ' FormatNumber without a digit count uses the regional default number of decimals and
            ' grouping.
            Reporte.DataDefinition.FormulaFields("SubTotal").Text = "'" & FormatNumber(dr("SubTotal")) & "'"
            Reporte.DataDefinition.FormulaFields("Total").Text = "'" & FormatNumber(dr("Total")) & "'"

            Reporte.DataDefinition.FormulaFields("TotalImpuestosTrasladados").Text = "'" & FormatNumber(dr("TotalImpuestosTrasladados")) & "'"
            Reporte.DataDefinition.FormulaFields("TotalImpuestosRetenidos").Text = "'" & FormatNumber(dr("TotalImpuestosRetenidos")) & "'"

            '// Comprar si la Moneda de Pago de esta Factura es Peso Mexican o Dolar E.U.A

            Dim Moneda As String = "PESOS"
            Dim sMoneda As String = "MN"

            Dim ImporteEnLetra As String

            ' Maps the stored currency text to the wording for the amount in words. Any
            ' unrecognised value, including an empty one, falls back to PESOS/MN.
            Select Case UCase(dr("MONEDA"))
                Case "PESO", "PESOS", "MN", "MXN", "PESO MEXICANO", "PESOS MEXICANOS"
                    Moneda = "PESOS"
                    sMoneda = "MN"
                Case "DOLAR", "DOLARES", "USD", "DOLÁR", "DOLÁRES AMERICANOS", "DOLÁR AMERICANO"
                    Moneda = "DOLARES"
                    sMoneda = "ME"
                Case Else
                    Moneda = "PESOS"
                    sMoneda = "MN"
            End Select


            '// Conversion de Cantidades Monetarias a Letra
            ImporteEnLetra = ""
            ' Despite its name, ImporteEnLetra holds the QR query string with the RFCs, the padded
            ' total and the UUID. For example, a Total of 1234.5 is written as
            ' 000000001234.500000.
            ImporteEnLetra = "?re=" & Trim(dr("RfcEmisor")) & "&rr=" & Trim(dr("RfcReceptor"))
            ImporteEnLetra += "&tt=" & String.Format("{0:000000000000.000000}", dr("Total")) & "&id=" & Trim(dr("UUID"))

            MontoFact = dr("Total")
            ' Splits off the cents. For a Total of 1234.25, Fix gives 1234, the formatted fraction
            ' 0.25 is subtracted to leave 1234, and 0.25 × 100 gives 25, producing "Son <1234 in
            ' words> PESOS 25/100 MN".
            MontoEnLetra = FormatNumber(MontoFact - Fix(MontoFact), 2)

            MontoFact -= MontoEnLetra
            MontoEnLetra *= 100

            Reporte.DataDefinition.FormulaFields("ImporteEnLetra").Text = "'Son " & NumeroToLetra(MontoFact) & " " & Trim(Moneda) & " " & MontoEnLetra & "/100 " & sMoneda & "'"

            Reporte.DataDefinition.FormulaFields("noCertificadoSAT").Text = "'" & Trim(dr("noCertificadoSAT")) & "'"

            Reporte.DataDefinition.FormulaFields("Fecha").Text = "'" & Format(dr("Fecha"), "yyyy/MM/ddTHH:mm:ss") & "'"
            Reporte.DataDefinition.FormulaFields("FechaTimbrado").Text = "'" & Format(dr("FechaTimbrado"), "yyyy/MM/ddTHH:mm:ss") & "'"

            Reporte.DataDefinition.FormulaFields("noCertificadoSAT").Text = "'" & Trim(dr("noCertificadoSAT")) & "'"
            Reporte.DataDefinition.FormulaFields("selloSAT").Text = "'" & Trim(dr("selloSAT")) & "'"
            Reporte.DataDefinition.FormulaFields("selloCFD").Text = "'" & Trim(dr("selloCFD")) & "'"

            ' When no CadenaOriginal is stored, it is computed from the XML file and saved, so
            ' later prints read it directly. The reader must be closed before the update because
            ' both commands share one connection.
            If Trim(dr("CadenaOriginal")) = "" Then

                If File.Exists(dr("RutaXml")) Then
                    cadenaoriginal_TFD_1_1 = DameCadenaOriginal(XDocument.Load(dr("RutaXml")))
                    Dim GrabaCadena As String
                    If ChkRecibidos.Checked = True Then
                        GrabaCadena = "Update XmlRecibidos Set CadenaOriginal = @CadenaOriginal Where UUID = @UUID"
                    Else
                        GrabaCadena = "Update XmlEmitidos Set CadenaOriginal = @CadenaOriginal Where UUID = @UUID"
                    End If
                    dr.Close()
                    Dim cm1 As New SqlClient.SqlCommand(GrabaCadena, Glb_cnnServer)
                    cm1.Parameters.AddWithValue("@CadenaOriginal", Trim(cadenaoriginal_TFD_1_1))
                    cm1.Parameters.AddWithValue("@UUID", Trim(UUID))
                    cm1.ExecuteNonQuery()
                Else
                    cadenaoriginal_TFD_1_1 = ""
                End If
            Else
                cadenaoriginal_TFD_1_1 = Trim(dr("CadenaOriginal"))
            End If

            ' The value stays empty when no chain was stored and the XML file is missing.
            Reporte.DataDefinition.FormulaFields("cadenaOriginal").Text = "'" & Trim(cadenaoriginal_TFD_1_1) & "'"


            ' This second Close is harmless when the reader was already closed in the update
            ' branch.
            dr.Close()
            dr = Nothing

            If ChkRecibidos.Checked = True Then
                Sql = "Select * From XmlRecibidosDET Where UUID = @UUID Order By Renglon Asc "
            Else
                Sql = "Select * From XmlEmitidosDet Where UUID = @UUID Order By Renglon Asc "
            End If

            Dim CmDet As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
            CmDet.Parameters.AddWithValue("@UUID", Trim(UUID))
            Dim DrDet As SqlClient.SqlDataReader = CmDet.ExecuteReader

            ' Lines are added in Renglon order. Each line's QR image is generated from the same
            ' invoice-level string, so every row carries an identical image. Quantities and unit
            ' prices are stored as text formatted to 4 decimals, and amounts to 2.
            DtFactura.Rows.Clear()
            If DrDet.HasRows Then
                While DrDet.Read()

                    RowTemp = DtFactura.NewRow
                    RowTemp.Item("UUID") = Trim(DrDet.Item("UUID"))
                    RowTemp.Item("Renglon") = Trim(DrDet.Item("Renglon"))
                    RowTemp.Item("noIdentificacion") = Trim(DrDet.Item("noIdentificacion"))
                    RowTemp.Item("unidad") = Trim(DrDet.Item("unidad"))
                    RowTemp.Item("cantidad") = FormatNumber(DrDet.Item("Cantidad"), 4)
                    RowTemp.Item("descripcion") = Trim(DrDet.Item("Descripcion"))
                    RowTemp.Item("valorUnitario") = FormatNumber(DrDet.Item("ValorUnitario"), 4)
                    RowTemp.Item("importe") = FormatNumber(DrDet.Item("Importe"), 2)
                    RowTemp.Item("CBB") = imgToByteConverter(GeneraQR(ImporteEnLetra))
                    DtFactura.Rows.Add(RowTemp)
                End While
            End If

            DrDet.Close()
            DrDet = Nothing

            GeneraReporteFacturaPDF = True
        End If
        Finally
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Turns a value into a Crystal string literal. For example, O'Brien becomes 'O''Brien', so an
    ''' embedded quote does not end the literal.
    ''' </summary>
    Private Function TextoFormula(ByVal Valor As Object) As String
        Return "'" & Replace(Trim(Valor), "'", "''") & "'"
    End Function


    ''' <summary>
    ''' Dispatches by the clicked column: print, open XML or open PDF. The row-count check requires
    ''' more than the totals row alone. The UUID and RFC fields are refreshed from the clicked row
    ''' before any branch runs.
    ''' </summary>
    Private Sub Grid_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentDoubleClick

        Dim RutaArchivoXml As String

        If Grid.Rows.Count > 1 AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then

            UUID = Grid.Rows(e.RowIndex).Cells.Item("ColUUID").Value
            RfcEmisor = Grid.Rows(e.RowIndex).Cells.Item("ColRfcEmisor").Value
            RfcReceptor = Grid.Rows(e.RowIndex).Cells.Item("ColRfcReceptor").Value

            If UCase(Grid.Columns(e.ColumnIndex).Name) = "COLIMPRESION" Then
                If ChkRecibidos.Checked = True Then
                    ' A received invoice uses the format configured for the receptor RFC, and an
                    ' issued one uses the format for the emisor RFC. An empty result falls back to
                    ' the default report name.
                    NombreReporteCrystal = DameFormatoReporteEmpresaUsuario(Glb_Usuario, "RECIBIDOS", RfcReceptor)

                    If NombreReporteCrystal = "" Then
                        NombreReporteCrystal = NombreReportePDFRecibidoDefault
                    End If

                Else
                    NombreReporteCrystal = DameFormatoReporteEmpresaUsuario(Glb_Usuario, "EMITIDOS", RfcEmisor)
                    If NombreReporteCrystal = "" Then
                        NombreReporteCrystal = NombreReportePDFEmitidoDefault
                    End If

                End If

                ' The print is abandoned with a message when the report version check fails.
                If Not VOficina.ChecarVersionReporte(NombreReporteCrystal) Then
                    MsgBox("El sistema : " & My.Application.Info.ProductName & " no pudo cargar el reporte : " & NombreReporteCrystal &
                           vbCr & "Actualiza el reporte desde la seccion Actualizar Reportes" & vbCr &
                           "Para poder continuar con la impresion del reporte en el sistema.", MsgBoxStyle.Critical, "Error al Verificar el Reporte")
                    Exit Sub
                End If

                ' The path is built only when RUTA_REPORTE_AIMPRIMIR is empty, so a path that is
                ' already set takes precedence over NombreReporteCrystal.
                If Trim(RUTA_REPORTE_AIMPRIMIR) = "" Then
                    RUTA_REPORTE_AIMPRIMIR = System.IO.Path.Combine(GlbRutaAccesoReportes, NombreReporteCrystal)
                End If

                If Not IO.File.Exists(RUTA_REPORTE_AIMPRIMIR) Then
                    MsgBox("El formato seleccionado para la generacion del reporte no existe" & vbCr &
                           "Reporte : " & System.IO.Path.Combine(NombreReporteCrystal) & vbCr &
                           "Verifica el estatus del reporte en la seccion Actualizar Reportes ", MsgBoxStyle.Critical, "Estatus de Reporte Incorrecto")
                    Exit Sub
                End If

                If MsgBox("Deseas Generar la Representacion Impresa de la Factura : " & UUID, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar Impresion del Formato de la Factura") = MsgBoxResult.Yes Then
                    ' The report must be loaded before GeneraReporteFacturaPDF writes its formula
                    ' fields, and DtFactura must be filled before SetDataSource binds it.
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

            ' Opens the stored XML path with the application registered for the file type, after
            ' checking that the file still exists.
            If UCase(Grid.Columns(e.ColumnIndex).Name) = "COLXML" Then
                RutaArchivoXml = Grid.Rows(e.RowIndex).Cells.Item("ColRutaXml").Value
                If Not File.Exists(RutaArchivoXml) Then
                    MsgBox("El Archivo Xml requerido no existe en la ruta especificada inicialmente." & vbCr & RutaArchivoXml &
                          vbCr & "Verifica que la carpeta principal de organizacion de los archivos XML" &
                          vbCr & "cargados en el sistema no haya sido movida de lugar manualmente" &
                          vbCr & "en caso de ser necesario reorganiza los archivos Xml de nueva cuenta" &
                          vbCr & "Nota : Los archivos que ya se encuentren en el sistema solo seran" &
                          vbCr & "actualizados para reflejar la nueva ubicacion de los Archivos Xml" &
                          vbCr & "y de las representaciones impresas en PDF de aquellas que la tengan.",
                      MsgBoxStyle.Critical, "Archivo Xml no Localizado, Verifica la Ruta de los Archivos")
                    Exit Sub
                Else
                    Try
                        Process.Start(RutaArchivoXml)
                    Catch oEx As Exception
                        MessageBox.Show(oEx.Message, "Error al Abrir Archivo Xml", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End If
            End If

            ' Same flow for the PDF path; any failure to start the viewer is shown as a message
            ' instead of being raised.
            If UCase(Grid.Columns(e.ColumnIndex).Name) = "COLPDF" Then

                Dim RutaArchivoPdf As String

                RutaArchivoPdf = Grid.Rows(e.RowIndex).Cells.Item("ColRutaPdf").Value
                If Not File.Exists(RutaArchivoPdf) Then
                    MsgBox("El Archivo PDF requerido no existe en la ruta especificada inicialmente." & vbCr & RutaArchivoPdf &
                          vbCr & "Verifica que la carpeta principal de organizacion de los archivos XML" &
                          vbCr & "cargados en el sistema no haya sido movida de lugar manualmente" &
                          vbCr & "en caso de ser necesario reorganiza los archivos Xml de nueva cuenta" &
                          vbCr & "Nota : Los archivos que ya se encuentren en el sistema solo seran" &
                          vbCr & "actualizados para reflejar la nueva ubicacion de los Archivos Xml" &
                          vbCr & "y de las representaciones impresas en PDF de aquellas que la tengan.",
                      MsgBoxStyle.Critical, "Archivo Xml no Localizado, Verifica la Ruta de los Archivos")
                    Exit Sub
                Else
                    Try
                        Process.Start(RutaArchivoPdf)
                    Catch oEx As Exception
                        MessageBox.Show(oEx.Message, "Error al Abrir Archivo Xml", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing the rows prevents listed invoices from being printed or opened against the other
    ''' table, since each query picks its tables from the checkbox's current state.
    ''' </summary>
    Private Sub ChkRecibidos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkRecibidos.CheckedChanged
        Grid.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Runs the modal provider picker, which leaves its choice in Glb_RfcProveedor, then fills the
    ''' emisor RFC and name. Errors are ignored, so a failure can leave the fields only partly
    ''' updated.
    ''' </summary>
    Private Sub cmdBuscaEmisor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscaEmisor.Click

        On Error Resume Next

        frmSelProveedor.ShowDialog()

        cboRfcEmisorConsulta.Text = Glb_RfcProveedor
        txtNombreEmisor.Text = TraeProveedor("", Trim(cboRfcEmisorConsulta.Text), "PROVEEDOR")
        cmdRefrescar.Focus()

    End Sub

    ''' <summary>
    ''' Same picker flow as the emisor search, but it fills the receptor RFC and name.
    ''' </summary>
    Private Sub cmdBuscaReceptor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscaReceptor.Click

        On Error Resume Next

        frmSelProveedor.ShowDialog()

        CboRfcReceptorConsulta.Text = Glb_RfcProveedor
        txtNombreReceptor.Text = TraeProveedor("", Trim(CboRfcReceptorConsulta.Text), "PROVEEDOR")
        cmdRefrescar.Focus()

    End Sub

End Class
