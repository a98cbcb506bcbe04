''' <summary>
''' Lists accounting vouchers and their lines for the company chosen in the main window, filtered by
''' branch, series, number range, date range and user. EstableceSql builds the query text and
''' refills the shared ParametrosSql list, which each caller must attach to its own command before
''' building another query. RellenaGrid shows the results either one row per line, with a balance
''' subtotal after each voucher, or one summed row per voucher per branch. The two report builders
''' fill the shared DtPoliza table, which the click handlers then bind to a Crystal report opened in
''' a new FrmReporte window.
''' </summary>
Public Class frmPolizasActCTB
    ''' <summary>
    ''' Shared by both report builders and the report windows; each builder clears it before
    ''' filling, so a report shows only the last query's rows.
    ''' </summary>
    Dim DtPoliza As New dsContabilidad.rptPolizasDataTable
    Dim rowTemp As DataRow
    ''' <summary>
    ''' Key of the voucher picked by double-clicking the print column, taken from the hidden
    ''' ColPoliza cell.
    ''' </summary>
    Dim Poliza As String
    ''' <summary>
    ''' Rebuilt on every EstableceSql call, so the caller has to copy it into its command before
    ''' calling EstableceSql again.
    ''' </summary>
    Dim ParametrosSql As New List(Of SqlClient.SqlParameter)

    Private Sub FormateaGrid()
        ' Colorea las Columnas del Grid
        Grid.Columns("ColPoliza").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColFecha").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColPolizaDet").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        ' The column is hidden but still filled, because Grid_CellContentDoubleClick reads the
        ' voucher key from it.
        ColPoliza.Visible = False
        Grid.Columns("ColDebe").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColHaber").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColNombre").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColConcepto").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColReferencia").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", CSng(8.25), FontStyle.Regular)
    End Sub

    Private Sub frmPolizasActCTB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargaUsuarios(CboUsuarioConsulta, True, "Usuario")

        ' The logged-in user is preselected only when the list holds more than one entry.
        If CboUsuarioConsulta.Items.Count > 1 Then CboUsuarioConsulta.SelectedValue = Trim(Glb_Usuario)

        Call FormateaGrid()

        pubRellenarCboSucursales(CboSucursalConsulta, True, Glb_TipoSucursales_Contabilidad)
        If CboSucursalConsulta.Items.Count > 0 Then CboSucursalConsulta.SelectedValue = "0"

        ' Setting index 0 throws if the series combo has no items at load; CboSerie_GotFocus
        ' refills the list later.
        CboSerie.SelectedIndex = 0

    End Sub
    Private Sub frmPolizasActCTB_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Any error from the height assignment is ignored, so the tab keeps its previous height.
        ' For example, a 600-high form with an 80-high action frame gives a 480-high tab.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub
    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()

    End Sub
    Private Function EstableceSql(Optional Detalle As Boolean = False) As String
        Dim s As String

        ' Without clearing, a second call would carry the previous parameters and repeat their
        ' names on the new command.
        ParametrosSql.Clear()

        ' A Boolean compared with 0 is True when the box is unchecked, so unchecked (or Detalle)
        ' gives one row per voucher line and checked gives one row per voucher with summed Debe and Haber.
        If ChkResumen.Checked = 0 Or Detalle Then
            s = ""
            s = s & " Select       P.Id_Empresa,      "
            s = s & " Pd.id_sucursal,    "
            s = s & " P.fechacap,       "
            s = s & " P.estatus,        "
            s = s & " P.nomcheque,      "
            s = s & " P.impcheque,      "
            s = s & " P.cifra,          "
            s = s & " P.concepto AS polconcepto,        "
            s = s & " P.referencia AS polreferencia,    "
            s = s & " P.autonumsuc AS polautonumsuc,    "
            s = s & " P.folio_aclaracion AS polfolio_aclaracion,    "
            s = s & " P.usuario,    "
            s = s & " PD.* ,        "
            s = s & " C.Nombre,     "
            s = s & " S.nombre As NombreSerie           "
            s = s & " From Polizas P "
            s = s & " INNER JOIN  PolizasDet PD ON P.poliza= PD.poliza AND P.Id_empresa      = PD.id_empresa"
            s = s & " INNER JOIN CuentasCtb C  ON PD.Id_cuentactb   = C.id_cuentactb And P.Id_empresa      = C.id_empresa      "
            s = s & " INNER JOIN Series S    ON P.Serie   = S.serie And P.Id_empresa      = S.id_empresa "
            s = s & " Where "
            s = s & " P.id_empresa      = @Id_Empresa "
            ' The company key is the trimmed text of the main window's company combo, not a local
            ' field.
            ParametrosSql.Add(New SqlClient.SqlParameter("@Id_Empresa", Trim(MdiPrincipal.CboEmpresas.Text)))

            ' The branch test is on the detail line, so a voucher with lines in several branches
            ' returns only the lines of the chosen branch.
            If Trim(CboSucursalConsulta.Text) <> "" And Trim(CboSucursalConsulta.Text) <> "TODOS" And Trim(CboSucursalConsulta.Text) <> "TODAS" Then
                s = s & " And PD.id_sucursal      = @Id_Sucursal "
                ParametrosSql.Add(New SqlClient.SqlParameter("@Id_Sucursal", Trim(CboSucursalConsulta.Text)))
            End If


            If Trim(CboSerie.Text) <> "" And Trim(CboSerie.Text) <> "TODOS" And Trim(CboSerie.Text) <> "TODAS" Then
                s = s & " And P.Serie      = @Serie "
                ParametrosSql.Add(New SqlClient.SqlParameter("@Serie", Trim(CboSerie.Text)))
            End If

            If Len(Trim(TxtNumeroInicial.Text)) > 0 Then
                s = s & " And P.Numero >= @NumeroInicial"
                ' CDec throws on non-numeric text; the LostFocus handlers blank such entries. With
                ' bounds 10 and 20, numbers 10 through 20 are kept.
                ParametrosSql.Add(New SqlClient.SqlParameter("@NumeroInicial", CDec(Trim(TxtNumeroInicial.Text))))
            End If

            If Len(Trim(TxtNumeroFinal.Text)) > 0 Then
                s = s & " And P.Numero <= @NumeroFinal"
                ParametrosSql.Add(New SqlClient.SqlParameter("@NumeroFinal", CDec(Trim(TxtNumeroFinal.Text))))
            End If

            ' Only the date part of each picker is used, formatted as yyyy/MM/dd inside quotes
            ' rather than passed as a parameter.
            s = s & " And P.Fecha >= '" & Format(Me.dpFechaIni.Value, "yyyy/MM/dd") & "'    "
            s = s & " And P.Fecha <= '" & Format(Me.dpFechaFin.Value, "yyyy/MM/dd") & "'    "

            If Trim(CboUsuarioConsulta.Text) <> "" And Trim(CboUsuarioConsulta.Text) <> "TODOS" And Trim(CboUsuarioConsulta.Text) <> "TODAS" Then
                s = s & " And P.Usuario = @Usuario"
                ' The test reads the combo's Text, but the bound value is SelectedValue, so the
                ' displayed text and the stored key can differ.
                ParametrosSql.Add(New SqlClient.SqlParameter("@Usuario", Trim(CboUsuarioConsulta.SelectedValue)))
            End If

            ' Lines of one voucher come out contiguous and in Renglon order as long as date,
            ' series and number identify the voucher, which the subtotal logic in RellenaGrid
            ' depends on.
            s = s & " Order By P.Fecha, P.serie, P.Numero, Pd.Renglon "
        Else
            ' The summary query sums Debe and Haber per voucher and returns no account columns.
            s = ""
            s = s & " Select P.Id_Empresa, Pd.id_sucursal ,                "
            s = s & " P.Poliza As Poliza,       "
            s = s & " P.Fecha  As Fecha,        "
            s = s & " P.Serie  As Serie,        "
            s = s & " P.Numero As Numero,       "
            s = s & " Sum(PD.Debe) As Debe,     "
            s = s & " Sum(PD.Haber) As Haber,   "
            s = s & " P.concepto as concepto,   "
            s = s & " P.referencia as referencia,"
            s = s & " P.folio_aclaracion As Folio_aclaracion,   "
            s = s & " S.Nombre As NombreSerie ,P.Usuario"
            s = s & " From Polizas P "
            s = s & " INNER JOIN  PolizasDet PD ON P.poliza= PD.poliza AND P.Id_empresa      = PD.id_empresa"
            s = s & " INNER JOIN CuentasCtb C  ON PD.Id_cuentactb   = C.id_cuentactb And P.Id_empresa      = C.id_empresa      "
            s = s & " INNER JOIN Series S    ON P.Serie   = S.serie And P.Id_empresa      = S.id_empresa "
            s = s & " Where "
            s = s & " P.id_empresa      = @Id_Empresa "
            ParametrosSql.Add(New SqlClient.SqlParameter("@Id_Empresa", Trim(MdiPrincipal.CboEmpresas.Text)))

            If Trim(CboSucursalConsulta.Text) <> "" And Trim(CboSucursalConsulta.Text) <> "TODOS" And Trim(CboSucursalConsulta.Text) <> "TODAS" Then
                s = s & " And PD.id_sucursal      = @Id_Sucursal "
                ParametrosSql.Add(New SqlClient.SqlParameter("@Id_Sucursal", Trim(CboSucursalConsulta.Text)))
            End If

            If Trim(CboSerie.Text) <> "" And Trim(CboSerie.Text) <> "TODOS" And Trim(CboSerie.Text) <> "TODAS" Then
                s = s & " And P.Serie      = @Serie             "
                ParametrosSql.Add(New SqlClient.SqlParameter("@Serie", Trim(CboSerie.Text)))
            End If

            If Len(Trim(TxtNumeroInicial.Text)) > 0 Then
                s = s & " And P.Numero >=@NumeroInicial"
                ParametrosSql.Add(New SqlClient.SqlParameter("@NumeroInicial", CDec(Trim(TxtNumeroInicial.Text))))
            End If

            If Len(Trim(TxtNumeroFinal.Text)) > 0 Then
                s = s & " And P.Numero <= @NumeroFinal"
                ParametrosSql.Add(New SqlClient.SqlParameter("@NumeroFinal", CDec(Trim(TxtNumeroFinal.Text))))
            End If

            s = s & " And P.Fecha >= '" & Format(Me.dpFechaIni.Value, "yyyy/MM/dd") & "'   "
            s = s & " And P.Fecha <= '" & Format(Me.dpFechaFin.Value, "yyyy/MM/dd") & "'   "

            If Trim(CboUsuarioConsulta.Text) <> "" And Trim(CboUsuarioConsulta.Text) <> "TODOS" And Trim(CboUsuarioConsulta.Text) <> "TODAS" Then
                s = s & " And P.Usuario = @Usuario"
                ParametrosSql.Add(New SqlClient.SqlParameter("@Usuario", Trim(CboUsuarioConsulta.SelectedValue)))
            End If

            ' PD.id_sucursal is in the grouping, so a voucher with lines of 100 in branch 1 and 50
            ' in branch 2 gives two rows, one summing to 100 and one to 50.
            s = s & " Group By P.Id_Empresa, PD.id_sucursal ,P.poliza, P.Fecha, P.Serie,      "
            s = s & " P.numero, P.concepto, P.referencia,       "
            s = s & " P.Folio_aclaracion, S.nombre  ,P.Usuario "
            s = s & " Order By P.Fecha, P.serie, P.numero       "

        End If
        EstableceSql = s
    End Function


    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        Call RellenaGrid()

    End Sub

    ''' <summary>
    ''' Runs the query chosen by ChkResumen, fills the grid and adds a closing totals row colored
    ''' LightCyan when Debe equals Haber and LightPink otherwise. In line mode it also counts
    ''' vouchers and inserts a subtotal row whenever the voucher key changes. The form title then
    ''' reports the counts.
    ''' </summary>
    Sub RellenaGrid()
        Dim Sql As String
        Dim Fila As Integer
        Dim TotPolizas As Integer
        Dim UltimoNumPoliza As String
        Dim CDebe As Decimal
        Dim CHaber As Decimal

        On Error GoTo MError

        Me.Cursor = Cursors.WaitCursor

        ' Builds the query first so ParametrosSql holds this query's parameters when they are
        ' added to Cmd.
        Sql = EstableceSql()

        Grid.Rows.Clear()
        Barra.Value = 0
        Fila = 0
        TotPolizas = 0
        UltimoNumPoliza = ""

        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddRange(ParametrosSql.ToArray())
        ' The shared connection must already be open; the reader is closed on both exit paths so
        ' the connection is free for later commands.
        Dim Reg As SqlClient.SqlDataReader = Cmd.ExecuteReader()

        ' The summary query has no account or account name, so those columns are hidden.
        If ChkResumen.Checked Then
            ColCuenta.Visible = False
            ColNombre.Visible = False
        Else
            ColCuenta.Visible = True
            ColNombre.Visible = True
        End If

        If Reg.HasRows Then
            Do While Reg.Read

                If ChkResumen.Checked = False Then
                    ' A change of voucher key closes the previous voucher. Fila >= 1 skips the
                    ' very first row. For lines A(100/0), A(0/100) and B(50/0), reading B adds a
                    ' cyan 100.00/100.00 row and resets the running sums.
                    If UltimoNumPoliza <> Trim(Reg("Poliza")) And Fila >= 1 Then
                        Grid.Rows.Add("", "", "", "", "", "", "", FormatNumber(CDebe, 2), FormatNumber(CHaber, 2))
                        If (CDebe = CHaber) Then
                            Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan
                        Else
                            Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightPink
                        End If
                        CDebe = 0
                        CHaber = 0
                        TotPolizas = TotPolizas + 1

                    End If
                ElseIf UltimoNumPoliza <> Trim(Reg("Poliza")) And Fila >= 1 Then
                    ' In summary mode a voucher is counted at its first row, so one whose lines
                    ' span two branches (two rows) counts once.
                    TotPolizas = TotPolizas + 1
                End If

                If ChkResumen.Checked Then
                    Grid.Rows.Add("Imp", Trim(Reg("Poliza")), Trim(Trim(Reg("Id_Sucursal"))), Format(Reg("Fecha"), "dd/MM/yyyy"), Trim(Reg("Serie")) & "-" & Reg("numero"), "", "", FormatNumber(Reg("Debe"), 2), FormatNumber(Reg("Haber"), 2), Trim(Reg("Concepto")), Trim(Reg("Referencia")))
                Else
                    ' In line mode Poliza, Fecha, Serie, Numero, Concepto and Referencia come from
                    ' the PD.* columns; the voucher's own concept and reference are aliased
                    ' PolConcepto and PolReferencia and are not shown here.
                    Grid.Rows.Add("Imp", Trim(Reg("Poliza")), Trim(Reg("Id_Sucursal")), Format(Reg("Fecha"), "dd/MM/yyyy"), Trim(Reg("Serie")) & "-" & Reg("Numero"), Trim(Reg("Id_cuentactb")), Trim(Reg("Nombre")), FormatNumber(Reg("Debe"), 2), FormatNumber(Reg("Haber"), 2), Trim(Reg("Concepto")), Trim(Reg("Referencia")))
                End If
                ' In summary mode these sums are never reset, so the closing row holds the grand
                ' total of every row shown.
                CDebe = CDebe + CDec(Reg("Debe"))
                CHaber = CHaber + CDec(Reg("Haber"))

                UltimoNumPoliza = Trim(Reg("Poliza"))

                Fila = Fila + 1

                ' The previous pass left Maximum equal to this Fila, so Value never exceeds
                ' Maximum, and the bar fills only at the end.
                Barra.Value = Fila
                Barra.Maximum = Fila + 1

                ' The first voucher is counted at its first row and each later one when its key
                ' changes, so three vouchers give 1 + 2 = 3.
                If Fila = 1 Then
                    TotPolizas = TotPolizas + 1
                End If

            Loop
        End If
        ' Added even when no rows come back, giving a cyan 0.00/0.00 row.
        Grid.Rows.Add("", "", "", "", "", "", "", FormatNumber(CDebe, 2), FormatNumber(CHaber, 2))
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = If(CDebe = CHaber, Color.LightCyan, Color.LightPink)

        Barra.Value = Barra.Maximum
        Reg.Close()

        Reg = Nothing
        Me.Cursor = Cursors.Default

        If ChkResumen.Checked = False Then
            Me.Text = " ( " & Fila & " ) Asientos Contables en : ( " & TotPolizas & " ) Pólizas Actualizadas "
        Else
            Me.Text = " Pólizas Actualizadas ( " & TotPolizas & " )"
        End If
        Exit Sub

MError:
        ' Reg is still Nothing when the failure happens before ExecuteReader, for example in CDec
        ' inside EstableceSql.
        If Reg IsNot Nothing Then Reg.Close()
        Reg = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( RellenaGrid )")
    End Sub
    Private Sub BtnExporta_a_Excel_Click(sender As Object, e As EventArgs) Handles BtnExporta_a_Excel.Click
        ' The export takes the grid as shown, subtotal rows included.
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub TxtNumeroFinal_LostFocus(sender As Object, e As EventArgs) Handles TxtNumeroFinal.LostFocus
        ' Clears text that is not numeric so CDec in EstableceSql gets either a number or nothing.
        If Not IsNumeric(TxtNumeroFinal.Text) Then
            TxtNumeroFinal.Text = ""
        End If

    End Sub

    Private Sub TxtNumeroInicial_LostFocus(sender As Object, e As EventArgs) Handles TxtNumeroInicial.LostFocus
        If Not IsNumeric(TxtNumeroInicial.Text) Then
            TxtNumeroInicial.Text = ""
        End If
    End Sub

    Private Sub CmdReporte_Click(sender As Object, e As EventArgs) Handles CmdReporte.Click
        ' The report opens only when the detail query returned at least one line.
        If GeneraReportePolizasAct() Then
            Dim re As New FrmReporte

            NombreReporteCrystal = "rptPolizaContable.rpt"
            ' The path is the report folder, then the application title, then the file name.
            Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)

            ' The formula text is a single-quoted literal, so each quote in the company name is
            ' doubled; A'B becomes 'A''B'.
            Reporte.DataDefinition.FormulaFields("NombreEmpresa").Text = "'" & Replace(GLb_NombreEmpresa, "'", "''") & "'"
            Reporte.DataDefinition.FormulaFields("EstatusPoliza").Text = "'" & Trim("La Poliza se encuentra en estatus Actualizada") & "'"

            Reporte.SetDataSource(DtPoliza)
            re.Text = "'Reporte de Poliza(s) Actualizadas de " & Trim(Glb_Id_Empresa) & " desde el Dia : " & Format(Me.dpFechaIni.Value, "dd/MM/yyyy") & " Hasta el Dia " & Format(Me.dpFechaFin.Value, "dd/MM/yyyy") & "'"
            re.Visor.ReportSource = Reporte
            re.WindowState = FormWindowState.Maximized
            re.Show()
        End If
    End Sub

    ''' <summary>
    ''' This reads PolConcepto, PolReferencia, Renglon, id_cuentaCtb and Nombre, which only the
    ''' detail query returns, so it asks for that query whatever ChkResumen shows. It has no error
    ''' handler, so a failure reaches the click event.
    ''' </summary>
    Private Function GeneraReportePolizasAct() As Boolean
        Dim Sql As String
        Dim Reg As SqlClient.SqlDataReader
        Dim Fila As Integer
        Dim Cmd As SqlClient.SqlCommand

        ' Stays False when the query returns no rows, leaving DtPoliza empty.
        GeneraReportePolizasAct = False

        Me.Cursor = Cursors.WaitCursor

        Sql = EstableceSql(True)

        Barra.Value = 0
        Fila = 0

        Try
        Cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddRange(ParametrosSql.ToArray())
        Reg = Cmd.ExecuteReader()

        ' Cleared only after the query succeeds, so a failing query leaves the previous report
        ' data in place.
        DtPoliza.Rows.Clear()
        If Reg.HasRows Then
            Do While Reg.Read
                rowTemp = DtPoliza.NewRow()
                rowTemp("Empresa") = Trim(Reg!id_empresa)
                rowTemp("Sucursal") = Trim(Reg!id_Sucursal)
                rowTemp("Fecha") = Format(Reg!Fecha, "yyyy/MM/dd")
                rowTemp("Poliza") = Trim(Reg!Poliza)
                rowTemp("Serie") = Trim(Reg!Serie)
                rowTemp("Numero") = Trim(Reg!Numero)
                rowTemp("Usuario") = Trim(Reg("Usuario"))
                rowTemp("ConceptoPoliza") = Trim(Reg("PolConcepto"))
                rowTemp("Referencia") = Trim(Reg("PolReferencia"))
                rowTemp("Renglon") = Trim(Reg!Renglon)
                rowTemp("id_cuentaCtb") = Trim(Reg!id_cuentaCtb)
                rowTemp("Nombre") = Trim(Reg!Nombre)
                rowTemp("ConceptoDet") = Trim(Reg!Concepto)
                ' Amounts are stored as formatted text with two decimals, not as numbers.
                rowTemp("Debe") = FormatNumber(Reg!Debe, 2)
                rowTemp("Haber") = FormatNumber(Reg!Haber, 2)

                DtPoliza.Rows.Add(rowTemp)

                Fila = Fila + 1

                Barra.Value = Fila
                Barra.Maximum = Fila + 1

            Loop
            ' Set only after every row has been copied.
            GeneraReportePolizasAct = True
        End If

        Barra.Value = Barra.Maximum
        Finally
            ' Runs on success and on failure; Reg stays Nothing if the command failed before
            ' returning a reader.
            If Reg IsNot Nothing Then Reg.Close()

            Reg = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Function

    Private Sub CboSerie_GotFocus(sender As Object, e As EventArgs) Handles CboSerie.GotFocus
        ' The series list is reloaded for the current company each time the combo gains focus,
        ' passing its current text.
        pubRellenarCboSeries(CboSerie, Trim(MdiPrincipal.CboEmpresas.Text), True, Trim(CboSerie.Text))
    End Sub

    Private Sub Grid_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentDoubleClick
        ' Reacts only to the print column, and only when there is at least one data row besides
        ' the closing totals row.
        If Trim(UCase(Grid.Columns(e.ColumnIndex).Name)) = "COLIMPRIMIR" And Grid.Rows.Count >= 2 Then
            ' The row comes from CurrentCell, not from e.RowIndex; on a subtotal row the key read
            ' is empty.
            Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString)
            If GeneraReportePolizaActualizada(Poliza) Then
                Dim re As New FrmReporte

                NombreReporteCrystal = "rptPolizaContable.rpt"
                Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)

                Reporte.DataDefinition.FormulaFields("NombreEmpresa").Text = "'" & Replace(GLb_NombreEmpresa, "'", "''") & "'"
                Reporte.DataDefinition.FormulaFields("EstatusPoliza").Text = "'" & Trim("La Poliza se encuentra en estatus Actualizada") & "'"

                Reporte.SetDataSource(DtPoliza)
                re.Text = "'Reporte de Poliza Contable (" & sPoliza(Poliza) & ")'"
                re.Visor.ReportSource = Reporte
                re.WindowState = FormWindowState.Maximized
                re.Show()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Loads one voucher's lines into DtPoliza using the SQL text built by
    ''' VOficina.EstableceSqlPoliza, which adds no parameters. Returns True only if rows came back.
    ''' On error it shows a message and returns False.
    ''' </summary>
    Private Function GeneraReportePolizaActualizada(Poliza As String) As Boolean
        Dim Sql As String
        Dim Reg As SqlClient.SqlDataReader
        Dim Cmd As SqlClient.SqlCommand

        On Error GoTo MError

        GeneraReportePolizaActualizada = False

        Me.Cursor = Cursors.WaitCursor

        Sql = VOficina.EstableceSqlPoliza(Poliza)

        Cmd = New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Reg = Cmd.ExecuteReader()

        DtPoliza.Rows.Clear()
        If Reg.HasRows Then
            Do While Reg.Read
                rowTemp = DtPoliza.NewRow()
                rowTemp("Empresa") = Trim(Reg!id_empresa)
                rowTemp("Sucursal") = Trim(Reg!id_Sucursal)
                rowTemp("Fecha") = Format(Reg!Fecha, "yyyy/MM/dd")
                rowTemp("Poliza") = Trim(Reg!Poliza)
                rowTemp("Serie") = Reg!Serie
                rowTemp("Numero") = Reg!Numero
                rowTemp("Usuario") = Reg!Usuario
                ' Reader lookups ignore case, so ConceptoPoliza and ConceptoDet are both read from
                ' the same Concepto column.
                rowTemp("ConceptoPoliza") = Reg!Concepto
                rowTemp("Referencia") = Reg!Referencia
                rowTemp("Renglon") = Reg!Renglon
                rowTemp("id_cuentaCtb") = Trim(Reg!id_cuentaCtb)
                ' This query names the account's description NomCuentactb, where the line query
                ' calls it Nombre.
                rowTemp("Nombre") = Trim(Reg!NomCuentactb)
                rowTemp("ConceptoDet") = Trim(Reg!concepto)
                rowTemp("Debe") = FormatNumber(Reg!Debe, 2)
                rowTemp("Haber") = FormatNumber(Reg!Haber, 2)

                DtPoliza.Rows.Add(rowTemp)

            Loop
            GeneraReportePolizaActualizada = True
        End If

        Reg.Close()

        Reg = Nothing
        Me.Cursor = Cursors.Default

        Exit Function

MError:
        ' Reg is still Nothing if building or running the command failed.
        If Reg IsNot Nothing Then Reg.Close()
        Reg = Nothing
        Me.Cursor = Cursors.Default

        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( GeneraReportePoliza )")
        Exit Function

    End Function

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub
End Class
