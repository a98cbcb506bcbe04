''' <summary>
''' Lists invoice records from the XmlRecibidos table in a grid, filtered by a date range and
''' optional emitter RFC, receiver RFC, series, folio and voucher-type fields, and can export the
''' grid to Excel. The refresh button calls RellenaGrid, which first calls EstableceSql.
''' EstableceSql builds the query text and refills the shared ParametrosSql list, so the two must
''' run in that order before the command is executed. Loading the form sets the default filters: the
''' first entry in each combo and a start date 30 days back.
''' </summary>
Public Class frmFacturasEmitidas

    ''' <summary>
    ''' Holds the SQL parameters for the current query. EstableceSql clears and refills it on each
    ''' call, and RellenaGrid copies it into the command.
    ''' </summary>
    Private ParametrosSql As New List(Of SqlClient.SqlParameter)

    Private Sub frmFacturasRecibidas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(cmdRefrescar)
        FormateaGrid()
        VOficina.CargaRFCEmpresas(CboRfcReceptorConsulta, True)
        CboRfcReceptorConsulta.SelectedIndex = 0
        cboRfcEmisorConsulta.SelectedIndex = 0
        CboTipoComprobanteConsulta.SelectedIndex = 0
        ' The start date becomes today minus 30 days. The end date keeps whatever value the
        ' designer gave it, so by default the query covers the last 30 days up to that end date.
        DpFechaIni.Value = DateAdd(DateInterval.Day, -30, Date.Today)
    End Sub

    ''' <summary>
    ''' Looks up columns by their designer names, so each name here must match a column defined on
    ''' Grid. The light colors mark the RFC columns and the date, series and folio columns, and
    ''' amounts are right-aligned.
    ''' </summary>
    Private Sub FormateaGrid()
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
        Grid.Columns("ColFolioFiscal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns("ColVersion").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColTipoDeComprobante").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns("ColSubTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColDescuento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColMoneda").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid.Columns("ColTipoCambio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColnoCertificado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColnoCertificadoSat").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFechaFact").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFechaTimbrado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Sub frmFacturasRecibidas_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Any error raised while resizing is ignored, so a resize never shows a message box.
        On Error Resume Next
        ' The tab control takes the form height minus the action frame and a 40-pixel margin. For
        ' example, a 600-pixel form with an 80-pixel frame gives a tab height of 480.
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database on the shared connection Conexiones.Glb_cnnServer. Any
    ''' runtime error jumps to L0, which closes the reader, restores the cursor and shows the error
    ''' text.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim Sql As String = ""
        Dim Contador As Integer
        Dim SubTotal As Decimal
        Dim Descuento As Decimal
        Dim Total As Decimal
        Me.Cursor = Cursors.WaitCursor
        ' EstableceSql must run before AddRange because it is what fills ParametrosSql for this
        ' query.
        Sql = EstableceSql()
        Grid.Rows.Clear()
        Dim Cmd = New SqlClient.SqlCommand(Sql, Conexiones.Glb_cnnServer)
        Cmd.Parameters.AddRange(ParametrosSql.ToArray())
        Dim RsFacturas As SqlClient.SqlDataReader = Cmd.ExecuteReader
        If RsFacturas.HasRows Then
            Do While RsFacturas.Read = True
                SubTotal = 0
                Descuento = 0
                Total = 0
                ' An amount that is not numeric, such as a database null, stays at 0 instead of
                ' raising a conversion error.
                If IsNumeric(RsFacturas.Item("SubTotal")) Then
                    SubTotal = RsFacturas.Item("SubTotal")
                End If
                If IsNumeric(RsFacturas.Item("Descuento")) Then
                    Descuento = RsFacturas.Item("Descuento")
                End If
                If IsNumeric(RsFacturas.Item("Total")) Then
                    Total = RsFacturas.Item("Total")
                End If
                ' Values are added by position, so their order must match the grid's column order.
                ' The first value is the text for the leading "Imprimir" cell, and the amounts are
                ' formatted to two decimals.
                Grid.Rows.Add("Imprimir", Trim(RsFacturas.Item("FechaFact")), Trim(RsFacturas.Item("Serie")), Trim(RsFacturas.Item("Folio")), Trim(RsFacturas.Item("RfcEmisor")), Trim(RsFacturas.Item("NombreEmisor")), Trim(RsFacturas.Item("RfcReceptor")), Trim(RsFacturas.Item("NombreReceptor")), Trim(RsFacturas.Item("Conceptos")), FormatNumber(SubTotal, 2), FormatNumber(Descuento, 2), FormatNumber(Total, 2), Trim(RsFacturas.Item("Version")), Trim(RsFacturas.Item("tipoDeComprobante")), Trim(RsFacturas.Item("UUID")), Trim(RsFacturas.Item("LugarExpedicion")), Trim(RsFacturas.Item("MetodoDePago")), Trim(RsFacturas.Item("NumCtaPago")), Trim(RsFacturas.Item("formaDePago")), Trim(RsFacturas.Item("CondicionesDePago")), Trim(RsFacturas.Item("Moneda")), Trim(RsFacturas.Item("TipoCambio")), Trim(RsFacturas.Item("noCertificado")), Trim(RsFacturas.Item("noCertificadoSAT")), Trim(RsFacturas.Item("Fecha")), Trim(RsFacturas.Item("FechaTimbrado")), Trim(RsFacturas.Item("id_Usuario")))
                Contador = Contador + 1
                ' Keeping Maximum one above the count keeps Value in range while rows are still
                ' arriving. After 3 rows, Maximum is 4 and Value is 3.
                Barra.Maximum = Contador + 1
                Barra.Value = Contador
            Loop
        End If
        ' Fills the bar once reading ends, including when no rows came back.
        Barra.Value = Barra.Maximum
        Me.Cursor = Cursors.Default
        RsFacturas.Close()
        RsFacturas = Nothing
        ' When the grid holds one row or fewer, the method stops here without adding the yellow
        ' trailing row.
        If Grid.Rows.Count <= 1 Then
            Exit Sub
        End If
        ' Appends an empty row shaded yellow as the last row of the grid.
        Grid.Rows.Add("")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow
        Exit Sub
L0:
        If RsFacturas IsNot Nothing AndAlso Not RsFacturas.IsClosed Then RsFacturas.Close()
        RsFacturas = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, , "Error ( RellenaGrid )")
    End Sub
    ''' <summary>
    ''' Returns the SELECT text and, as a side effect, repopulates ParametrosSql. Conceptos is the
    ''' number of XmlRecibidosDet rows that share the invoice's UUID.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim TmpSql As String = ""
        ParametrosSql.Clear()
        TmpSql = TmpSql & " Select            "
        TmpSql = TmpSql & " Fecha,            "
        TmpSql = TmpSql & " FechaFact,        "
        TmpSql = TmpSql & " RfcEmisor,        "
        TmpSql = TmpSql & " RfcReceptor,      "
        TmpSql = TmpSql & " NombreEmisor,     "
        TmpSql = TmpSql & " NombreReceptor,   "
        TmpSql = TmpSql & " Folio,            "
        TmpSql = TmpSql & " xml.UUID,         "
        TmpSql = TmpSql & " Version,          "
        TmpSql = TmpSql & " tipoDeComprobante,"
        TmpSql = TmpSql & " noCertificado,    "
        TmpSql = TmpSql & " serie,            "
        TmpSql = TmpSql & " metodoDePago,     "
        TmpSql = TmpSql & " NumCtaPago,       "
        TmpSql = TmpSql & " formaDePago,      "
        TmpSql = TmpSql & " tipocambio,       "
        TmpSql = TmpSql & " Moneda,           "
        TmpSql = TmpSql & " LugarExpedicion,  "
        TmpSql = TmpSql & " condicionesDePago,"
        TmpSql = TmpSql & " motivoDescuento,  "
        TmpSql = TmpSql & " (Select Count(*) From XmlRecibidosDet     "
        TmpSql = TmpSql & " Where UUID = xml.UUID ) As Conceptos,     "
        TmpSql = TmpSql & " descuento,        "
        TmpSql = TmpSql & " subtotal,         "
        TmpSql = TmpSql & " total,            "
        TmpSql = TmpSql & " nocertificadoSat, "
        TmpSql = TmpSql & " FechaTimbrado,    "
        TmpSql = TmpSql & " SelloSat,         "
        TmpSql = TmpSql & " selloCfd,         "
        TmpSql = TmpSql & " RutaPdf,          "
        TmpSql = TmpSql & " RutaXml,          "
        TmpSql = TmpSql & " Xml.id_Usuario    "
        TmpSql = TmpSql & " From XmlRecibidos Xml     "
        ' Only rows with a non-empty emitter RFC are returned.
        TmpSql = TmpSql & " Where RfcEmisor <> ''     "
        ' Both date bounds are written into the text as four-digit year, month and day, and both
        ' are inclusive.
        TmpSql = TmpSql & " And FechaFact >= '" & Format(DpFechaIni.Value, "yyyy/MM/dd") & "'         "
        TmpSql = TmpSql & " And FechaFact <= '" & Format(DpFechaFin.Value, "yyyy/MM/dd") & "'         "
        If (Trim(cboRfcEmisorConsulta.Text) <> "") And (Trim(cboRfcEmisorConsulta.Text) <> "TODAS") And (Trim(cboRfcEmisorConsulta.Text) <> "TODOS") Then
            TmpSql = TmpSql & " And RfcEmisor  Like ('%' + @RfcEmisor + '%')     "
            ParametrosSql.Add(New SqlClient.SqlParameter("@RfcEmisor", Trim(cboRfcEmisorConsulta.Text)))
        End If
        ' Applies the same skip rule as the emitter filter, and the receiver RFC is also matched
        ' as a substring.
        If (Trim(CboRfcReceptorConsulta.Text) <> "") And (Trim(CboRfcReceptorConsulta.Text) <> "TODAS") And (Trim(CboRfcReceptorConsulta.Text) <> "TODOS") Then
            TmpSql = TmpSql & " And RfcReceptor Like ('%' + @RfcReceptor + '%')  "
            ParametrosSql.Add(New SqlClient.SqlParameter("@RfcReceptor", Trim(CboRfcReceptorConsulta.Text)))
        End If
        ' Series and folio must match exactly, not by substring.
        If (Trim(CboSerieConsulta.Text) <> "") And (Trim(CboSerieConsulta.Text) <> "TODOS") And (Trim(CboSerieConsulta.Text) <> "TODAS") Then
            TmpSql = TmpSql & " And Serie = @Serie                 "
            ParametrosSql.Add(New SqlClient.SqlParameter("@Serie", Trim(CboSerieConsulta.Text)))
        End If
        If (Trim(TxtFolioConsulta.Text) <> "") And (Trim(TxtFolioConsulta.Text) <> "TODOS") And (Trim(TxtFolioConsulta.Text) <> "TODAS") Then
            TmpSql = TmpSql & " And Folio = @Folio                     "
            ParametrosSql.Add(New SqlClient.SqlParameter("@Folio", Trim(TxtFolioConsulta.Text)))
        End If
        If (Trim(CboTipoComprobanteConsulta.Text) <> "TODOS") And (Trim(CboTipoComprobanteConsulta.Text) <> "") Then
            TmpSql = TmpSql & " And Tipo = @Tipo                "
            ParametrosSql.Add(New SqlClient.SqlParameter("@Tipo", CboTipoComprobanteConsulta.Text))
        End If
        ' Results are sorted by Fecha, then by receiver RFC within the same Fecha.
        TmpSql = TmpSql & " Order By Fecha Asc , RfcReceptor Asc  "
        Return TmpSql
    End Function

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' The grid rows are cleared before the form closes.
        Grid.Rows.Clear()
        Me.Close()
    End Sub

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        ' The export goes ahead only when the user answers Yes.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbQuestion + vbYesNo, "Exportar a Excel") <> vbYes Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Passes the grid exactly as displayed, including the yellow trailing row when present,
        ' and shows the wait cursor during the export.
        Conexiones.Exporta_a_Excel(Grid)
        Me.Cursor = Cursors.Default
    End Sub
End Class
