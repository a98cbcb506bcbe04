' Lists journal entries still held in the PolizasCaptura capture table and lets the user open a
' printable report of any one of them. EstableceSql turns the filter controls into SQL text and
' fills the shared ParametrosSql list. RellenaGrid runs that query on Glb_cnnServer, fills Grid
' with one row per entry, and appends a totals row. Double-clicking the print cell of a row takes
' its ColPoliza value to GeneraReportePoliza, which loads that entry's lines into DtPoliza. The
' handler then binds DtPoliza to the Crystal report rptPolizaContable.rpt and shows it in a
' FrmReporte window.
Imports System
Imports System.Data.Sql
Imports System.Data
Imports System.Data.SqlClient
Public Class frmRepPolPend
    Dim sql2 As String
    Dim SqlCriterio As String, Accion As Integer, Boton_Cancelar As Boolean
    Dim Poliza As String, PolizasxActualizar As Integer
    Private Rs As SqlDataReader, RenglonGrid As Integer, ColumnaGrid As Integer, Existe As Boolean
    Dim Empresa As String, Sucursal As String
    Dim FecInicial As String, FecFinal As String, Serie As String
    ''' <summary>
    ''' Typed report table that GeneraReportePoliza refills for each report and that becomes the
    ''' Crystal report's data source.
    ''' </summary>
    Private DtPoliza As New dsContabilidad.rptPolizasDataTable
    Private rowTemp As DataRow
    ''' <summary>
    ''' Parameters for the query text built by EstableceSql or EstableceSql1; each of them clears
    ''' the list first, so the list and the SQL text must come from the same call.
    ''' </summary>
    Private ParametrosSql As New List(Of SqlParameter)

    ''' <summary>
    ''' Colours and aligns the designer columns by name, so renaming a column in the designer breaks
    ''' this method at run time.
    ''' </summary>
    Private Sub FormateaGrid()
        Grid.Columns("ColImprimir").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColEmpresa").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColSerie").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColNumero").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow

        ' Overrides the LightGoldenrodYellow set a few lines above; the later assignment is the
        ' one that takes effect.
        Grid.Columns("ColNumero").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColFecha").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColFechaCap").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColEstatus").DefaultCellStyle.BackColor = Color.Yellow


        Grid.Columns("ColConcepto").DefaultCellStyle.BackColor = Color.Yellow


        Grid.Columns("ColDebe").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("Colhaber").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColDescuadre").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColPoliza").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColUsuario").DefaultCellStyle.BackColor = Color.Yellow

        Grid.Columns("ColImprimir").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("Colhaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColDescuadre").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns("ColNumero").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColSerie").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColFechaCap").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8.25, FontStyle.Regular)

    End Sub
    ''' <summary>
    ''' Fills the filter combos and then sets their defaults; the defaults need the lists to be
    ''' filled first.
    ''' </summary>
    Private Sub frmRepPolPend_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        VOficina.btnMostrar(cmdRefrescar)

        pubRellenarCboUsuarios(CboUsuarioConsulta, True)
        ' Preselects the logged-in user, so the first query shows only that user's entries.
        CboUsuarioConsulta.Text = Trim(Glb_Usuario)
        FormateaGrid()
        ' The default range starts 30 days before today; dpFechaFin keeps its designer value.
        dpFechaIni.Value = Format(DateAdd(DateInterval.Day, -30, Date.Today), "dd/MM/yyyy")
        pubRellenarCboSeries(CboSerie, Trim(MdiPrincipal.CboEmpresas.Text), True, Trim(CboSerie.Text))
        pubRellenarCboSucursales(CboSucursalConsulta, True, Glb_TipoSucursales_Contabilidad)

        ' "0" is only selected when the list has items; EstableceSql1 treats "0" as no branch
        ' filter.
        If CboSucursalConsulta.Items.Count > 0 Then
            CboSucursalConsulta.SelectedValue = "0"
        End If

        CboSerie.SelectedIndex = 0

    End Sub
    Private Sub frmRepPolPend_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Errors from the height assignment are ignored, so resizing the form never shows an
        ' error.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub
    Private Function EstableceSql() As String
        Dim Sql As String
        ParametrosSql.Clear()
        Sql = ""
        Sql = Sql + " Select            "
        Sql = Sql + " Id_empresa,       "
        Sql = Sql + " Serie,            "
        Sql = Sql + " Numero,           "
        Sql = Sql + " Fecha,            "
        Sql = Sql + " Id_sucursal,      "
        Sql = Sql + " Fechacap,         "
        Sql = Sql + " Estatus,          "
        Sql = Sql + " Concepto,         "
        Sql = Sql + " Debe,             "
        Sql = Sql + " Haber,            "
        ' Descuadre is computed by the server, for example Debe 100 and Haber 80 give 20.
        Sql = Sql + " (Debe - Haber ) AS Descuadre, "
        Sql = Sql + " Poliza,   "
        Sql = Sql + " Usuario   "
        Sql = Sql + " From PolizasCaptura           "
        Sql = Sql + " Where Usuario <> 'XXXXXXXXXX' "

        Sql = Sql + " And Id_Empresa =  @Id_Empresa "
        ' The company comes from the main window's company combo, not from Glb_Id_Empresa as in
        ' EstableceSql1.
        ParametrosSql.Add(New SqlParameter("@Id_Empresa", Trim(MdiPrincipal.CboEmpresas.Text)))

        If Trim(CboSucursalConsulta.Text) <> "" And
            Trim(CboSucursalConsulta.Text) <> "TODOS" And
            Trim(CboSucursalConsulta.Text) <> "TODAS" Then
            Sql = Sql + " And Id_Sucursal =  @Id_Sucursal "
            ParametrosSql.Add(New SqlParameter("@Id_Sucursal", Trim(CboSucursalConsulta.Text)))
        End If

        If Trim(CboUsuarioConsulta.Text) <> "" And
            Trim(CboUsuarioConsulta.Text) <> "TODOS" And
            Trim(CboUsuarioConsulta.Text) <> "TODAS" Then
            Sql = Sql + " And Usuario =  @Usuario "
            ParametrosSql.Add(New SqlParameter("@Usuario", Trim(CboUsuarioConsulta.Text)))
        End If

        ' In VB CInt(True) is -1 and CInt(False) is 0, so the series '*' rows are excluded only
        ' while the box is unchecked.
        If CInt(ChkAutomaticas.Checked) = 0 Then Sql = Sql + " And Serie <>  '*' "

        If Trim(CboSerie.Text) <> "" And
            Trim(CboSerie.Text) <> "TODAS" And
            Trim(CboSerie.Text) <> "TODOS" Then
            Sql = Sql + " And Serie = @Serie"
            ParametrosSql.Add(New SqlParameter("@Serie", Trim(CboSerie.Text)))
        End If

        ' Dates go into the text as yyyy/MM/dd literals; both ends are inclusive.
        Sql = Sql + " And Fecha >= '" & Format(dpFechaIni.Value, "yyyy/MM/dd") & "'"
        Sql = Sql + " And Fecha <= '" & Format(dpFechaFin.Value, "yyyy/MM/dd") & "'"


        ' A number bound is added only when the box holds a numeric value, and it is compared as a
        ' quoted literal.
        If IsNumeric(TxtNumeroInicial.Text) Then Sql = Sql + " And Numero >= '" & Trim(TxtNumeroInicial.Text) & "'"
        If IsNumeric(TxtNumeroFinal.Text) Then Sql = Sql + " And Numero <= '" & Trim(TxtNumeroFinal.Text) & "' "

        Sql = Sql + " Order By Id_Empresa, FechaCap , Poliza                "

        EstableceSql = Sql
    End Function
    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub
    ''' <summary>
    ''' Any error jumps to L0, which closes the reader, restores the cursor and shows the error
    ''' text.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo L0
        Dim SqlII As String
        Dim SaldoD As Decimal, SaldoH As Decimal, Renglon As Integer = 0

        ' Must run before AddRange below, because EstableceSql rebuilds ParametrosSql.
        SqlII = EstableceSql()

        Grid.Rows.Clear()
        Cursor = Cursors.WaitCursor

        Barra.Value = 0
        SaldoD = 0
        SaldoH = 0


        Dim cmdB As New SqlCommand(SqlII, Glb_cnnServer)
        cmdB.Parameters.AddRange(ParametrosSql.ToArray())
        Dim drB As SqlDataReader


        drB = cmdB.ExecuteReader

        If drB.HasRows Then
            Do While drB.Read
                ' The "Imp" text fills ColImprimir and is the cell the user double-clicks to
                ' print; the value order must match the column order.
                Grid.Rows.Add("Imp",
                              Trim(drB("id_empresa")),
                              Trim(drB("Serie")),
                              Trim(drB("Numero")),
                              Format(drB("fecha"), "dd/MM/yyyy"),
                              Format(drB("FechaCap"), "dd/MM/yyyy"),
                              Trim(drB("Estatus")),
                              Trim(drB("Concepto")),
                              FormatNumber(drB("Debe"), 2),
                              FormatNumber(drB("Haber"), 2),
                              FormatNumber(drB("descuadre"), 2),
                              Trim(drB("Poliza")),
                              Trim(drB("Usuario")))
                ' Totals are summed from the raw values, not from the formatted text put in the
                ' grid.
                SaldoD = SaldoD + CDec(drB("Debe"))
                SaldoH = SaldoH + CDec(drB("Haber"))

                ' AGREGAR entries outside series '*' are counted; any other status has cell 6
                ' (Estatus, by the order of the values above) painted pink.
                If Trim(drB("Estatus")) = "AGREGAR" Then
                    If Trim(drB("Serie")) <> "*" Then
                        PolizasxActualizar = PolizasxActualizar + 1
                    End If
                Else
                    Grid.Rows(Grid.Rows.Count - 1).Cells(6).Style.BackColor = Color.LightPink
                End If

                ' The maximum grows with every row, so Value never passes Maximum even though the
                ' row count is unknown in advance.
                Renglon = Renglon + 1
                Barra.Maximum = Renglon
                Barra.Value = Barra.Value + 1

            Loop
        End If
        Barra.Value = Barra.Maximum
        drB.Close()
        drB = Nothing
        Cursor = Cursors.Default


        ' The totals row is added even when no rows came back; for Debe 150 and 50 against Haber
        ' 180, it shows 200.00, 180.00 and 20.00.
        Grid.Rows.Add("", "", "", "", "", "", "", "",
                      FormatNumber(SaldoD, 2),
                      FormatNumber(SaldoH, 2),
                      FormatNumber(SaldoD - SaldoH, 2), "", "")
        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan

        ' The count in the title excludes the totals row.
        Text = " Reporte de Pólizas Pendientes (" & Renglon & ")"

        ' Stops here so that a successful run does not fall into the error block.
        Exit Sub
L0:
        Barra.Value = Barra.Maximum
        ' drB is still Nothing if the error happened before ExecuteReader.
        If drB IsNot Nothing Then drB.Close()
        drB = Nothing
        Cursor = Cursors.Default
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")
    End Sub
    Private Function UbicaCelda() As Boolean

    End Function
    ''' <summary>
    ''' Builds a header-and-detail join for the same filters; the branch is skipped by SelectedValue
    ''' "0" and the company comes from Glb_Id_Empresa.
    ''' </summary>
    Private Function EstableceSql1() As String
        Dim Sql As String
        ParametrosSql.Clear()
        Sql = ""
        Sql = Sql + " Select        "
        Sql = Sql + " PC.Fechacap,  "
        Sql = Sql + " PC.Estatus,   "
        Sql = Sql + " PC.NomCheque, "
        Sql = Sql + " PC.impcheque, "
        Sql = Sql + " PC.cifra,     "
        Sql = Sql + " PC.Concepto   As PolConcepto,                 "
        Sql = Sql + " PC.Referencia As PolReferencia,               "
        Sql = Sql + " PC.Autonumsuc As PolAutonumsuc,               "
        Sql = Sql + " PC.Folio_aclaracion As PolFolio_Aclaracion,   "
        Sql = Sql + " PC.Usuario,                                   "
        Sql = Sql + " PCD.*                                         "
        Sql = Sql + " From PolizasCaptura PC, PolizasCapturaDet PCD "
        ' Pairs each header with its lines through the shared poliza key, so a header with no
        ' lines produces no rows.
        Sql = Sql + " Where PC.poliza = PCD.poliza                  "

        Sql = Sql + " And PC.id_empresa  =  @Id_Empresa "
        ParametrosSql.Add(New SqlParameter("@Id_Empresa", Trim(Glb_Id_Empresa)))

        If Trim(CboSucursalConsulta.SelectedValue) <> "0" Then
            Sql = Sql + " And PC.id_sucursal =  @Id_Sucursal"
            ParametrosSql.Add(New SqlParameter("@Id_Sucursal", Trim(CboSucursalConsulta.Text)))
        End If

        If Trim(CboUsuarioConsulta.Text) <> "" And
            Trim(CboUsuarioConsulta.Text) <> "TODAS" And
            Trim(CboUsuarioConsulta.Text) <> "TODOS" Then
            Sql = Sql + " And PC.Usuario     =  @Usuario "
            ParametrosSql.Add(New SqlParameter("@Usuario", Trim(CboUsuarioConsulta.Text)))
        End If

        If Not ChkAutomaticas.Checked Then Sql = Sql + " And PC.Serie <>  '*'  "

        If Trim(CboSerie.Text) <> "" And
            Trim(CboSerie.Text) <> "TODAS" And
            Trim(CboSerie.Text) <> "TODOS" Then
            Sql = Sql + " And PC.Serie = @Serie"
            ParametrosSql.Add(New SqlParameter("@Serie", Trim(CboSerie.Text)))
        End If


        Sql = Sql + " And PC.Fecha >= '" & Format(dpFechaIni.Value, "yyyy/MM/dd") & "'"
        Sql = Sql + " And PC.Fecha <= '" & Format(dpFechaFin.Value, "yyyy/MM/dd") & "'"

        If IsNumeric(TxtNumeroInicial.Text) Then Sql = Sql + " And PC.Numero >= '" & Trim(TxtNumeroInicial.Text) & "'"
        If IsNumeric(TxtNumeroFinal.Text) Then Sql = Sql + " And PC.Numero <= '" & Trim(TxtNumeroFinal.Text) & "'"

        ' Sorting by poliza keeps the lines of one entry together.
        Sql = Sql + " Order By PC.poliza "
        EstableceSql1 = Sql
    End Function
    Private Sub Cmd_Detalle_Click()

    End Sub
    Private Sub Cmd_Reporte_Click()

    End Sub
    Private Sub FGrid_1_DblClick()

    End Sub
    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Exports what the grid shows, including the totals row, after the user confirms.
    ''' </summary>
    Private Sub BtnExporta_a_Excel_Click(sender As Object, e As EventArgs) _
        Handles BtnExporta_a_Excel.Click

        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel",
                   vbQuestion + vbYesNo,
                   "Exportar a Excel") = MsgBoxResult.Yes Then
            Cursor = Cursors.WaitCursor
            Call Exporta_a_Excel(Me.Grid)
            Cursor = Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Reloads the branch list each time the combo gets focus, so new branches appear without
    ''' reopening the form.
    ''' </summary>
    Private Sub CboSucursalConsulta_GotFocus(sender As Object, e As EventArgs) Handles CboSucursalConsulta.GotFocus
        pubRellenarCboSucursales(CboSucursalConsulta, True, Glb_TipoSucursales_Contabilidad)
    End Sub
    ''' <summary>
    ''' Fills DtPoliza with one row per line of the given entry and returns True only when the query
    ''' returned at least one row. On an error it shows the message and does not set True.
    ''' </summary>
    Private Function GeneraReportePoliza(ByVal Poliza As String) As Boolean
        On Error GoTo L0
        GeneraReportePoliza = False

        Cursor = Cursors.WaitCursor

        Dim SqlPoliza As String = VOficina.EstableceSqlPolizaCaptura(Poliza)

        Dim comand As New SqlCommand(SqlPoliza, Glb_cnnServer)
        Dim Dr As SqlDataReader
        Dr = comand.ExecuteReader
        ' Clearing first keeps the lines of a previously printed entry out of this report.
        DtPoliza.Rows.Clear()
        If Dr.HasRows Then
            Do While Dr.Read
                rowTemp = DtPoliza.NewRow()


                ' Header values are repeated on every line row because the report reads a single
                ' flat table.
                rowTemp("Empresa") = Trim(Dr("id_empresa"))
                rowTemp("Sucursal") = Trim(Dr("id_Sucursal"))
                rowTemp("Fecha") = Format(Dr("Fecha"), "yyyy/MM/dd")

                rowTemp("Poliza") = Trim(Dr("Poliza"))
                rowTemp("Serie") = Dr("Serie")
                rowTemp("Numero") = Dr("Numero")

                rowTemp("Usuario") = Dr("Usuario")

                rowTemp("ConceptoPoliza") = Dr("Concepto")
                rowTemp("Referencia") = Dr("Referencia")

                rowTemp("Renglon") = Dr("Renglon")
                rowTemp("id_cuentaCtb") = Trim(Dr("id_cuentaCtb"))
                rowTemp("Nombre") = Trim(Dr("NomCuentactb"))
                rowTemp("ConceptoDet") = Trim(Dr("concepto"))
                ' Amounts are stored as text with two decimals.
                rowTemp("Debe") = FormatNumber(Dr("Debe"), 2)
                rowTemp("Haber") = FormatNumber(Dr("Haber"), 2)

                DtPoliza.Rows.Add(rowTemp)

            Loop

            GeneraReportePoliza = True
        End If
        Dr.Close() : Dr = Nothing
        Cursor = Cursors.Default
        ' Returns here so that a successful run does not reach L0.
        Return GeneraReportePoliza

