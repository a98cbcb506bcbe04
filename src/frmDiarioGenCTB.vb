' Queries journal entries (Polizas header plus PolizasDet detail lines, joined to CuentasCtb for
' the account name) for the company chosen in the main window. The query is filtered by date
' range, optional series and optional number range. RellenaGrid shows the lines in the grid with a
' subtotal row after each entry, and GeneraReporteDiarioGeneral copies them into DtDiarioGeneral
' for a Crystal report. Both must pair a query builder (EstableceSql or EstableceSqlPolizas) with
' AgregaParametrosSql, because the builders only name the parameters that AgregaParametrosSql
' binds. CargaPolizas reads one row per entry into the class-level arrays and passes them to
' CrearPoliza to write XML.
Option Strict Off
Imports elraVia.leerXml

Public Class frmDiarioGenCTB
    ''' <summary>
    ''' Filled only by GeneraReporteDiarioGeneral and used as the report data source in
    ''' BtnReporte_Click; it lives as long as the form, so it is cleared before every fill.
    ''' </summary>
    Dim DtDiarioGeneral As New dsContabilidad.rptDiarioGeneralDetDataTable
    Private rowTemp      As DataRow
    ''' <summary>
    ''' Shared row counter: RellenaGrid uses it for the progress bar and the window title,
    ''' CargaPolizas uses it as the array index; each resets it to 0 before reading.
    ''' </summary>
    Dim Contador         As Integer
    Dim _crearPoliza     As New elraVia.leerXml.CrearPoliza
    Dim Poliza As New PolizasPoliza()
    ''' <summary>
    ''' CargaPolizas grows these arrays with ReDim Preserve to an upper bound of Contador + 1, so
    ''' after each row there is one slot past the last one assigned.
    ''' </summary>
    Dim Polizas(1) As PolizasPoliza
    Dim PolizaTransacciones(1) As PolizasPolizaTransaccion
    Dim PolizaTransaccion As New PolizasPolizaTransaccion
    Dim PolizaTransaccionCheques(1) As PolizasPolizaTransaccionCheque
    Dim PolizaTransaccionCheque As New PolizasPolizaTransaccionCheque
    Dim PolizaTransaccionComprobantes(1) As PolizasPolizaTransaccionComprobantes
    Dim PolizaTransaccionComprobante As New PolizasPolizaTransaccionComprobantes
    Dim PolizaTransaccionTransferencias(0) As PolizasPolizaTransaccionTransferencia
    Dim PolizaTransaccionTransferencia As New PolizasPolizaTransaccionTransferencia

    ''' <summary>
    ''' Centres the date column, right-aligns the debit and credit amount columns and highlights
    ''' dates in yellow.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid.Columns("ColFecha").DefaultCellStyle.BackColor = Color.Yellow

        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' The series combo must be filled before SelectedIndex is set to 0, since selecting index 0 in
    ''' an empty list raises an error.
    ''' </summary>
    Private Sub frmDiarioRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(cmdRefrescar)
        FormateaGrid()
        pubRellenarCboSeries(CboSerie, MdiPrincipal.CboEmpresas.Text, True, Trim(CboSerie.Text))
        CboSerie.SelectedIndex = 0
    End Sub
    Private Sub frmDiarioRS_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' Any error raised while resizing is discarded so the form keeps resizing; the tab control
        ' takes the height left below the filter frame.
        On Error Resume Next
        SSTab.Height = CInt(Me.Height - FrameConsultas.Height - 40)
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the shared detail query as comma-joined tables; the account join matches on both
    ''' account id and company. The date filters are always present, while the series and number
    ''' filters are added only when their controls have a value.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Sql As String

        Sql = ""
        Sql = Sql + " Select            "
        Sql = Sql + " P.Fecha AS Fecha, "
        Sql = Sql + " P.id_Empresa,     "
        Sql = Sql + " P.id_Sucursal,    "
        Sql = Sql + " P.Usuario,        "
        Sql = Sql + " P.Poliza,         "
        Sql = Sql + " P.Serie,          "
        Sql = Sql + " P.numero,         "
        Sql = Sql + " PD.Renglon,       "
        Sql = Sql + " PD.id_cuentactb,  "
        Sql = Sql + " PD.debe,          "
        Sql = Sql + " PD.haber,         "
        Sql = Sql + " PD.concepto,      "
        Sql = Sql + " C.Nombre          "

        Sql = Sql + " From Polizas P, PolizasDet PD, CuentasCtb C   "
        Sql = Sql + " Where P.poliza     = PD.poliza                "
        Sql = Sql + " And C.id_Cuentactb = PD.id_cuentactb          "
        Sql = Sql + " And C.id_Empresa   = PD.id_empresa            "

        Sql = Sql + " And P.id_Empresa   = @Empresa      "

        If (Trim(CboSerie.Text) <> "TODAS") And (Trim(CboSerie.Text) <> "TODOS") And (Trim(CboSerie.Text) <> "") Then Sql = Sql + " And PD.Serie      = @Serie                  "

        If Len(Trim(TxtNumeroInicial.Text)) > 0 Then Sql = Sql + " And PD.Numero >= @NumeroInicial        "
        If Len(Trim(TxtNumeroFinal.Text)) > 0 Then Sql = Sql + " And PD.Numero <= @NumeroFinal          "

        Sql = Sql + " And   P.Fecha >= @FechaIni "
        Sql = Sql + " And   P.Fecha <= @FechaFin "

        ' Date comes first, but every line of one entry shares its header date and series, so
        ' ordering by Poliza next keeps each entry's lines together; RellenaGrid's subtotal breaks
        ' depend on that.
        Sql = Sql + " Order By P.Fecha,                             "
        Sql = Sql + " P.Serie,                                      "
        Sql = Sql + " P.Poliza,                                     "
        Sql = Sql + " P.Numero,                                     "
        Sql = Sql + " PD.Renglon                                    "
        EstableceSql = Sql
    End Function

    ''' <summary>
    ''' Binds all six values even when EstableceSql left out the series or number clauses; dates go
    ''' as "yyyy/MM/dd" strings and numbers as text, leaving conversion to the server.
    ''' </summary>
    Private Sub AgregaParametrosSql(cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@Empresa", Trim(MdiPrincipal.CboEmpresas.Text))
        cmd.Parameters.AddWithValue("@Serie", Trim(CboSerie.Text))
        cmd.Parameters.AddWithValue("@NumeroInicial", Trim(TxtNumeroInicial.Text))
        cmd.Parameters.AddWithValue("@NumeroFinal", Trim(TxtNumeroFinal.Text))
        cmd.Parameters.AddWithValue("@FechaIni", Format(dpFechaIni.Value, "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@FechaFin", Format(dpFechaFin.Value, "yyyy/MM/dd"))
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub
    Public Sub RellenaGrid()
        On Error GoTo L0

        Dim sqlStatement As String
        Dim UltimaPoliza As String
        Dim cPolizas As Integer
        Dim TotalDebe As Decimal
        Dim TotalHaber As Decimal
        ' Totals and counters must start at zero because a refresh reuses the same grid and the
        ' field Contador.
        Contador = 0
        TotalDebe = 0
        TotalHaber = 0

        Me.Cursor = Cursors.WaitCursor
        sqlStatement = EstableceSql()

        Grid.Rows.Clear()
        Barra.Value = 0

        UltimaPoliza = ""
        cPolizas = 0

        Dim cmd As New SqlClient.SqlCommand(sqlStatement, Glb_cnnServer)      ' Command Objesct.
        AgregaParametrosSql(cmd)
        Dim rs As SqlClient.SqlDataReader = cmd.ExecuteReader()

        If rs.HasRows = True Then
            Do While rs.Read()

                ' Contador >= 1 stops a totals row from being emitted before the very first line,
                ' when UltimaPoliza is still empty.
                If (UltimaPoliza <> Trim(rs.Item("Poliza"))) And (Contador >= 1) Then
                    Grid.Rows.Add("", "", "", "", "Totales de Poliza", FormatNumber(TotalDebe, 2), FormatNumber(TotalHaber, 2))
                    If TotalDebe = TotalHaber Then
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan
                    Else
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
                    End If
                    TotalDebe = 0
                    TotalHaber = 0
                    ' cPolizas counts entries: one on the first line (below) and one at every
                    ' break, so three distinct entries give 3.
                    cPolizas = cPolizas + 1
                End If

                Grid.Rows.Add("Ver", Format(rs.Item("Fecha"), "dd/MM/yyyy"), Trim(rs.Item("serie")) & "-" & rs.Item("numero"), Trim(rs.Item("id_cuentactb")), Trim(rs.Item("nombre")), FormatNumber(rs.Item("debe"), 2), FormatNumber(rs.Item("haber"), 2), Trim(rs.Item("Concepto")), Trim(rs.Item("Poliza")))
                TotalDebe = TotalDebe + CDec(rs.Item("Debe"))
                TotalHaber = TotalHaber + CDec(rs.Item("Haber"))
                UltimaPoliza = Trim(rs.Item("Poliza"))
                Contador = Contador + 1
                ' The bar's maximum is kept one ahead of the value, so the next row's value always
                ' stays within range.
                Barra.Value = Contador
                Barra.Maximum = Contador + 1
                If Contador = 1 Then
                    cPolizas = cPolizas + 1
                End If
            Loop
        End If
        Barra.Value = Barra.Maximum
        Me.Cursor = Cursors.Default
        rs.Close()
        rs = Nothing
        ' Title reports lines read and entries found, e.g. 12 lines in 3 entries.
        Me.Text = Application.ProductName & " Consulta de ( " & Contador & " ) Asientos En (" & cPolizas & ") Polizas Contables"

        ' The last entry has no following break, so its totals row is added here; with no rows at
        ' all this adds a 0.00 / 0.00 row in light cyan.
        Grid.Rows.Add("", "", "", "", "Totales de Poliza", FormatNumber(TotalDebe, 2), FormatNumber(TotalHaber, 2))
        If TotalDebe = TotalHaber Then
            Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan
        Else
            Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
        End If

        Exit Sub
' Closes the reader if it is open, restores the cursor and shows the error text; the grid keeps
' whatever rows were added before the failure.
L0:
        If rs IsNot Nothing AndAlso Not rs.IsClosed Then rs.Close()
        rs = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (Error al Cargar Grid)")
    End Sub

    ''' <summary>
    ''' Reloads the series list for the main window's current company and selects the first item.
    ''' </summary>
    Private Sub CboEmpresaConsulta_LostFocus(sender As Object, e As EventArgs)

        pubRellenarCboSeries(CboSerie, Trim(MdiPrincipal.CboEmpresas.Text), True, Trim(CboSerie.Text))
        CboSerie.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' The report opens only when GeneraReporteDiarioGeneral returned True. Its file path is the
    ''' configured reports folder, then the application title, then the .rpt name. The formula
    ''' fields get text wrapped in single quotes so Crystal reads them as string literals.
    ''' </summary>
    Private Sub BtnReporte_Click(sender As Object, e As EventArgs) Handles BtnReporte.Click
        If GeneraReporteDiarioGeneral() Then
            Dim frm As New FrmReporte

            NetVariables.NombreReporteCrystal = "rptDiarioGeneral.rpt"
            Reporte.Load(NetVariables.GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NetVariables.NombreReporteCrystal)
            Reporte.SetDataSource(DtDiarioGeneral)
            Reporte.DataDefinition.FormulaFields("Periodo").Text = "'Periodo Del : " & Format(dpFechaIni.Value, "dd/MM/yyyy") & " al " & Format(dpFechaFin.Value, "dd/MM/yyyy") & "'"
            Reporte.DataDefinition.FormulaFields("Empresa").Text = "'" & Trim(MdiPrincipal.CboEmpresas.Text) & "'"

            frm.Visor.ReportSource = Reporte
            frm.WindowState = FormWindowState.Maximized
            frm.Show()
        End If
    End Sub
    ''' <summary>
    ''' Copies each detail line into DtDiarioGeneral with the date as "yyyy/MM/dd" text and amounts
    ''' formatted to two decimals. It returns True only when at least one row was read; with no rows
    ''' it shows a message and returns False.
    ''' </summary>
    Private Function GeneraReporteDiarioGeneral() As Boolean
        On Error GoTo L0
        Dim sqlStatement As String
        Dim rs As SqlClient.SqlDataReader

        sqlStatement = EstableceSql()
        GeneraReporteDiarioGeneral = False

        Me.Cursor = Cursors.WaitCursor

        Dim cmd As New SqlClient.SqlCommand(sqlStatement, Glb_cnnServer)      ' Command Objesct.
        AgregaParametrosSql(cmd)
        rs = cmd.ExecuteReader()
        DtDiarioGeneral.Rows.Clear()
        If rs.HasRows = True Then
            While rs.Read
                rowTemp = DtDiarioGeneral.NewRow()
                rowTemp.Item("Fecha") = Format(rs.Item("Fecha"), "yyyy/MM/dd")
                rowTemp.Item("Empresa") = Trim(rs.Item("id_Empresa"))
                rowTemp.Item("Poliza") = Trim(rs.Item("Poliza"))
                rowTemp.Item("Serie") = Trim(rs.Item("Serie"))
                rowTemp.Item("Numero") = Trim(rs.Item("Numero"))
                rowTemp.Item("Debe") = FormatNumber(rs.Item("Debe"), 2)
                rowTemp.Item("Haber") = FormatNumber(rs.Item("Haber"), 2)
                rowTemp.Item("Renglon") = Trim(rs.Item("Renglon"))
                rowTemp.Item("Id_CuentaCtb") = Trim(rs.Item("id_CuentaCtb"))
                rowTemp.Item("Nombre") = Trim(rs.Item("Nombre"))
                rowTemp.Item("Concepto") = Trim(rs.Item("Concepto"))
                rowTemp.Item("Debe") = FormatNumber(rs.Item("Debe"), 2)
                rowTemp.Item("Haber") = FormatNumber(rs.Item("Haber"), 2)
                DtDiarioGeneral.Rows.Add(rowTemp)
            End While
            GeneraReporteDiarioGeneral = True
        Else
            MsgBox("No se Encontro Informacion Para Agregar al Reporte", MsgBoxStyle.OkOnly, "Error ( GeneraReporteAuxiliarmayor )")
        End If
        Me.Cursor = Cursors.Default
        rs.Close()
        rs = Nothing
        Exit Function
' rs is tested for Nothing because an error can occur before ExecuteReader assigns it.
L0:
        Me.Cursor = Cursors.Default
        If rs IsNot Nothing AndAlso Not rs.IsClosed Then rs.Close()
        rs = Nothing
        GeneraReporteDiarioGeneral = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReporteAuxiliarmayor )")
    End Function

    ''' <summary>
    ''' Only clicks in column 0, the "Ver" cell of detail rows, open an entry.
    ''' </summary>
    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

        If Grid.CurrentCell.ColumnIndex = 0 Then
            VerPoliza()
        End If
    End Sub

    ''' <summary>
    ''' Opens frmVerPoliza modally for the entry key held in the clicked row's ColPolizadet cell.
    ''' </summary>
    Private Sub VerPoliza()

        Dim Poliza As String

        Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPolizadet").Value)
        If Grid.Rows.Count > 1 Then
            ' Rows with a blank key, and the grid's last row, are skipped.
            If (Grid.CurrentCell.RowIndex < Grid.Rows.Count - 1 AndAlso Len(Trim(Poliza)) <> 0) Then
                frmVerPoliza.Txt_Poliza.Text = Poliza
                frmVerPoliza.ShowDialog()
            End If
        End If

    End Sub

    ''' <summary>
    ''' For each distinct entry, builds a PolizasPoliza of type Diario from concept, date
    ''' ("yyyy-MM-dd") and number, and attaches one transaction carrying one voucher. obtenerPolizas
    ''' and crearPolizaXml run once per row read, each time with the whole array filled so far. It
    ''' returns True only when the query returned rows.
    ''' </summary>
    Private Function CargaPolizas() As Boolean
        Dim sqlStatement As String
        sqlStatement = EstableceSqlPolizas()
        Contador = 0
        Dim cmd As New SqlClient.SqlCommand(sqlStatement, Glb_cnnServer)      ' Command Objesct.
        AgregaParametrosSql(cmd)
        Dim rs As SqlClient.SqlDataReader = cmd.ExecuteReader()
        CargaPolizas = False
        If rs.HasRows = True Then
            While rs.Read()
                ' Resized before each new element is assigned, so index Contador always exists.
                ReDim Preserve Polizas(Contador + 1)
                Polizas(Contador) = New PolizasPoliza()
                Polizas(Contador).Concepto = Trim(rs.Item("Concepto"))
                Polizas(Contador).Fecha = Format(rs.Item("Fecha"), "yyyy-MM-dd")
                Polizas(Contador).Num = Trim(rs.Item("Numero"))
                Polizas(Contador).Tipo = PolizasTipoPoliza.Diario

                ReDim Preserve PolizaTransacciones(Contador + 1)
                PolizaTransacciones(Contador) = New PolizasPolizaTransaccion
                PolizaTransacciones(Contador).Concepto = "Concepto de la Transaccion"
                PolizaTransacciones(Contador).Debe = 1000
                PolizaTransacciones(Contador).Haber = 100
                PolizaTransacciones(Contador).Moneda = "MXN"
                PolizaTransacciones(Contador).NumCta = "2873"
                PolizaTransacciones(Contador).TipCamb = 10
                PolizaTransacciones(Contador).TipCambSpecified = True
                Polizas(Contador).Transaccion = New PolizasPolizaTransaccion() {PolizaTransacciones(Contador)}

                ReDim Preserve PolizaTransaccionComprobantes(Contador + 1)
                PolizaTransaccionComprobantes(Contador) = New PolizasPolizaTransaccionComprobantes
                PolizaTransaccionComprobantes(Contador).Monto = 1000
                PolizaTransaccionComprobantes(Contador).RFC = "AAA010101AA1"
                PolizaTransaccionComprobantes(Contador).UUID_CFDI = "0000000000"
                PolizaTransacciones(Contador).Comprobantes = New PolizasPolizaTransaccionComprobantes() {PolizaTransaccionComprobantes(Contador)}

                _crearPoliza.obtenerPolizas(2014, PolizasMes.Item01, Polizas, "RFC", "1.0")
                _crearPoliza.crearPolizaXml()

                Contador = Contador + 1
            End While
            CargaPolizas = True
        End If
        rs.Close()

    End Function

    ''' <summary>
    ''' Uses the same filters and parameter names as EstableceSql, so AgregaParametrosSql serves
    ''' both. SELECT DISTINCT over header columns only collapses the one-row-per-detail-line join
    ''' into one row per entry, ordered by Poliza.
    ''' </summary>
    Private Function EstableceSqlPolizas() As String
        Dim Sql As String

        Sql = ""
        Sql = Sql + " Select  Distinct  "
        Sql = Sql + " P.Poliza,         "
        Sql = Sql + " P.Concepto,       "
        Sql = Sql + " P.Fecha,          "
        Sql = Sql + " P.Serie,          "
        Sql = Sql + " P.numero          "

        Sql = Sql + " From Polizas P, PolizasDet PD, CuentasCtb C   "
        Sql = Sql + " Where P.poliza     = PD.poliza                "
        Sql = Sql + " And C.id_Cuentactb = PD.id_cuentactb          "
        Sql = Sql + " And C.id_Empresa   = PD.id_empresa            "

        Sql = Sql + " And P.id_Empresa   = @Empresa     "

        If (Trim(CboSerie.Text) <> "TODAS") And (Trim(CboSerie.Text) <> "TODOS") And (Trim(CboSerie.Text) <> "") Then Sql = Sql + " And PD.Serie      = @Serie                  "

        If Len(Trim(TxtNumeroInicial.Text)) > 0 Then Sql = Sql + " And PD.Numero >= @NumeroInicial        "
        If Len(Trim(TxtNumeroFinal.Text)) > 0 Then Sql = Sql + " And PD.Numero <= @NumeroFinal          "

        Sql = Sql + " And   P.Fecha >= @FechaIni "
        Sql = Sql + " And   P.Fecha <= @FechaFin "

        Sql = Sql + " Order By P.Poliza                              "
        EstableceSqlPolizas = Sql
    End Function

    ''' <summary>
    ''' Runs CargaPolizas and shows a confirmation only when it returns True; an exception from it
    ''' is not handled here.
    ''' </summary>
    Private Sub BtnBalanzaAlSat_Click(sender As Object, e As EventArgs) Handles BtnBalanzaAlSat.Click
        If CargaPolizas() Then MsgBox("Va todo Bien Toro Hasta la Carga de las Polizas")
    End Sub

    ''' <summary>
    ''' Refills the series list whenever the combo gains focus, so it follows the company currently
    ''' selected in the main window.
    ''' </summary>
    Private Sub CboSerie_GotFocus(sender As Object, e As EventArgs) Handles CboSerie.GotFocus
        pubRellenarCboSeries(CboSerie, Trim(MdiPrincipal.CboEmpresas.Text), True, Trim(Me.CboSerie.Text))
    End Sub


End Class