L0:
        If Dr IsNot Nothing Then Dr.Close()
        Dr = Nothing
        Cursor = Cursors.Default
        MsgBox(Err.Description, vbOKOnly, "Error ( GeneraReportePoliza )")

    End Function

    ''' <summary>
    ''' Acts only on ColImprimir, and only when Grid has at least one data row besides the totals
    ''' row.
    ''' </summary>
    Private Sub Grid_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentDoubleClick

        If Trim(UCase(Grid.Columns(e.ColumnIndex).Name)) = "COLIMPRIMIR" And
            Grid.Rows.Count >= 2 Then

            ' The entry key is read from the current row, which the double-click has just
            ' selected.
            Poliza = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColPoliza").Value.ToString())

            If GeneraReportePoliza(Poliza) Then

                Dim frm As FrmReporte = New FrmReporte

                NombreReporteCrystal = "rptPolizaContable.rpt"


                ' The report path is the report root, then the application title folder, then the
                ' file name.
                Reporte.Load(GlbRutaAccesoReportes & "\" & My.Application.Info.Title & "\" & NombreReporteCrystal)

                ' The value is wrapped in single quotes so that Crystal reads the formula as a
                ' string literal.
                Reporte.DataDefinition.FormulaFields("EstatusPoliza").Text = "'" & Trim("La Poliza se encuentra en estatus de CAPTURA") & "'"
                Reporte.SetDataSource(DtPoliza)

                frm.Text = "'Reporte de Poliza Contable (" & sPoliza(Poliza) & ")'"

                frm.Visor.ReportSource = Reporte
                frm.WindowState = FormWindowState.Maximized
                frm.Show()

            End If

        End If

    End Sub


End Class
